''' <summary>
''' Tests saving the form's settings to a file through the save dialog and loading them back.
''' Snapshot records every text box, check box and option button as a name=value string. A snapshot
''' taken before saving is compared with one taken after loading into a new form. Esec gives each
''' test instance its own temporary file.
''' </summary>
Public Class SettingsTests
    Inherits UiTest

    Private ReadOnly Esec As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".esec")

    Private Function Snapshot(f As Form1) As List(Of String)
        Dim all As New List(Of String)
        For Each t In {GetType(TextBox), GetType(CheckBox), GetType(RadioButton)}
            For Each c In Form1.FindControlRecursive(New List(Of Control), f, t)
                ' CallByName reads Checked late-bound, because CheckBox and RadioButton do not
                ' share a base type that declares it.
                all.Add(c.Name & "=" & If(TypeOf c Is TextBox, c.Text, CallByName(c, "Checked", CallType.Get).ToString()))
            Next
        Next
        Return all
    End Function

    <Fact>
    Public Sub Save_WritesEverySettingInItsLine()
        Dim f = Start()
        f.txtStorageStackSize.Text = "321"
        f.rbTailingsDisable.Checked = True
        Click(f.btnSave, onTick:=ChooseFile(f.SaveFileDialog1, Esec))
        Dim lines = IO.File.ReadAllLines(Esec)
        ' The file begins with the server path, the storage stack size (321) and a value the test
        ' leaves at its start-up value (1000).
        Assert.Equal({Server, "321", "1000"}, lines.Take(3))
        ' The lines at indices 10 and 11 hold the tailings options; with disable picked they read
        ' True and False.
        Assert.Equal({"True", "False"}, lines.Skip(10).Take(2))
        Assert.Contains("All Settings saved successfully.", Messages)
    End Sub

    <Fact>
    Public Sub SaveThenLoad_AfterRestart_GivesBackEveryBox()
        ' Both weight modes are run because each fills different boxes: the truck box when
        ' independent, the shared box otherwise.
        For Each independently In {True, False}
            Dim f = Start()
            f.ckWeightIndependently.Checked = independently
            If independently Then f.txtWeightTruck.Text = "1234" Else f.txtWeightCarts.Text = "4321"
            f.txtSiloRange.Text = "21"
            f.rbNumberHeightLimit.Checked = True
            f.txtHeightLimitNumber.Text = "7"
            f.rbMineClickEnable.Checked = True
            f.rbTreeEnablePickupTree.Checked = True
            f.ckApplyStorage.Checked = True
            f.ckTreeStumps.Checked = True
            f.ckMilkNo.Checked = True
            f.ckTotalRefresh.Checked = True
            f.ckCarts_Truck.Checked = True
            Dim saved = Snapshot(f)
            Click(f.btnSave, onTick:=ChooseFile(f.SaveFileDialog1, Esec))
            ' Clearing the default instance makes the next Start build a new form, as a restart
            ' would.
            Eco_Game_StackSize.My.MyProject.Forms.Form1 = Nothing

            ' The path is not typed here, so every value has to come from the loaded file.
            f = Start(False)
            Click(f.btnLoad, onTick:=ChooseFile(f.OpenFileDialog1, Esec))
            Assert.Equal(saved, Snapshot(f))
            Eco_Game_StackSize.My.MyProject.Forms.Form1 = Nothing
        Next
    End Sub
End Class
