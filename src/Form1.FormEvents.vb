' Handles the form's own events. Page Down and Page Up cycle through the tabs with wrap-around,
' Load fills every input with default values, and Shown then applies command-line switches.
' Because Load runs before Shown, a file loaded by a switch overwrites those defaults. Switching
' tabs resizes the window, and the server path box is mirrored into serverPathString on every
' edit.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Page Down steps to the previous tab and Page Up to the next, wrapping at both ends. For
    ''' example, with nine tabs and tab 0 selected, Page Down sets the index to -1, and the check
    ''' below then selects tab 8.
    ''' </summary>
    Private Sub Form1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If (e.KeyCode = Keys.PageDown) Then
            Try
                TabControl1.SelectedIndex = TabControl1.SelectedIndex - 1

                ' An index of -1 means the step went past the first tab, so the inner check always
                ' reaches the branch that selects the last tab.
                If (TabControl1.SelectedIndex = -1) Then
                    If (TabControl1.SelectedIndex > 0) Then
                        TabControl1.SelectedIndex = 0
                    ElseIf (TabControl1.SelectedIndex <= 0) Then
                        TabControl1.SelectedIndex = TabControl1.TabCount - 1
                    End If
                End If
            Catch ex As Exception
                ' If the assignment threw, a selected tab after the first sends the user to tab 0,
                ' and tab 0 or no selection sends them to the last tab.
                If (TabControl1.SelectedIndex > 0) Then
                    TabControl1.SelectedIndex = 0
                ElseIf (TabControl1.SelectedIndex <= 0) Then
                    TabControl1.SelectedIndex = TabControl1.TabCount - 1
                End If
            End Try
        End If

        If (e.KeyCode = Keys.PageUp) Then
            Try
                ' On the last tab, wrap to the first instead of stepping past the end.
                If (TabControl1.SelectedIndex = TabControl1.TabCount - 1) Then
                    TabControl1.SelectedIndex = 0
                Else
                    TabControl1.SelectedIndex = TabControl1.SelectedIndex + 1

                    ' If the index reads -1 after the step, the last tab is selected.
                    If (TabControl1.SelectedIndex = -1) Then
                        If (TabControl1.SelectedIndex > 0) Then
                            TabControl1.SelectedIndex = 0
                        ElseIf (TabControl1.SelectedIndex <= 0) Then
                            TabControl1.SelectedIndex = TabControl1.TabCount - 1
                        End If
                    End If
                End If
            Catch ex As Exception
                ' Same recovery as for Page Down: go to the first tab unless already there or
                ' unset, else to the last.
                If (TabControl1.SelectedIndex > 0) Then
                    TabControl1.SelectedIndex = 0
                ElseIf (TabControl1.SelectedIndex <= 0) Then
                    TabControl1.SelectedIndex = TabControl1.TabCount - 1
                End If
            End Try
        End If
    End Sub

    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' This matches the narrow size that TabControl1_IndexChanged uses for every tab except
        ' index 8.
        Me.Size = New Size(664, 664)

        btnSaveReceipies.Enabled = False
        btnSaveClothes.Enabled = False

        ' All numeric defaults are stored as text, so they are only read as numbers wherever those
        ' boxes are parsed.
        txtStorageStackSize.Text = "200"
        txtFoodStackSize.Text = "1000"
        rbDisableLargeBlock.Checked = False
        rbEnableLargeBlock.Checked = True
        txtWeighBackpack.Text = "500000"
        txtWeightCarts.Text = "800000000"
        txtGrowRate.Text = "0.1"
        txtStorageBoxSlots.Text = "36"
        rbDisableHeightLimit.Checked = True
        rbEnableHeightLimit.Checked = False
        txtSlotsPoweredCart.Text = "18"
        txtSlotsSmallWoodCart.Text = "8"
        txtSlotsSteamTruck.Text = "24"
        txtSlotsTruck.Text = "36"
        txtSlotsWoodCart.Text = "12"
        rbTailingsDisable.Checked = False
        rbTailingsEnable.Checked = True
        txtAirPolutionValue.Text = "0.2"
        txtWeightSkidSteer.Text = "240000000"
        txtSlotsSkidSteer.Text = "5"
        txtWeightExcavator.Text = "300000000"
        txtSlotsExcavator.Text = "7"
        txtWeightSteamTractor.Text = "300000000"
        txtSlotsSteamTractor.Text = "15"

        ProgressBar1.Visible = False
        ProgressBar1.Value = 0

        txtDefaultStockpileSlots.Text = "25"
        txtStockpileRange.Text = "10"
        txtStorageBoxRange.Text = "5"
        txtTinyStockpileSlots.Text = "4"
        txtSmallStockpileSlots.Text = "9"
        txtNormalStockpileSlots.Text = "25"
        txtLumberStockpileSlots.Text = "64"
        txtLargeLumberStockpileSlots.Text = "100"
        txtGeneralItemBlockWeight.Text = "1"
        txtStorageSilo.Text = "50"
        txtPoweredStorageSilo.Text = "100"
        txtSiloRange.Text = "12"
        txtIceBoxSlots.Text = "8"
        txtSlotsCampsite.Text = "10"
        txtMaxTreeDebris.Text = "20"
        rbSiloRestrDisable.Checked = False
        rbSiloRestrEnable.Checked = True
        rbMineChunksDisable.Checked = True
        rbMineClickDisable.Checked = True
        ckCarts_Maximum.Checked = False
        ckCarts_PoweredCart.Checked = False
        ckCarts_SmallWood.Checked = False
        ckCarts_SteamTruck.Checked = False
        ckCarts_Truck.Checked = False
        ckCarts_WoodCart.Checked = False
        rbDisableBigShovel.Checked = True
        ' The per-cart weight boxes start empty and disabled, while every cart check box above
        ' starts unchecked.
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

        rbTreeDisableDestroyDebris.Checked = True
        rbTreeDisableDestroyStumps.Checked = True
        rbTreeDisablePickupTree.Checked = True
        ckMilkYes.Checked = True

        ' Sample recipe values that prefill the food editor.
        txtFILENAME.Text = "IronPie"
        txtDISPLAYNAME.Text = "Iron Pie"
        txtTAG.Text = "My Whole New Food Collection"
        txtDISCRIPTION.Text = "An Iron Pie for only tough players. Eat wisely."
        txtCARBS.Text = "50"
        txtFAT.Text = "50"
        txtPROTEIN.Text = "200"
        txtVITAMINS.Text = "0"
        txtCALORIES.Text = "2000"
        txtLOCALIZERDESCRIPTION.Text = "An Iron Pie for only tough players. Eat wisely."
        txtOUTPUT.Text = "2"
        txtCREATELABORCALORIES.Text = "4000"
        txtWEIGHT.Text = "12"
        txtCraftingTime.Text = "0.5"
        ' Selecting index 0 picks the first entry and throws if a list has no items.
        txtTypeOf.SelectedIndex = 0
        txtSKILLLEVEL.SelectedIndex = 0
    End Sub

    Private Sub Form1_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' Element 0 is the program path, which matches no switch and is skipped. The switches run
        ' in the order given, so a later one can override an earlier one.
        Dim arguments() As String = Environment.GetCommandLineArgs

        For i As Integer = 0 To arguments.Count - 1
            If arguments(i).StartsWith("/path=") Then
                ' Replace removes every "/path=" in the argument, not only the prefix.
                txtEcoServerPath.Text = Replace(arguments(i), "/path=", "")
                serverPathString = Replace(arguments(i), "/path=", "")
                ' Repainting after each switch shows its effect before the next switch runs.
                Me.Refresh()
            ElseIf arguments(i).StartsWith("/loadfile=") Then

                ' Quote characters are stripped so that a quoted path with spaces reaches LoadFile
                ' unchanged.
                Call LoadFile(Replace(Replace(arguments(i), "/loadfile=", ""), ControlChars.Quote, ""))

                Me.Refresh()
            ElseIf arguments(i).StartsWith("/apply=") Then

                Call LoadFile(Replace(Replace(arguments(i), "/apply=", ""), ControlChars.Quote, ""))

                Me.Refresh()

                ' /apply= loads the file and then runs the same handler as Button1 for that data.
                Call Button1_Click(sender, e)
            ElseIf arguments(i).StartsWith("/loadTools") Then

                Call btnLoadTools_Click(sender, e)

                Me.Refresh()
            ElseIf arguments(i).StartsWith("/loadFood") Then

                Call btnLoadReceipe_Click(sender, e)

                Me.Refresh()
            ElseIf arguments(i).StartsWith("/loadIngr") Then

                Call btnLoadIngr_Click(sender, e)

                Me.Refresh()
            ElseIf arguments(i).StartsWith("/loadItems") Then

                Call btnLoadAllItems_Click(sender, e)

                Me.Refresh()
            Else

            End If
        Next i
    End Sub

    Private Sub TabControl1_IndexChanged(sender As Object, e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        Try
            ' Tab index 8 gets a wider window, 941 pixels instead of 664. Any error while resizing
            ' is ignored.
            If (TabControl1.SelectedIndex = 8) Then
                Me.Size = New Size(941, 664)
            Else
                Me.Size = New Size(664, 664)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtEcoServerPath_TextChanged(sender As Object, e As System.EventArgs) Handles txtEcoServerPath.TextChanged
        ' This keeps serverPathString equal to the box for typed edits as well as for values set
        ' in code, such as the /path= switch.
        serverPathString = txtEcoServerPath.Text
    End Sub
End Class
