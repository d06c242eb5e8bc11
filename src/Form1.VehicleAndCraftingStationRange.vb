' Rewrites the C# source text of game objects so that each one's LinkComponent Initialize call
' uses a range typed on the form, for crafting stations and for a fixed set of vehicles. The
' caller passes in the text and path of a core file. If a matching user override file already
' exists, that file is read instead, so earlier edits carry forward. Each enabled section does one
' of four things: sets the argument of an existing link call, restores a commented-out call,
' inserts a new call before an anchor line, or comments the call out when the box is not numeric.
' The result is written to the override path under UserCode, and only when the text actually
' changed.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both parameters are ByVal and are reassigned inside, so the caller's own variables keep
    ''' their original text and path.
    ''' </summary>
    Private  Sub DoChanges_VehicleAndCraftingStationRange(ByVal fs As String, ByVal fileP As String)
        Dim oldfs As String

        ' The override path is built by turning .cs into .override.cs and __core__ into UserCode.
        ' For example, a path ending __core__\Objects\WoodCart.cs maps to
        ' UserCode\Objects\WoodCart.override.cs.
        If IO.File.Exists(Replace(Replace(fileP, ".cs", ".override.cs"), "__core__", "UserCode")) Then
            fileP = Replace(Replace(fileP, ".cs", ".override.cs"), "__core__", "UserCode")

            ' The braces are removed only from the path handed to the reader. fileP itself keeps
            ' them, and fileP is the path used for the later write.
            Dim reader As New StreamReader(Replace(Replace(fileP, "{", ""), "}", ""))
            ' The passed-in text is discarded here, so every change below is applied on top of
            ' whatever the override already holds.
            fs = reader.ReadToEnd()
            reader.Close()
            reader.Dispose()
        End If

        ' The snapshot is taken after the possible override read. The final comparison therefore
        ' detects only edits made by this method, not the difference between the core text and the
        ' override text.
        oldfs = fs

        'Eco.Gameplay.Items.CraftingComponent crafting machines
        If ckRangeCraftingStations.Checked Then
            ' Spaces are stripped only for this check. The text is inserted as typed. Anything
            ' non-numeric, including an empty box, disables the link line of crafting stations
            ' instead.
            If IsNumeric(Replace(txtRangeCraftingStations.Text, " ", "")) Then
                ' This exact Crafting minimap call is the marker that the file is a crafting
                ' station. Files without it pass through this section unchanged.
                If fs.Contains("this.GetComponent<MinimapComponent>().Initialize(Localizer.DoStr(""Crafting""));") Then
                    If fs.Contains("this.GetComponent<LinkComponent>().Initialize(") Then
                        ' Each pass strips one slash from every commented link call. A call
                        ' disabled several times carries one extra // per disable, so it needs
                        ' more passes: ////this... takes four passes before it is live again.
                        Do While fs.Contains("/this.GetComponent<LinkComponent>().Initialize(")
                            fs = fs.Replace("/this.GetComponent<LinkComponent>().Initialize(", "this.GetComponent<LinkComponent>().Initialize(")
                        Loop
                        ' GetValueGrow receives the text and the call prefix. Whatever it returns,
                        ' with every ) removed, is treated as the old argument.
                        Dim oldValue As String = Replace(GetValueGrow(fs, "this.GetComponent<LinkComponent>().Initialize("), ")", "")
                        ' This swaps the prefix plus the old argument for the prefix plus the
                        ' typed text and leaves the rest of the line as it was. Replace changes
                        ' every occurrence, so all matching link calls in the file get the new
                        ' value.
                        fs = Replace(fs, "this.GetComponent<LinkComponent>().Initialize(" & oldValue, "this.GetComponent<LinkComponent>().Initialize(" & txtRangeCraftingStations.Text)
                    Else
                        ' With no link call present, one is inserted on its own line, indented by
                        ' twelve spaces, directly before every minimap Initialize call. For
                        ' example, a box holding 10 yields
                        ' this.GetComponent<LinkComponent>().Initialize(10); above the minimap
                        ' line.
                        fs = Replace(fs, "this.GetComponent<MinimapComponent>().Initialize(", "this.GetComponent<LinkComponent>().Initialize(" & txtRangeCraftingStations.Text & ");" & vbNewLine & "            this.GetComponent<MinimapComponent>().Initialize(")
                    End If
                End If
            ElseIf fs.Contains("this.GetComponent<MinimapComponent>().Initialize(Localizer.DoStr(""Crafting""));") Then
                ' Commenting out the call in a crafting station, rather than deleting it, lets a
                ' later numeric run find and restore it.
                fs = Replace(fs, "this.GetComponent<LinkComponent>().Initialize(", "//this.GetComponent<LinkComponent>().Initialize(")
            End If
        End If
        'Eco.Gameplay.Items.MobileCrafting vehicle
        If ckVehicleRange.Checked Then
            ' The order of these tests matters. SmallWoodCart is checked before WoodCart, and
            ' SteamTruck before Truck, because SmallWoodCart.cs also ends with WoodCart.cs and
            ' SteamTruck.cs also ends with Truck.cs. After the switch to an override, the path
            ' ends in .override.cs, so only the StartsWith test on the bare file name can match,
            ' as with SmallWoodCart.override.cs.
            If fileP.EndsWith("SmallWoodCart.cs") Or (Path.GetFileName(fileP).StartsWith("SmallWoodCart")) Then
                ' Each vehicle has its own text box. The numeric, restore-or-insert and disable
                ' logic below mirrors the crafting-station section.
                If IsNumeric(Replace(txtRangeSmallWoodCart.Text, " ", "")) Then
                    If fs.Contains("this.GetComponent<LinkComponent>().Initialize(") Then
                        ' This loop restores a commented call before its value is read, so a
                        ' previously disabled cart gets its range back rather than a second link
                        ' call.
                        Do While fs.Contains("/this.GetComponent<LinkComponent>().Initialize(")
                            fs = fs.Replace("/this.GetComponent<LinkComponent>().Initialize(", "this.GetComponent<LinkComponent>().Initialize(")
                        Loop
                        Dim oldValue As String = Replace(GetValueGrow(fs, "this.GetComponent<LinkComponent>().Initialize("), ")", "")
                        fs = Replace(fs, "this.GetComponent<LinkComponent>().Initialize(" & oldValue, "this.GetComponent<LinkComponent>().Initialize(" & txtRangeSmallWoodCart.Text)
                    Else
                        ' Carts, trucks and the steam tractor anchor a new link call before their
                        ' PublicStorageComponent call. If that call is absent, Replace changes
                        ' nothing and no line is added.
                        fs = Replace(fs, "this.GetComponent<PublicStorageComponent>().Initialize(", "this.GetComponent<LinkComponent>().Initialize(" & txtRangeSmallWoodCart.Text & ");" & vbNewLine & "            this.GetComponent<PublicStorageComponent>().Initialize(")
                    End If
                Else
                    ' Unlike the crafting-station branch, disabling here needs no marker check,
                    ' because the file name alone selects the vehicle. Each run adds another // in
                    ' front of a call that is already commented out.
                    fs = Replace(fs, "this.GetComponent<LinkComponent>().Initialize(", "//this.GetComponent<LinkComponent>().Initialize(")
                End If
            ElseIf fileP.EndsWith("WoodCart.cs") Or (Path.GetFileName(fileP).StartsWith("WoodCart")) Then
                If IsNumeric(Replace(txtRangeWoodCart.Text, " ", "")) Then
                    If fs.Contains("this.GetComponent<LinkComponent>().Initialize(") Then
                        Do While fs.Contains("/this.GetComponent<LinkComponent>().Initialize(")
                            fs = fs.Replace("/this.GetComponent<LinkComponent>().Initialize(", "this.GetComponent<LinkComponent>().Initialize(")
                        Loop
                        Dim oldValue As String = Replace(GetValueGrow(fs, "this.GetComponent<LinkComponent>().Initialize("), ")", "")
                        fs = Replace(fs, "this.GetComponent<LinkComponent>().Initialize(" & oldValue, "this.GetComponent<LinkComponent>().Initialize(" & txtRangeWoodCart.Text)
                    Else
                        fs = Replace(fs, "this.GetComponent<PublicStorageComponent>().Initialize(", "this.GetComponent<LinkComponent>().Initialize(" & txtRangeWoodCart.Text & ");" & vbNewLine & "            this.GetComponent<PublicStorageComponent>().Initialize(")
                    End If
                Else
                    fs = Replace(fs, "this.GetComponent<LinkComponent>().Initialize(", "//this.GetComponent<LinkComponent>().Initialize(")
                End If
            ElseIf fileP.EndsWith("PoweredCart.cs") Or (Path.GetFileName(fileP).StartsWith("PoweredCart")) Then
                If IsNumeric(Replace(txtRangePoweredCart.Text, " ", "")) Then
                    If fs.Contains("this.GetComponent<LinkComponent>().Initialize(") Then
                        Do While fs.Contains("/this.GetComponent<LinkComponent>().Initialize(")
                            fs = fs.Replace("/this.GetComponent<LinkComponent>().Initialize(", "this.GetComponent<LinkComponent>().Initialize(")
                        Loop
                        Dim oldValue As String = Replace(GetValueGrow(fs, "this.GetComponent<LinkComponent>().Initialize("), ")", "")
                        fs = Replace(fs, "this.GetComponent<LinkComponent>().Initialize(" & oldValue, "this.GetComponent<LinkComponent>().Initialize(" & txtRangePoweredCart.Text)
                    Else
                        fs = Replace(fs, "this.GetComponent<PublicStorageComponent>().Initialize(", "this.GetComponent<LinkComponent>().Initialize(" & txtRangePoweredCart.Text & ");" & vbNewLine & "            this.GetComponent<PublicStorageComponent>().Initialize(")
                    End If
                Else
                    fs = Replace(fs, "this.GetComponent<LinkComponent>().Initialize(", "//this.GetComponent<LinkComponent>().Initialize(")
                End If
            ElseIf fileP.EndsWith("SteamTruck.cs") Or (Path.GetFileName(fileP).StartsWith("SteamTruck")) Then
                If IsNumeric(Replace(txtRangeSteamTruck.Text, " ", "")) Then
                    If fs.Contains("this.GetComponent<LinkComponent>().Initialize(") Then
                        Do While fs.Contains("/this.GetComponent<LinkComponent>().Initialize(")
                            fs = fs.Replace("/this.GetComponent<LinkComponent>().Initialize(", "this.GetComponent<LinkComponent>().Initialize(")
                        Loop
                        Dim oldValue As String = Replace(GetValueGrow(fs, "this.GetComponent<LinkComponent>().Initialize("), ")", "")
                        fs = Replace(fs, "this.GetComponent<LinkComponent>().Initialize(" & oldValue, "this.GetComponent<LinkComponent>().Initialize(" & txtRangeSteamTruck.Text)
                    Else
                        fs = Replace(fs, "this.GetComponent<PublicStorageComponent>().Initialize(", "this.GetComponent<LinkComponent>().Initialize(" & txtRangeSteamTruck.Text & ");" & vbNewLine & "            this.GetComponent<PublicStorageComponent>().Initialize(")
                    End If
                Else
                    fs = Replace(fs, "this.GetComponent<LinkComponent>().Initialize(", "//this.GetComponent<LinkComponent>().Initialize(")
                End If
            ElseIf fileP.EndsWith("Truck.cs") Or (Path.GetFileName(fileP).StartsWith("Truck")) Then
                If IsNumeric(Replace(txtRangeTruck.Text, " ", "")) Then
                    If fs.Contains("this.GetComponent<LinkComponent>().Initialize(") Then
                        Do While fs.Contains("/this.GetComponent<LinkComponent>().Initialize(")
                            fs = fs.Replace("/this.GetComponent<LinkComponent>().Initialize(", "this.GetComponent<LinkComponent>().Initialize(")
                        Loop
                        Dim oldValue As String = Replace(GetValueGrow(fs, "this.GetComponent<LinkComponent>().Initialize("), ")", "")
                        fs = Replace(fs, "this.GetComponent<LinkComponent>().Initialize(" & oldValue, "this.GetComponent<LinkComponent>().Initialize(" & txtRangeTruck.Text)
                    Else
                        fs = Replace(fs, "this.GetComponent<PublicStorageComponent>().Initialize(", "this.GetComponent<LinkComponent>().Initialize(" & txtRangeTruck.Text & ");" & vbNewLine & "            this.GetComponent<PublicStorageComponent>().Initialize(")
                    End If
                Else
                    fs = Replace(fs, "this.GetComponent<LinkComponent>().Initialize(", "//this.GetComponent<LinkComponent>().Initialize(")
                End If
            ElseIf fileP.EndsWith("Excavator.cs") Or (Path.GetFileName(fileP).StartsWith("Excavator")) Then
                If IsNumeric(Replace(txtRangeExcavator.Text, " ", "")) Then
                    If fs.Contains("this.GetComponent<LinkComponent>().Initialize(") Then
                        Do While fs.Contains("/this.GetComponent<LinkComponent>().Initialize(")
                            fs = fs.Replace("/this.GetComponent<LinkComponent>().Initialize(", "this.GetComponent<LinkComponent>().Initialize(")
                        Loop
                        Dim oldValue As String = Replace(GetValueGrow(fs, "this.GetComponent<LinkComponent>().Initialize("), ")", "")
                        fs = Replace(fs, "this.GetComponent<LinkComponent>().Initialize(" & oldValue, "this.GetComponent<LinkComponent>().Initialize(" & txtRangeExcavator.Text)
                    Else
                        ' Excavator and skid steer anchor the inserted call before their
                        ' FuelSupplyComponent call instead of PublicStorageComponent. Without that
                        ' anchor nothing is inserted.
                        fs = Replace(fs, "this.GetComponent<FuelSupplyComponent>().Initialize(", "this.GetComponent<LinkComponent>().Initialize(" & txtRangeExcavator.Text & ");" & vbNewLine & "            this.GetComponent<FuelSupplyComponent>().Initialize(")
                    End If
                Else
                    fs = Replace(fs, "this.GetComponent<LinkComponent>().Initialize(", "//this.GetComponent<LinkComponent>().Initialize(")
                End If
            ElseIf fileP.EndsWith("SkidSteerObject.cs") Or (Path.GetFileName(fileP).StartsWith("SkidSteerObject")) Then
                If IsNumeric(Replace(txtRangeSkidSteer.Text, " ", "")) Then
                    If fs.Contains("this.GetComponent<LinkComponent>().Initialize(") Then
                        Do While fs.Contains("/this.GetComponent<LinkComponent>().Initialize(")
                            fs = fs.Replace("/this.GetComponent<LinkComponent>().Initialize(", "this.GetComponent<LinkComponent>().Initialize(")
                        Loop
                        Dim oldValue As String = Replace(GetValueGrow(fs, "this.GetComponent<LinkComponent>().Initialize("), ")", "")
                        fs = Replace(fs, "this.GetComponent<LinkComponent>().Initialize(" & oldValue, "this.GetComponent<LinkComponent>().Initialize(" & txtRangeSkidSteer.Text)
                    Else
                        ' Same anchor as the excavator, so a skid steer file lacking both a link
                        ' call and a FuelSupplyComponent call is left unchanged.
                        fs = Replace(fs, "this.GetComponent<FuelSupplyComponent>().Initialize(", "this.GetComponent<LinkComponent>().Initialize(" & txtRangeSkidSteer.Text & ");" & vbNewLine & "            this.GetComponent<FuelSupplyComponent>().Initialize(")
                    End If
                Else
                    fs = Replace(fs, "this.GetComponent<LinkComponent>().Initialize(", "//this.GetComponent<LinkComponent>().Initialize(")
                End If
            ElseIf fileP.EndsWith("SteamTractor.cs") Or (Path.GetFileName(fileP).StartsWith("SteamTractor")) Then
                If IsNumeric(Replace(txtRangeSteamTractor.Text, " ", "")) Then
                    If fs.Contains("this.GetComponent<LinkComponent>().Initialize(") Then
                        Do While fs.Contains("/this.GetComponent<LinkComponent>().Initialize(")
                            fs = fs.Replace("/this.GetComponent<LinkComponent>().Initialize(", "this.GetComponent<LinkComponent>().Initialize(")
                        Loop
                        Dim oldValue As String = Replace(GetValueGrow(fs, "this.GetComponent<LinkComponent>().Initialize("), ")", "")
                        fs = Replace(fs, "this.GetComponent<LinkComponent>().Initialize(" & oldValue, "this.GetComponent<LinkComponent>().Initialize(" & txtRangeSteamTractor.Text)
                    Else
                        fs = Replace(fs, "this.GetComponent<PublicStorageComponent>().Initialize(", "this.GetComponent<LinkComponent>().Initialize(" & txtRangeSteamTractor.Text & ");" & vbNewLine & "            this.GetComponent<PublicStorageComponent>().Initialize(")
                    End If
                Else
                    fs = Replace(fs, "this.GetComponent<LinkComponent>().Initialize(", "//this.GetComponent<LinkComponent>().Initialize(")
                End If
            End If
        End If

        ' Paths already under UserCode are written back in place. A core path becomes its override
        ' path, and a path that already contains override.cs only has __core__ swapped for
        ' UserCode.
        If Not fileP.Contains("UserCode") Then
            If Not fileP.Contains("override.cs") Then
                fileP = Replace(Replace(fileP, ".cs", ".override.cs"), "__core__", "UserCode")
            Else
                fileP = Replace(fileP, "__core__", "UserCode")
            End If
        End If

        ' Failures while creating the directory are swallowed. If the folder still does not exist,
        ' the StreamWriter below is the call that throws.
        Dim dirPath As String = System.IO.Path.GetDirectoryName(fileP)
        Try
            If Not System.IO.Directory.Exists(dirPath) Then
                System.IO.Directory.CreateDirectory(dirPath)
            End If
        Catch ex As Exception
        End Try

        ' Writing only when something changed keeps untouched objects from gaining an override
        ' file. Reruns with the same values also leave an existing override alone.
        If Not fs = oldfs Then
            ' This StreamWriter constructor replaces any existing file content rather than
            ' appending to it.
            Dim writer As New System.IO.StreamWriter(fileP) 'All write
            writer.Write(fs)
            writer.Close()
            writer.Dispose()
        End If
    End Sub

End Class
