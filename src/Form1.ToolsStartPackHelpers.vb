' Handles two tabs of the form: saving tool durability into override files, and filling the
' starting-pack grids from the game's generated source files. The save path first checks the
' dbTools rows. For each ticked tool it then rewrites a divisor in
' Mods\UserCode\AutoGen\Tool\<name>.override.cs, copying the core file there when no override
' exists. The load path validates serverPathString, scans seven category folders under
' Mods\__core__\AutoGen into seven grids, then reads the default campsite inventory from
' PlayerDefaults and ticks the matching rows with their counts. All seven start-pack grids share
' handlers that call MakePlayerSums after edits, and the remaining handlers keep related
' checkboxes and text boxes enabled, cleared or filled in step.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Save Tools"
    ''' <summary>
    ''' Every row is checked before any file is touched, so one bad durability cell stops the whole
    ''' save and no override is written. Column 0 holds the tool name, column 1 the durability and
    ''' column 2 the tick that selects the row for saving.
    ''' </summary>
    Private Sub btnSaveTools_Click(sender As Object, e As EventArgs) Handles btnSaveTools.Click
        ' Error lines are joined with vbNewLine so that every bad tool is reported in a single
        ' message box.
        Dim _allErrors As String = ""


        For i As Integer = 0 To dbTools.Rows.Count - 1 Step 1
            ' Only ticked rows are rejected for a non-numeric durability. VB's And evaluates both
            ' sides, so both cells are read for every row.
            If Not (IsNumeric(dbTools.Rows(i).Cells(1).Value)) And (dbTools.Rows(i).Cells(2).Value = True) Then
                If _allErrors = "" Then
                    _allErrors = "Tool's (" & dbTools.Rows(i).Cells(0).Value & ") durability is not numeric."
                Else
                    _allErrors += vbNewLine & "Tool's (" & dbTools.Rows(i).Cells(0).Value & ") durability is not numeric."
                End If
            Else

                ' Valid rows are rounded in the grid before saving, so the value written into the
                ' file has no fraction. Math.Round rounds halves to even, so 12.5 becomes 12 and
                ' 13.5 becomes 14. An unticked row with non-numeric text also reaches here; the
                ' failed conversion is caught and the cell keeps its text.
                Try
                    dbTools.Rows(i).Cells(1).Value = System.Math.Round(dbTools.Rows(i).Cells(1).Value)
                Catch ex As Exception

                End Try


            End If
        Next
        ' Nothing is written when any ticked row failed, so a save is all-or-nothing with respect
        ' to validation.
        If _allErrors <> "" Then
            MessageBox.Show(_allErrors)
        Else
            Dim _SaveDirectory As String

            _SaveDirectory = serverPathString

            ' The trailing separator decides whether a backslash is inserted, so "D:\Server\" and
            ' "D:\Server" both give D:\Server\Mods\UserCode\AutoGen\Tool.
            If (_SaveDirectory.EndsWith("/")) Or (_SaveDirectory.EndsWith("\")) Then
                _SaveDirectory = serverPathString & "Mods\UserCode\AutoGen\Tool"
            Else
                _SaveDirectory = serverPathString & "\Mods\UserCode\AutoGen\Tool"
            End If
            ' The substitution changes the path only when serverPathString itself contains
            ' "__core__", and the altered path is used only if that folder exists.
            If System.IO.Directory.Exists(Replace(_SaveDirectory, "__core__", "UserCode")) Then
                _SaveDirectory = Replace(_SaveDirectory, "__core__", "UserCode")
            End If


            ' Second pass: all ticked rows are now known to be numeric and rounded, and only
            ' ticked rows have their files rewritten.
            For i As Integer = 0 To dbTools.Rows.Count - 1 Step 1
                If dbTools.Rows(i).Cells(2).Value = True Then
                    ' The core source path is derived from this one by swapping .override.cs for
                    ' .cs and UserCode for __core__, giving Mods\__core__\AutoGen\Tool\<name>.cs.
                    Dim _OverridePath As String = _SaveDirectory & "\" & dbTools.Rows(i).Cells(0).Value & ".override.cs"

                    ' A tool loaded from the core folder has no override yet, so its core file
                    ' is copied there first.
                    If Not System.IO.File.Exists(_OverridePath) Then System.IO.Directory.CreateDirectory(_SaveDirectory) : System.IO.File.Copy(Replace(Replace(_OverridePath, ".override.cs", ".cs"), "UserCode", "__core__"), _OverridePath)
                    ' The whole file is read into memory and the reader closed before the writer
                    ' below opens the same path for overwriting.
                    Dim SrReader As New System.IO.StreamReader(_OverridePath)
                    Dim _getText As String = SrReader.ReadToEnd()
                    SrReader.Close()
                    SrReader.Dispose()


                    ' The value searched for comes from the override being rewritten, so a later
                    ' save finds the divisor that the previous one wrote.
                    Dim _OrginalValue As String = Get_Durability(_OverridePath)


                    ' The text only changes if the override holds exactly "DurabilityMax / <value
                    ' read above>f". For example, "DurabilityMax / 500f" becomes "DurabilityMax
                    ' / 750f" for a cell value of 750. If the DurabilityRate line is not in its exact
                    ' form, nothing matches and the file is written back unchanged.
                    _getText = Replace(_getText, "DurabilityMax / " & _OrginalValue & "f", "DurabilityMax / " & dbTools.Rows(i).Cells(1).Value & "f")

                    ' A StreamWriter on an existing path truncates it, so the file ends up holding
                    ' exactly the edited text.
                    Dim objWriter2 As New System.IO.StreamWriter(_OverridePath)

                    objWriter2.Write(_getText)

                    objWriter2.Close()
                    objWriter2.Dispose()

                End If
            Next
            ' Load_Tools runs after the confirmation and only once every ticked override has been
            ' written.
            MessageBox.Show("Tool Durability applied successfuly", "Tool Durability")
            Load_Tools()
        End If
    End Sub

#End Region
#Region "Start Pack and Form Helpers"

    ''' <summary>
    ''' Only ever sets the six cart boxes to checked; this handler never unticks them.
    ''' </summary>
    Private Sub btnCheckAllCarts_Click(sender As Object, e As EventArgs) Handles btnCheckAllCarts.Click
        ckCarts_Maximum.Checked = True
        ckCarts_PoweredCart.Checked = True
        ckCarts_SmallWood.Checked = True
        ckCarts_SteamTruck.Checked = True
        ckCarts_Truck.Checked = True
        ckCarts_WoodCart.Checked = True
    End Sub

    ''' <summary>
    ''' Rebuilds all seven start-pack grids from disk. It validates the server path, lists the
    ''' generated source files of each category, and then marks the rows found in the default
    ''' campsite inventory with their counts.
    ''' </summary>
    Private Sub btnLoadAllItems_Click(sender As Object, e As EventArgs) Handles btnLoadAllItems.Click
        Dim _allerrors As String = ""
        ' A path made only of spaces counts as empty once the spaces are removed.
        If Replace(serverPathString, " ", "") = "" Then
            If _allerrors = "" Then
                _allerrors = "Eco Server Path is not valid."
            Else
                _allerrors += vbNewLine & "Eco Server Path is not valid."
            End If
        Else
            ' A directory is accepted only when it holds EcoServer.exe.
            If Not System.IO.Directory.Exists(serverPathString) Or Not System.IO.File.Exists(serverPathString & "\EcoServer.exe") Then

                ' A missing directory also makes this file check fail, so the error is raised
                ' whenever EcoServer.exe is not found directly under serverPathString.
                If Not System.IO.File.Exists(serverPathString & "\EcoServer.exe") Then
                    If _allerrors = "" Then
                        _allerrors = "Eco Server Path is not valid."
                    Else
                        _allerrors += vbNewLine & "Eco Server Path is not valid."
                    End If
                End If
            End If
        End If

        ' Any error stops the load before the grids are touched.
        If _allerrors <> "" Then
            MessageBox.Show(_allerrors, "Found some Errors", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            Dim _MainPath As String = serverPathString
            ' Same separator handling as the tool save, but ending in a backslash so category
            ' names can be appended directly.
            If (_MainPath.EndsWith("/")) Or (_MainPath.EndsWith("\")) Then
                _MainPath = serverPathString & "Mods\__core__\AutoGen\"
            Else
                _MainPath = serverPathString & "\Mods\__core__\AutoGen\"
            End If

            ' Confirmation is asked only when some grid already has rows. No is the default
            ' button, and choosing it leaves every grid as it is.
            If dbPSPBlocks.Rows.Count > 0 Or dbPSPFood.Rows.Count > 0 Or
                dbPSPItems.Rows.Count > 0 Or dbPSPSeeds.Rows.Count > 0 Or
                dbPSPSkillScrolls.Rows.Count > 0 Or dbPSPTools.Rows.Count > 0 Or
                dbPSPVehicles.Rows.Count > 0 Then
                If MessageBox.Show("Are you sure you want to reload the Items?" & vbNewLine & "Reloading the Items, any changes you may did will be lost.", "Reload Items List", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
            End If
            ' The position of each name matters. The index i2 below, not the name, chooses the
            ' grid: 0 is Food, 1 Seed and so on up to 6, Tech, which fills the skill scroll grid.
            ' Reordering this list would send files to the wrong grids.
            Dim _Catagories As New ArrayList
            _Catagories.Clear()
            _Catagories.Add("Food")
            _Catagories.Add("Seed")
            _Catagories.Add("Block")
            _Catagories.Add("Item")
            _Catagories.Add("Tool")
            _Catagories.Add("Vehicle")
            _Catagories.Add("Tech")
            ' Every grid is emptied, so a reload never keeps earlier counts or ticks.
            dbPSPBlocks.Rows.Clear()
            dbPSPFood.Rows.Clear()
            dbPSPItems.Rows.Clear()
            dbPSPSeeds.Rows.Clear()
            dbPSPSkillScrolls.Rows.Clear()
            dbPSPTools.Rows.Clear()
            dbPSPVehicles.Rows.Clear()

            ' Two fixed entries go into the Items grid first, with their class names already in
            ' column 3. This lets them match the campsite inventory without depending on the file
            ' scan.
            dbPSPItems.Rows.Add()
            ' Grid columns are: 0 the name, 1 the count (left blank until a campsite match), 2 the
            ' tick stored as text, and 3 the class name used for matching.
            dbPSPItems.Rows(dbPSPItems.Rows.Count - 1).Cells(0).Value = "PropertyClaim"
            dbPSPItems.Rows(dbPSPItems.Rows.Count - 1).Cells(1).Value = ""
            dbPSPItems.Rows(dbPSPItems.Rows.Count - 1).Cells(2).Value = "False"
            dbPSPItems.Rows(dbPSPItems.Rows.Count - 1).Cells(3).Value = "PropertyClaimItem"

            dbPSPItems.Rows.Add()
            dbPSPItems.Rows(dbPSPItems.Rows.Count - 1).Cells(0).Value = "TorchStand"
            dbPSPItems.Rows(dbPSPItems.Rows.Count - 1).Cells(1).Value = ""
            dbPSPItems.Rows(dbPSPItems.Rows.Count - 1).Cells(2).Value = "False"
            dbPSPItems.Rows(dbPSPItems.Rows.Count - 1).Cells(3).Value = "TorchStandItem"


            ' Each .cs file becomes one row named after the file. Column 3 gets the class name
            ' only when the source declares class <name>Item, or class <name>SkillScroll for Tech.
            ' For example, Bread.cs containing "class BreadItem" gives a Food row Bread with class
            ' BreadItem.
            For i2 As Integer = 0 To _Catagories.Count - 1 Step 1
                ' A missing category folder is skipped, and its grid stays empty.
                If Not System.IO.Directory.Exists(_MainPath & _Catagories(i2)) Then Continue For
                Dim objDir = New System.IO.DirectoryInfo(_MainPath & _Catagories(i2))
                ' EnumerateFileSystemInfos returns the entries of this folder only, not of deeper
                ' levels, and anything whose full name ends in .cs is taken.
                For Each file As System.IO.FileSystemInfo In objDir.EnumerateFileSystemInfos
                    If file.FullName.EndsWith(".cs") Then
                        If i2 = 0 Then '----------------------------------Food
                            dbPSPFood.Rows.Add()
                            ' Replace removes every ".cs" in the name, not only the suffix.
                            dbPSPFood.Rows(dbPSPFood.Rows.Count - 1).Cells(0).Value = Replace(file.Name, ".cs", "")
                            Dim Reader As New System.IO.StreamReader(file.FullName)
                            Dim _source As String = Reader.ReadToEnd()
                            Reader.Close()
                            Reader.Dispose()

                            ' A row whose source lacks the class keeps an empty column 3 and
                            ' cannot match a named campsite entry.
                            If _source.Contains("class " & dbPSPFood.Rows(dbPSPFood.Rows.Count - 1).Cells(0).Value & "Item") Then
                                dbPSPFood.Rows(dbPSPFood.Rows.Count - 1).Cells(3).Value = dbPSPFood.Rows(dbPSPFood.Rows.Count - 1).Cells(0).Value & "Item"
                            End If

                        ElseIf i2 = 1 Then '----------------------------------Seed
                            dbPSPSeeds.Rows.Add()
                            dbPSPSeeds.Rows(dbPSPSeeds.Rows.Count - 1).Cells(0).Value = Replace(file.Name, ".cs", "")
                            Dim Reader As New System.IO.StreamReader(file.FullName)
                            Dim _source As String = Reader.ReadToEnd()
                            Reader.Close()
                            Reader.Dispose()

                            If _source.Contains("class " & dbPSPSeeds.Rows(dbPSPSeeds.Rows.Count - 1).Cells(0).Value & "Item") Then
                                dbPSPSeeds.Rows(dbPSPSeeds.Rows.Count - 1).Cells(3).Value = dbPSPSeeds.Rows(dbPSPSeeds.Rows.Count - 1).Cells(0).Value & "Item"
                            End If

                        ElseIf i2 = 2 Then '----------------------------------Block
                            dbPSPBlocks.Rows.Add()
                            dbPSPBlocks.Rows(dbPSPBlocks.Rows.Count - 1).Cells(0).Value = Replace(file.Name, ".cs", "")
                            Dim Reader As New System.IO.StreamReader(file.FullName)
                            Dim _source As String = Reader.ReadToEnd()
                            Reader.Close()
                            Reader.Dispose()

                            If _source.Contains("class " & dbPSPBlocks.Rows(dbPSPBlocks.Rows.Count - 1).Cells(0).Value & "Item") Then
                                dbPSPBlocks.Rows(dbPSPBlocks.Rows.Count - 1).Cells(3).Value = dbPSPBlocks.Rows(dbPSPBlocks.Rows.Count - 1).Cells(0).Value & "Item"
                            End If

                        ElseIf i2 = 3 Then '----------------------------------Item
                            dbPSPItems.Rows.Add()
                            dbPSPItems.Rows(dbPSPItems.Rows.Count - 1).Cells(0).Value = Replace(file.Name, ".cs", "")
                            Dim Reader As New System.IO.StreamReader(file.FullName)
                            Dim _source As String = Reader.ReadToEnd()
                            Reader.Close()
                            Reader.Dispose()

                            If _source.Contains("class " & dbPSPItems.Rows(dbPSPItems.Rows.Count - 1).Cells(0).Value & "Item") Then
                                dbPSPItems.Rows(dbPSPItems.Rows.Count - 1).Cells(3).Value = dbPSPItems.Rows(dbPSPItems.Rows.Count - 1).Cells(0).Value & "Item"
                            End If

                        ElseIf i2 = 4 Then '----------------------------------Tool
                            dbPSPTools.Rows.Add()
                            dbPSPTools.Rows(dbPSPTools.Rows.Count - 1).Cells(0).Value = Replace(file.Name, ".cs", "")
                            Dim Reader As New System.IO.StreamReader(file.FullName)
                            Dim _source As String = Reader.ReadToEnd()
                            Reader.Close()
                            Reader.Dispose()

                            If _source.Contains("class " & dbPSPTools.Rows(dbPSPTools.Rows.Count - 1).Cells(0).Value & "Item") Then
                                dbPSPTools.Rows(dbPSPTools.Rows.Count - 1).Cells(3).Value = dbPSPTools.Rows(dbPSPTools.Rows.Count - 1).Cells(0).Value & "Item"
                            End If

                        ElseIf i2 = 5 Then '----------------------------------Vehicle
                            dbPSPVehicles.Rows.Add()
                            dbPSPVehicles.Rows(dbPSPVehicles.Rows.Count - 1).Cells(0).Value = Replace(file.Name, ".cs", "")
                            Dim Reader As New System.IO.StreamReader(file.FullName)
                            Dim _source As String = Reader.ReadToEnd()
                            Reader.Close()
                            Reader.Dispose()

                            If _source.Contains("class " & dbPSPVehicles.Rows(dbPSPVehicles.Rows.Count - 1).Cells(0).Value & "Item") Then
                                dbPSPVehicles.Rows(dbPSPVehicles.Rows.Count - 1).Cells(3).Value = dbPSPVehicles.Rows(dbPSPVehicles.Rows.Count - 1).Cells(0).Value & "Item"
                            End If

                        ElseIf i2 = 6 Then '----------------------------------Tech
                            dbPSPSkillScrolls.Rows.Add()
                            dbPSPSkillScrolls.Rows(dbPSPSkillScrolls.Rows.Count - 1).Cells(0).Value = Replace(file.Name, ".cs", "")
                            Dim Reader As New System.IO.StreamReader(file.FullName)
                            Dim _source As String = Reader.ReadToEnd()
                            Reader.Close()
                            Reader.Dispose()

                            ' Tech files match on SkillScroll rather than Item, and rows without
                            ' such a class are removed further down.
                            If _source.Contains("class " & dbPSPSkillScrolls.Rows(dbPSPSkillScrolls.Rows.Count - 1).Cells(0).Value & "SkillScroll") Then
                                dbPSPSkillScrolls.Rows(dbPSPSkillScrolls.Rows.Count - 1).Cells(3).Value = dbPSPSkillScrolls.Rows(dbPSPSkillScrolls.Rows.Count - 1).Cells(0).Value & "SkillScroll"
                            End If

                        End If

                    End If
                Next
            Next


ReStart:
            ' Removing a row shifts later rows up while the For bound stays fixed, so after each
            ' removal the scan restarts from row 0. It ends after a full pass removes nothing. A
            ' cell that was never assigned is Nothing, which VB compares as equal to "", so those
            ' rows are removed too.
            For i As Integer = 0 To dbPSPSkillScrolls.Rows.Count - 1 Step 1
                If dbPSPSkillScrolls.Rows(i).Cells(3).Value = "" Then
                    dbPSPSkillScrolls.Rows.RemoveAt(i)
                    GoTo ReStart
                End If
            Next


            ' The UserCode override is preferred when it exists; otherwise the core
            ' PlayerDefaults.cs is read. The existence check always inserts a backslash after
            ' serverPathString.
            Dim _PlayerDefaultsPath As String = serverPathString
            If (_PlayerDefaultsPath.EndsWith("/")) Or (_PlayerDefaultsPath.EndsWith("\")) Then
                _PlayerDefaultsPath = serverPathString & "Mods\__core__\Player\PlayerDefaults.cs"
                If System.IO.File.Exists(serverPathString & "\Mods\UserCode\Player\PlayerDefaults.override.cs") Then
                    _PlayerDefaultsPath = serverPathString & "\Mods\UserCode\Player\PlayerDefaults.override.cs"
                End If
            Else
                If System.IO.File.Exists(serverPathString & "\Mods\UserCode\Player\PlayerDefaults.override.cs") Then
                    _PlayerDefaultsPath = serverPathString & "\Mods\UserCode\Player\PlayerDefaults.override.cs"
                Else
                    _PlayerDefaultsPath = serverPathString & "\Mods\__core__\Player\PlayerDefaults.cs"
                End If
            End If

            ' _iCaught turns on at the GetDefaultCampsiteInventory signature and stays on, so only
            ' lines from that point are parsed. Matching depends on exact indentation: four spaces
            ' before the signature, twelve before each entry and eight before the closing "};".
            Dim _iCaught As Boolean = False
            Dim _CampSite As New ArrayList
            _CampSite.Clear()
            ' ReadLines streams the file, and the GoTo leaves the loop at the closing brace, so
            ' the rest of the file is not read. If that brace is never found, reading continues to
            ' the end and any later entry lines are collected as well.
            For Each line As String In System.IO.File.ReadLines(_PlayerDefaultsPath)
                If line.StartsWith("    public static Dictionary<Type, int> GetDefaultCampsiteInventory()") Then
                    _iCaught = True
                End If

                If _iCaught = True Then
                    If line.StartsWith("            { typeof") Then
                        ' This turns "            { typeof(XItem), 5 }," into "XItem;5;". An entry
                        ' with no trailing comma ends in "}", which becomes ";" as well.
                        _CampSite.Add(Replace(Replace(Replace(Replace(Replace(line, "            { typeof(", ""), "), ", ";"), "},", ";"), "}", ";"), " ", ""))
                    ElseIf line = "        };" Then
                        GoTo end1
                    End If
                End If
            Next
end1:

            ' Utilities.Split_Array is applied to each "Class;Count;" string. Element 0 is
            ' compared with column 3 and element 1 is written as the count.
            For i As Integer = 0 To _CampSite.Count - 1 Step 1
                Dim _Temp As ArrayList = Utilities.Split_Array(_CampSite(i))

                ' Each campsite entry is searched for in all seven grids. Continue For applies to
                ' this inner loop, so the scan carries on through the rest of the grid and every
                ' row with that class name is updated. For example, "WoodItem;20;" sets count 20
                ' and the text "True" on every row whose column 3 is WoodItem.
                For i2 = 0 To dbPSPFood.Rows.Count - 1 Step 1
                    If dbPSPFood.Rows(i2).Cells(3).Value = _Temp(0) Then
                        dbPSPFood.Rows(i2).Cells(1).Value = _Temp(1)
                        dbPSPFood.Rows(i2).Cells(2).Value = "True"
                        Continue For
                    End If
                Next

                For i2 = 0 To dbPSPSeeds.Rows.Count - 1 Step 1
                    If dbPSPSeeds.Rows(i2).Cells(3).Value = _Temp(0) Then
                        dbPSPSeeds.Rows(i2).Cells(1).Value = _Temp(1)
                        dbPSPSeeds.Rows(i2).Cells(2).Value = "True"
                        Continue For
                    End If
                Next

                For i2 = 0 To dbPSPBlocks.Rows.Count - 1 Step 1
                    If dbPSPBlocks.Rows(i2).Cells(3).Value = _Temp(0) Then
                        dbPSPBlocks.Rows(i2).Cells(1).Value = _Temp(1)
                        dbPSPBlocks.Rows(i2).Cells(2).Value = "True"
                        Continue For
                    End If
                Next

                For i2 = 0 To dbPSPItems.Rows.Count - 1 Step 1
                    If dbPSPItems.Rows(i2).Cells(3).Value = _Temp(0) Then
                        dbPSPItems.Rows(i2).Cells(1).Value = _Temp(1)
                        dbPSPItems.Rows(i2).Cells(2).Value = "True"
                        Continue For
                    End If
                Next


                For i2 = 0 To dbPSPTools.Rows.Count - 1 Step 1
                    If dbPSPTools.Rows(i2).Cells(3).Value = _Temp(0) Then
                        dbPSPTools.Rows(i2).Cells(1).Value = _Temp(1)
                        dbPSPTools.Rows(i2).Cells(2).Value = "True"
                        Continue For
                    End If
                Next

                For i2 = 0 To dbPSPVehicles.Rows.Count - 1 Step 1
                    If dbPSPVehicles.Rows(i2).Cells(3).Value = _Temp(0) Then
                        dbPSPVehicles.Rows(i2).Cells(1).Value = _Temp(1)
                        dbPSPVehicles.Rows(i2).Cells(2).Value = "True"
                        Continue For
                    End If
                Next

                For i2 = 0 To dbPSPSkillScrolls.Rows.Count - 1 Step 1
                    If dbPSPSkillScrolls.Rows(i2).Cells(3).Value = _Temp(0) Then
                        dbPSPSkillScrolls.Rows(i2).Cells(1).Value = _Temp(1)
                        dbPSPSkillScrolls.Rows(i2).Cells(2).Value = "True"
                        Continue For
                    End If
                Next

            Next

            ' MakePlayerSums runs once here, after all counts and ticks are in place.
            MakePlayerSums()
        End If
    End Sub

    ''' <summary>
    ''' Restores settings from a chosen .esec file; a cancelled dialog changes nothing.
    ''' </summary>
    Private Sub btnLoad_Click(sender As Object, e As EventArgs) Handles btnLoad.Click
        OpenFileDialog1.Title = "Which settings you want to restore?"
        OpenFileDialog1.InitialDirectory = 0
        OpenFileDialog1.Filter = "Eco Server Extra Configuration|*.esec"
        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            LoadFile(OpenFileDialog1.FileName)
        End If
    End Sub


    ''' <summary>
    ''' Keeps the two height-limit choices exclusive by clearing the enable option when disable is
    ''' ticked.
    ''' </summary>
    Private Sub ckDisableHeightLimit_CheckedChanged(sender As Object, e As EventArgs)
        If rbDisableHeightLimit.Checked Then
            rbEnableHeightLimit.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' The mirror of the handler above: it clears the disable option when enable is ticked.
    ''' </summary>
    Private Sub ckEnableHeightLimit_CheckedChanged(sender As Object, e As EventArgs)
        If rbEnableHeightLimit.Checked Then
            rbDisableHeightLimit.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Switches between one shared cart weight and one weight per vehicle. When ticked, the shared
    ''' box is cleared and disabled, and the five vehicle boxes are enabled and filled with preset
    ''' values. When unticked, the shared box is enabled with its preset and the five vehicle boxes
    ''' are cleared and disabled, so only enabled boxes hold text.
    ''' </summary>
    Private Sub ckWeightIndependently_CheckedChanged(sender As Object, e As EventArgs) Handles ckWeightIndependently.CheckedChanged
        If ckWeightIndependently.Checked Then
            txtWeightCarts.Clear()
            txtWeightCarts.Enabled = False
            txtWeightSmallWoodCart.Clear()
            txtWeightWoodCart.Clear()
            txtWeightPoweredCart.Clear()
            txtWeightSteamTruck.Clear()
            txtWeightTruck.Clear()
            txtWeightSmallWoodCart.Enabled = True
            txtWeightWoodCart.Enabled = True
            txtWeightPoweredCart.Enabled = True
            txtWeightSteamTruck.Enabled = True
            txtWeightTruck.Enabled = True
            txtWeightSmallWoodCart.Text = "1400000"
            txtWeightWoodCart.Text = "2100000"
            txtWeightPoweredCart.Text = "3500000"
            txtWeightSteamTruck.Text = "5000000"
            txtWeightTruck.Text = "8000000"
        Else
            txtWeightCarts.Clear()
            txtWeightCarts.Enabled = True
            txtWeightCarts.Text = "800000000"
            txtWeightSmallWoodCart.Clear()
            txtWeightWoodCart.Clear()
            txtWeightPoweredCart.Clear()
            txtWeightSteamTruck.Clear()
            txtWeightTruck.Clear()
            txtWeightSmallWoodCart.Enabled = False
            txtWeightWoodCart.Enabled = False
            txtWeightPoweredCart.Enabled = False
            txtWeightSteamTruck.Enabled = False
            txtWeightTruck.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' One handler serves all three height-limit options, so it runs both for the button being
    ''' unticked and for the one being ticked, and it reads the current state each time. The number
    ''' box is usable only with the number option and is cleared whenever one of the other two is
    ''' ticked.
    ''' </summary>
    Private Sub rbDisableHeightLimit_CheckedChanged(sender As Object, e As EventArgs) Handles rbDisableHeightLimit.CheckedChanged, rbEnableHeightLimit.CheckedChanged, rbNumberHeightLimit.CheckedChanged
        If rbDisableHeightLimit.Checked Or rbEnableHeightLimit.Checked Then
            txtHeightLimitNumber.Clear()
            txtHeightLimitNumber.Enabled = False
        ElseIf rbNumberHeightLimit.Checked Then
            txtHeightLimitNumber.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' All seven start-pack grids share this handler and the next ones. Each recomputes the sums
    ''' via MakePlayerSums, so the totals follow edits, state changes, value changes, content clicks
    ''' and mouse releases.
    ''' </summary>
    Private Sub dbPSPFood_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dbPSPFood.CellEndEdit, dbPSPSeeds.CellEndEdit, dbPSPBlocks.CellEndEdit, dbPSPTools.CellEndEdit, dbPSPItems.CellEndEdit, dbPSPVehicles.CellEndEdit, dbPSPSkillScrolls.CellEndEdit
        MakePlayerSums()
    End Sub

    ''' <summary>
    ''' CellStateChanged also fires when the selection changes, so the sums are recomputed often.
    ''' </summary>
    Private Sub dbPSPVehicles_CellStateChanged(sender As Object, e As DataGridViewCellStateChangedEventArgs) Handles dbPSPFood.CellStateChanged, dbPSPSeeds.CellStateChanged, dbPSPBlocks.CellStateChanged, dbPSPTools.CellStateChanged, dbPSPItems.CellStateChanged, dbPSPVehicles.CellStateChanged, dbPSPSkillScrolls.CellStateChanged
        MakePlayerSums()
    End Sub

    Private Sub dbPSPVehicles_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dbPSPFood.CellValueChanged, dbPSPSeeds.CellValueChanged, dbPSPBlocks.CellValueChanged, dbPSPTools.CellValueChanged, dbPSPItems.CellValueChanged, dbPSPVehicles.CellValueChanged, dbPSPSkillScrolls.CellValueChanged
        MakePlayerSums()
    End Sub

    Private Sub dbPSPVehicles_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dbPSPFood.CellContentClick, dbPSPSeeds.CellContentClick, dbPSPBlocks.CellContentClick, dbPSPTools.CellContentClick, dbPSPItems.CellContentClick, dbPSPVehicles.CellContentClick, dbPSPSkillScrolls.CellContentClick
        MakePlayerSums()
    End Sub

    ''' <summary>
    ''' Every grid is checked, not only the one clicked, and each grid whose current cell is in the
    ''' tick column has its edit committed. Any exception from EndEdit is caught and ignored, and
    ''' MakePlayerSums still runs afterwards.
    ''' </summary>
    Private Sub dbPSPVehicles_MouseUp(sender As Object, e As MouseEventArgs) Handles dbPSPFood.MouseUp, dbPSPSeeds.MouseUp, dbPSPBlocks.MouseUp, dbPSPTools.MouseUp, dbPSPItems.MouseUp, dbPSPVehicles.MouseUp, dbPSPSkillScrolls.MouseUp
        Try
            ' Committing the edit of checkbox column 2 makes the new tick visible to the sums. A
            ' grid with no current cell is passed over.
            If dbPSPFood.CurrentCell?.ColumnIndex = 2 Then
                dbPSPFood.EndEdit()
            End If
            If dbPSPSeeds.CurrentCell?.ColumnIndex = 2 Then
                dbPSPSeeds.EndEdit()
            End If
            If dbPSPBlocks.CurrentCell?.ColumnIndex = 2 Then
                dbPSPBlocks.EndEdit()
            End If
            If dbPSPItems.CurrentCell?.ColumnIndex = 2 Then
                dbPSPItems.EndEdit()
            End If
            If dbPSPTools.CurrentCell?.ColumnIndex = 2 Then
                dbPSPTools.EndEdit()
            End If
            If dbPSPVehicles.CurrentCell?.ColumnIndex = 2 Then
                dbPSPVehicles.EndEdit()
            End If
            If dbPSPSkillScrolls.CurrentCell?.ColumnIndex = 2 Then
                dbPSPSkillScrolls.EndEdit()
            End If
        Catch ex As Exception

        End Try

        MakePlayerSums()

    End Sub
#End Region


End Class
