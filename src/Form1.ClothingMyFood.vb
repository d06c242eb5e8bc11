' Part of the main form: it totals the start pack selection, edits clothing stat files under the
' server folder and guards the food dialog. Each file handler first checks serverPathString and
' stops with a warning when the path is blank or has no EcoServer.exe. Loading fills dbClothing
' from the AutoGen Clothing .cs files and enables the save button. Saving writes each grid row
' into a "<name>.override.cs" file under the UserCode folder. Columns 6 and 7 of dbClothing work
' as a pair, so the saved description can be found and replaced in the file. Two milk checkboxes
' are kept from being checked together.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Player Start Pack Sums"
    ''' <summary>
    ''' Totals the player start pack picks across seven grids and shows the total in
    ''' lblSelectedItems. A row counts only when its third cell compares equal to "True" and its
    ''' second cell is numeric; rows failing either test add nothing.
    ''' </summary>
    Private Sub MakePlayerSums()
        Dim TotalItems As Integer = 0
        Dim x As Integer

        ' In the Food, Seeds, Blocks, Items and SkillScrolls grids each picked row adds exactly 1,
        ' whatever amount its second cell holds.
        For x = 0 To dbPSPFood.Rows.Count - 1
            If dbPSPFood.Rows(x).Cells(2).Value = "True" Then
                If IsNumeric(dbPSPFood.Rows(x).Cells(1).Value) Then
                    TotalItems = TotalItems + 1
                End If
            End If
        Next
        '-------------------------------
        For x = 0 To dbPSPSeeds.Rows.Count - 1
            If dbPSPSeeds.Rows(x).Cells(2).Value = "True" Then
                If IsNumeric(dbPSPSeeds.Rows(x).Cells(1).Value) Then
                    TotalItems = TotalItems + 1
                End If
            End If
        Next
        '-------------------------------
        For x = 0 To dbPSPBlocks.Rows.Count - 1
            If dbPSPBlocks.Rows(x).Cells(2).Value = "True" Then
                If IsNumeric(dbPSPBlocks.Rows(x).Cells(1).Value) Then
                    TotalItems = TotalItems + 1
                End If
            End If
        Next
        '-------------------------------
        For x = 0 To dbPSPItems.Rows.Count - 1
            If dbPSPItems.Rows(x).Cells(2).Value = "True" Then
                If IsNumeric(dbPSPItems.Rows(x).Cells(1).Value) Then
                    TotalItems = TotalItems + 1
                End If
            End If
        Next
        '-------------------------------
        For x = 0 To dbPSPTools.Rows.Count - 1
            ' Tools and Vehicles add the amount in the second cell instead of 1. A tool row picked
            ' with amount 3 adds 3, while a food row with amount 3 adds only 1.
            If (dbPSPTools.Rows(x).Cells(2).Value = "True") Then
                If (dbPSPTools.Rows(x).Cells(2).Value = "True") Then
                    If IsNumeric(dbPSPTools.Rows(x).Cells(1).Value) Then
                        TotalItems = TotalItems + dbPSPTools.Rows(x).Cells(1).Value
                    End If
                End If
            End If
        Next
        '-------------------------------
        For x = 0 To dbPSPVehicles.Rows.Count - 1
            If (dbPSPVehicles.Rows(x).Cells(2).Value = "True") Then
                If (dbPSPVehicles.Rows(x).Cells(2).Value = "True") Then
                    If IsNumeric(dbPSPVehicles.Rows(x).Cells(1).Value) Then
                        TotalItems = TotalItems + dbPSPVehicles.Rows(x).Cells(1).Value
                    End If
                End If
            End If
        Next
        '-------------------------------
        For x = 0 To dbPSPSkillScrolls.Rows.Count - 1
            If dbPSPSkillScrolls.Rows(x).Cells(2).Value = "True" Then
                If IsNumeric(dbPSPSkillScrolls.Rows(x).Cells(1).Value) Then
                    TotalItems = TotalItems + 1
                End If
            End If
        Next
        ' The Integer total is turned into text when it is assigned to the label.
        lblSelectedItems.Text = TotalItems
    End Sub

#End Region
#Region "Clothing"
    ''' <summary>
    ''' Rebuilds dbClothing from the clothing .cs files on the server, one row per file, after the
    ''' server path passes the same checks used by the save and food handlers.
    ''' </summary>
    Private Sub btnLoadClothes_Click(sender As Object, e As EventArgs) Handles btnLoadClothes.Click
        Dim ErrorMsg As String = ""

        ' Spaces are removed before the test, so a path made only of blanks counts as empty.
        If Replace(serverPathString, " ", "") = "" Then
            If ErrorMsg = "" Then
                ErrorMsg = "Eco Server Path is not valid."
            Else
                ErrorMsg = ErrorMsg & vbNewLine & "Eco Server Path is not valid."
            End If
        Else
            ' An error is raised when the folder is missing or holds no EcoServer.exe.
            If Not System.IO.Directory.Exists(serverPathString) Or Not System.IO.File.Exists(serverPathString & "\EcoServer.exe") Then
                If Not System.IO.File.Exists(serverPathString & "\EcoServer.exe") Then
                    If ErrorMsg = "" Then
                        ErrorMsg = "Eco Server Path is not valid."
                    Else
                        ErrorMsg = ErrorMsg & vbNewLine & "Eco Server Path is not valid."
                    End If
                End If
            End If
        End If


        ' Any error stops the load before the grid is touched.
        If ErrorMsg <> "" Then
            MessageBox.Show(ErrorMsg, "Found some Errors", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else

            Dim clothingFolder As String = serverPathString
            ' The subfolder is joined without a doubled separator: "C:\Eco\" and "C:\Eco" both
            ' give "C:\Eco\Mods\__core__\AutoGen\Clothing".
            If clothingFolder.EndsWith("/") = True Or clothingFolder.EndsWith("\") = True Then
                clothingFolder = serverPathString & "Mods\__core__\AutoGen\Clothing"
            Else
                clothingFolder = serverPathString & "\Mods\__core__\AutoGen\Clothing"
            End If
            ' When a UserCode copy of the folder exists it is read instead of the core one, and
            ' only the files in that folder are listed.
            If System.IO.Directory.Exists(Replace(clothingFolder, "__core__", "UserCode")) Then
                clothingFolder = Replace(clothingFolder, "__core__", "UserCode")
            End If

            If dbClothing.Rows.Count > 0 Then
                ' The second button, No, is the default, so pressing Enter keeps the current rows
                ' and any edits in them.
                If MessageBox.Show("Are you sure you want to reload the Clothing list?" & vbNewLine & "Reloading the Clothing List any changes you may did, will be lost.", "Reload Clothing List", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
            End If
            ' Rows are only cleared once the user has agreed or the grid was already empty.
            dbClothing.Rows.Clear()

            Dim folderAutoGen As New System.IO.DirectoryInfo(clothingFolder)
            ' Only the top level of the folder is read, and only entries whose full name ends in
            ' ".cs" become rows.
            For Each tmpfileFound As System.IO.FileSystemInfo In folderAutoGen.EnumerateFileSystemInfos
                If tmpfileFound.FullName.EndsWith(".cs") = True Then

                    dbClothing.Rows.Add()
                    ' Both ".cs" and ".override" are removed from the file name, so
                    ' "ExampleItem.override.cs" and "ExampleItem.cs" both give the row name
                    ' "ExampleItem".
                    dbClothing.Rows(dbClothing.Rows.Count - 1).Cells(0).Value = Replace(Replace(tmpfileFound.Name, ".cs", ""), ".override", "")

                    Dim temp As ArrayList = ClothingAtrib(tmpfileFound.FullName)
                    dbClothing.Rows(dbClothing.Rows.Count - 1).Cells(1).Value = temp(0) '------- Max Calorie
                    dbClothing.Rows(dbClothing.Rows.Count - 1).Cells(2).Value = temp(1) '------- Max Carry Weight
                    dbClothing.Rows(dbClothing.Rows.Count - 1).Cells(3).Value = temp(2) '------- Calorie Rate
                    dbClothing.Rows(dbClothing.Rows.Count - 1).Cells(4).Value = temp(3) '------- Movement Speed
                    dbClothing.Rows(dbClothing.Rows.Count - 1).Cells(5).Value = temp(4) '------- Detection Range
                    ' Quotes are stripped for display. On save, Localizer.DoStr("...") wraps the
                    ' text in quotes again, so the stripped form is what must match the file.
                    dbClothing.Rows(dbClothing.Rows.Count - 1).Cells(6).Value = Replace(temp(5), """", "") '------- Description
                    dbClothing.Rows(dbClothing.Rows.Count - 1).Cells(7).Value = Replace(temp(5), """", "") '------- Original Description (hidden)

                    ' The check is case sensitive: only names ending in lowercase "pack" keep the
                    ' Max Carry Weight cell editable. All other rows get it locked and blacked
                    ' out.
                    If Not dbClothing.Rows(dbClothing.Rows.Count - 1).Cells(0).Value.ToString.EndsWith("pack") Then
                        dbClothing.Rows(dbClothing.Rows.Count - 1).Cells(2).ReadOnly = True
                        dbClothing.Rows(dbClothing.Rows.Count - 1).Cells(2).Style.BackColor = Color.Black
                    End If
                End If
            Next
            ' Save is enabled only here, after a load has filled the grid.
            btnSaveClothes.Enabled = True

        End If
    End Sub
    ''' <summary>
    ''' Writes every dbClothing row into its override file. Any exception inside the Try hides the
    ''' progress bar and shows a generic error box.
    ''' </summary>
    Private Sub btnSaveClothes_Click(sender As Object, e As EventArgs) Handles btnSaveClothes.Click
        Try
            Dim ErrorMsg As String = ""

            If Replace(serverPathString, " ", "") = "" Then
                If ErrorMsg = "" Then
                    ErrorMsg = "Eco Server Path is not valid."
                Else
                    ErrorMsg = ErrorMsg & vbNewLine & "Eco Server Path is not valid."
                End If
            Else
                If Not System.IO.Directory.Exists(serverPathString) Or Not System.IO.File.Exists(serverPathString & "\EcoServer.exe") Then
                    If Not System.IO.File.Exists(serverPathString & "\EcoServer.exe") Then
                        If ErrorMsg = "" Then
                            ErrorMsg = "Eco Server Path is not valid."
                        Else
                            ErrorMsg = ErrorMsg & vbNewLine & "Eco Server Path is not valid."
                        End If
                    End If
                End If
            End If

            ' The cells are cleaned even when the path check has failed, so the grid changes
            ' before the error is shown.
            For x = 0 To dbClothing.Rows.Count - 1
                ' Spaces inside a value are removed too, so "1 000" becomes "1000" before the
                ' numeric test.
                dbClothing.Rows(x).Cells(1).Value = Replace(dbClothing.Rows(x).Cells(1).Value, " ", "")
                dbClothing.Rows(x).Cells(2).Value = Replace(dbClothing.Rows(x).Cells(2).Value, " ", "")
                dbClothing.Rows(x).Cells(3).Value = Replace(dbClothing.Rows(x).Cells(3).Value, " ", "")
                dbClothing.Rows(x).Cells(4).Value = Replace(dbClothing.Rows(x).Cells(4).Value, " ", "")
                dbClothing.Rows(x).Cells(5).Value = Replace(dbClothing.Rows(x).Cells(5).Value, " ", "")
                Dim NotNumber As Boolean = False
                ' A non-numeric value is blanked rather than rejected. A blank cell leaves that
                ' stat out of the written dictionary.
                If Not IsNumeric(dbClothing.Rows(x).Cells(1).Value) Then
                    NotNumber = True
                    dbClothing.Rows(x).Cells(1).Value = ""
                Else
                    dbClothing.Rows(x).Cells(1).Value = dbClothing.Rows(x).Cells(1).Value
                End If
                If Not IsNumeric(dbClothing.Rows(x).Cells(2).Value) Then
                    NotNumber = True
                    dbClothing.Rows(x).Cells(2).Value = ""
                Else
                    dbClothing.Rows(x).Cells(2).Value = dbClothing.Rows(x).Cells(2).Value
                End If
                If Not IsNumeric(dbClothing.Rows(x).Cells(3).Value) Then
                    NotNumber = True
                    dbClothing.Rows(x).Cells(3).Value = ""
                Else
                    dbClothing.Rows(x).Cells(3).Value = dbClothing.Rows(x).Cells(3).Value
                End If
                If Not IsNumeric(dbClothing.Rows(x).Cells(4).Value) Then
                    NotNumber = True
                    dbClothing.Rows(x).Cells(4).Value = ""
                Else
                    dbClothing.Rows(x).Cells(4).Value = dbClothing.Rows(x).Cells(4).Value
                End If
                If Not IsNumeric(dbClothing.Rows(x).Cells(5).Value) Then
                    NotNumber = True
                    dbClothing.Rows(x).Cells(5).Value = ""
                Else
                    dbClothing.Rows(x).Cells(5).Value = dbClothing.Rows(x).Cells(5).Value
                End If
                ' The row turns white only when all five stat cells are numeric; otherwise its
                ' back color is left as it was.
                If NotNumber = False Then
                    dbClothing.Rows(x).DefaultCellStyle.BackColor = Color.White
                End If
            Next
            If ErrorMsg <> "" Then
                MessageBox.Show(ErrorMsg, "Found some Errors", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else

                ' Unlike the load, the target is always the UserCode folder, so core files are
                ' never overwritten.
                Dim clothingFolder As String = serverPathString
                If clothingFolder.EndsWith("/") = True Or clothingFolder.EndsWith("\") = True Then
                    clothingFolder = serverPathString & "Mods\UserCode\AutoGen\Clothing"
                Else
                    clothingFolder = serverPathString & "\Mods\UserCode\AutoGen\Clothing"
                End If
                If System.IO.Directory.Exists(Replace(clothingFolder, "__core__", "UserCode")) Then
                    clothingFolder = Replace(clothingFolder, "__core__", "UserCode")
                End If
                ' The bar is reset and shown before the loop so it can advance once per row.
                ProgressBar1.Value = 0
                ProgressBar1.Visible = True
                For x = 0 To dbClothing.Rows.Count - 1
                    ' Every row is written to "<name>.override.cs" in that folder. A row loaded
                    ' from the core folder has none yet, so its core file is copied there first.
                    Dim tempFile As String = clothingFolder & "\" & dbClothing.Rows(x).Cells(0).Value & ".override.cs"
                    If Not System.IO.File.Exists(tempFile) Then System.IO.Directory.CreateDirectory(clothingFolder) : System.IO.File.Copy(Replace(Replace(tempFile, ".override.cs", ".cs"), "UserCode", "__core__"), tempFile)
                    ' The whole file is read into memory and the reader is closed before the same
                    ' path is opened for writing below.
                    Dim clothing_file As New StreamReader(tempFile)
                    Dim clothing_file_body As String
                    clothing_file_body = clothing_file.ReadToEnd()
                    clothing_file.Close()
                    clothing_file.Dispose()

                    ' Builds one dictionary line per filled stat cell. With 500 in column 1, blank
                    ' column 2 and 1.2 in column 3, MyFix holds two lines, "{
                    ' UserStatType.MaxCalories, 500}," then "{ UserStatType.CalorieRate, 1.2},".
                    Dim MyFix As String = ""
                    If Replace(dbClothing.Rows(x).Cells(1).Value, " ", "") <> "" Then
                        If MyFix = "" Then
                            MyFix = "{ UserStatType.MaxCalories, " & dbClothing.Rows(x).Cells(1).Value & "},"
                        Else
                            MyFix = MyFix & vbNewLine & "{ UserStatType.MaxCalories, " & dbClothing.Rows(x).Cells(1).Value & "},"
                        End If
                    End If
                    If Replace(dbClothing.Rows(x).Cells(2).Value, " ", "") <> "" Then
                        If MyFix = "" Then
                            MyFix = "{ UserStatType.MaxCarryWeight, " & dbClothing.Rows(x).Cells(2).Value & "},"
                        Else
                            MyFix = MyFix & vbNewLine & "{ UserStatType.MaxCarryWeight, " & dbClothing.Rows(x).Cells(2).Value & "},"
                        End If
                    End If
                    If Replace(dbClothing.Rows(x).Cells(3).Value, " ", "") <> "" Then
                        If MyFix = "" Then
                            MyFix = "{ UserStatType.CalorieRate, " & dbClothing.Rows(x).Cells(3).Value & "},"
                        Else
                            MyFix = MyFix & vbNewLine & "{ UserStatType.CalorieRate, " & dbClothing.Rows(x).Cells(3).Value & "},"
                        End If
                    End If
                    If Replace(dbClothing.Rows(x).Cells(4).Value, " ", "") <> "" Then
                        If MyFix = "" Then
                            MyFix = "{ UserStatType.MovementSpeed, " & dbClothing.Rows(x).Cells(4).Value & "},"
                        Else
                            MyFix = MyFix & vbNewLine & "{ UserStatType.MovementSpeed, " & dbClothing.Rows(x).Cells(4).Value & "},"
                        End If
                    End If
                    If Replace(dbClothing.Rows(x).Cells(5).Value, " ", "") <> "" Then
                        If MyFix = "" Then
                            MyFix = "{ UserStatType.DetectionRange, " & dbClothing.Rows(x).Cells(5).Value & "},"
                        Else
                            MyFix = MyFix & vbNewLine & "{ UserStatType.DetectionRange, " & dbClothing.Rows(x).Cells(5).Value & "},"
                        End If
                    End If

                    ' When every stat cell is blank, the file's stat block is left untouched.
                    If MyFix <> "" Then
                        ' CurFix is what GetFoodNutrition returns for the file body and the
                        ' flatStats header with its opening brace.
                        Dim CurFix As String = GetFoodNutrition(clothing_file_body, "private static Dictionary<UserStatType, float> flatStats = new Dictionary<UserStatType, float>()" & vbNewLine & "        {")
                        If CurFix <> "" Then
                            ' The old block is found only if the header, a line break, CurFix and
                            ' the eight-space "};" appear in the file exactly as built here.
                            ' Replace changes nothing when the text is not found.
                            clothing_file_body = Replace(clothing_file_body, "private static Dictionary<UserStatType, float> flatStats = new Dictionary<UserStatType, float>()" & vbNewLine & "        {" & vbNewLine & CurFix & "        };", "private static Dictionary<UserStatType, float> flatStats = new Dictionary<UserStatType, float>()" & vbNewLine & "        {" & vbNewLine & MyFix & vbNewLine & "        };")
                        Else
                            ' With no existing block, a new flatStats dictionary is inserted after
                            ' the Starter property line. That line must match exactly, spacing
                            ' included, or nothing is inserted.
                            clothing_file_body = Replace(clothing_file_body, "public override bool Starter            { get { return false ; } }", "public override bool Starter            { get { return false ; } }" & vbNewLine & vbNewLine & "        private static Dictionary<UserStatType, float> flatStats = new Dictionary<UserStatType, float>()" & vbNewLine & "        {" & vbNewLine & MyFix & vbNewLine & "        };")
                        End If
                    End If

                    If dbClothing.Rows(x).Cells(6).Value <> dbClothing.Rows(x).Cells(7).Value Then
                        ' Both description columns start equal. The file is searched for the
                        ' column 7 text and it is replaced with the column 6 text. Column 7 then
                        ' takes the new text, so it still holds what is in the file.
                        clothing_file_body = Replace(clothing_file_body, "Localizer.DoStr(""" & dbClothing.Rows(x).Cells(7).Value & """);", "Localizer.DoStr(""" & dbClothing.Rows(x).Cells(6).Value & """);")
                        dbClothing.Rows(x).Cells(7).Value = dbClothing.Rows(x).Cells(6).Value
                    End If

                    ' StreamWriter overwrites the override file with the edited body.
                    Dim sw As New StreamWriter(tempFile)
                    sw.Write(clothing_file_body)
                    sw.Close()
                    sw.Dispose()
                    Try
                        ' Progress is the share of rows done, rounded: with 3 rows it reads 33, 67
                        ' and then 100. A failure to set it is ignored so it cannot stop the save.
                        ProgressBar1.Value = Math.Round(((x + 1) * 100 / dbClothing.Rows.Count))
                    Catch ex As Exception

                    End Try
                Next
                ' The bar is forced to full and the form repainted so it shows 100 while the
                ' message box is open.
                ProgressBar1.Visible = True
                ProgressBar1.Value = 100
                Me.Refresh()
                MessageBox.Show("Clothes saved! Please restart your server and get dressed like a king!", "Clothes are saved", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ProgressBar1.Visible = False
                ProgressBar1.Value = 0
            End If

        Catch ex As Exception
            ' The bar is reset so a failed save does not leave it visible. Files written before
            ' the failure keep their new content.
            ProgressBar1.Visible = False
            ProgressBar1.Value = 0
            MessageBox.Show("Something went wrong. Please send me a message about it to investigate the error myself.", "Ooops", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
#End Region

#Region "My Food"
    ''' <summary>
    ''' Runs the same server path checks as the clothing handlers and only opens the food dialog
    ''' when they pass.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim ErrorMsg As String = ""

        If Replace(serverPathString, " ", "") = "" Then
            If ErrorMsg = "" Then
                ErrorMsg = "Eco Server Path is not valid."
            Else
                ErrorMsg = ErrorMsg & vbNewLine & "Eco Server Path is not valid."
            End If
        Else
            If Not System.IO.Directory.Exists(serverPathString) Or Not System.IO.File.Exists(serverPathString & "\EcoServer.exe") Then
                If Not System.IO.File.Exists(serverPathString & "\EcoServer.exe") Then
                    If ErrorMsg = "" Then
                        ErrorMsg = "Eco Server Path is not valid."
                    Else
                        ErrorMsg = ErrorMsg & vbNewLine & "Eco Server Path is not valid."
                    End If
                End If
            End If
        End If


        If ErrorMsg <> "" Then
            MessageBox.Show(ErrorMsg, "Found some Errors", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            ' ShowDialog is modal, so this handler waits until frmMyFood is closed.
            frmMyFood.ShowDialog()
        End If
    End Sub
#End Region

#Region "Milk Settings"
    ''' <summary>
    ''' Checking Yes clears No. Unchecking Yes does nothing, so both boxes may end up unchecked.
    ''' </summary>
    Private Sub ckMilkYes_CheckedChanged(sender As Object, e As EventArgs) Handles ckMilkYes.CheckedChanged
        If ckMilkYes.Checked = True Then
            ckMilkNo.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the Yes handler. Clearing the other box raises its CheckedChanged too, but that
    ''' handler acts only on a checked box, so the two never loop.
    ''' </summary>
    Private Sub ckMilkNo_CheckedChanged(sender As Object, e As EventArgs) Handles ckMilkNo.CheckedChanged
        If ckMilkNo.Checked = True Then
            ckMilkYes.Checked = False
        End If
    End Sub
#End Region

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The component container is released only on an explicit dispose, not during
        ' finalization.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form is disposed even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
