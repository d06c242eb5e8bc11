Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives Form1 the way a user does: a fresh copy of the stand-in server, the default instance
''' the program starts with, clicks on shown buttons, and answers to the modal boxes and dialogs.
''' </summary>
Public MustInherit Class UiTest
    Implements IDisposable

    Private Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
    Protected ReadOnly Server As String = Path.Combine(Path.GetTempPath(), "eco-" & Guid.NewGuid().ToString("N"))
    Protected ReadOnly Messages As New List(Of String)

    Protected Sub New()
        Dim dir As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until Directory.Exists(Path.Combine(dir, "stubs"))
            dir = Path.GetDirectoryName(dir)
        Loop
        FileIO.FileSystem.CopyDirectory(Path.Combine(dir, "stubs", "EcoServer"), Server)
    End Sub

    ''' <summary>Form1 as MyApplication.OnCreateMainForm takes it, shown, with the server path typed in.</summary>
    Protected Function Start(Optional typePath As Boolean = True) As Form1
        Dim f As Form1 = Eco_Game_StackSize.My.MyProject.Forms.Form1
        f.Show()
        Application.DoEvents()
        If typePath Then f.txtEcoServerPath.Text = Server
        Return f
    End Function

    Protected Function Core(file As String) As String
        Return Path.Combine(Server, "Mods", "__core__", file)
    End Function

    Protected Function Override(file As String) As String
        Return Path.Combine(Server, "Mods", "UserCode", file)
    End Function

    ''' <summary>The row of a grid whose first cell shows name.</summary>
    Protected Function Row(grid As DataGridView, name As String) As DataGridViewRow
        Return grid.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells(0).Value) = name)
    End Function

    Protected Function Read(file As String) As String
        Return IO.File.ReadAllText(file)
    End Function

    ''' <summary>
    ''' Clicks a button as a user does: its tab first, then the button. Every message box that
    ''' opens meanwhile is answered with reply and its text kept in Messages; onTick runs on every
    ''' timer tick, to work the dialogs.
    ''' </summary>
    Protected Sub Click(b As Button, Optional reply As DialogResult = DialogResult.OK, Optional onTick As Action = Nothing)
        Dim c As Control = b
        Do While c IsNot Nothing
            If TypeOf c Is TabPage Then CType(c.Parent, TabControl).SelectedTab = CType(c, TabPage)
            c = c.Parent
        Loop
        Using t As New Timer With {.Interval = 50}
            AddHandler t.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible AndAlso f.DialogResult = DialogResult.None Then
                                           Messages.Add(CStr(f.GetType().GetField("msgbox_text", Hidden).GetValue(f)))
                                           f.DialogResult = reply
                                       End If
                                   Next
                                   If onTick IsNot Nothing Then onTick()
                               End Sub
            t.Start()
            b.PerformClick()
        End Using
    End Sub

    ''' <summary>The form of an open dialog, or Nothing while it is not shown.</summary>
    Private Function DialogForm(d As CommonDialog) As Form
        Dim f = CType(GetType(CommonDialog).GetField("form", Hidden).GetValue(d), Form)
        If f IsNot Nothing AndAlso f.Visible AndAlso f.DialogResult = DialogResult.None Then Return f
        Return Nothing
    End Function

    ''' <summary>Types the file name into an open file dialog and presses its Open/Save button.</summary>
    Protected Function ChooseFile(d As FileDialog, file As String) As Action
        Dim done As Boolean = False
        Return Sub()
                   Dim f = DialogForm(d)
                   If f Is Nothing OrElse done Then Return
                   done = True
                   CType(GetType(FileDialog).GetField("fileNameComboBox", Hidden).GetValue(d), ComboBox).Text = file
                   f.BeginInvoke(Sub() GetType(FileDialog).GetMethod("OnClickOpenSaveButton", Hidden).Invoke(d, {d, EventArgs.Empty}))
               End Sub
    End Function

    ''' <summary>Picks a folder in an open folder dialog and presses OK.</summary>
    Protected Function ChooseFolder(d As FolderBrowserDialog, folder As String) As Action
        Return Sub()
                   Dim f = DialogForm(d)
                   If f Is Nothing Then Return
                   d.SelectedPath = folder
                   f.DialogResult = DialogResult.OK
               End Sub
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Eco_Game_StackSize.My.MyProject.Forms.Form1 = Nothing
        Try
            Directory.Delete(Server, True)
        Catch ex As IOException
        End Try
    End Sub
End Class
