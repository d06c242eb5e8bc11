Imports System.Reflection

Public Class StartTests
    Inherits UiTest

    <Fact>
    Public Sub Start_OpensWithTheDefaults_AndPagesWrap()
        Dim app As New Eco_Game_StackSize.My.MyApplication()
        ' OnCreateMainForm is protected, so it is called through reflection, as the application
        ' does at start. MainForm is then read to check that the form it set is the default Form1
        ' instance.
        GetType(Eco_Game_StackSize.My.MyApplication).GetMethod("OnCreateMainForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(app, Nothing)
        Dim main = GetType(Microsoft.VisualBasic.ApplicationServices.WindowsFormsApplicationBase).GetProperty("MainForm", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(app)
        ' The path is not typed, so the boxes show the form's own defaults.
        Dim f = Start(False)
        Assert.Same(f, main)
        Assert.Equal("200", f.txtStorageStackSize.Text)
        Assert.Equal("1000", f.txtFoodStackSize.Text)
        Assert.Equal(9, f.TabControl1.TabCount)
        Assert.True(f.KeyPreview)

        ' OnKeyDown is protected and is invoked on the form, which has KeyPreview set, so page
        ' keys work whichever control has focus.
        Dim press = Sub(k As Keys) GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {New KeyEventArgs(k)})
        ' PageDown moves from the first tab to TabPage16 and widens the form to 941.
        press(Keys.PageDown)
        Assert.Same(f.TabPage16, f.TabControl1.SelectedTab)
        Assert.Equal(941, f.Width)
        ' PageUp returns to the first tab and narrows the form back to 664.
        press(Keys.PageUp)
        Assert.Equal(0, f.TabControl1.SelectedIndex)
        Assert.Equal(664, f.Width)
    End Sub
End Class
