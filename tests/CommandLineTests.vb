''' <summary>
''' Checks that the program applies a saved settings file when started from the command line. The
''' test saves settings with a storage stack size of 321 through the form's Save dialog. It then
''' runs the built executable under mono in a separate process, passing the server folder as /path
''' and the saved file as /apply. It passes once the brick override in the user code folder carries
''' that stack size.
''' </summary>
Public Class CommandLineTests
    Inherits UiTest

    <Fact>
    Public Sub ApplyArgument_LoadsTheSettingsFile_AndApplies()
        Dim esec = Path.Combine(Server, "weights.esec")
        Dim f = Start()
        f.ckApplyStorageStackSize.Checked = True
        f.txtStorageStackSize.Text = "321"
        Click(f.btnSave, onTick:=ChooseFile(f.SaveFileDialog1, esec))
        ' The open form's path box is changed after the file is saved, so the launched process
        ' only gets the server folder through the /path argument and the saved file.
        f.txtEcoServerPath.Text = Path.Combine(Server, "elsewhere")

        Dim run As New ProcessStartInfo("mono", String.Format("""{0}"" ""/path={1}"" ""/apply={2}""",
                                          Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "EcoGameStackSize.exe"), Server, esec)) With {.UseShellExecute = False}
        ' This Mono setting lets the program's paths resolve whatever their case and slash
        ' direction.
        run.EnvironmentVariables("MONO_IOMAP") = "all"
        Dim brick = Override("AutoGen/Block/Brick.override.cs")
        Using p = Process.Start(run)
            Dim watch = Stopwatch.StartNew()
            ' Checks every 200 ms and stops on the first of three events: the process exits, 90
            ' seconds pass, or the brick override already holds the expected attribute.
            Do Until p.HasExited OrElse watch.Elapsed.TotalSeconds > 90 OrElse (IO.File.Exists(brick) AndAlso Read(brick).Contains("[MaxStackSize(321)]"))
                Threading.Thread.Sleep(200)
            Loop
            ' A process still running when the loop stops is killed, so the Using block never
            ' leaves it behind.
            If Not p.HasExited Then p.Kill()
        End Using
        ' If the 90 seconds ran out before the file was written, this Read throws and the test
        ' fails.
        Assert.Contains("[MaxStackSize(321)]", Read(brick))
    End Sub
End Class
