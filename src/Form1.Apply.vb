Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validates every enabled setting and collects all problems into one message. When there are
    ''' none, it optionally runs the total refresh, then walks the server folder in two passes and
    ''' hands each .cs file found to DoChanges while updating the progress bar.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' serverPathString is declared outside this method, so the path read here outlives the
        ' click. The file count and the two-pass walk below use it. The UserCode creation,
        ' Initialize_UC and Initialize_EF read txtEcoServerPath.Text directly, and it holds the
        ' same text for the rest of this click.
        serverPathString = txtEcoServerPath.Text
        ' Each failed check below appends one line to msgString, and the method goes on to touch
        ' files only if it is still empty at the end. The first message is stored on its own and
        ' each later one is joined after vbNewLine. Stack size and backpack failures together
        ' therefore give two lines, in that order, with no leading blank line.
        Dim msgString As String = ""
        ' A path made only of spaces counts as empty. Spaces are removed only for this test; the
        ' path itself keeps them.
        If Replace(serverPathString, " ", "") = "" Then
            If msgString = "" Then
                msgString = "Eco Server Path is not valid."
            Else
                msgString = msgString + vbNewLine + "Eco Server Path is not valid."
            End If
        Else
            ' The path is reported when the folder does not exist or EcoServer.exe is not found
            ' under it.
            If (Not System.IO.Directory.Exists(serverPathString)) Or (Not System.IO.File.Exists(serverPathString & "\EcoServer.exe")) Then
                ' A folder that does not exist cannot contain EcoServer.exe either, so this file
                ' test decides the message in both cases and adds it only once. Example: an
                ' existing folder without EcoServer.exe gives the message, and a path to no folder
                ' gives the same single message. In either case the field checks below still run.
                If (Not System.IO.File.Exists(serverPathString & "\EcoServer.exe")) Then
                    If msgString = "" Then
                        msgString = "Eco Server Path is not valid."
                    Else
                        msgString = msgString + vbNewLine + "Eco Server Path is not valid."
                    End If
                End If
            End If
        End If
        ' Each field is validated only while its checkbox is ticked, so a disabled field may hold
        ' any text. IsNumeric follows the current culture, so thousands or decimal separators of
        ' that culture are accepted here.
        If ckApplyStorageStackSize.Checked = True Then

            ' Only the form of the text is tested, never its size, so values such as 0 or -5 pass
            ' here. An empty box fails, because IsNumeric returns False for empty text. The same
            ' holds for every numeric field checked below.
            If Not IsNumeric(txtStorageStackSize.Text) Then
                If msgString = "" Then
                    msgString = "Stack Size is not Numeric"
                Else
                    msgString = msgString + vbNewLine + "Stack Size is not Numeric"
                End If
            End If
        End If

        ' Backpack weight, like the stack size above, is rewritten from comma to period further
        ' down, but only after this test. The test therefore sees the text exactly as it was
        ' typed.
        If ckApplyBackpack.Checked = True Then
            If Not IsNumeric(txtWeighBackpack.Text) Then
                If msgString = "" Then
                    msgString = "Maximum Weight for Backpacks is not Numeric"
                Else
                    msgString = msgString + vbNewLine + "Maximum Weight for Backpacks is not Numeric"
                End If
            End If
        End If

        ' This field has its own checkbox, separate from ckApplyStockpileSlots further down, which
        ' governs the five named stockpile sizes. Either one can be ticked without the other, and
        ' each validates only its own boxes.
        If ckApplyDefaultStockpileSlots.Checked = True Then
            If Not IsNumeric(txtDefaultStockpileSlots.Text) Then
                If msgString = "" Then
                    msgString = "Default Stockpile Slots is not Numeric"
                Else
                    msgString = msgString + vbNewLine + "Default Stockpile Slots is not Numeric"
                End If
            End If
        End If

        If ckCarts_Maximum.Checked = True Then
            ' With independent weights off, one shared weight field applies to all carts and
            ' trucks. With it on, each of the five vehicle weight fields is checked on its own,
            ' and the shared field is not checked.
            If ckWeightIndependently.Checked = False Then
                ' Example: with ckCarts_Maximum ticked and ckWeightIndependently cleared, only
                ' this box is tested. Text left in the five per-vehicle weight boxes then raises
                ' no message, even if it is not numeric.
                If Not IsNumeric(txtWeightCarts.Text) Then
                    If msgString = "" Then
                        msgString = "Maximum Weight for Carts and Trucks is not Numeric"
                    Else
                        msgString = msgString + vbNewLine + "Maximum Weight for Carts and Trucks is not Numeric"
                    End If
                End If
            Else
                ' Each vehicle adds its own line. With independent weights on and all five boxes
                ' empty, the report gains five messages here, in the order small wood cart, wood
                ' cart, powered cart, steam truck, truck.
                If Not IsNumeric(txtWeightSmallWoodCart.Text) Then
                    If msgString = "" Then
                        msgString = "Maximum Weight for Small Wood Carts is not Numeric"
                    Else
                        msgString = msgString + vbNewLine + "Maximum Weight for Small Wood Carts is not Numeric"
                    End If
                End If
                If Not IsNumeric(txtWeightWoodCart.Text) Then
                    If msgString = "" Then
                        msgString = "Maximum Weight for Wood Carts is not Numeric"
                    Else
                        msgString = msgString + vbNewLine + "Maximum Weight for Wood Carts is not Numeric"
                    End If
                End If
                If Not IsNumeric(txtWeightPoweredCart.Text) Then
                    If msgString = "" Then
                        msgString = "Maximum Weight for Powered Carts is not Numeric"
                    Else
                        msgString = msgString + vbNewLine + "Maximum Weight for Powered Carts is not Numeric"
                    End If
                End If
                If Not IsNumeric(txtWeightSteamTruck.Text) Then
                    If msgString = "" Then
                        msgString = "Maximum Weight for Steam Trucks is not Numeric"
                    Else
                        msgString = msgString + vbNewLine + "Maximum Weight for Steam Trucks is not Numeric"
                    End If
                End If
                If Not IsNumeric(txtWeightTruck.Text) Then
                    If msgString = "" Then
                        msgString = "Maximum Weight for Trucks is not Numeric"
                    Else
                        msgString = msgString + vbNewLine + "Maximum Weight for Trucks is not Numeric"
                    End If
                End If

            End If
        End If

        ' Slot counts for carts and trucks are enabled per vehicle by their own checkboxes,
        ' independent of ckCarts_Maximum. A vehicle's slots can therefore be validated while its
        ' weight is not, and the reverse.
        If ckCarts_SmallWood.Checked = True Then
            If Not IsNumeric(txtSlotsSmallWoodCart.Text) Then
                If msgString = "" Then
                    msgString = "Slots for Small Wood Cart is not Numeric"
                Else
                    msgString = msgString + vbNewLine + "Slots for Small Wood Cart is not Numeric"
                End If
            End If
        End If

        If ckCarts_WoodCart.Checked = True Then
            If Not IsNumeric(txtSlotsWoodCart.Text) Then
                If msgString = "" Then
                    msgString = "Slots for Wood Cart is not Numeric"
                Else
                    msgString = msgString + vbNewLine + "Slots for Wood Cart is not Numeric"
                End If
            End If
        End If

        ' Powered cart slots are among the boxes rewritten with a period below. A fractional slot
        ' count typed with a comma passes here and shows a period afterwards.
        If ckCarts_PoweredCart.Checked = True Then
            If Not IsNumeric(txtSlotsPoweredCart.Text) Then
                If msgString = "" Then
                    msgString = "Slots for Powered Cart is not Numeric"
                Else
                    msgString = msgString + vbNewLine + "Slots for Powered Cart is not Numeric"
                End If
            End If
        End If

        If ckCarts_SteamTruck.Checked = True Then
            If Not IsNumeric(txtSlotsSteamTruck.Text) Then
                If msgString = "" Then
                    msgString = "Slots for Steam Truck is not Numeric"
                Else
                    msgString = msgString + vbNewLine + "Slots for Steam Truck is not Numeric"
                End If
            End If
        End If

        If ckCarts_Truck.Checked = True Then
            If Not IsNumeric(txtSlotsTruck.Text) Then
                If msgString = "" Then
                    msgString = "Slots for Truck is not Numeric"
                Else
                    msgString = msgString + vbNewLine + "Slots for Truck is not Numeric"
                End If
            End If
        End If

        ' Grow rate follows the same pattern: it is tested as typed while ckApplyGrowRate is
        ' ticked, and then rewritten below whatever the checkbox state.
        If ckApplyGrowRate.Checked = True Then
            If Not IsNumeric(txtGrowRate.Text) Then
                If msgString = "" Then
                    msgString = "Grow Rate is not Numeric"
                Else
                    msgString = msgString + vbNewLine + "Grow Rate is not Numeric"
                End If
            End If
        End If
        ' Storage box slots fall under ckApplyStorage, while the stack size at the top has its own
        ' ckApplyStorageStackSize. Either storage value can be validated without the other.
        If ckApplyStorage.Checked = True Then
            If Not IsNumeric(txtStorageBoxSlots.Text) Then
                If msgString = "" Then
                    msgString = "Storage Box Slots is not Numeric"
                Else
                    msgString = msgString + vbNewLine + "Storage Box Slots is not Numeric"
                End If
            End If
        End If

        ' This value is not among the fields rewritten from comma to period below. A comma typed
        ' here stays in the text box after the click, whether the check passes or fails.
        If ckGeneralItemBlockWeight.Checked = True Then
            If Not IsNumeric(txtGeneralItemBlockWeight.Text) Then
                If msgString = "" Then
                    msgString = "General Item/Block Weight is not Numeric"
                Else
                    msgString = msgString + vbNewLine + "General Item/Block Weight not Numeric"
                End If
            End If
        End If

        ' Like the item and block weight, the tree debris value is not rewritten below and keeps
        ' any separator as typed.
        If ckMaxTreeDebris.Checked = True Then
            If Not IsNumeric(txtMaxTreeDebris.Text) Then
                If msgString = "" Then
                    msgString = "Max Tree Derbis is not Numeric"
                Else
                    msgString = msgString + vbNewLine + "Max Tree Derbis Weight not Numeric"
                End If
            End If
        End If

        ' Air pollution is one of the values rewritten with a period below. A decimal typed with a
        ' comma is validated in that form first and converted afterwards.
        If ckApplyAirPolution.Checked = True Then
            If Not IsNumeric(txtAirPolutionValue.Text) Then
                If msgString = "" Then
                    msgString = "Air Pollution is not Numeric"
                Else
                    msgString = msgString + vbNewLine + "Air Pollution is not Numeric"
                End If
            End If
        End If

        ' Both weight and slots are required whenever the skid steer is enabled. The same holds
        ' for the excavator and the steam tractor below.
        If ckSkidSteer.Checked = True Then
            ' Example: a weight of 500 with an empty slots box adds exactly one message, for the
            ' slots. Leaving both boxes empty adds two messages, with the weight message first.
            If Not IsNumeric(txtWeightSkidSteer.Text) Then
                If msgString = "" Then
                    msgString = "Skid Steer: Maximum Weight is not Numeric"
                Else
                    msgString = msgString + vbNewLine + "Skid Steer: Maximum Weight is not Numeric"
                End If
            End If
            If Not IsNumeric(txtSlotsSkidSteer.Text) Then
                If msgString = "" Then
                    msgString = "Skid Steer Slots is not Numeric"
                Else
                    msgString = msgString + vbNewLine + "Skid Steer Slots is not Numeric"
                End If
            End If
        End If

        ' The excavator follows the skid steer pattern. Ticking it with both boxes empty adds two
        ' lines, weight first and then slots, after any skid steer messages.
        If ckExcavator.Checked = True Then
            If Not IsNumeric(txtWeightExcavator.Text) Then
                If msgString = "" Then
                    msgString = "Excavator: Maximum Weight is not Numeric"
                Else
                    msgString = msgString + vbNewLine + "Excavator: Maximum Weight is not Numeric"
                End If
            End If
            If Not IsNumeric(txtSlotsExcavator.Text) Then
                If msgString = "" Then
                    msgString = "Excavator Slots is not Numeric"
                Else
                    msgString = msgString + vbNewLine + "Excavator Slots is not Numeric"
                End If
            End If
        End If

        ' The steam tractor pair is checked last among the vehicles, so its messages follow those
        ' of the skid steer and the excavator in the report.
        If ckSteamTractor.Checked = True Then
            If Not IsNumeric(txtWeightSteamTractor.Text) Then
                If msgString = "" Then
                    msgString = "Steam Tractor: Maximum Weight is not Numeric"
                Else
                    msgString = msgString + vbNewLine + "Steam Tractor: Maximum Weight is not Numeric"
                End If
            End If
            If Not IsNumeric(txtSlotsSteamTractor.Text) Then
                If msgString = "" Then
                    msgString = "Steam Tractor Slots is not Numeric"
                Else
                    msgString = msgString + vbNewLine + "Steam Tractor Slots is not Numeric"
                End If
            End If
        End If

        ' One checkbox governs all five stockpile sizes, so each of the five must be numeric when
        ' it is ticked.
        If ckApplyStockpileSlots.Checked = True Then
            ' The five boxes are tested one after another without stopping, so every failing size
            ' gets its own line. With only the lumber box empty, exactly one message, naming
            ' lumber, is added.
            If Not IsNumeric(txtTinyStockpileSlots.Text) Then
                If msgString = "" Then
                    msgString = "Tiny Stockpile Slots is not Numeric"
                Else
                    msgString = msgString + vbNewLine + "Tiny Stockpile Slots is not Numeric"
                End If
            End If


            If Not IsNumeric(txtSmallStockpileSlots.Text) Then
                If msgString = "" Then
                    msgString = "Small Stockpile Slots is not Numeric"
                Else
                    msgString = msgString + vbNewLine + "Small Stockpile Slots is not Numeric"
                End If
            End If


            If Not IsNumeric(txtNormalStockpileSlots.Text) Then
                If msgString = "" Then
                    msgString = "Normal Stockpile Slots is not Numeric"
                Else
                    msgString = msgString + vbNewLine + "Normal Stockpile Slots is not Numeric"
                End If
            End If


            If Not IsNumeric(txtLumberStockpileSlots.Text) Then
                If msgString = "" Then
                    msgString = "Lumber Stockpile Slots is not Numeric"
                Else
                    msgString = msgString + vbNewLine + "Lumber Stockpile Slots is not Numeric"
                End If
            End If


            If Not IsNumeric(txtLargeLumberStockpileSlots.Text) Then
                If msgString = "" Then
                    msgString = "Large Lumber Stockpile Slots is not Numeric"
                Else
                    msgString = msgString + vbNewLine + "Large Lumber Stockpile Slots is not Numeric"
                End If
            End If


        End If

        ' Ranges are tested only for being numeric, so a fractional range passes. Neither range
        ' field is rewritten from comma to period below.
        If ckApplyStockpileRange.Checked = True Then
            If Not IsNumeric(txtStockpileRange.Text) Then
                If msgString = "" Then
                    msgString = "Stockpile Range is not Numeric"
                Else
                    msgString = msgString + vbNewLine + "Stockpile Range is not Numeric"
                End If
            End If
        End If

        ' The storage box range has its own checkbox, independent of ckApplyStorage and the stack
        ' size. It is the last field test before the comma rewrite.
        If ckApplyStorageBoxRange.Checked = True Then
            If Not IsNumeric(txtStorageBoxRange.Text) Then
                If msgString = "" Then
                    msgString = "Storage Box Range is not Numeric"
                Else
                    msgString = msgString + vbNewLine + "Storage Box Range is not Numeric"
                End If
            End If
        End If

        ' Commas become periods only after validation, because C# numeric literals use a period.
        ' Example: "1,5" becomes "1.5". Only the fields listed here are rewritten; the server path
        ' keeps its commas. Other numeric fields, such as stockpile slots, ranges, skid steer,
        ' excavator and steam tractor values, keep their text as typed.
        ' The rewritten values stay in the text boxes, so the user sees the period form after the
        ' click.
        txtGrowRate.Text = Replace(txtGrowRate.Text, ",", ".")
        ' These rewrites run before the final error check, so they happen even when the click then
        ' stops on a message. They also touch every listed box whether or not its checkbox is
        ' ticked. Example: with ckApplyGrowRate cleared and txtGrowRate holding 2,5, the box still
        ' shows 2.5 after the click.
        txtSlotsPoweredCart.Text = Replace(txtSlotsPoweredCart.Text, ",", ".")
        txtSlotsSmallWoodCart.Text = Replace(txtSlotsSmallWoodCart.Text, ",", ".")
        txtSlotsSteamTruck.Text = Replace(txtSlotsSteamTruck.Text, ",", ".")
        txtSlotsTruck.Text = Replace(txtSlotsTruck.Text, ",", ".")
        txtSlotsWoodCart.Text = Replace(txtSlotsWoodCart.Text, ",", ".")
        txtStorageStackSize.Text = Replace(txtStorageStackSize.Text, ",", ".")
        txtStorageBoxSlots.Text = Replace(txtStorageBoxSlots.Text, ",", ".")
        txtWeighBackpack.Text = Replace(txtWeighBackpack.Text, ",", ".")
        txtWeightCarts.Text = Replace(txtWeightCarts.Text, ",", ".")
        txtAirPolutionValue.Text = Replace(txtAirPolutionValue.Text, ",", ".")

        ' The campsite test runs after the comma rewrite, but txtSlotsCampsite is not among the
        ' rewritten boxes, so its text is converted as typed.
        If ckCampsite.Checked = True Then
            ' intCount stays 0 when the campsite slot text is not numeric, so any selected item
            ' count above zero then produces the message. A fractional slot value is rounded to a
            ' whole number by the implicit conversion.
            Dim intCount As Integer = 0
            ' IsNumeric guards the implicit conversion on the next line. Without it, text such as
            ' "abc" would make that conversion throw, and no Try surrounds this part of the
            ' method.
            If IsNumeric(txtSlotsCampsite.Text) Then
                intCount = txtSlotsCampsite.Text
            End If
            ' The label text is compared as a number, so it must hold a numeric value. Example: 13
            ' selected items against 12 slots adds the message, while 12 against 12 passes.
            If lblSelectedItems.Text > intCount Then
                ' Only one message is added however far the selection exceeds the slots, since the
                ' comparison is made once against the whole count.
                If msgString = "" Then
                    msgString = "Player Start Pack: The number of slots of Campsite cannot handle the number of Selected Items."
                Else
                    msgString = msgString + vbNewLine + "Player Start Pack: The number of slots of Campsite cannot handle the number of Selected Items."
                End If
            End If
        End If
        ' Any collected message stops the run before anything on disk is touched.
        If msgString <> "" Then
            ' Showing this box ends the click on this path: no file is counted, read or changed.
            ' The comma-to-period rewrite made above stays in the text boxes, so the user can
            ' correct the fields and click again.
            MessageBox.Show(msgString, "Found some Errors", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            ' The total refresh runs before counting files, so the count reflects the folder after
            ' Initialize_UC.
            If ckTotalRefresh.Checked = True Then
                ' Initialize_UC receives the Mods\UserCode path under the text box value. It runs
                ' only when every check has passed, so a failed validation never reaches it.
                Initialize_UC(txtEcoServerPath.Text & "\Mods\UserCode")
                ' CreateDirectory does nothing when the folder already exists, so UserCode is
                ' present for the second pass either way.
                IO.Directory.CreateDirectory(txtEcoServerPath.Text & "\Mods\UserCode")
            End If
            Dim numberOfFiles As Integer
            ' The count takes every .cs file anywhere under the server folder. That includes
            ' DefaultWorld, folders whose names do not end in Mods, Mods children other than
            ' __core__ and UserCode, and levels deeper than the walk reaches. It is taken once and
            ' serves as the denominator in both passes. Example: 400 files counted and 120 handled
            ' in the first pass leave the bar at 30 when that pass ends.
            numberOfFiles = Directory.GetFiles(serverPathString, "*.cs", SearchOption.AllDirectories).Length
            ' CurrentProcess is set back to zero at the start of each pass, so it counts only the
            ' files handed to DoChanges in the current pass.
            Dim CurrentProcess As Integer
            ' str_Error_CurrentDir is overwritten as the walk reaches each entry, so it holds the
            ' most recently recorded path. The outer Catch shows it, and that path need not be the
            ' entry that actually threw.
            Dim str_Error_CurrentDir As String
            str_Error_CurrentDir = ""
            ' Only exceptions that escape every per-entry Try reach the Catch at the end, for
            ' example a failure while listing the server folder itself or one from Initialize_EF.
            ' Such a failure ends the run at once, skipping any remaining pass and the success
            ' message.
            Try

                ' The two passes differ only in this value: the first enters the Mods child whose
                ' path ends in __core__, the second the one ending in UserCode. EndsWith here is
                ' case-sensitive, so a folder named usercode is not entered. Any name that merely
                ' ends in UserCode, such as MyUserCode, is entered.
                Dim strModsFolder As String = "__core__"
                ' The Do has no condition of its own; the Exit Do near its end is the only way out
                ' apart from an exception.
                Do
                    ' Each pass restarts the bar from zero. The progress shown therefore covers
                    ' one pass at a time, not both together.
                    ProgressBar1.Visible = True
                    ProgressBar1.Value = 0
                    CurrentProcess = 0

                    ' The server folder is listed again in each pass. A .cs file lying directly in
                    ' it, or directly in a Mods folder, therefore reaches DoChanges once per pass,
                    ' twice in all. Only folders below Mods are filtered by strModsFolder.
                    Dim diSub As New DirectoryInfo(serverPathString)

                    ' Top-level entries with no extension are treated as folders. A folder whose
                    ' name contains a dot is therefore never entered.
                    For Each di_Dir_Current As FileSystemInfo In diSub.EnumerateFileSystemInfos
                        ' This Try covers one top-level entry together with everything walked
                        ' beneath it. An exception that escapes the inner blocks abandons only the
                        ' rest of that top-level folder, and the walk goes on with the next
                        ' top-level entry.
                        Try
                            str_Error_CurrentDir = di_Dir_Current.FullName
                            ' An extensionless file also takes this branch, and building a
                            ' DirectoryInfo from it succeeds. If its path ends in Mods, listing it
                            ' throws and the Try above skips it; otherwise it is passed over.
                            If di_Dir_Current.Extension = "" Then
                                ' The world save folder is skipped at the top level.
                                If di_Dir_Current.Name = "DefaultWorld" Then Continue For
                                ' Braces are stripped from every path before a DirectoryInfo is
                                ' built from it. The same stripping repeats at each deeper level.
                                Dim di_DirMods As New DirectoryInfo(Replace(Replace(di_Dir_Current.FullName, "{", ""), "}", ""))
                                ' Any top-level folder whose path ends in "Mods" is entered, not
                                ' only one named exactly Mods.
                                If di_DirMods.ToString.EndsWith("Mods") Then
                                    ' A top-level folder whose path does not end in Mods is
                                    ' neither entered nor reported. Outside Mods folders, only .cs
                                    ' files lying directly in the server folder are ever
                                    ' processed.
                                    For Each entryTwo As FileSystemInfo In di_DirMods.EnumerateFileSystemInfos
                                        ' tmp is rebuilt for each child, so no path carries over
                                        ' from the previous one.
                                        Dim tmp As String = ""
                                        ' The entry's string form may already be a full path or
                                        ' just a name, so a full path is built either way before
                                        ' reading its attributes.
                                        If entryTwo.ToString.Contains(di_DirMods.ToString) Then
                                            ' Example: with di_DirMods at Server\Mods, a child
                                            ' whose string form is __core__ gives tmp
                                            ' Server\Mods\__core__. A child already given as
                                            ' Server\Mods\__core__ is used unchanged.
                                            tmp = entryTwo.ToString
                                        Else
                                            tmp = di_DirMods.ToString & "\" & entryTwo.ToString
                                        End If
                                        ' This Try wraps one Mods child with everything below it.
                                        ' A failure anywhere in that child's subtree that is not
                                        ' caught deeper abandons only that child, and the loop
                                        ' moves to the next one.
                                        Try


                                            ' The directory test passes when the name has no
                                            ' extension, or when Directory is the only attribute
                                            ' set. The equality fails for a folder that also
                                            ' carries ReadOnly or Hidden. Because Or does not
                                            ' short-circuit, GetAttributes runs even for
                                            ' extensionless entries, and if it throws, the Catch
                                            ' below skips the entry.
                                            If entryTwo.Extension = "" Or FileAttributes.Directory = File.GetAttributes(tmp) Then
                                                ' From here on the brace-stripped FullName is used,
                                                ' not tmp, so tmp serves only the attribute test
                                                ' above.
                                                Dim di_Dir_Current_Two As New DirectoryInfo(Replace(Replace(entryTwo.FullName, "{", ""), "}", ""))
                                                ' Only the child for the current pass is walked; any
                                                ' other Mods child that passed the folder test goes
                                                ' to the Continue For further down. Example: in the
                                                ' first pass Mods\UserCode is skipped, and in the
                                                ' second Mods\__core__ is skipped.
                                                If di_Dir_Current_Two.ToString.EndsWith(strModsFolder) Then

                                                    ' Each nesting level below repeats one rule: a
                                                    ' folder is entered one level deeper, and a .cs file
                                                    ' is read and passed to DoChanges. At the tenth
                                                    ' level below the server folder, folders are
                                                    ' ignored. So .cs files more than eight folders
                                                    ' below __core__ or UserCode are never processed.
                                                    For Each entryThree As FileSystemInfo In di_Dir_Current_Two.EnumerateFileSystemInfos
                                                        Try
                                                            ' Here the path is recorded inside the Try, while
                                                            ' the deeper levels store it just before their Try.
                                                            ' Both orders record it before the entry is
                                                            ' examined.
                                                            str_Error_CurrentDir = entryThree.FullName
                                                            ' At this level an empty extension marks a folder.
                                                            ' The deeper levels use isDir on the full path
                                                            ' instead.
                                                            If entryThree.Extension = "" Then
                                                                ' An extensionless file here is also turned into a
                                                                ' DirectoryInfo. Listing it on the next line throws,
                                                                ' and the Try above skips that one entry.
                                                                Dim di_Dir_Current_Three As New DirectoryInfo(Replace(Replace(entryThree.FullName, "{", ""), "}", ""))
                                                                ' Each folder's listing runs inside the Try of the
                                                                ' entry that named that folder. If listing fails
                                                                ' partway, the rest of that folder is skipped and
                                                                ' the walk resumes with that entry's next sibling.
                                                                ' The same holds at every deeper level.
                                                                For Each entryFour As FileSystemInfo In di_Dir_Current_Three.EnumerateFileSystemInfos
                                                                    str_Error_CurrentDir = entryFour.FullName
                                                                    Try
                                                                        ' Each inner entry has its own Try, so a failure on
                                                                        ' one file or folder skips only that entry and the
                                                                        ' walk goes on to the next.
                                                                        If isDir(entryFour.FullName) Then
                                                                            Dim di_Dir_Current_Four As New DirectoryInfo(Replace(Replace(entryFour.FullName, "{", ""), "}", ""))
                                                                            ' Each deeper loop repeats the pattern of the one
                                                                            ' above with the next entry variable. A change to
                                                                            ' how files are processed therefore has to be made
                                                                            ' at every level, including the branches for
                                                                            ' top-level and Mods entries.
                                                                            For Each entryFive As FileSystemInfo In di_Dir_Current_Four.EnumerateFileSystemInfos
                                                                                str_Error_CurrentDir = entryFive.FullName
                                                                                Try
                                                                                    ' From this level down, braces are also stripped
                                                                                    ' from file paths before reading.
                                                                                    ' str_Error_CurrentDir and DoChanges still get the
                                                                                    ' path with any braces left in.
                                                                                    If isDir(entryFive.FullName) Then

                                                                                        Dim di_Dir_Current_Five As New DirectoryInfo(Replace(Replace(entryFive.FullName, "{", ""), "}", ""))
                                                                                        For Each entrySix As FileSystemInfo In di_Dir_Current_Five.EnumerateFileSystemInfos
                                                                                            str_Error_CurrentDir = entrySix.FullName
                                                                                            Try
                                                                                                If isDir(entrySix.FullName) Then
                                                                                                    Dim di_Dir_Current_Six As New DirectoryInfo(Replace(Replace(entrySix.FullName, "{", ""), "}", ""))
                                                                                                    For Each entrySeven As FileSystemInfo In di_Dir_Current_Six.EnumerateFileSystemInfos
                                                                                                        str_Error_CurrentDir = entrySeven.FullName
                                                                                                        Try
                                                                                                            If isDir(entrySeven.FullName) Then
                                                                                                                Dim di_Dir_Current_Seven As New DirectoryInfo(Replace(Replace(entrySeven.FullName, "{", ""), "}", ""))
                                                                                                                For Each entryEight As FileSystemInfo In di_Dir_Current_Seven.EnumerateFileSystemInfos
                                                                                                                    str_Error_CurrentDir = entryEight.FullName
                                                                                                                    Try
                                                                                                                        If isDir(entryEight.FullName) Then
                                                                                                                            Dim di_Dir_Current_Eight As New DirectoryInfo(Replace(Replace(entryEight.FullName, "{", ""), "}", ""))
                                                                                                                            For Each entryNine As FileSystemInfo In di_Dir_Current_Eight.EnumerateFileSystemInfos
                                                                                                                                str_Error_CurrentDir = entryNine.FullName
                                                                                                                                Try
                                                                                                                                    If isDir(entryNine.FullName) Then
                                                                                                                                        Dim di_Dir_Current_Nine As New DirectoryInfo(Replace(Replace(entryNine.FullName, "{", ""), "}", ""))
                                                                                                                                        For Each entryTen As FileSystemInfo In di_Dir_Current_Nine.EnumerateFileSystemInfos
                                                                                                                                            str_Error_CurrentDir = entryTen.FullName
                                                                                                                                            Try
                                                                                                                                                ' This is the deepest level. A folder here is
                                                                                                                                                ' deliberately left empty-handed and not entered,
                                                                                                                                                ' which is what bounds the recursion depth.
                                                                                                                                                If isDir(entryTen.FullName) Then
                                                                                                                                                ElseIf entryTen.Extension = ".cs" Then
                                                                                                                                                    ' The whole file is read and the reader closed
                                                                                                                                                    ' before DoChanges runs, so this reader no longer
                                                                                                                                                    ' holds the file when DoChanges receives its path.
                                                                                                                                                    Dim sr As New System.IO.StreamReader(Replace(Replace(entryTen.FullName, "{", ""), "}", ""))
                                                                                                                                                    Dim str As String = sr.ReadToEnd()
                                                                                                                                                    sr.Close()
                                                                                                                                                    sr.Dispose()
                                                                                                                                                    ' DoChanges receives the unstripped FullName rather
                                                                                                                                                    ' than the stripped path that was read, so the path
                                                                                                                                                    ' it gets keeps any braces. Files handled here are
                                                                                                                                                    ' the deepest reached, seven folders below __core__
                                                                                                                                                    ' or UserCode, as in __core__\A\B\C\D\E\F\G\file.cs.
                                                                                                                                                    DoChanges(str, entryTen.FullName)
                                                                                                                                                    ' The counter advances only after DoChanges returns.
                                                                                                                                                    ' A file whose read or DoChanges call throws is
                                                                                                                                                    ' skipped and does not count toward progress.
                                                                                                                                                    CurrentProcess += 1
                                                                                                                                                    Try
                                                                                                                                                        ' Example: 37 files done out of 250 gives 3700 / 250
                                                                                                                                                        ' = 14.8. Math.Round keeps 14.8, and assigning it to
                                                                                                                                                        ' the Integer Value makes 15. A value outside 0 to
                                                                                                                                                        ' 100 throws, and the empty Catch keeps that from
                                                                                                                                                        ' stopping the walk.
                                                                                                                                                        ProgressBar1.Value = Math.Round(((CurrentProcess * 100) / numberOfFiles), 2)
                                                                                                                                                    Catch ex As Exception

                                                                                                                                                    End Try
                                                                                                                                                End If
                                                                                                                                            Catch ex As Exception

                                                                                                                                            End Try
                                                                                                                                        Next

                                                                                                                                    ElseIf entryNine.Extension = ".cs" Then
                                                                                                                                        ' A .cs file here lies six folders below __core__ or
                                                                                                                                        ' UserCode, inside the folder listed at the level
                                                                                                                                        ' above. StreamReader decodes the text as UTF-8
                                                                                                                                        ' unless a byte order mark names another encoding.
                                                                                                                                        Dim sr As New System.IO.StreamReader(Replace(Replace(entryNine.FullName, "{", ""), "}", ""))
                                                                                                                                        Dim str As String = sr.ReadToEnd()
                                                                                                                                        sr.Close()
                                                                                                                                        sr.Dispose()
                                                                                                                                        DoChanges(str, entryNine.FullName)
                                                                                                                                        ' Each place that processes a file repeats this
                                                                                                                                        ' counter step and the bar update after DoChanges. A
                                                                                                                                        ' branch without them would still pass files to
                                                                                                                                        ' DoChanges but would leave the bar behind.
                                                                                                                                        CurrentProcess += 1
                                                                                                                                        Try
                                                                                                                                            ' Math.Round with two decimals keeps a fractional
                                                                                                                                            ' value, and the Integer Value setter then rounds
                                                                                                                                            ' half to even. Example: 1 of 40 files gives 2.5,
                                                                                                                                            ' shown as 2, while 7 of 200 gives 3.5, shown as 4.
                                                                                                                                            ProgressBar1.Value = Math.Round(((CurrentProcess * 100) / numberOfFiles), 2)
                                                                                                                                        Catch ex As Exception

                                                                                                                                        End Try
                                                                                                                                    End If
                                                                                                                                Catch ex As Exception

                                                                                                                                End Try
                                                                                                                            Next

                                                                                                                        ElseIf entryEight.Extension = ".cs" Then
                                                                                                                            ' A .cs file here lies five folders below __core__
                                                                                                                            ' or UserCode.
                                                                                                                            Dim sr As New System.IO.StreamReader(Replace(Replace(entryEight.FullName, "{", ""), "}", ""))
                                                                                                                            Dim str As String = sr.ReadToEnd()
                                                                                                                            sr.Close()
                                                                                                                            sr.Dispose()
                                                                                                                            DoChanges(str, entryEight.FullName)
                                                                                                                            CurrentProcess += 1
                                                                                                                            Try
                                                                                                                                ' Each bar update has its own empty Catch, separate
                                                                                                                                ' from the entry's Try. A rejected bar value
                                                                                                                                ' therefore never sends the file just processed into
                                                                                                                                ' the outer Catch.
                                                                                                                                ProgressBar1.Value = Math.Round(((CurrentProcess * 100) / numberOfFiles), 2)
                                                                                                                            Catch ex As Exception

                                                                                                                            End Try
                                                                                                                        End If
                                                                                                                    Catch ex As Exception

                                                                                                                    End Try
                                                                                                                Next

                                                                                                            ElseIf entrySeven.Extension = ".cs" Then
                                                                                                                ' A .cs file here lies four folders below __core__
                                                                                                                ' or UserCode.
                                                                                                                Dim sr As New System.IO.StreamReader(Replace(Replace(entrySeven.FullName, "{", ""), "}", ""))
                                                                                                                Dim str As String = sr.ReadToEnd()
                                                                                                                sr.Close()
                                                                                                                sr.Dispose()
                                                                                                                DoChanges(str, entrySeven.FullName)
                                                                                                                CurrentProcess += 1
                                                                                                                Try
                                                                                                                    ' This is the same update as at the deeper levels.
                                                                                                                    ' CurrentProcess is shared by every level, so
                                                                                                                    ' progress counts files regardless of depth.
                                                                                                                    ProgressBar1.Value = Math.Round(((CurrentProcess * 100) / numberOfFiles), 2)
                                                                                                                Catch ex As Exception

                                                                                                                End Try
                                                                                                            End If
                                                                                                        Catch ex As Exception

                                                                                                        End Try
                                                                                                    Next

                                                                                                ElseIf entrySix.Extension = ".cs" Then
                                                                                                    ' Files at this level lie three folders below
                                                                                                    ' __core__ or UserCode.
                                                                                                    Dim sr As New System.IO.StreamReader(Replace(Replace(entrySix.FullName, "{", ""), "}", ""))
                                                                                                    Dim str As String = sr.ReadToEnd()
                                                                                                    sr.Close()
                                                                                                    sr.Dispose()
                                                                                                    DoChanges(str, entrySix.FullName)
                                                                                                    CurrentProcess += 1
                                                                                                    Try
                                                                                                        ProgressBar1.Value = Math.Round(((CurrentProcess * 100) / numberOfFiles), 2)
                                                                                                    Catch ex As Exception

                                                                                                    End Try
                                                                                                End If
                                                                                            Catch ex As Exception

                                                                                            End Try
                                                                                        Next

                                                                                    ElseIf entryFive.Extension = ".cs" Then
                                                                                        ' Files here lie two folders below __core__ or
                                                                                        ' UserCode. This is the shallowest level that opens
                                                                                        ' the brace-stripped path.
                                                                                        Dim sr As New System.IO.StreamReader(Replace(Replace(entryFive.FullName, "{", ""), "}", ""))
                                                                                        Dim str As String = sr.ReadToEnd()
                                                                                        sr.Close()
                                                                                        sr.Dispose()
                                                                                        DoChanges(str, entryFive.FullName)
                                                                                        CurrentProcess += 1
                                                                                        Try
                                                                                            ProgressBar1.Value = Math.Round(((CurrentProcess * 100) / numberOfFiles), 2)
                                                                                        Catch ex As Exception

                                                                                        End Try
                                                                                    End If
                                                                                Catch ex As Exception

                                                                                End Try
                                                                            Next
                                                                        ElseIf entryFour.Extension = ".cs" Then
                                                                            ' At this level and the shallower ones, the file
                                                                            ' path is opened as it stands, without stripping
                                                                            ' braces.
                                                                            Dim sr As New System.IO.StreamReader(entryFour.FullName)
                                                                            Dim str As String = sr.ReadToEnd()
                                                                            sr.Close()
                                                                            sr.Dispose()
                                                                            ' A .cs file here lies one folder below __core__ or
                                                                            ' UserCode, inside a folder chosen by isDir.
                                                                            DoChanges(str, entryFour.FullName)
                                                                            CurrentProcess += 1
                                                                            Try
                                                                                ProgressBar1.Value = Math.Round(((CurrentProcess * 100) / numberOfFiles), 2)
                                                                            Catch ex As Exception

                                                                            End Try

                                                                        End If
                                                                    Catch ex As Exception

                                                                    End Try
                                                                Next

                                                            ElseIf entryThree.Extension = ".cs" Then
                                                                ' Files here lie directly in __core__ or UserCode,
                                                                ' three levels below the server folder. An
                                                                ' extensionless entry at this level never gets here,
                                                                ' since the test above sends it down the folder
                                                                ' path.
                                                                Dim sr As New System.IO.StreamReader(entryThree.FullName)
                                                                Dim str As String = sr.ReadToEnd()
                                                                sr.Close()
                                                                sr.Dispose()
                                                                DoChanges(str, entryThree.FullName)
                                                                CurrentProcess += 1
                                                                Try
                                                                    ProgressBar1.Value = Math.Round(((CurrentProcess * 100) / numberOfFiles), 2)
                                                                Catch ex As Exception

                                                                End Try
                                                            End If
                                                        Catch ex As Exception

                                                        End Try
                                                    Next
                                                Else
                                                    Continue For
                                                End If
                                            ElseIf entryTwo.Extension = ".cs" Then
                                                ' A .cs file lying directly in a Mods folder is
                                                ' handled here in both passes, since strModsFolder
                                                ' only filters folders.
                                                Dim sr As New System.IO.StreamReader(entryTwo.FullName)
                                                Dim str As String = sr.ReadToEnd()
                                                sr.Close()
                                                sr.Dispose()
                                                DoChanges(str, entryTwo.FullName)
                                                CurrentProcess += 1
                                                Try
                                                    ProgressBar1.Value = Math.Round(((CurrentProcess * 100) / numberOfFiles), 2)
                                                Catch ex As Exception
                                                End Try
                                            End If

                                        Catch ex As Exception

                                        End Try
                                        ' Runs after each Mods child, whether it was walked,
                                        ' skipped or failed.
                                        str_Error_CurrentDir = entryTwo.FullName
                                    Next

                                End If
                            ElseIf di_Dir_Current.Extension = ".cs" Then
                                ' A top-level .cs file is read here. Top-level files of other
                                ' types fall through both branches and are ignored.
                                Dim sr As New System.IO.StreamReader(di_Dir_Current.FullName)
                                Dim str As String = sr.ReadToEnd()
                                sr.Close()
                                sr.Dispose()
                                DoChanges(str, di_Dir_Current.FullName)
                                CurrentProcess += 1
                                Try
                                    ' The top-level update uses the same numerator and denominator
                                    ' as the deeper ones, so a top-level file counts as one step
                                    ' like any other.
                                    ProgressBar1.Value = Math.Round(((CurrentProcess * 100) / numberOfFiles), 2)
                                Catch ex As Exception

                                End Try
                            End If
                        Catch ex As Exception

                        End Try

                    Next

                    ' The check comes before the assignment, so the second pass runs once with
                    ' "UserCode" and then the loop ends.
                    If strModsFolder = "UserCode" Then Exit Do
                    strModsFolder = "UserCode"
                Loop

                ' Runs once, after both passes.
                Initialize_EF(txtEcoServerPath.Text)

                ' The walk runs on the UI thread, so the bar is forced to 100 and repainted before
                ' the modal box blocks the form.
                ProgressBar1.Visible = True
                ' The bar is set to 100 whatever the walk reached, since the count includes files
                ' the walk never visits. The final full bar therefore does not show how many files
                ' were processed.
                ProgressBar1.Value = 100
                Me.Refresh()

                ' The message is shown whether or not any file was processed. A server folder with
                ' no __core__ or UserCode under Mods still reaches this success box.
                MessageBox.Show("All Done! Please restart your server to apply the changes.", "All Done", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The bar is hidden and reset only after the user closes the message, so the full
                ' bar stays visible while it is shown.
                ProgressBar1.Visible = False
                ProgressBar1.Value = 0
            Catch ex As Exception
                ' A failure reaching here hides and resets the bar before the path box opens, so
                ' no part-filled bar is left. If the failure came during the walk, Initialize_EF
                ' has not run.
                ProgressBar1.Visible = False
                ProgressBar1.Value = 0
                ' The exception's own message is not shown. The box text is the last path stored
                ' in str_Error_CurrentDir, which keeps its initial value if the failure came
                ' before any entry was reached.
                MessageBox.Show(str_Error_CurrentDir, "Error Path", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
End Class
