' Loads the nutrition and calorie values of each Eco food item from the server's C# source files
' into the dbReceipies grid, and writes edited values back into override files. It can also copy
' the core mod folder to a backup location and store the form's settings in a line-based file.
' Loading must come before saving, because the grid is the only shared state. The loader stores in
' cells 6 and 7 the original nutrition and calorie text of each file, and the save handler
' searches for exactly that text. serverPathString is read by every handler as the server's root
' folder.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validates the server path and picks the Food folder, preferring UserCode over __core__. It
    ''' asks before discarding existing rows, then adds one grid row per .cs file found there.
    ''' </summary>
    Private Sub btnLoadReceipe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadReceipe.Click
        Dim msgtosend As String
        msgtosend = ""
        ' Replace strips every space first, so a path made only of spaces, such as "   ", becomes
        ' "" and is rejected like an empty one.
        If Replace(serverPathString, " ", "") = "" Then
            If msgtosend = "" Then
                msgtosend = "Eco Server Path is not valid."
            Else
                msgtosend = msgtosend & vbNewLine & "Eco Server Path is not valid."
            End If
        Else
            ' An error is recorded when the path is not an existing folder or has no
            ' EcoServer.exe under it.
            If System.IO.Directory.Exists(serverPathString) = False Or System.IO.File.Exists(serverPathString & "\EcoServer.exe") = False Then
                ' Only the executable is tested here, which also covers a missing folder, because
                ' no file can exist inside a folder that does not exist.
                If System.IO.File.Exists(serverPathString & "\EcoServer.exe") = False Then
                    If msgtosend = "" Then
                        msgtosend = "Eco Server Path is not valid."
                    Else
                        msgtosend = msgtosend & vbNewLine & "Eco Server Path is not valid."
                    End If
                End If
            End If
        End If
        ' Any message stops the handler before the grid is cleared or touched.
        If Not msgtosend = "" Then
            MessageBox.Show(msgtosend, "Found some Errors", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Dim Mods_path As String

        Mods_path = serverPathString

        ' This keeps the separator single. Both "C:\Eco\" and "C:\Eco" give
        ' "C:\Eco\Mods\__core__\AutoGen\Food".
        If Mods_path.EndsWith("/") Or Mods_path.EndsWith("\") Then
            Mods_path = serverPathString & "Mods\__core__\AutoGen\Food"
        Else
            Mods_path = serverPathString & "\Mods\__core__\AutoGen\Food"
        End If

        ' When the UserCode Food folder exists, only its files are listed, so an item that has
        ' just a core file gets no row in that case.
        If System.IO.Directory.Exists(Replace(Mods_path, "__core__", "UserCode")) = True Then Mods_path = Replace(Mods_path, "__core__", "UserCode")

        ' Confirmation is asked only when rows already exist. Button2 (No) is the default, so
        ' pressing Enter keeps the current edits.
        If dbReceipies.Rows.Count > 0 Then
            Dim DialogAnsw As DialogResult = MessageBox.Show("Are you sure you want to reload the Food Nutrition list?" & vbCrLf & "Reloading the Food Nutrition any changes you may did, will be lost.", "Reload Food Nutrition List", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If DialogAnsw = Windows.Forms.DialogResult.No Then Exit Sub
        End If


        ' Rows are cleared only after the user has confirmed or when there was nothing to lose.
        dbReceipies.Rows.Clear()

        Dim Dir As New DirectoryInfo(Mods_path)

        ' Enumeration is not recursive and returns folders as well as files. The EndsWith test
        ' keeps only entries whose full path ends in ".cs", which includes ".override.cs" files.
        For Each FI As FileSystemInfo In Dir.EnumerateFileSystemInfos
            If FI.FullName.EndsWith(".cs") Then
                dbReceipies.Rows.Add()
                ' Cell 0 gets the bare item name. For example, "Bread.override.cs" loses ".cs" and
                ' then ".override", giving "Bread", and "Bread.cs" also gives "Bread".
                dbReceipies.Rows(dbReceipies.Rows.Count - 1).Cells(0).Value = Replace(Replace(FI.Name, ".cs", ""), ".override", "")
                ' The first four list items fill cells 1 to 4, which the save handler writes back
                ' as Carbs, Fat, Protein and Vitamins, in that order.
                Dim returns As ArrayList = Get_FoodNutrition(FI.FullName)
                dbReceipies.Rows(dbReceipies.Rows.Count - 1).Cells(1).Value = returns(0)
                dbReceipies.Rows(dbReceipies.Rows.Count - 1).Cells(2).Value = returns(1)
                dbReceipies.Rows(dbReceipies.Rows.Count - 1).Cells(3).Value = returns(2)
                dbReceipies.Rows(dbReceipies.Rows.Count - 1).Cells(4).Value = returns(3)
                ' Cells 6 and 7 take OrigCarbsVar and OrigCaloriesVar as they stand after both
                ' calls for this file. The save handler uses those values as the text to search
                ' for and replace.
                dbReceipies.Rows(dbReceipies.Rows.Count - 1).Cells(5).Value = GetCalories(FI.FullName)
                dbReceipies.Rows(dbReceipies.Rows.Count - 1).Cells(6).Value = OrigCarbsVar
                dbReceipies.Rows(dbReceipies.Rows.Count - 1).Cells(7).Value = OrigCaloriesVar
            End If
        Next FI
        ' Saving is enabled once the grid has been filled by a load.
        btnSaveReceipies.Enabled = True
    End Sub

    ''' <summary>
    ''' Cleans and validates the five number cells of every row, then rewrites each row's override
    ''' file, creating it from the core file when needed. A progress bar tracks the work.
    ''' </summary>
    Sub btnSaveReceipies_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveReceipies.Click
        Try

            Dim msgtosend As String
            msgtosend = ""
            If Replace(serverPathString, " ", "") = "" Then
                If msgtosend = "" Then
                    msgtosend = "Eco Server Path is not valid."
                Else
                    msgtosend = msgtosend & vbNewLine & "Eco Server Path is not valid."
                End If
            Else
                If System.IO.Directory.Exists(serverPathString) = False Or System.IO.File.Exists(serverPathString & "\EcoServer.exe") = False Then
                    If System.IO.File.Exists(serverPathString & "\EcoServer.exe") = False Then
                        If msgtosend = "" Then
                            msgtosend = "Eco Server Path is not valid."
                        Else
                            msgtosend = msgtosend & vbNewLine & "Eco Server Path is not valid."
                        End If
                    End If
                End If
            End If


            ' Each cell has its spaces removed, is checked with IsNumeric and, if numeric, is
            ' rounded to a whole number. For example, " 12.6 " becomes "12.6" and then 13.
            ' Math.Round uses banker's rounding by default, so 2.5 gives 2. A non-numeric cell is
            ' blanked and its row is shaded light blue.
            Dim tempvar As Integer
            For tempvar = 0 To dbReceipies.Rows.Count - 1
                dbReceipies.Rows(tempvar).Cells(1).Value = Replace(dbReceipies.Rows(tempvar).Cells(1).Value, " ", "")
                dbReceipies.Rows(tempvar).Cells(2).Value = Replace(dbReceipies.Rows(tempvar).Cells(2).Value, " ", "")
                dbReceipies.Rows(tempvar).Cells(3).Value = Replace(dbReceipies.Rows(tempvar).Cells(3).Value, " ", "")
                dbReceipies.Rows(tempvar).Cells(4).Value = Replace(dbReceipies.Rows(tempvar).Cells(4).Value, " ", "")
                dbReceipies.Rows(tempvar).Cells(5).Value = Replace(dbReceipies.Rows(tempvar).Cells(5).Value, " ", "")
                ' ErrorFound is reset for each row, so a row turns white again only when all five
                ' of its cells pass.
                Dim ErrorFound As Boolean = False
                If IsNumeric(dbReceipies.Rows(tempvar).Cells(1).Value) = False Then
                    ErrorFound = True
                    dbReceipies.Rows(tempvar).Cells(1).Value = ""
                    dbReceipies.Rows(tempvar).DefaultCellStyle.BackColor = Color.LightBlue
                Else
                    dbReceipies.Rows(tempvar).Cells(1).Value = Math.Round(Convert.ToDouble(dbReceipies.Rows(tempvar).Cells(1).Value))
                End If
                If IsNumeric(dbReceipies.Rows(tempvar).Cells(2).Value) = False Then
                    ErrorFound = True
                    dbReceipies.Rows(tempvar).Cells(2).Value = ""
                    dbReceipies.Rows(tempvar).DefaultCellStyle.BackColor = Color.LightBlue
                Else
                    dbReceipies.Rows(tempvar).Cells(2).Value = Math.Round(Convert.ToDouble(dbReceipies.Rows(tempvar).Cells(2).Value))
                End If
                If IsNumeric(dbReceipies.Rows(tempvar).Cells(3).Value) = False Then
                    ErrorFound = True
                    dbReceipies.Rows(tempvar).Cells(3).Value = ""
                    dbReceipies.Rows(tempvar).DefaultCellStyle.BackColor = Color.LightBlue
                Else
                    dbReceipies.Rows(tempvar).Cells(3).Value = Math.Round(Convert.ToDouble(dbReceipies.Rows(tempvar).Cells(3).Value))
                End If
                If IsNumeric(dbReceipies.Rows(tempvar).Cells(4).Value) = False Then
                    ErrorFound = True
                    dbReceipies.Rows(tempvar).Cells(4).Value = ""
                    dbReceipies.Rows(tempvar).DefaultCellStyle.BackColor = Color.LightBlue
                Else
                    dbReceipies.Rows(tempvar).Cells(4).Value = Math.Round(Convert.ToDouble(dbReceipies.Rows(tempvar).Cells(4).Value))
                End If
                If IsNumeric(dbReceipies.Rows(tempvar).Cells(5).Value) = False Then
                    ErrorFound = True
                    dbReceipies.Rows(tempvar).Cells(5).Value = ""
                    dbReceipies.Rows(tempvar).DefaultCellStyle.BackColor = Color.LightBlue
                Else
                    dbReceipies.Rows(tempvar).Cells(5).Value = Math.Round(Convert.ToDouble(dbReceipies.Rows(tempvar).Cells(5).Value))
                End If
                If ErrorFound = False Then dbReceipies.Rows(tempvar).DefaultCellStyle.BackColor = Color.White
            Next tempvar

            ' The path check is acted on only after the cleanup loop, so the grid cells are
            ' normalised even when the save is refused.
            If Not msgtosend = "" Then
                MessageBox.Show(msgtosend, "Found some Errors", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            Dim Mods_path As String

            Mods_path = serverPathString

            ' The save target is always the UserCode Food folder, whichever folder the rows were
            ' loaded from.
            If Mods_path.EndsWith("/") Or Mods_path.EndsWith("\") Then
                Mods_path = serverPathString & "Mods\UserCode\AutoGen\Food"
            Else
                Mods_path = serverPathString & "\Mods\UserCode\AutoGen\Food"
            End If

            If System.IO.Directory.Exists(Replace(Mods_path, "__core__", "UserCode")) = True Then Mods_path = Replace(Mods_path, "__core__", "UserCode")

            ' The bar runs from 0 to 100 and is updated once per row inside the loop.
            ProgressBar1.Value = 0
            ProgressBar1.Visible = True
            Dim put_to_mod_path As String
            For x = 0 To dbReceipies.Rows.Count - 1
                ' The file name is rebuilt from cell 0 plus ".override.cs", so cell 0 must
                ' keep the bare name the loader stored. A row loaded from the core folder has no
                ' override yet, so its core file is copied there first.
                put_to_mod_path = Mods_path & "\" & dbReceipies.Rows(x).Cells(0).Value & ".override.cs"
                ' The core source path is found by swapping the suffix and the folder name. For
                ' example, ...\Mods\UserCode\AutoGen\Food\Bread.override.cs maps to
                ' ...\Mods\__core__\AutoGen\Food\Bread.cs. CreateDirectory does nothing when the
                ' folder already exists.
                If Not System.IO.File.Exists(put_to_mod_path) Then System.IO.Directory.CreateDirectory(Mods_path) : System.IO.File.Copy(Replace(Replace(put_to_mod_path, ".override.cs", ".cs"), "UserCode", "__core__"), put_to_mod_path)
                ' The whole file is read into memory, and the reader is closed before a writer
                ' opens the same path, which would otherwise fail on a sharing conflict.
                Dim reader As New System.IO.StreamReader(put_to_mod_path)
                Dim myContent_modded As String = reader.ReadToEnd
                reader.Close()
                reader.Dispose()
                ' The numbers come from the cleaned cells. For example, Carbs 12, Fat 3, Protein 5
                ' and Vitamins 8 give "{ Carbs = 12, Fat = 3, Protein = 5, Vitamins = 8};" after
                ' the fixed "public override Nutrients Nutrition" prefix and its spacing.
                Dim FoodNutrition As String = "public override Nutrients Nutrition             => new Nutrients() { Carbs = " & dbReceipies.Rows(x).Cells(1).Value & ", Fat = " & dbReceipies.Rows(x).Cells(2).Value & ", Protein = " & dbReceipies.Rows(x).Cells(3).Value & ", Vitamins = " & dbReceipies.Rows(x).Cells(4).Value & "};"
                Dim FoodCalories As String = "public override float Calories                  => " & dbReceipies.Rows(x).Cells(5).Value & ";"
                ' Cells 6 and 7 hold the exact text read from this file at load time, and take
                ' the new text once it is written, so a later save finds it. Replace only
                ' rewrites a line whose text still matches them character for character, spaces
                ' included. If the file changed otherwise, that line is left as it was.
                myContent_modded = Replace(myContent_modded, dbReceipies.Rows(x).Cells(6).Value, FoodNutrition)
                myContent_modded = Replace(myContent_modded, dbReceipies.Rows(x).Cells(7).Value, FoodCalories)
                dbReceipies.Rows(x).Cells(6).Value = FoodNutrition
                dbReceipies.Rows(x).Cells(7).Value = FoodCalories

                ' This StreamWriter constructor overwrites the file, so the file ends up holding
                ' exactly the edited content.
                Dim writer As StreamWriter = New StreamWriter(put_to_mod_path)
                writer.Write(myContent_modded)
                writer.Close()
                writer.Dispose()
                Try
                    ' Percent of rows done, converted to the bar's Integer value. Example with
                    ' 10 rows: x = 0 gives 10, and x = 9 gives 100. A value above the bar's
                    ' Maximum throws, and the empty Catch lets the loop carry on.
                    ProgressBar1.Value = (x + 1) * 100 / dbReceipies.Rows.Count
                Catch ex As Exception
                End Try
            Next x

            ' The bar is forced to full and the form is repainted before the modal message box
            ' blocks the UI thread.
            ProgressBar1.Visible = True
            ProgressBar1.Value = 100
            Refresh()
            MessageBox.Show("Food Nutrition is saved! Please restart your server to apply the changes.", "Food Nutrition is saved", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ProgressBar1.Visible = False
            ProgressBar1.Value = 0
        Catch ex As Exception
            ' A failure on any row lands here and stops the remaining rows. Files already written
            ' before the failure keep their new content.
            ProgressBar1.Visible = False
            ProgressBar1.Value = 0
            MessageBox.Show("Something went wrong. Please send me a message about it to investigate the error myself.", "Ooops", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the server's Mods\__core__ folder into an "Initial Mod Folder" subfolder of a folder
    ''' the user picks, overwriting files of the same name.
    ''' </summary>
    Private Sub btnBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackup.Click
        Try
            FolderBrowserDialog1.SelectedPath = 0
            FolderBrowserDialog1.Description = "Where you want to backup the Mod Folder?"

            If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
                Try
                    ' A failure to create the target folder is ignored here. Any real problem then
                    ' surfaces from CopyDirectory and is reported by the outer Catch.
                    If Not System.IO.Directory.Exists(FolderBrowserDialog1.SelectedPath & "\Initial Mod Folder") Then System.IO.Directory.CreateDirectory(FolderBrowserDialog1.SelectedPath & "\Initial Mod Folder")
                Catch Ex As Exception
                End Try
                ' The overwrite flag True replaces same-named files from an earlier backup. A
                ' wrong server path makes this call throw, which gives the "Invalid Path" message.
                My.Computer.FileSystem.CopyDirectory(serverPathString & "\Mods\__core__", FolderBrowserDialog1.SelectedPath & "\Initial Mod Folder", True)
                MessageBox.Show("The content of Mod Folder copied to the following path:" & vbNewLine & FolderBrowserDialog1.SelectedPath & "\Initial Mod Folder", "Copy Completed", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As Exception
            MessageBox.Show("Something went wrong. Have you filled the correct ""Eco Server Path""?", "Invalid Path", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    'Save Settings
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Writes the form's settings as plain text, one value per line in a fixed order. A file is
        ' read back correctly only by code that expects the same order. Boolean states are written
        ' as "True" or "False".
        SaveFileDialog1.Title = "Where you want to save the settings?"
        SaveFileDialog1.InitialDirectory = 0
        ' With this filter, the dialog lists only .esec files.
        SaveFileDialog1.Filter = "Eco Server Extra Configuration|*.esec"
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' This constructor creates the file or overwrites an existing one.
            Dim writer As New System.IO.StreamWriter(SaveFileDialog1.FileName)
            ' The server path is always the first line, and every other value follows at a fixed
            ' position after it.
            writer.WriteLine(serverPathString)
            writer.WriteLine(txtStorageStackSize.Text)
            writer.WriteLine(txtFoodStackSize.Text)
            writer.WriteLine(txtWeighBackpack.Text)
            writer.WriteLine(txtStorageBoxSlots.Text)
            writer.WriteLine(rbDisableLargeBlock.Checked)
            writer.WriteLine(rbEnableLargeBlock.Checked)
            writer.WriteLine(txtGrowRate.Text)
            writer.WriteLine(rbDisableHeightLimit.Checked)
            writer.WriteLine(rbEnableHeightLimit.Checked)
            writer.WriteLine(rbTailingsDisable.Checked)
            writer.WriteLine(rbTailingsEnable.Checked)
            writer.WriteLine(txtAirPolutionValue.Text)
            writer.WriteLine(txtWeightCarts.Text)
            writer.WriteLine(txtSlotsSmallWoodCart.Text)
            writer.WriteLine(txtSlotsWoodCart.Text)
            writer.WriteLine(txtSlotsPoweredCart.Text)
            writer.WriteLine(txtSlotsSteamTruck.Text)
            writer.WriteLine(txtSlotsTruck.Text)
            writer.WriteLine(txtWeightSkidSteer.Text)
            writer.WriteLine(txtSlotsSkidSteer.Text)
            writer.WriteLine(txtWeightExcavator.Text)
            writer.WriteLine(txtSlotsExcavator.Text)
            ' Each later group sits in its own Try. A throw skips only the rest of that group and
            ' writing goes on, but every later value then lands one or more lines earlier than its
            ' usual position.
            Try
                writer.WriteLine(txtDefaultStockpileSlots.Text)
                writer.WriteLine(txtStockpileRange.Text)
                writer.WriteLine(txtStorageBoxRange.Text)
                writer.WriteLine(txtTinyStockpileSlots.Text)
                writer.WriteLine(txtSmallStockpileSlots.Text)
                writer.WriteLine(txtNormalStockpileSlots.Text)
                writer.WriteLine(txtLumberStockpileSlots.Text)
                writer.WriteLine(txtLargeLumberStockpileSlots.Text)
            Catch ex As Exception
            End Try
            Try
                writer.WriteLine(txtStorageSilo.Text)
                writer.WriteLine(txtPoweredStorageSilo.Text)
                writer.WriteLine(txtSiloRange.Text)
                writer.WriteLine(rbSiloRestrDisable.Checked)
                writer.WriteLine(rbSiloRestrEnable.Checked)
            Catch ex As Exception
            End Try
            Try
                writer.WriteLine(txtIceBoxSlots.Text)
            Catch ex As Exception
            End Try
            Try
                writer.WriteLine(rbMineClickDisable.Checked)
                writer.WriteLine(rbMineClickEnable.Checked)
                writer.WriteLine(rbMineChunksDisable.Checked)
                writer.WriteLine(rbMineChunksEnable.Checked)
                writer.WriteLine(rbDisableBigShovel.Checked)
                writer.WriteLine(rbEnableBigShovel.Checked)
            Catch ex As Exception
            End Try
            Try
                writer.WriteLine(txtWeightSteamTractor.Text)
                writer.WriteLine(txtSlotsSteamTractor.Text)
                writer.WriteLine(txtRangeExcavator.Text)
                writer.WriteLine(txtRangePoweredCart.Text)
                writer.WriteLine(txtRangeSkidSteer.Text)
                writer.WriteLine(txtRangeSmallWoodCart.Text)
                writer.WriteLine(txtRangeSteamTractor.Text)
                writer.WriteLine(txtRangeSteamTruck.Text)
                writer.WriteLine(txtRangeTruck.Text)
                writer.WriteLine(txtRangeWoodCart.Text)
                writer.WriteLine(txtRangeCraftingStations.Text)
                Try
                    writer.WriteLine(txtMaxTreeDebris.Text)
                    writer.WriteLine(ckWeightIndependently.Checked)
                    writer.WriteLine(txtWeightSmallWoodCart.Text)
                    writer.WriteLine(txtWeightWoodCart.Text)
                    writer.WriteLine(txtWeightPoweredCart.Text)
                    writer.WriteLine(txtWeightSteamTruck.Text)
                    writer.WriteLine(txtWeightTruck.Text)
                Catch ex As Exception
                End Try
                Try
                    writer.WriteLine(txtHeightLimitNumber.Text)
                Catch ex As Exception
                End Try
                Try
                    writer.WriteLine(rbTreeDisableDestroyDebris.Checked)
                    writer.WriteLine(rbTreeEnableDestroyDebris.Checked)
                    writer.WriteLine(rbTreeDisableDestroyStumps.Checked)
                    writer.WriteLine(rbTreeEnableDestroyStumps.Checked)
                    writer.WriteLine(rbTreeDisablePickupTree.Checked)
                    writer.WriteLine(rbTreeEnablePickupTree.Checked)
                Catch ex As Exception
                End Try
                ' The states of all CheckBox controls found by FindControlRecursive are appended
                ' at the end, in the order that call returns them. A reader must meet the controls
                ' in the same order.
                Dim listctrl As New List(Of Control)
                For Each ckbx As CheckBox In FindControlRecursive(listctrl, Me, GetType(CheckBox))
                    writer.WriteLine(ckbx.Checked.ToString)
                Next
                listctrl.Clear()
            Catch ex As Exception
            End Try
            ' The writer is closed only here, at the end of the handler, which flushes all the
            ' lines written above to the file.
            writer.Close()
            writer.Dispose()
            MessageBox.Show("All Settings saved successfully.")
        End If
    End Sub

End Class
