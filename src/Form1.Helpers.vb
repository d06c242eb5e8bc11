' These Form1 members load a saved settings file into the form's controls, list tool source files
' and their durability in a grid, and switch a shovel's C# source between a normal and a "big"
' variant by rewriting its text. Most reading is done by a family of extractors that find a start
' marker with IndexOf, find the first stop marker after it, and return the text between them with
' whitespace-only lines removed. LoadFile sets serverPathString, which Load_Tools later checks and
' uses to build the tool folder path. LoadFile reads one value per line in a fixed order, so that
' order must match the order in which the file was written. ModifyShovel brackets the code it
' inserts with "//BIG FUNCTION" lines, so that a later call can find that code again and comment
' it out or restore it.
Imports Microsoft.Win32
Imports System.IO
Imports System.Text.RegularExpressions


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run first so the designer's controls exist before LoadFile or
    ''' Load_Tools touch them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Dim Utilities As New Utilities
    ''' <summary>
    ''' Tests the Directory flag in the path's attributes. File.GetAttributes throws when the path
    ''' does not exist, so callers must pass an existing file or folder.
    ''' </summary>
    Private Function isDir(ByVal dir As String) As Boolean

        Dim fileAttr As System.IO.FileAttributes
        fileAttr = System.IO.File.GetAttributes(dir)
        If ((fileAttr And System.IO.FileAttributes.Directory) = System.IO.FileAttributes.Directory) = True Then
            Return True
        Else
            Return False
        End If

    End Function
    Dim OrigCarbsVar As String = ""
    Dim OrigCaloriesVar As String = ""
    ''' <summary>
    ''' LoadFile fills this from the first line of the settings file. Load_Tools rejects it when it
    ''' is empty or only spaces, and otherwise appends the Mods tool folder to it.
    ''' </summary>
    Friend serverPathString As String = ""
    ''' <summary>
    ''' The path is relative and ends in a backslash, so a file name can be appended to it directly.
    ''' </summary>
    Dim ColoredVehiclePath As String = "UserCode\CavRnMods\ColoredVehicles\"
    ''' <summary>
    ''' Checks the server path, then fills dbTools with one row per .cs file in the tool folder.
    ''' Column 0 holds the file name without ".cs" or ".override", column 1 holds the durability
    ''' text and column 2 holds an unchecked flag. The grid is left untouched when the path is
    ''' rejected.
    ''' </summary>
    Private Sub Load_Tools()
        Dim errMessage As String = ""

        ' Removing spaces means a path made only of blanks counts as empty.
        If Replace(serverPathString, " ", "") = "" Then
            ' Messages are collected in errMessage and joined with line breaks, so every problem
            ' is shown in one dialog.
            If errMessage = "" Then errMessage = "Eco Server Path is not valid." Else errMessage &= vbNewLine & "Eco Server Path is not valid."
        Else
            ' The path is rejected when it is not an existing directory or EcoServer.exe cannot be
            ' found under it.
            If System.IO.Directory.Exists(serverPathString) = False Or System.IO.File.Exists(serverPathString & "\EcoServer.exe") = False Then
                If System.IO.File.Exists(serverPathString & "\EcoServer.exe") = False Then
                    If errMessage = "" Then errMessage = "Eco Server Path is not valid." Else errMessage &= vbNewLine & "Eco Server Path is not valid."
                End If
            End If
        End If

        ' On any error the dialog is shown and nothing is loaded.
        If errMessage <> "" Then
            MessageBox.Show(errMessage, "Found some Errors", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            Dim ModificationPath As String = serverPathString
            ' This avoids a doubled separator: both "C:\Srv\" and "C:\Srv" give
            ' "C:\Srv\Mods\__core__\AutoGen\Tool".
            If ModificationPath.EndsWith("/") Or ModificationPath.EndsWith("\") Then
                ModificationPath = serverPathString & "Mods\__core__\AutoGen\Tool"
            Else
                ModificationPath = serverPathString & "\Mods\__core__\AutoGen\Tool"
            End If
            'replace __core__
            If System.IO.Directory.Exists(Replace(ModificationPath, "__core__", "UserCode")) = True Then ModificationPath = Replace(ModificationPath, "__core__", "UserCode")

            'dbTools
            dbTools.Rows.Clear()
            ' When neither the __core__ folder nor the UserCode folder exists, enumeration throws
            ' DirectoryNotFoundException, and nothing here catches it.
            Dim d As IO.DirectoryInfo = New IO.DirectoryInfo(ModificationPath)
            For Each fi As IO.FileSystemInfo In d.EnumerateFileSystemInfos

                ' Subfolders are enumerated too, but only entries whose full name ends in ".cs"
                ' get a row.
                If fi.FullName.EndsWith(".cs") Then
                    dbTools.Rows.Add()
                    ' For example, "Axe.override.cs" becomes "Axe" once both substrings are
                    ' removed.
                    dbTools.Rows(dbTools.Rows.Count - 1).Cells(0).Value = Replace(Replace(fi.Name, ".cs", ""), ".override", "")
                    ' Get_Durability opens and reads the whole file once for each row.
                    Dim tmpDurability As String = Get_Durability(fi.FullName)
                    dbTools.Rows(dbTools.Rows.Count - 1).Cells(1).Value = tmpDurability
                    dbTools.Rows(dbTools.Rows.Count - 1).Cells(2).Value = (False)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Walks the tree depth-first, adding a control before its children and visiting children in
    ''' Controls order. It appends to the list passed in and returns that same list. The order of
    ''' this walk decides which settings line each CheckBox gets in LoadFile.
    ''' </summary>
    Friend Shared Function FindControlRecursive(list As List(Of Control), parent As Control, ctrlType As Type) As List(Of Control)
        ' A Nothing parent leaves the list unchanged, which ends the recursion safely.
        If parent Is Nothing Then Return list
        ' Types are compared by identity, so controls derived from ctrlType are not matched; only
        ' that exact type is.
        If parent.[GetType]() Is ctrlType Then
            list.Add(parent)
        End If
        For Each child As Control In parent.Controls
            FindControlRecursive(list, child, ctrlType)
        Next
        Return list
    End Function

    ''' <summary>
    ''' Rewrites shovel source text. Enabling changes the left-action description, sets MaxTake to
    ''' 100000, and then either uncomments an OnActInteract block that was disabled earlier or
    ''' builds a new one from the body of OnActLeft. Disabling restores the description and puts
    ''' "//" in front of every line between the two markers and the line right after the second
    ''' marker. Lines outside that range are copied unchanged.
    ''' </summary>
    Private Function ModifyShovel(ByVal fs As String, ByVal BigEnabled As Boolean) As String
        ' Neither TextBox is ever shown. temp splits the source into Lines, and ShovelContentBig
        ' gathers the rebuilt text.
        Dim temp As New TextBox
        temp.Clear()
        Dim ShovelContentBig As New TextBox
        ShovelContentBig.Clear()

        If BigEnabled = True Then
            'add big shovel status
            If fs.Contains("//BIG FUNCTION") Then
                'already big
                'change description
                fs = Replace(fs, "        public override LocString                  LeftActionDescription             => Localizer.DoStr(""Dig"");", "        public override LocString                  LeftActionDescription             => Localizer.DoStr(""Dig\nPress E for Big Shovel"");")
                'get actual MaxTake
                Dim actualMaxTake As String = GetValueGrow(fs, "public override int                        MaxTake                           => ")
                'get / modifify MaxTake
                fs = Replace(fs, "public override int                        MaxTake                           => " & actualMaxTake, "public override int                        MaxTake                           => 100000")

                ' From here on, the text is rebuilt line by line and output lines are joined with
                ' vbNewLine.
                temp.Text = fs
                ' OpenBracket is True between the first and second marker. CloseBracket is True
                ' right after the second marker until one more line has been taken. ClosedBrackets
                ' counts the lines taken in that state.
                Dim OpenBracket As Boolean = False
                Dim CloseBracket As Boolean = False
                Dim ClosedBrackets As Integer = 0
                For Each line As String In temp.Lines
                    ' Spaces are removed so that both "//BIG FUNCTION" and " //BIG FUNCTION" match
                    ' the marker test.
                    Dim tmpline As String = Replace(line, " ", "")

                    ' This keeps the Contains call below from running on a Nothing value.
                    If tmpline = Nothing Then tmpline = ""
                    ' A line matches here when it merely contains the marker. The disable branch
                    ' below requires an exact match instead.
                    If tmpline.Contains("//BIGFUNCTION") Then
                        ShovelContentBig.AppendText(vbNewLine & line)

                        ' The first marker opens the block and the second closes it. A third
                        ' marker would open it again.
                        If OpenBracket = False Then
                            OpenBracket = True
                        Else
                            OpenBracket = False
                            CloseBracket = True
                        End If
                    Else
                        If OpenBracket = True Or CloseBracket = True Then
                            ' Every line between the markers is restored. After the closing
                            ' marker, only a line with a brace or parenthesis is taken.
                            If OpenBracket = True Or line.Contains("{") Or line.Contains("(") Or line.Contains("}") Then
                                ' Both branches append with a leading line break and strip slashes
                                ' the same way.
                                If ShovelContentBig.Text = "" Then
                                    'create append substring
                                    Dim substr As String
                                    substr = line
                                    ' Every leading "/" is removed, which undoes the "//" prefix
                                    ' added when the block was disabled; for example, "//
                                    ' {" becomes "        {".
                                    While substr.StartsWith("/")
                                        'remove / from substring
                                        substr = Mid(substr, 2)
                                    End While
                                    ShovelContentBig.AppendText(vbNewLine & substr)

                                    ' In the block this code generates, the second marker is
                                    ' followed by "        }". That line contains "}", so it is
                                    ' restored, ClosedBrackets becomes 1, and the following lines
                                    ' go back to being copied as they are.
                                    If CloseBracket = True Then ClosedBrackets += 1
                                    If ClosedBrackets >= 1 Then CloseBracket = False
                                Else
                                    'create append substring
                                    Dim substr As String
                                    substr = line
                                    While substr.StartsWith("/")
                                        'remove / from substring
                                        substr = Mid(substr, 2)
                                    End While
                                    ShovelContentBig.AppendText(vbNewLine & substr)

                                    If CloseBracket = True Then ClosedBrackets += 1
                                    If ClosedBrackets >= 1 Then CloseBracket = False
                                End If
                            End If
                        Else
                            'normal
                            If ShovelContentBig.Text = "" Then
                                ' The first output line gets no leading line break, so the rebuilt
                                ' text does not start with an empty line.
                                ShovelContentBig.AppendText(line)
                            Else
                                ShovelContentBig.AppendText(vbNewLine & line)
                            End If
                        End If
                    End If
                Next
                ' The rebuilt text replaces the input.
                fs = ShovelContentBig.Text

            Else
                'change description
                fs = Replace(fs, "        public override LocString                  LeftActionDescription             => Localizer.DoStr(""Dig"");", "        public override LocString                  LeftActionDescription             => Localizer.DoStr(""Dig\nPress E for Big Shovel"");")

                'make big
                'get actual MaxTake
                Dim actualMaxTake As String = GetValueGrow(fs, "public override int                        MaxTake                           => ")
                'get / modifify MaxTake
                fs = Replace(fs, "public override int                        MaxTake                           => " & actualMaxTake, "public override int                        MaxTake                           => 100000")

                'get function
                Dim Shovel1 As String = GetBigShovelFunction(fs, "public override InteractResult OnActLeft(InteractionContext context)")
                'make function big
                Shovel1 = "//BIG FUNCTION" & vbNewLine & _
                    vbTab & vbTab & "public override InteractResult OnActInteract(InteractionContext context)" & vbNewLine & _
                    "        {" & Shovel1 & vbNewLine & _
                    "            return base.OnActInteract(context);" & vbNewLine & _
                    " //BIG FUNCTION" & vbNewLine & _
                    "        }"
                ' The generated block is the first marker, the OnActInteract header, "{", the
                ' copied OnActLeft body, a return that calls base.OnActInteract, the indented
                ' second marker and the closing "}". Putting the second marker before the brace
                ' lets the disable branch comment out the brace through its CloseBracket step.
                ' This Replace also renames any OnActLeft calls inside the copied body.
                Shovel1 = Replace(Shovel1, "OnActLeft", "OnActInteract")
                'add function to file
                fs = Replace(fs, "return base.OnActLeft(context);" & vbNewLine & "        }", "return base.OnActLeft(context);" & vbNewLine & "        }" & vbNewLine & vbNewLine & Shovel1)
            End If
        Else
            'disable big shovel status
            'change description
            fs = Replace(fs, "        public override LocString                  LeftActionDescription             => Localizer.DoStr(""Dig\nPress E for Big Shovel"");", "        public override LocString                  LeftActionDescription             => Localizer.DoStr(""Dig"");")
            ' When no marker is present, only the description is changed.
            If fs.Contains("//BIG FUNCTION") Then

                ' This uses the same three-part state as the enable branch, but here it decides
                ' which lines are commented out.
                temp.Text = fs
                Dim OpenBracket As Boolean = False
                Dim CloseBracket As Boolean = False
                Dim ClosedBrackets As Integer = 0
                For Each line As String In temp.Lines

                    Dim tmpline As String = Replace(line, " ", "")
                    ' Unlike the enable branch, this requires an exact match once spaces are
                    ' removed.
                    If tmpline = "//BIGFUNCTION" Then
                        ShovelContentBig.AppendText(vbNewLine & line)

                        If OpenBracket = False Then
                            OpenBracket = True
                        Else
                            OpenBracket = False
                            CloseBracket = True
                        End If
                    Else
                        ' Each line inside the block is prefixed with "//"; for example, "
                        ' {" becomes "//        {".
                        If OpenBracket = True Or CloseBracket = True Then
                            'we are insinde a function disable it
                            If ShovelContentBig.Text = "" Then
                                ShovelContentBig.AppendText("//" & line)

                                ' After the second marker, exactly one line is commented out,
                                ' whatever it contains, and then copying returns to normal.
                                If CloseBracket = True Then ClosedBrackets += 1
                                If ClosedBrackets >= 1 Then CloseBracket = False
                            Else
                                ShovelContentBig.AppendText(vbNewLine & "//" & line)

                                If CloseBracket = True Then ClosedBrackets += 1
                                If ClosedBrackets >= 1 Then CloseBracket = False
                            End If
                        Else
                            'normal
                            If ShovelContentBig.Text = "" Then
                                ShovelContentBig.AppendText(line)
                            Else
                                ShovelContentBig.AppendText(vbNewLine & line)
                            End If
                        End If
                    End If
                Next
                ' The rebuilt text replaces the input.
                fs = ShovelContentBig.Text
            End If
        End If

        Return fs
    End Function


    ''' <summary>
    ''' Reads the settings file one line at a time, in a fixed order, into text boxes, radio buttons
    ''' and check boxes. Radio and check values are converted from their text, so "True" and "False"
    ''' lines set the state. Groups read later each sit in their own Try; a line that cannot be
    ''' converted skips the rest of that group, and the next group goes on reading from the
    ''' following line.
    ''' </summary>
    Private Sub LoadFile(ByVal FileName As String)
        If IO.File.Exists(FileName) = False Then
            MessageBox.Show("The file """ & FileName & """ does not exist.")
        Else
            ' The reader is released only at the end of this branch.
            Dim ReadEcoServerConfig As New StreamReader(FileName)

            'read data
            'eco server path
            serverPathString = ReadEcoServerConfig.ReadLine
            ' The path is kept in serverPathString for Load_Tools and also shown in the form.
            txtEcoServerPath.Text = serverPathString
            'storage stack
            txtStorageStackSize.Text = ReadEcoServerConfig.ReadLine
            'food stack
            txtFoodStackSize.Text = ReadEcoServerConfig.ReadLine
            'weigh backpack
            txtWeighBackpack.Text = ReadEcoServerConfig.ReadLine
            'storage box slots
            txtStorageBoxSlots.Text = ReadEcoServerConfig.ReadLine

            'large block
            rbDisableLargeBlock.Checked = ReadEcoServerConfig.ReadLine()
            ' Each radio pair takes two lines, disable first and then enable.
            rbEnableLargeBlock.Checked = ReadEcoServerConfig.ReadLine()

            'grow rate
            txtGrowRate.Text = ReadEcoServerConfig.ReadLine
            'height limit
            rbDisableHeightLimit.Checked = ReadEcoServerConfig.ReadLine()
            rbEnableHeightLimit.Checked = ReadEcoServerConfig.ReadLine()

            'Chem Tails
            rbTailingsDisable.Checked = ReadEcoServerConfig.ReadLine()
            rbTailingsEnable.Checked = ReadEcoServerConfig.ReadLine()


            'air polution value
            txtAirPolutionValue.Text = ReadEcoServerConfig.ReadLine
            'weight carts
            txtWeightCarts.Text = ReadEcoServerConfig.ReadLine
            'slot carts
            txtSlotsSmallWoodCart.Text = ReadEcoServerConfig.ReadLine
            ' The cart slot lines come in this order: small wood cart, wood cart, powered cart,
            ' steam truck, truck.
            txtSlotsWoodCart.Text = ReadEcoServerConfig.ReadLine
            txtSlotsPoweredCart.Text = ReadEcoServerConfig.ReadLine
            txtSlotsSteamTruck.Text = ReadEcoServerConfig.ReadLine
            txtSlotsTruck.Text = ReadEcoServerConfig.ReadLine

            'weight SKIDSTEER
            txtWeightSkidSteer.Text = ReadEcoServerConfig.ReadLine
            'slot SKIDSTEER
            txtSlotsSkidSteer.Text = ReadEcoServerConfig.ReadLine
            'weight excavator
            txtWeightExcavator.Text = ReadEcoServerConfig.ReadLine
            'slot excavator
            txtSlotsExcavator.Text = ReadEcoServerConfig.ReadLine

            'stockpile 2021.09.11
            Try
                ' Reading stops at the first line that fails; any earlier assignments in this
                ' group stay in place.
                txtDefaultStockpileSlots.Text = ReadEcoServerConfig.ReadLine
                txtStockpileRange.Text = ReadEcoServerConfig.ReadLine
                txtStorageBoxRange.Text = ReadEcoServerConfig.ReadLine
                txtTinyStockpileSlots.Text = ReadEcoServerConfig.ReadLine
                txtSmallStockpileSlots.Text = ReadEcoServerConfig.ReadLine
                txtNormalStockpileSlots.Text = ReadEcoServerConfig.ReadLine
                'lumber 2022.06.02
                txtLumberStockpileSlots.Text = ReadEcoServerConfig.ReadLine
                txtLargeLumberStockpileSlots.Text = ReadEcoServerConfig.ReadLine
            Catch ex As Exception
            End Try

            'silo 2021.09.11
            Try
                txtStorageSilo.Text = ReadEcoServerConfig.ReadLine
                txtPoweredStorageSilo.Text = ReadEcoServerConfig.ReadLine
                txtSiloRange.Text = ReadEcoServerConfig.ReadLine
                ' Like the other radio pairs, the silo restriction takes two lines, disable first
                ' and then enable.
                rbSiloRestrDisable.Checked = ReadEcoServerConfig.ReadLine
                rbSiloRestrEnable.Checked = ReadEcoServerConfig.ReadLine
            Catch ex As Exception
            End Try

            'ice box slots 2021.11.03
            Try
                ' 8 is used when the file ends before the ice box line or reading it throws.
                txtIceBoxSlots.Text = If(ReadEcoServerConfig.ReadLine, "8")
            Catch ex As Exception
                txtIceBoxSlots.Text = "8"
            End Try

            'Mine Click
            Try
                ' Three radio pairs in turn: mine click, mine chunks and big shovel.
                rbMineClickDisable.Checked = ReadEcoServerConfig.ReadLine
                rbMineClickEnable.Checked = ReadEcoServerConfig.ReadLine
                rbMineChunksDisable.Checked = ReadEcoServerConfig.ReadLine
                rbMineChunksEnable.Checked = ReadEcoServerConfig.ReadLine
                rbDisableBigShovel.Checked = ReadEcoServerConfig.ReadLine
                rbEnableBigShovel.Checked = ReadEcoServerConfig.ReadLine
            Catch ex As Exception
            End Try

            'extened stuff 2021.11.03
            Try
                ' A steam tractor weight line and slot line come before nine range lines.
                txtWeightSteamTractor.Text = ReadEcoServerConfig.ReadLine
                txtSlotsSteamTractor.Text = ReadEcoServerConfig.ReadLine
                txtRangeExcavator.Text = ReadEcoServerConfig.ReadLine
                txtRangePoweredCart.Text = ReadEcoServerConfig.ReadLine
                txtRangeSkidSteer.Text = ReadEcoServerConfig.ReadLine
                txtRangeSmallWoodCart.Text = ReadEcoServerConfig.ReadLine
                txtRangeSteamTractor.Text = ReadEcoServerConfig.ReadLine
                txtRangeSteamTruck.Text = ReadEcoServerConfig.ReadLine
                txtRangeTruck.Text = ReadEcoServerConfig.ReadLine
                txtRangeWoodCart.Text = ReadEcoServerConfig.ReadLine
                txtRangeCraftingStations.Text = ReadEcoServerConfig.ReadLine

            Catch ex As Exception
            End Try
            'extened stuff V10.12
            Try
                ' ckWeightIndependently is read from its own line here and is read again in the
                ' CheckBox loop at the end.
                txtMaxTreeDebris.Text = ReadEcoServerConfig.ReadLine
                ckWeightIndependently.Checked = ReadEcoServerConfig.ReadLine
                txtWeightSmallWoodCart.Text = ReadEcoServerConfig.ReadLine
                txtWeightWoodCart.Text = ReadEcoServerConfig.ReadLine
                txtWeightPoweredCart.Text = ReadEcoServerConfig.ReadLine
                txtWeightSteamTruck.Text = ReadEcoServerConfig.ReadLine
                txtWeightTruck.Text = ReadEcoServerConfig.ReadLine

            Catch ex As Exception
            End Try

            Try
                ' The line is kept in tmp so it can be written back after the radio is checked.
                Dim tmp = ReadEcoServerConfig.ReadLine
                txtHeightLimitNumber.Text = tmp
                If Not (IsNothing(txtHeightLimitNumber.Text)) Then
                    If Replace(txtHeightLimitNumber.Text, " ", "") <> "" Then
                        ' Any non-blank height value selects the numeric height limit option.
                        rbNumberHeightLimit.Checked = True
                        ' The value read from the file is written back after the radio is checked,
                        ' so the box holds that value whatever the radio's change handlers may do.
                        txtHeightLimitNumber.Text = tmp
                    End If

                End If


            Catch ex As Exception
            End Try

            Try
                ' Three tree radio pairs in turn: debris, stumps and pickup, each with disable
                ' first.
                rbTreeDisableDestroyDebris.Checked = ReadEcoServerConfig.ReadLine
                rbTreeEnableDestroyDebris.Checked = ReadEcoServerConfig.ReadLine
                rbTreeDisableDestroyStumps.Checked = ReadEcoServerConfig.ReadLine
                rbTreeEnableDestroyStumps.Checked = ReadEcoServerConfig.ReadLine
                rbTreeDisablePickupTree.Checked = ReadEcoServerConfig.ReadLine
                rbTreeEnablePickupTree.Checked = ReadEcoServerConfig.ReadLine

            Catch ex As Exception
            End Try

            Try
                'all other stuff
                Dim all As New List(Of Control)
                ' Every CheckBox takes one line, in FindControlRecursive order, as btnSave_Click
                ' writes them; ckWeightIndependently is among them again. Adding, removing or
                ' reordering check boxes on the form changes which line each one reads.
                For Each item As CheckBox In FindControlRecursive(all, Me, GetType(CheckBox))
                    ' Once the file has no more lines, the first failed conversion ends the loop
                    ' and leaves the remaining boxes as they were.
                    item.Checked = ReadEcoServerConfig.ReadLine
                Next
            Catch ex As Exception
            End Try

            'close reader        
            ReadEcoServerConfig.Close()
            ReadEcoServerConfig.Dispose()
        End If

    End Sub
    ''' <summary>
    ''' Deletes folders under path\Mods\UserCode that have no files directly inside them, then
    ''' deletes the Ecopedia subtree. The first loop only goes one level down. A folder that holds
    ''' only subfolders cannot be deleted without the recursive flag, so its empty subfolders are
    ''' deleted instead and the folder itself stays. When Mods\UserCode does not exist,
    ''' GetDirectories throws, and nothing here catches it.
    ''' </summary>
    Private Shared Sub Initialize_EF(path As String)
        Dim d As IO.DirectoryInfo = New IO.DirectoryInfo(path & "\" & "Mods\UserCode")

        'cleaning up empty directories
        For Each fi As IO.DirectoryInfo In d.GetDirectories
            ' Only files directly inside the folder are counted; files in its subfolders are not.
            If fi.GetFiles.Length = 0 Then
                Try
                    fi.Delete()
                Catch ex As Exception
                    'IsEmpty subfolders
                    For Each svi As IO.DirectoryInfo In fi.GetDirectories
                        Try
                            svi.Delete()
                        Catch ex2 As Exception
                        End Try
                    Next
                End Try
            End If
        Next

        Try
            ' A recursive delete removes the whole Ecopedia tree, and any failure, such as the
            ' folder not existing, is ignored.
            Directory.Delete(path & "\" & "Mods\UserCode\Ecopedia", True)
        Catch exEco As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Deletes a folder tree bottom-up: the files first, then each subfolder through recursion, and
    ''' then the folder itself once it is empty. A path that does not exist is left alone.
    ''' Exceptions, for example from a read-only file, propagate and leave the tree partly deleted.
    ''' </summary>
    Private Sub Initialize_UC(path As String)
        If Directory.Exists(path) Then
            For Each f As String In Directory.GetFiles(path)
                File.Delete(f)
            Next
            For Each d As String In Directory.GetDirectories(path)
                Initialize_UC(d)
            Next
            Directory.Delete(path)
        End If
    End Sub
    ''' <summary>
    ''' Returns the DurabilityRate expression of a tool source file with "DurabilityMax / " and
    ''' every letter "f" removed; for example, "DurabilityMax / 500f" becomes "500". The marker must
    ''' match exactly, including its run of spaces, or the result is "".
    ''' </summary>
    Private Function Get_Durability(ByVal f As String) As String
        Get_Durability = ""
        Dim fileReader As String
        Dim FS As New IO.StreamReader(f)
        fileReader = FS.ReadToEnd
        FS.Close()
        FS.Dispose()

        ' GetValueGrow returns Object, so it is converted implicitly to String here.
        Dim Result As String = GetValueGrow(fileReader, "public override float DurabilityRate            => ")
        Get_Durability = Replace(Replace(Result, "DurabilityMax / ", ""), "f", "")
    End Function

    ''' <summary>
    ''' Returns the text between "[field(" and the next ")]". Mid is 1-based, which is why 1 is
    ''' added to the start. Take "[Weight(500)]" with field "Weight": startIndex is 0, the start
    ''' string is 8 characters long and ")]" is at 11, so Mid(input, 9, 3) gives "500". The other
    ''' extractors below use the same arithmetic with different delimiters.
    ''' </summary>
    Private Function getValue(SearchString As String, field As String) As Object

        ' Prepare the values.
        Dim input As String = SearchString
        Dim startString As String = "[" & field & "("
        Dim stopString As String = ")]"

        ' Get index of start string.
        Dim startIndex As Integer = input.IndexOf(startString)

        ' Get index of stop string.
        Dim stopIndex As Integer = input.IndexOf(stopString, startIndex + 1)

        ' Proceed if both delimiters were found.
        If startIndex > -1 AndAlso stopIndex > -1 Then


            ' Get string between delimeters.
            Dim value As String = Mid(input, startIndex + startString.Length + 1, stopIndex - startIndex - startString.Length)


            'delete empty rows
            value = Regex.Replace(value, "^\s+$[\r\n]*", "", RegexOptions.Multiline)
            ' In Multiline mode the pattern removes every line made only of whitespace, together
            ' with its line break.
            Return value
        End If
        ' "" is returned when the start marker or the stop marker is missing.
        Return ""

    End Function
    ''' <summary>
    ''' Returns the text between "{ field" and the next " }". Given "{ X, 16 }" and field "X,", the
    ''' result is " 16", with its leading space kept.
    ''' </summary>
    Private Function getBackpack(SearchString As String, field As String) As Object

        ' Prepare the values.
        Dim input As String = SearchString
        Dim startString As String = "{ " & field
        Dim stopString As String = " }"

        ' Get index of start string.
        Dim startIndex As Integer = input.IndexOf(startString)

        ' Get index of stop string.
        Dim stopIndex As Integer = input.IndexOf(stopString, startIndex + 1)

        ' Proceed if both delimiters were found.
        If startIndex > -1 AndAlso stopIndex > -1 Then


            ' Get string between delimeters.
            Dim value As String = Mid(input, startIndex + startString.Length + 1, stopIndex - startIndex - startString.Length)


            'delete empty rows
            value = Regex.Replace(value, "^\s+$[\r\n]*", "", RegexOptions.Multiline)
            Return value
        End If
        Return ""

    End Function
    ''' <summary>
    ''' Returns the text between field and the next ";". With field "MaxTake =&gt; " and the input
    ''' "MaxTake =&gt; 30;", the result is "30". ModifyShovel and Get_Durability rely on this,
    ''' passing field text that ends with "=&gt; " so that only the value is returned.
    ''' </summary>
    Private Function GetValueGrow(SearchString As String, field As String) As Object

        ' Prepare the values.
        Dim input As String = SearchString
        Dim startString As String = field
        Dim stopString As String = ";"

        ' Get index of start string.
        Dim startIndex As Integer = input.IndexOf(startString)

        ' Get index of stop string.
        Dim stopIndex As Integer = input.IndexOf(stopString, startIndex + 1)

        ' Proceed if both delimiters were found.
        If startIndex > -1 AndAlso stopIndex > -1 Then


            ' Get string between delimeters.
            Dim value As String = Mid(input, startIndex + startString.Length + 1, stopIndex - startIndex - startString.Length)


            'delete empty rows
            value = Regex.Replace(value, "^\s+$[\r\n]*", "", RegexOptions.Multiline)
            Return value
        End If
        Return ""

    End Function
    ''' <summary>
    ''' Returns the text between field and the next ")". With field "Foo(" and the input "Foo(12)",
    ''' the result is "12".
    ''' </summary>
    Private Function GetValue_NoQuestionMark(SearchString As String, field As String) As Object

        ' Prepare the values.
        Dim input As String = SearchString
        Dim startString As String = field
        Dim stopString As String = ")"

        ' Get index of start string.
        Dim startIndex As Integer = input.IndexOf(startString)

        ' Get index of stop string.
        Dim stopIndex As Integer = input.IndexOf(stopString, startIndex + 1)

        ' Proceed if both delimiters were found.
        If startIndex > -1 AndAlso stopIndex > -1 Then


            ' Get string between delimeters.
            Dim value As String = Mid(input, startIndex + startString.Length + 1, stopIndex - startIndex - startString.Length)


            'delete empty rows
            value = Regex.Replace(value, "^\s+$[\r\n]*", "", RegexOptions.Multiline)
            Return value
        End If
        Return ""

    End Function

    ''' <summary>
    ''' Returns a method body. The start marker is the signature, a CRLF and an eight-space "{". The
    ''' text ends at the first "}" after that, so a body with nested braces is cut at its first
    ''' inner closing brace. Source that uses bare LF line endings never matches.
    ''' </summary>
    Private Function GetFunction(SearchString As String, FunctionName As String) As Object

        ' Prepare the values.
        Dim input As String = SearchString
        Dim startString As String = FunctionName & vbCrLf & "        {"
        Dim stopString As String = "}"

        ' Get index of start string.
        Dim startIndex As Integer = input.IndexOf(startString)

        ' Get index of stop string.
        Dim stopIndex As Integer = input.IndexOf(stopString, startIndex + 1)

        ' Proceed if both delimiters were found.
        If startIndex > -1 AndAlso stopIndex > -1 Then


            ' Get string between delimeters.
            Dim value As String = Mid(input, startIndex + startString.Length + 1, stopIndex - startIndex - startString.Length)


            'delete empty rows
            value = Regex.Replace(value, "^\s+$[\r\n]*", "", RegexOptions.Multiline)
            Return value
        End If
        Return ""

    End Function
    ''' <summary>
    ''' Returns what the first "return Localizer.DoStr(" passes, up to ");". String quotes are kept,
    ''' so DoStr("Coat") gives "Coat" with its quote marks.
    ''' </summary>
    Private Function GetClothDescr(SearchString As String) As Object

        ' Prepare the values.
        Dim input As String = SearchString
        Dim startString As String = "return Localizer.DoStr("
        Dim stopString As String = ");"

        ' Get index of start string.
        Dim startIndex As Integer = input.IndexOf(startString)

        ' Get index of stop string.
        Dim stopIndex As Integer = input.IndexOf(stopString, startIndex + 1)

        ' Proceed if both delimiters were found.
        If startIndex > -1 AndAlso stopIndex > -1 Then


            ' Get string between delimeters.
            Dim value As String = Mid(input, startIndex + startString.Length + 1, stopIndex - startIndex - startString.Length)


            'delete empty rows
            value = Regex.Replace(value, "^\s+$[\r\n]*", "", RegexOptions.Multiline)
            Return value
        End If
        Return ""

    End Function
    ''' <summary>
    ''' Like GetFunction, but the text ends at the first "};" and the opening brace is indented
    ''' by four spaces.
    ''' </summary>
    Private Function GetFunctionPlayerDefault(SearchString As String, FunctionName As String) As Object

        ' Prepare the values.
        Dim input As String = SearchString
        Dim startString As String = FunctionName & vbCrLf & "    {"
        ' The end is the first "};" after the start, so closing braces without a semicolon inside
        ' the body do not end the text.
        Dim stopString As String = "};"

        ' Get index of start string.
        Dim startIndex As Integer = input.IndexOf(startString)

        ' Get index of stop string.
        Dim stopIndex As Integer = input.IndexOf(stopString, startIndex + 1)

        ' Proceed if both delimiters were found.
        If startIndex > -1 AndAlso stopIndex > -1 Then


            ' Get string between delimeters.
            Dim value As String = Mid(input, startIndex + startString.Length + 1, stopIndex - startIndex - startString.Length)


            'delete empty rows
            value = Regex.Replace(value, "^\s+$[\r\n]*", "", RegexOptions.Multiline)
            Return value
        End If
        Return ""

    End Function
    ''' <summary>
    ''' Returns the body of the named method from after its eight-space "{" line up to, but not
    ''' including, "return base.OnActLeft(context);" followed by the closing brace. The return line
    ''' is left out so that ModifyShovel can write its own. Both markers depend on CRLF line
    ''' endings.
    ''' </summary>
    Private Function GetBigShovelFunction(SearchString As String, FunctionName As String) As Object

        ' Prepare the values.
        Dim input As String = SearchString
        Dim startString As String = FunctionName & vbCrLf & "        {"
        Dim stopString As String = "return base.OnActLeft(context);" & vbCrLf & "        }"

        ' Get index of start string.
        Dim startIndex As Integer = input.IndexOf(startString)

        ' Get index of stop string.
        Dim stopIndex As Integer = input.IndexOf(stopString, startIndex + 1)
        ' Proceed if both delimiters were found.
        If startIndex > -1 AndAlso stopIndex > -1 Then


            ' Get string between delimeters.
            Dim value As String = Mid(input, startIndex + startString.Length + 1, stopIndex - startIndex - startString.Length)


            'delete empty rows
            value = Regex.Replace(value, "^\s+$[\r\n]*", "", RegexOptions.Multiline)
            Return value
        End If
        Return ""

    End Function
    ''' <summary>
    ''' Removes CR, LF and spaces from the text, then returns what lies between
    ''' "{UserStatType.&lt;atrName&gt;," and the next "}". For example, "{ UserStatType.X, 0.5f }"
    ''' with atrName "X" becomes "{UserStatType.X,0.5f}", which gives "0.5f".
    ''' </summary>
    Private Function GetCloth(ByVal searchString As String, ByVal atrName As String) As String
        GetCloth = ""

        searchString = searchString.Replace(vbCr, "")
        searchString = searchString.Replace(vbLf, "")
        searchString = searchString.Replace(" ", "")
        ' Prepare the values.
        Dim input As String = searchString
        Dim startString As String = "{UserStatType." & atrName & ","
        Dim stopString As String = "}"

        ' Get index of start string.
        Dim startIndex As Integer = input.IndexOf(startString)

        ' Get index of stop string.
        Dim stopIndex As Integer = input.IndexOf(stopString, startIndex + 1)

        ' Proceed if both delimiters were found.
        If startIndex > -1 AndAlso stopIndex > -1 Then


            ' Get string between delimeters.
            Dim value As String = Mid(input, startIndex + startString.Length + 1, stopIndex - startIndex - startString.Length)

            'delete empty rows
            value = Regex.Replace(value, "^\s+$[\r\n]*", "", RegexOptions.Multiline)

            Return value
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Returns everything from the end of field up to the next "};". The result can span several
    ''' lines, and blank ones are removed.
    ''' </summary>
    Private Function GetFoodNutrition(SearchString As String, field As String) As Object

        ' Prepare the values.
        Dim input As String = SearchString
        Dim startString As String = field
        Dim stopString As String = "};"

        ' Get index of start string.
        Dim startIndex As Integer = input.IndexOf(startString)

        ' Get index of stop string.
        Dim stopIndex As Integer = input.IndexOf(stopString, startIndex + 1)

        ' Proceed if both delimiters were found.
        If startIndex > -1 AndAlso stopIndex > -1 Then


            ' Get string between delimeters.
            Dim value As String = Mid(input, startIndex + startString.Length + 1, stopIndex - startIndex - startString.Length)


            'delete empty rows
            value = Regex.Replace(value, "^\s+$[\r\n]*", "", RegexOptions.Multiline)
            Return value
        End If
        Return ""

    End Function
    ''' <summary>
    ''' Uses the same delimiters as GetValueGrow: the text after field up to the next ";". For
    ''' example, "Calories =&gt; 600;" with field "Calories =&gt; " gives "600".
    ''' </summary>
    Private Function Get_Calories(SearchString As String, field As String) As Object

        ' Prepare the values.
        Dim input As String = SearchString
        Dim startString As String = field
        Dim stopString As String = ";"

        ' Get index of start string.
        Dim startIndex As Integer = input.IndexOf(startString)

        ' Get index of stop string.
        Dim stopIndex As Integer = input.IndexOf(stopString, startIndex + 1)

        ' Proceed if both delimiters were found.
        If startIndex > -1 AndAlso stopIndex > -1 Then


            ' Get string between delimeters.
            Dim value As String = Mid(input, startIndex + startString.Length + 1, stopIndex - startIndex - startString.Length)


            'delete empty rows
            value = Regex.Replace(value, "^\s+$[\r\n]*", "", RegexOptions.Multiline)
            Return value
        End If
        Return ""

    End Function

End Class
