' Applies the form's chosen settings to the text of one game C# source file through chained string
' replacements, then saves the result as a UserCode override. DoChanges first swaps in the text of
' an existing override and keeps a copy of the starting text. It then runs each enabled option in
' a fixed order, so a later option works on text that earlier options have already changed. Most
' options read the current argument of an attribute or Initialize call through the value helpers
' and rebuild that exact call around a text box value; a call whose text differs from the rebuilt
' pattern is left as it is. The text is written only when it differs from the starting copy, and
' it is then passed with the core path to four more routines.
Imports System.IO

Partial Public Class Form1
    Inherits Form


    ''' <summary>
    ''' fs is the source text and fileP its path. The override path is built by replacing ".cs" with
    ''' ".override.cs" and "__core__" with "UserCode". For example,
    ''' ...\__core__\Objects\StorageSilo.cs becomes ...\UserCode\Objects\StorageSilo.override.cs.
    ''' That override is both where the result is saved and, if it already exists, where editing
    ''' starts.
    ''' </summary>
    Private Sub DoChanges(ByVal fs As String, ByVal fileP As String)
        ' When that override already exists, its text replaces the fs passed in and fileP now
        ' names the override. Edits therefore build on the earlier override instead of starting
        ' again from the core text.
        If System.IO.File.Exists(Replace(Replace(fileP, ".cs", ".override.cs"), "__core__", "UserCode")) Then
            fileP = Replace(Replace(fileP, ".cs", ".override.cs"), "__core__", "UserCode")

            Dim myFile As New System.IO.StreamReader(Replace(Replace(fileP, "{", ""), "}", ""))
            fs = myFile.ReadToEnd
            myFile.Close()
            myFile.Dispose()
        End If


        ' The starting text is taken after any override was loaded. It is compared at the end so
        ' that a file is written only when at least one option changed it.
        Dim dOrig As String = fs


        ' Paths containing a Food, Item or Seed folder are skipped here; their stack size comes
        ' from the food stack option further down. The two options therefore cover disjoint sets
        ' of files.
        If ckApplyStorageStackSize.Checked Then
            If fileP.Contains("\Food\") Or fileP.Contains("\Item\") Or fileP.Contains("\Seed\") Then

            Else
                ' With no MaxStackSize attribute yet, one is inserted on its own line above an
                ' anchor attribute; otherwise the existing value is swapped. For example, with 100
                ' in the box, "[Weight(500)]" becomes "[MaxStackSize(100)]", a new line, four
                ' spaces and "[Weight(500)]".
                If fs.Contains("[MaxStackSize") = False Then
                    ' DirtRamp.cs is anchored on its [Constructed] attribute instead of a
                    ' [Weight(...)] attribute.
                    If fileP.Contains("DirtRamp.cs") Then
                        fs = Replace(fs, "[Constructed]", "[MaxStackSize(" & txtStorageStackSize.Text & ")]" & vbNewLine & "    [Constructed]")
                    Else
                        ' The weight text is read and put back unchanged, so the inserted line
                        ' lands above that exact attribute. If the read text does not match the
                        ' attribute, Replace finds nothing and fs stays as it was.
                        Dim val2 As String = getValue(fs, "Weight")
                        fs = Replace(fs, "[Weight(" & val2 & ")]", "[MaxStackSize(" & txtStorageStackSize.Text & ")]" & vbNewLine & "    [Weight(" & val2 & ")]")
                    End If
                Else
                    ' VB Replace changes every occurrence, so every [MaxStackSize(...)] whose
                    ' argument equals the value read here gets the new size. Attributes with other
                    ' values stay as they are.
                    Dim val As String = getValue(fs, "MaxStackSize")
                    fs = Replace(fs, "[MaxStackSize(" & val & ")]", "[MaxStackSize(" & txtStorageStackSize.Text & ")]")
                End If
            End If

            ' The pattern adds only ";" after the captured text, so the capture must end with the
            ' closing parenthesis. For example, a capture of "20)" matches "...<Diggable>(),
            ' 20);", which becomes "...<Diggable>(), 500);" with 500 in the box. An empty capture
            ' skips the rewrite. The two excavator calls below follow the same rule.
            Dim valExc As String = GetValueGrow(fs, "excavatorMap.AddListRestriction(blockItems.GetItemsByBlockAttribute<Diggable>(), ")
            If valExc <> "" Then
                fs = Replace(fs, "excavatorMap.AddListRestriction(blockItems.GetItemsByBlockAttribute<Diggable>(), " & valExc & ";", "excavatorMap.AddListRestriction(blockItems.GetItemsByBlockAttribute<Diggable>(), " & txtStorageStackSize.Text & ");")
            End If

            Dim valExc2 As String = GetValueGrow(fs, "excavatorMap.AddListRestriction(blockItems.GetItemsByBlockAttribute<Minable>(), ")
            If valExc2 <> "" Then
                fs = Replace(fs, "excavatorMap.AddListRestriction(blockItems.GetItemsByBlockAttribute<Minable>(), " & valExc2 & ";", "excavatorMap.AddListRestriction(blockItems.GetItemsByBlockAttribute<Minable>(), " & txtStorageStackSize.Text & ");")
            End If


            Dim valExc3 As String = GetValueGrow(fs, "var excavatorMap = new StackLimitTypeRestriction(true, ")
            If valExc3 <> "" Then
                fs = Replace(fs, "var excavatorMap = new StackLimitTypeRestriction(true, " & valExc3 & ";", "var excavatorMap = new StackLimitTypeRestriction(true, " & txtStorageStackSize.Text & ");")
            End If

            Dim valToSearch3 As String = "Dirt"
            ' For LandscapeItems, the file on disk is scanned line by line rather than fs. Once a
            ' line ends with the Dirt display-name attribute, the flag is never cleared. Every
            ' later line containing MaxStackSize then has its value read, and all matching
            ' attributes in fs are rewritten. For example, a later "[MaxStackSize(20)]" turns
            ' every "[MaxStackSize(20)]" in fs into the box value.
            If fileP.EndsWith("LandscapeItems.cs") Or fileP.EndsWith("LandscapeItems.override.cs") Then
                Dim isDirt As Boolean = False
                Dim isSand As Boolean = False
                ' When an override was loaded at the top, fileP points at it, so the scan reads
                ' the same file that fs came from.
                For Each line As String In System.IO.File.ReadLines(fileP)
                    If line.EndsWith("LocDisplayName(""" & valToSearch3 & """)]") Then
                        If valToSearch3 = "Dirt" Then
                            isDirt = True
                            isSand = False
                        ElseIf valToSearch3 = "Sand" Then
                            isDirt = False
                            isSand = True
                        End If
                    End If
                    If isDirt Or isSand Then
                        If line.Contains("MaxStackSize") Then
                            Dim val As String = getValue(line, "MaxStackSize")
                            fs = Replace(fs, "[MaxStackSize(" & val & ")]", "[MaxStackSize(" & txtStorageStackSize.Text & ")]")
                        End If
                    End If
                Next
            End If
        End If

        ' Rewrites the number in the "{ UserStatType.MaxCarryWeight, value }" entry. The pattern
        ' needs exactly one space inside each brace and after the comma.
        If ckApplyBackpack.Checked Then
            Dim value As String = getBackpack(fs, "UserStatType.MaxCarryWeight, ")
            If value <> "" Then
                fs = Replace(fs, "{ UserStatType.MaxCarryWeight, " & value & " }", "{ UserStatType.MaxCarryWeight, " & txtWeighBackpack.Text & " }")
            End If
        End If

        ' The cart step runs on any file whose PublicStorageComponent Initialize capture contains
        ' a comma. For example, the capture "12, 3000000)" gives a comma position of 3. The slots
        ' are "12" and the weight is "3000000", with spaces and ")" removed.
        Dim valueStorage2 As String = GetValueGrow(fs, "this.GetComponent<PublicStorageComponent>().Initialize(")
        If valueStorage2 <> "" And valueStorage2.Contains(",") Then
            ' InStr gives a 1-based position, or 0 when absent, stored here as text. It is
            ' converted back to a number implicitly in the Left and Mid arithmetic below.
            Dim valueStorage3 As String = InStr(valueStorage2, ",")
            Dim valueStorage4 As String = Replace(Strings.Left(valueStorage2, valueStorage3 - 1), " ", "")
            Dim valueStorage5 As String = Replace(Replace(Mid(valueStorage2, valueStorage3 + 1), " ", ""), ")", "")


            ' When Maximum is chosen without independent weights, a cart whose slots are set
            ' gets the shared cart weight too; otherwise it keeps its own.
            If ckCarts_Maximum.Checked = True And ckWeightIndependently.Checked = False Then
                valueStorage5 = txtWeightCarts.Text
            End If
            ' Unless the shared cart weight was substituted above, a three-argument call fails
            ' this test and is left alone here. An example is "18, 2500000,
            ' VehicleUtilities.GetInventoryRestriction(this))", whose weight part still holds a
            ' comma. Text left of the first comma never holds one, so the weight part decides the
            ' test.
            If valueStorage5.Contains(",") = False Or valueStorage4.Contains(",") Then
                ' Order matters because "SmallWoodCart.cs" also ends with "WoodCart.cs" and
                ' "SteamTruck.cs" ends with "Truck.cs", so the longer names are tested first. The
                ' StartsWith test on the bare file name catches the .override.cs forms. A cart's
                ' own checkbox sets its slots from its slots box. Otherwise Maximum keeps the
                ' file's slots, and with neither ticked nothing changes.
                If fileP.EndsWith("SmallWoodCart.cs") Or Path.GetFileName(fileP).StartsWith("SmallWoodCart") Then
                    If ckCarts_SmallWood.Checked Then
                        If ckWeightIndependently.Checked Then
                            ' valueStorage2 still ends with the closing parenthesis, so each
                            ' replacement ends with ")" to keep the call closed. Without
                            ' independent weights, the weight is valueStorage5, which is either
                            ' the file's own weight or the shared cart weight.
                            fs = Replace(fs, "this.GetComponent<PublicStorageComponent>().Initialize(" & valueStorage2, "this.GetComponent<PublicStorageComponent>().Initialize(" & txtSlotsSmallWoodCart.Text & ", " & txtWeightSmallWoodCart.Text & ")")
                        Else
                            fs = Replace(fs, "this.GetComponent<PublicStorageComponent>().Initialize(" & valueStorage2, "this.GetComponent<PublicStorageComponent>().Initialize(" & txtSlotsSmallWoodCart.Text & ", " & valueStorage5 & ")")
                        End If

                    ElseIf ckCarts_Maximum.Checked Then
                        If ckWeightIndependently.Checked Then
                            fs = Replace(fs, "this.GetComponent<PublicStorageComponent>().Initialize(" & valueStorage2, "this.GetComponent<PublicStorageComponent>().Initialize(" & valueStorage4 & ", " & txtWeightSmallWoodCart.Text & ")")
                        Else
                            fs = Replace(fs, "this.GetComponent<PublicStorageComponent>().Initialize(" & valueStorage2, "this.GetComponent<PublicStorageComponent>().Initialize(" & valueStorage4 & ", " & txtWeightCarts.Text & ")")
                        End If

                    End If

                ElseIf fileP.EndsWith("WoodCart.cs") Or Path.GetFileName(fileP).StartsWith("WoodCart") Then

                    If ckCarts_WoodCart.Checked Then
                        If ckWeightIndependently.Checked Then
                            fs = Replace(fs, "this.GetComponent<PublicStorageComponent>().Initialize(" & valueStorage2, "this.GetComponent<PublicStorageComponent>().Initialize(" & txtSlotsWoodCart.Text & ", " & txtWeightWoodCart.Text & ")")
                        Else
                            fs = Replace(fs, "this.GetComponent<PublicStorageComponent>().Initialize(" & valueStorage2, "this.GetComponent<PublicStorageComponent>().Initialize(" & txtSlotsWoodCart.Text & ", " & valueStorage5 & ")")
                        End If

                    ElseIf ckCarts_Maximum.Checked Then
                        If ckWeightIndependently.Checked Then
                            fs = Replace(fs, "this.GetComponent<PublicStorageComponent>().Initialize(" & valueStorage2, "this.GetComponent<PublicStorageComponent>().Initialize(" & valueStorage4 & ", " & txtWeightWoodCart.Text & ")")
                        Else
                            fs = Replace(fs, "this.GetComponent<PublicStorageComponent>().Initialize(" & valueStorage2, "this.GetComponent<PublicStorageComponent>().Initialize(" & valueStorage4 & ", " & txtWeightCarts.Text & ")")
                        End If
                    End If
                ElseIf fileP.EndsWith("PoweredCart.cs") Or Path.GetFileName(fileP).StartsWith("PoweredCart") Then
                    If ckCarts_PoweredCart.Checked Then
                        If ckWeightIndependently.Checked Then
                            fs = Replace(fs, "this.GetComponent<PublicStorageComponent>().Initialize(" & valueStorage2, "this.GetComponent<PublicStorageComponent>().Initialize(" & txtSlotsPoweredCart.Text & ", " & txtWeightPoweredCart.Text & ")")
                        Else
                            fs = Replace(fs, "this.GetComponent<PublicStorageComponent>().Initialize(" & valueStorage2, "this.GetComponent<PublicStorageComponent>().Initialize(" & txtSlotsPoweredCart.Text & ", " & valueStorage5 & ")")
                        End If
                    ElseIf ckCarts_Maximum.Checked Then
                        If ckWeightIndependently.Checked Then
                            fs = Replace(fs, "this.GetComponent<PublicStorageComponent>().Initialize(" & valueStorage2, "this.GetComponent<PublicStorageComponent>().Initialize(" & valueStorage4 & ", " & txtWeightPoweredCart.Text & ")")
                        Else
                            fs = Replace(fs, "this.GetComponent<PublicStorageComponent>().Initialize(" & valueStorage2, "this.GetComponent<PublicStorageComponent>().Initialize(" & valueStorage4 & ", " & txtWeightCarts.Text & ")")
                        End If
                    End If
                ElseIf fileP.EndsWith("SteamTruck.cs") Or Path.GetFileName(fileP).StartsWith("SteamTruck") Then
                    If ckCarts_SteamTruck.Checked Then
                        If ckWeightIndependently.Checked Then
                            fs = Replace(fs, "this.GetComponent<PublicStorageComponent>().Initialize(" & valueStorage2, "this.GetComponent<PublicStorageComponent>().Initialize(" & txtSlotsSteamTruck.Text & ", " & txtWeightSteamTruck.Text & ")")
                        Else
                            fs = Replace(fs, "this.GetComponent<PublicStorageComponent>().Initialize(" & valueStorage2, "this.GetComponent<PublicStorageComponent>().Initialize(" & txtSlotsSteamTruck.Text & ", " & valueStorage5 & ")")
                        End If
                    ElseIf ckCarts_Maximum.Checked Then
                        If ckWeightIndependently.Checked Then
                            fs = Replace(fs, "this.GetComponent<PublicStorageComponent>().Initialize(" & valueStorage2, "this.GetComponent<PublicStorageComponent>().Initialize(" & valueStorage4 & ", " & txtWeightSteamTruck.Text & ")")
                        Else
                            fs = Replace(fs, "this.GetComponent<PublicStorageComponent>().Initialize(" & valueStorage2, "this.GetComponent<PublicStorageComponent>().Initialize(" & valueStorage4 & ", " & txtWeightCarts.Text & ")")
                        End If
                    End If
                ElseIf fileP.EndsWith("Truck.cs") Or Path.GetFileName(fileP).StartsWith("Truck") Then
                    If ckCarts_Truck.Checked Then
                        If ckWeightIndependently.Checked Then
                            fs = Replace(fs, "this.GetComponent<PublicStorageComponent>().Initialize(" & valueStorage2, "this.GetComponent<PublicStorageComponent>().Initialize(" & txtSlotsTruck.Text & ", " & txtWeightTruck.Text & ")")
                        Else
                            fs = Replace(fs, "this.GetComponent<PublicStorageComponent>().Initialize(" & valueStorage2, "this.GetComponent<PublicStorageComponent>().Initialize(" & txtSlotsTruck.Text & ", " & valueStorage5 & ")")
                        End If

                    ElseIf ckCarts_Maximum.Checked Then
                        If ckWeightIndependently.Checked Then
                            fs = Replace(fs, "this.GetComponent<PublicStorageComponent>().Initialize(" & valueStorage2, "this.GetComponent<PublicStorageComponent>().Initialize(" & valueStorage4 & ", " & txtWeightTruck.Text & ")")
                        Else
                            fs = Replace(fs, "this.GetComponent<PublicStorageComponent>().Initialize(" & valueStorage2, "this.GetComponent<PublicStorageComponent>().Initialize(" & valueStorage4 & ", " & txtWeightCarts.Text & ")")
                        End If

                    End If
                End If
            End If
        End If

        ' The storage chest option rewrites storage.Initialize only in StorageChest files. It also
        ' rewrites one-argument PublicStorageComponent calls in any file.
        If ckApplyStorage.Checked Then
            ' Every ")" is removed from the capture and one is added back in the pattern. For
            ' example, "storage.Initialize(16)" yields "16", which is then replaced by the storage
            ' box slot count.
            Dim valueStorage As String = Replace(GetValueGrow(fs, "storage.Initialize("), ")", "")
            If fileP.EndsWith("StorageChest.cs") Or fileP.EndsWith("StorageChest.override.cs") Then
                fs = Replace(fs, "storage.Initialize(" & valueStorage & ")", "storage.Initialize(" & txtStorageBoxSlots.Text & ")")
            End If

            ' The call is reread after the cart step. There is no path check here, so any file
            ' holding a one-argument call gets the storage box slots.
            valueStorage2 = GetValueGrow(fs, "this.GetComponent<PublicStorageComponent>().Initialize(")
            If valueStorage2 <> "" And valueStorage2.Contains(",") = False Then
                ' The captured value already ends with the closing parenthesis. Once this block
                ' rewrites a single-argument call, the silo and stockpile blocks below match it
                ' again, so the last ticked of the three sets it.
                fs = Replace(fs, "this.GetComponent<PublicStorageComponent>().Initialize(" & valueStorage2, "this.GetComponent<PublicStorageComponent>().Initialize(" & txtStorageBoxSlots.Text & ")")
            End If

        End If

        If ckCampsite.Checked Then
            Dim valueStorage As String = Replace(GetValueGrow(fs, "storage.Initialize("), ")", "")
            ' Uses the same capture-and-rebuild pattern as the chest step, limited to
            ' CampsiteObject files.
            If fileP.EndsWith("CampsiteObject.cs") Or fileP.EndsWith("CampsiteObject.override.cs") Then
                fs = Replace(fs, "storage.Initialize(" & valueStorage & ")", "storage.Initialize(" & txtSlotsCampsite.Text & ")")
            End If
        End If

        If ckApplySilos.Checked Then
            Dim valueStorage As String = Replace(GetValueGrow(fs, "storage.Initialize("), ")", "")
            ' The leading backslash keeps "PoweredStorageSilo.cs" out of the first branch, since
            ' that name also ends with "StorageSilo.cs". Icebox uses the same guard.
            If fileP.EndsWith("\StorageSilo.cs") Or fileP.EndsWith("\StorageSilo.override.cs") Then
                fs = Replace(fs, "storage.Initialize(" & valueStorage & ")", "storage.Initialize(" & txtStorageSilo.Text & ")")
            ElseIf fileP.EndsWith("PoweredStorageSilo.cs") Or fileP.EndsWith("PoweredStorageSilo.override.cs") Then
                fs = Replace(fs, "storage.Initialize(" & valueStorage & ")", "storage.Initialize(" & txtPoweredStorageSilo.Text & ")")
            ElseIf fileP.EndsWith("\Icebox.cs") Or fileP.EndsWith("\Icebox.override.cs") Then
                fs = Replace(fs, "storage.Initialize(" & valueStorage & ")", "storage.Initialize(" & txtIceBoxSlots.Text & ")")
            End If


            ' Any file's one-argument PublicStorageComponent call gets the powered silo value
            ' here, not the plain silo box.
            valueStorage2 = GetValueGrow(fs, "this.GetComponent<PublicStorageComponent>().Initialize(")
            If valueStorage2 <> "" And valueStorage2.Contains(",") = False Then
                fs = Replace(fs, "this.GetComponent<PublicStorageComponent>().Initialize(" & valueStorage2, "this.GetComponent<PublicStorageComponent>().Initialize(" & txtPoweredStorageSilo.Text & ")")
            End If
        End If

        If ckApplyDefaultStockpileSlots.Checked Then
            ' EndsWith("StockpileObject.cs") also matches the Tiny, Small, Lumber and LargeLumber
            ' stockpile files, so all of them get the default slot count here.
            Dim valueStorage As String = Replace(GetValueGrow(fs, "storage.Initialize("), ")", "")
            If fileP.EndsWith("StockpileObject.cs") Or fileP.EndsWith("StockpileObject.override.cs") Then
                fs = Replace(fs, "storage.Initialize(" & valueStorage & ")", "storage.Initialize(" & txtDefaultStockpileSlots.Text & ")")
            End If

            valueStorage2 = GetValueGrow(fs, "this.GetComponent<PublicStorageComponent>().Initialize(")
            If valueStorage2 <> "" And valueStorage2.Contains(",") = False Then
                fs = Replace(fs, "this.GetComponent<PublicStorageComponent>().Initialize(" & valueStorage2, "this.GetComponent<PublicStorageComponent>().Initialize(" & txtDefaultStockpileSlots.Text & ")")
            End If
        End If

        If ckApplyAirPolution.Checked Then
            Dim val As String = getValue(fs, "AirPollution")
            If val <> "" Then
                ' The added "f" writes a C# float literal; a box value of 0.5 gives
                ' "[AirPollution(0.5f)]". The read value must match the existing argument exactly,
                ' including any suffix it already carries.
                fs = Replace(fs, "[AirPollution(" & val & ")]", "[AirPollution(" & txtAirPolutionValue.Text & "f)]")
            End If
        End If

        ' Disabling prefixes "//" to comment out the tailings outputs. Running it on text that is
        ' already commented adds another prefix, such as "////new ...". Enabling loops and removes
        ' one "//" per pass until no commented element remains, so prefixes stacked by repeated
        ' runs all go.
        If rbTailingsDisable.Checked Then
            fs = Replace(fs, "new CraftingElement<WetTailingsItem>", "//new CraftingElement<WetTailingsItem>")
            fs = Replace(fs, "new CraftingElement<TailingsItem>", "//new CraftingElement<TailingsItem>")
        Else
            Do While fs.Contains("//new CraftingElement<WetTailingsItem>")
                fs = fs.Replace("//new CraftingElement<WetTailingsItem>", "new CraftingElement<WetTailingsItem>")
            Loop
            Do While fs.Contains("//new CraftingElement<TailingsItem>")
                fs = fs.Replace("//new CraftingElement<TailingsItem>", "new CraftingElement<TailingsItem>")
            Loop
        End If


        If ckSkidSteer.Checked Then
            If fileP.EndsWith("SkidSteerObject.cs") Or fileP.EndsWith("SkidSteerObject.override.cs") Then

                ' Parses the first two arguments. For example, "12, 2000000, more)" has its first
                ' comma at 3, giving "12" and " 2000000, more)". That rest has its comma at 9,
                ' giving "2000000". The source must have ", " between those arguments, since
                ' spaces are stripped and one is put back. With fewer than two commas, InStr gives
                ' 0 and Left receives -1, which throws.
                Dim valX As String = GetValueGrow(fs, "this.GetComponent<VehicleToolComponent>().Initialize(")
                Dim valX2 As String = InStr(valX, ",")
                Dim valX3 As String = Replace(Strings.Left(valX, valX2 - 1), " ", "")
                Dim valX4 As String = Mid(valX, valX2 + 1)
                Dim valX5 As String = InStr(valX4, ",")
                Dim valX6 As String = Replace(Strings.Left(valX4, valX5 - 1), " ", "")
                fs = Replace(fs, "this.GetComponent<VehicleToolComponent>().Initialize(" & valX3 & ", " & valX6 & ",", "this.GetComponent<VehicleToolComponent>().Initialize(" & txtSlotsSkidSteer.Text & ", " & txtWeightSkidSteer.Text & ",")
            End If
        End If

        If ckExcavator.Checked Then
            If fileP.EndsWith("Excavator.cs") Or fileP.EndsWith("Excavator.override.cs") Then
                Try
                    ' Uses the same two-comma parse as the skid steer step. A capture without two
                    ' commas makes Left throw; the exception is caught here, leaving fs as the
                    ' earlier steps left it.
                    Dim valX As String = GetValueGrow(fs, "this.GetComponent<VehicleToolComponent>().Initialize(")
                    Dim valX2 As String = InStr(valX, ",")
                    Dim valX3 As String = Replace(Strings.Left(valX, valX2 - 1), " ", "")
                    Dim valX4 As String = Mid(valX, valX2 + 1)
                    Dim valX5 As String = InStr(valX4, ",")
                    Dim valX6 As String = Replace(Strings.Left(valX4, valX5 - 1), " ", "")
                    ' Only the first two arguments and their trailing comma are replaced, so the
                    ' rest of the call stays as it was.
                    fs = Replace(fs, "this.GetComponent<VehicleToolComponent>().Initialize(" & valX3 & ", " & valX6 & ",", "this.GetComponent<VehicleToolComponent>().Initialize(" & txtSlotsExcavator.Text & ", " & txtWeightExcavator.Text & ",")
                Catch ex As Exception
                End Try

            End If
        End If


        If ckSteamTractor.Checked Then
            If fileP.EndsWith("SteamTractor.cs") Or fileP.EndsWith("SteamTractor.override.cs") Then
                Try
                    ' The third argument is turned into a bare comma so the two-comma parse works.
                    ' For example, "18, 2500000, VehicleUtilities.GetInventoryRestriction(this))"
                    ' becomes "18, 2500000,". Only the first two arguments are rewritten, so the
                    ' restriction call stays in fs.
                    Dim valX As String = Replace(GetValueGrow(fs, "this.GetComponent<PublicStorageComponent>().Initialize("), ", VehicleUtilities.GetInventoryRestriction(this))", ",")
                    Dim valX2 As String = InStr(valX, ",")
                    Dim valX3 As String = Replace(Strings.Left(valX, valX2 - 1), " ", "")
                    Dim valX4 As String = Mid(valX, valX2 + 1)
                    Dim valX5 As String = InStr(valX4, ",")
                    Dim valX6 As String = Replace(Strings.Left(valX4, valX5 - 1), " ", "")
                    fs = Replace(fs, "this.GetComponent<PublicStorageComponent>().Initialize(" & valX3 & ", " & valX6 & ",", "this.GetComponent<PublicStorageComponent>().Initialize(" & txtSlotsSteamTractor.Text & ", " & txtWeightSteamTractor.Text & ",")
                Catch ex As Exception
                End Try
            End If
        End If


        If ckGeneralItemBlockWeight.Checked Then
            ' Every [Weight(...)] carrying the value read here gets the general weight. The
            ' stack-size step above matched on the old weight. The food step below reads the
            ' weight again, so it finds the new one.
            Dim valW As String = getValue(fs, "Weight")
            If valW <> "" Then
                fs = Replace(fs, "[Weight(" & valW & ")]", "[Weight(" & txtGeneralItemBlockWeight.Text & ")]")
            End If
        End If

        If ckApplyGrowRate.Checked Then
            ' The capture starts right after the property name, so it holds " = value", and the
            ' pattern adds only ";". For example, " = 0.8f" matches "this.MaturityAgeDays =
            ' 0.8f;", which becomes "this.MaturityAgeDays = 3f;" when the box holds 3.
            Dim valX As String = GetValueGrow(fs, "this.MaturityAgeDays")
            If valX <> "" Then
                fs = Replace(fs, "this.MaturityAgeDays" & valX & ";", "this.MaturityAgeDays = " & txtGrowRate.Text & "f;")
            End If
        End If

        If fileP.EndsWith("TreeObject.cs") Or fileP.EndsWith("TreeObject.override.cs") Then
            If ckMaxTreeDebris.Checked Then
                ' " = " is stripped from the capture and restored in the pattern. For example, " =
                ' 20" gives "20", which matches "MaxTreeDebris = 20;".
                Dim valX As String = Replace(GetValueGrow(fs, "MaxTreeDebris"), " = ", "")
                If valX <> "" Then
                    fs = Replace(fs, "MaxTreeDebris = " & valX & ";", "MaxTreeDebris = " & txtMaxTreeDebris.Text & ";")
                End If
            End If
        End If

        If rbDisableHeightLimit.Checked Then
            ' The "))" in the pattern closes both the restriction constructor and
            ' AddInvRestriction. Disabling comments out the whole call, value included.
            Dim valH As String = GetValue_NoQuestionMark(fs, "storage.Storage.AddInvRestriction(new StockpileStackRestriction(")
            fs = Replace(fs, "storage.Storage.AddInvRestriction(new StockpileStackRestriction(" & valH & "))", "//storage.Storage.AddInvRestriction(new StockpileStackRestriction(" & valH & "))")
        ElseIf rbEnableHeightLimit.Checked Then
            Dim valH As String = GetValue_NoQuestionMark(fs, "storage.Storage.AddInvRestriction(new StockpileStackRestriction(")
            ' The uncommented call text is also part of any "//" copy, so this Replace rewrites
            ' commented copies to DefaultDim.y as well. The loop then only has to drop the prefix,
            ' rereading the value on each pass.
            fs = fs.Replace("storage.Storage.AddInvRestriction(new StockpileStackRestriction(" & valH & "))", "storage.Storage.AddInvRestriction(new StockpileStackRestriction(DefaultDim.y))")
            Do While fs.Contains("//storage.Storage.AddInvRestriction(new StockpileStackRestriction(DefaultDim.y))")
                valH = GetValue_NoQuestionMark(fs, "storage.Storage.AddInvRestriction(new StockpileStackRestriction(")
                fs = fs.Replace("//storage.Storage.AddInvRestriction(new StockpileStackRestriction(" & valH & "))", "storage.Storage.AddInvRestriction(new StockpileStackRestriction(DefaultDim.y))")
            Loop
        ElseIf rbNumberHeightLimit.Checked Then
            Dim valH As String = GetValue_NoQuestionMark(fs, "storage.Storage.AddInvRestriction(new StockpileStackRestriction(")
            fs = fs.Replace("storage.Storage.AddInvRestriction(new StockpileStackRestriction(" & valH & "))", "storage.Storage.AddInvRestriction(new StockpileStackRestriction(" & txtHeightLimitNumber.Text & "))")
            ' The Replace above also changed the number inside a commented call, so the loop
            ' looks for the new number and reads the value again before each restore.
            Do While fs.Contains("//storage.Storage.AddInvRestriction(new StockpileStackRestriction(" & txtHeightLimitNumber.Text & "))")
                fs = fs.Replace("//storage.Storage.AddInvRestriction(new StockpileStackRestriction(" & valH & "))", "storage.Storage.AddInvRestriction(new StockpileStackRestriction(" & txtHeightLimitNumber.Text & "))")
                valH = GetValue_NoQuestionMark(fs, "storage.Storage.AddInvRestriction(new StockpileStackRestriction(")
            Loop
        End If

        If ckSiloRestr.Checked Then
            If rbSiloRestrDisable.Checked = True Then
                ' The lower-cased test matches any path containing silo or icebox, such as
                ' StorageSilo, PoweredStorageSilo, SiloObjects or Icebox.
                If fileP.ToLower.Contains("silo") Or fileP.ToLower.Contains("icebox") Then
                    fs = Replace(fs, "this.GetComponent<PublicStorageComponent>().Storage.AddInvRestriction(new SiloRestriction());", "//this.GetComponent<PublicStorageComponent>().Storage.AddInvRestriction(new SiloRestriction());")
                    fs = Replace(fs, "storage.Storage.AddInvRestriction(new NotCarriedRestriction());", "//storage.Storage.AddInvRestriction(new NotCarriedRestriction());")
                End If
            Else
                If fileP.ToLower.Contains("silo") Or fileP.ToLower.Contains("icebox") Then
                    ' Each pass strips one "//" from both restriction lines. The second loop keeps
                    ' going while only the NotCarried line still has prefixes, so stacked prefixes
                    ' on either line are all removed.
                    Do While fs.Contains("//this.GetComponent<PublicStorageComponent>().Storage.AddInvRestriction(new SiloRestriction());")
                        fs = fs.Replace("//this.GetComponent<PublicStorageComponent>().Storage.AddInvRestriction(new SiloRestriction());", "this.GetComponent<PublicStorageComponent>().Storage.AddInvRestriction(new SiloRestriction());")
                        fs = fs.Replace("//storage.Storage.AddInvRestriction(new NotCarriedRestriction());", "storage.Storage.AddInvRestriction(new NotCarriedRestriction());")
                    Loop
                    Do While fs.Contains("//storage.Storage.AddInvRestriction(new NotCarriedRestriction());")
                        fs = fs.Replace("//this.GetComponent<PublicStorageComponent>().Storage.AddInvRestriction(new SiloRestriction());", "this.GetComponent<PublicStorageComponent>().Storage.AddInvRestriction(new SiloRestriction());")
                        fs = fs.Replace("//storage.Storage.AddInvRestriction(new NotCarriedRestriction());", "storage.Storage.AddInvRestriction(new NotCarriedRestriction());")
                    Loop
                End If
            End If
        End If


        ' This is the Food, Item and Seed counterpart of the storage stack-size step, always
        ' anchored on [Weight(...)]. That weight may already be the general item weight set above.
        If ckApplyFoodStackSize.Checked Then
            If fileP.Contains("\Food\") Or fileP.Contains("\Item\") Or fileP.Contains("\Seed\") Then
                If fs.Contains("[MaxStackSize") = False Then
                    Dim val2 As String = getValue(fs, "Weight")
                    fs = Replace(fs, "[Weight(" & val2 & ")]", "[MaxStackSize(" & txtFoodStackSize.Text & ")]" & vbNewLine & "    [Weight(" & val2 & ")]")
                Else
                    Dim val As String = getValue(fs, "MaxStackSize")
                    fs = Replace(fs, "[MaxStackSize(" & val & ")]", "[MaxStackSize(" & txtFoodStackSize.Text & ")]")
                End If

            End If
        End If

        ' Contains is used, so StorageChestObject files and override paths match too. The
        ' NotCarriedRestriction toggle uses the same comment-out and stacked-prefix removal as the
        ' other toggles.
        If fileP.Contains("StorageChest") Or fileP.Contains("CampsiteObject") Then
            If ckLargeBlock.Checked = True Then
                If rbDisableLargeBlock.Checked Then
                    fs = Replace(fs, "storage.Storage.AddInvRestriction(new NotCarriedRestriction());", "//storage.Storage.AddInvRestriction(new NotCarriedRestriction());")
                Else
                    Do While fs.Contains("//storage.Storage.AddInvRestriction(new NotCarriedRestriction());")
                        fs = fs.Replace("//storage.Storage.AddInvRestriction(new NotCarriedRestriction());", "storage.Storage.AddInvRestriction(new NotCarriedRestriction());")
                    Loop
                End If
            End If
        End If

        If ckApplyStockpileRange.Checked Then
            If fileP.EndsWith("StockpileObject.cs") Or fileP.EndsWith("StockpileObject.override.cs") Then

                ' Contains also matches a commented-out call, so its argument is updated first and
                ' the loop below then removes the "//". If no call exists, one is inserted after
                ' the storage declaration. For example, "Initialize(10)" gives the capture "10)",
                ' reduced to "10".
                If fs.Contains("this.GetComponent<LinkComponent>().Initialize(") Then
                    valueStorage2 = Replace(GetValueGrow(fs, "this.GetComponent<LinkComponent>().Initialize("), ")", "")
                    fs = Replace(fs, "this.GetComponent<LinkComponent>().Initialize(" & valueStorage2 & ")", "this.GetComponent<LinkComponent>().Initialize(" & txtStockpileRange.Text & ")")
                Else
                    Dim valueStorage As String = Replace(GetValueGrow(fs, "var storage = this.GetComponent<PublicStorageComponent>("), ")", "")
                    ' The pattern needs the whole declaration with its semicolon. The inserted
                    ' call goes on a new line with twelve spaces of indentation.
                    fs = Replace(fs, "var storage = this.GetComponent<PublicStorageComponent>(" & valueStorage & ");", "var storage = this.GetComponent<PublicStorageComponent>(" & valueStorage & ");" & vbNewLine & "            this.GetComponent<LinkComponent>().Initialize(" & txtStockpileRange.Text & ");")
                End If
                Do While fs.Contains("//this.GetComponent<LinkComponent>()")
                    fs = Replace(fs, "//this.GetComponent<LinkComponent>()", "this.GetComponent<LinkComponent>()")
                Loop
            End If
        End If

        If ckApplySiloRange.Checked Then
            If fileP.EndsWith("SiloObjects.cs") Or fileP.EndsWith("SiloObjects.override.cs") Then

                ' A missing call is inserted right after base.PostInitialize(). A commented call
                ' is updated first and then uncommented by the loop below.
                If fs.Contains("this.GetComponent<LinkComponent>().Initialize(") Then
                    valueStorage2 = Replace(GetValueGrow(fs, "this.GetComponent<LinkComponent>().Initialize("), ")", "")
                    fs = Replace(fs, "this.GetComponent<LinkComponent>().Initialize(" & valueStorage2 & ")", "this.GetComponent<LinkComponent>().Initialize(" & txtSiloRange.Text & ")")
                Else
                    fs = Replace(fs, "base.PostInitialize();", "base.PostInitialize();" & vbNewLine & "            this.GetComponent<LinkComponent>().Initialize(" & txtSiloRange.Text & ");")
                End If
                Do While fs.Contains("//this.GetComponent<LinkComponent>()")
                    fs = Replace(fs, "//this.GetComponent<LinkComponent>()", "this.GetComponent<LinkComponent>()")
                Loop
            End If
        End If

        ' Repeats the steps of the block above. Where that block left an uncommented LinkComponent
        ' call, this pass finds it and writes the same range into it.
        If ckApplySiloRange.Checked Then
            If fileP.EndsWith("SiloObjects.cs") Or fileP.EndsWith("SiloObjects.override.cs") Then

                If fs.Contains("this.GetComponent<LinkComponent>().Initialize(") Then
                    valueStorage2 = Replace(GetValueGrow(fs, "this.GetComponent<LinkComponent>().Initialize("), ")", "")
                    fs = Replace(fs, "this.GetComponent<LinkComponent>().Initialize(" & valueStorage2 & ")", "this.GetComponent<LinkComponent>().Initialize(" & txtSiloRange.Text & ")")
                Else
                    fs = Replace(fs, "base.PostInitialize();", "base.PostInitialize();" & vbNewLine & "            this.GetComponent<LinkComponent>().Initialize(" & txtSiloRange.Text & ");")
                End If
                Do While fs.Contains("//this.GetComponent<LinkComponent>()")
                    fs = Replace(fs, "//this.GetComponent<LinkComponent>()", "this.GetComponent<LinkComponent>()")
                Loop
            End If
        End If

        If ckApplyStorageBoxRange.Checked Then
            If fileP.EndsWith("StorageChestObject.cs") Or fileP.EndsWith("StorageChestObject.override.cs") Then

                ' A missing call is inserted after the storage.Initialize(...) call, with ";" and
                ' a new line added before it.
                If fs.Contains("this.GetComponent<LinkComponent>().Initialize(") Then
                    valueStorage2 = Replace(GetValueGrow(fs, "this.GetComponent<LinkComponent>().Initialize("), ")", "")
                    fs = Replace(fs, "this.GetComponent<LinkComponent>().Initialize(" & valueStorage2 & ")", "this.GetComponent<LinkComponent>().Initialize(" & txtStorageBoxRange.Text & ")")
                Else
                    Dim valueStorage As String = Replace(GetValueGrow(fs, "storage.Initialize("), ")", "")
                    fs = Replace(fs, "storage.Initialize(" & valueStorage & ")", "storage.Initialize(" & valueStorage & ");" & vbNewLine & "            this.GetComponent<LinkComponent>().Initialize(" & txtStorageBoxRange.Text & ");")
                End If
                Do While fs.Contains("//this.GetComponent<LinkComponent>()")
                    fs = Replace(fs, "//this.GetComponent<LinkComponent>()", "this.GetComponent<LinkComponent>()")
                Loop
            End If
        End If

        If ckApplyStockpileSlots.Checked Then
            ' The path must contain an Objects folder and end in one of the stockpile names.
            ' EndsWith("StockpileObject.cs") already covers the four longer names, so any name
            ' ending that way passes.
            If fileP.Contains("\Objects\") And (fileP.EndsWith("TinyStockpileObject.cs") Or fileP.EndsWith("SmallStockpileObject.cs") Or fileP.EndsWith("StockpileObject.cs") Or fileP.EndsWith("LumberStockpileObject.cs") Or fileP.EndsWith("LargeLumberStockpileObject.cs") Or fileP.EndsWith("TinyStockpileObject.override.cs") Or fileP.EndsWith("SmallStockpileObject.override.cs") Or fileP.EndsWith("StockpileObject.override.cs") Or fileP.EndsWith("LumberStockpileObject.override.cs") Or fileP.EndsWith("LargeLumberStockpileObject.override.cs")) Then
                ' 36 is the slot count for a name that passes the filter but matches none of the
                ' five exact names below.
                Dim valSlots As String = "36"
                ' The leading backslash separates names that share a suffix. "\StockpileObject.cs"
                ' does not match "TinyStockpileObject.cs", and "\LumberStockpileObject.cs" does
                ' not match "LargeLumberStockpileObject.cs".
                If fileP.EndsWith("\TinyStockpileObject.cs") Or fileP.EndsWith("\TinyStockpileObject.override.cs") Then
                    valSlots = txtTinyStockpileSlots.Text
                ElseIf fileP.EndsWith("\SmallStockpileObject.cs") Or fileP.EndsWith("\SmallStockpileObject.override.cs") Then
                    valSlots = txtSmallStockpileSlots.Text
                ElseIf fileP.EndsWith("\StockpileObject.cs") Or fileP.EndsWith("\StockpileObject.override.cs") Then
                    valSlots = txtNormalStockpileSlots.Text
                ElseIf fileP.EndsWith("\LumberStockpileObject.cs") Or fileP.EndsWith("\LumberStockpileObject.override.cs") Then
                    valSlots = txtLumberStockpileSlots.Text
                ElseIf fileP.EndsWith("\LargeLumberStockpileObject.cs") Or fileP.EndsWith("\LargeLumberStockpileObject.override.cs") Then
                    valSlots = txtLargeLumberStockpileSlots.Text
                Else
                    valSlots = "36"
                End If
                If fs.Contains("storage.Initialize(") Then
                    Dim valSlotsStr As String = Replace(GetValueGrow(fs, "storage.Initialize("), ")", "")
                    fs = Replace(fs, "storage.Initialize(" & valSlotsStr & ")", "storage.Initialize(" & valSlots & ")")
                Else
                    ' Without a storage.Initialize call, GetFunction examines the Initialize
                    ' method. Nothing and "" compare equal in a VB string comparison, so either
                    ' result leads to inserting a storage declaration and an Initialize call at
                    ' the top of the method body.
                    Dim valSlotsStr As String = Replace(GetFunction(fs, "protected override void Initialize()"), ")", "")
                    If valSlotsStr = Nothing Then
                        ' The insert only takes effect when the header is followed by vbNewLine
                        ' and a brace indented by exactly eight spaces.
                        fs = Replace(fs, "protected override void Initialize()" & vbNewLine & "        {", "protected override void Initialize()" & vbNewLine & "        {" & vbNewLine & "        var storage = this.GetComponent<PublicStorageComponent>();" & vbNewLine & "        storage.Initialize(" & valSlots & ");")
                    End If

                End If


            End If

        End If

        If fileP.EndsWith("PickaxeItem.cs") Or fileP.EndsWith("PickaxeItem.override.cs") Then
            If ckMineChunks.Checked Then
                If rbMineChunksDisable.Checked = True Then
                    ' The capture is the fallback value after "? 4 : ", up to the ";" that the
                    ' pattern adds back. Disabling writes -1 there, so "? 4 : X;" becomes "? 4 :
                    ' -1;". Enabling writes 4, so both branches of the conditional give 4.
                    Dim valueFromChunk As String = GetValueGrow(fs, "var forced = context.Player.User.Talentset.HasTalent(typeof(MiningLuckyBreakTalent)) ? 4 : ")
                    fs = Replace(fs, "var forced = context.Player.User.Talentset.HasTalent(typeof(MiningLuckyBreakTalent)) ? 4 : " & valueFromChunk & ";", "var forced = context.Player.User.Talentset.HasTalent(typeof(MiningLuckyBreakTalent)) ? 4 : -1;")
                ElseIf rbMineChunksEnable.Checked = True Then
                    Dim valueFromChunk As String = GetValueGrow(fs, "var forced = context.Player.User.Talentset.HasTalent(typeof(MiningLuckyBreakTalent)) ? 4 : ")
                    fs = Replace(fs, "var forced = context.Player.User.Talentset.HasTalent(typeof(MiningLuckyBreakTalent)) ? 4 : " & valueFromChunk & ";", "var forced = context.Player.User.Talentset.HasTalent(typeof(MiningLuckyBreakTalent)) ? 4 : 4;")
                End If

            End If
            If ckMineClick.Checked Then
                If rbMineClickDisable.Checked Then
                    Dim valueFromChunk As String = GetValueGrow(fs, "var totalDamageToTarget = user.BlockHitCache.MemorizeHit(context.Block.GetType(), context.BlockPosition.Value, this.Tier.GetCurrentValue(context.Player.User) * ")
                    ' ";" and ")" are removed from the capture, and the pattern puts ");" back.
                    ' For example, "this.Damage);" becomes "this.Damage". Disabling restores
                    ' this.Damage as the multiplier, and enabling writes 5000000.
                    valueFromChunk = Replace(Replace(valueFromChunk, ";", ""), ")", "")
                    fs = Replace(fs, "var totalDamageToTarget = user.BlockHitCache.MemorizeHit(context.Block.GetType(), context.BlockPosition.Value, this.Tier.GetCurrentValue(context.Player.User) * " & valueFromChunk & ");", "var totalDamageToTarget = user.BlockHitCache.MemorizeHit(context.Block.GetType(), context.BlockPosition.Value, this.Tier.GetCurrentValue(context.Player.User) * this.Damage);")
                ElseIf rbMineClickEnable.Checked Then
                    Dim valueFromChunk As String = GetValueGrow(fs, "var totalDamageToTarget = user.BlockHitCache.MemorizeHit(context.Block.GetType(), context.BlockPosition.Value, this.Tier.GetCurrentValue(context.Player.User) * ")
                    valueFromChunk = Replace(Replace(valueFromChunk, ";", ""), ")", "")
                    fs = Replace(fs, "var totalDamageToTarget = user.BlockHitCache.MemorizeHit(context.Block.GetType(), context.BlockPosition.Value, this.Tier.GetCurrentValue(context.Player.User) * " & valueFromChunk & ");", "var totalDamageToTarget = user.BlockHitCache.MemorizeHit(context.Block.GetType(), context.BlockPosition.Value, this.Tier.GetCurrentValue(context.Player.User) * 5000000);")
                End If
            End If

        End If

        ' ModifyShovel takes the text and returns the edited text. It receives True when the
        ' enable button is chosen and False otherwise, and is called only for ShovelItem files.
        If ckBigShovel.Checked Then
            If rbEnableBigShovel.Checked Then
                If fileP.EndsWith("ShovelItem.cs") Or fileP.EndsWith("ShovelItem.override.cs") Then
                    fs = ModifyShovel(fs, True)
                End If
            Else
                If fileP.EndsWith("ShovelItem.cs") Or fileP.EndsWith("ShovelItem.override.cs") Then
                    fs = ModifyShovel(fs, False)
                End If
            End If
        End If

        ' When no override was loaded at the top, fileP still names the core file and is mapped to
        ' its override path here. A path already ending in override.cs only has its folder
        ' swapped.
        If Not fileP.Contains("UserCode") Then
            If Not fileP.Contains("override.cs") Then
                fileP = Replace(Replace(fileP, ".cs", ".override.cs"), "__core__", "UserCode")
            Else
                fileP = Replace(fileP, "__core__", "UserCode")
            End If

            Dim dirPath As String = Path.GetDirectoryName(fileP)

            'Make the directory first
            Try
                ' Errors while creating the directory are swallowed. The writer below then opens a
                ' path whose folder may not exist.
                If Not System.IO.Directory.Exists(dirPath) Then
                    System.IO.Directory.CreateDirectory(dirPath)
                End If
            Catch ex As Exception

            End Try


            ' Unchanged text writes nothing, so a core file that no option touched gets no
            ' override file.
            If fs <> dOrig Then
                Dim objWrite As New System.IO.StreamWriter(fileP)
                objWrite.Write(fs)
                objWrite.Close()
                objWrite.Dispose()
            End If
            ' The path is mapped back to the core form before the follow-on routines, which
            ' receive the edited text. For example, ...\UserCode\Objects\X.override.cs becomes
            ' ...\__core__\Objects\X.cs.
            fileP = Replace(Replace(fileP, ".override.cs", ".cs"), "UserCode", "__core__")
            DoChanges_VehicleAndCraftingStationRange(fs, fileP)
            DoChangesCampsite(fs, fileP)
            DoChangesTrees(fs, fileP)
            CraftableMilk(fs, fileP)
        Else

            ' fileP here already points into UserCode, usually the override loaded at the top.
            ' When the text changed, that file is overwritten in place.
            Dim dirPath As String = Path.GetDirectoryName(fileP)

            'Make the directory first
            Try
                If Not System.IO.Directory.Exists(dirPath) Then
                    System.IO.Directory.CreateDirectory(dirPath)
                End If
            Catch ex As Exception

            End Try


            If fs <> dOrig Then
                Dim objWrite As New System.IO.StreamWriter(fileP)
                objWrite.Write(fs)
                objWrite.Close()
                objWrite.Dispose()
            End If

            ' Paths already under UserCode get the same follow-on steps as the core branch.
            DoChanges_VehicleAndCraftingStationRange(fs, fileP)
            DoChangesCampsite(fs, fileP)
            DoChangesTrees(fs, fileP)


            CraftableMilk(fs, fileP)
        End If

    End Sub


End Class
