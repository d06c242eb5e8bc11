''' <summary>
''' Tests the player start pack. Loading all items fills the food, item, skill scroll and vehicle
''' grids, and a label counts the ticked rows. Button1 writes the ticked rows with their amounts
''' into the PlayerDefaults override and sets the campsite's storage size. It refuses when the
''' campsite has fewer slots than there are selected items.
''' </summary>
Public Class PackTests
    Inherits UiTest

    <Fact>
    Public Sub StartPack_LoadsTheCampsiteInventory_AndApplyWritesTheSelection()
        Dim f = Start()
        Click(f.btnLoadAllItems)
        ' Bread's cells 1 to 3 are its amount, its tick and its item type name.
        Assert.Equal({"5", "True", "BreadItem"}, Enumerable.Range(1, 3).Select(Function(i) CStr(Row(f.dbPSPFood, "Bread").Cells(i).Value)))
        Assert.Equal({"Mining"}, f.dbPSPSkillScrolls.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)))
        Assert.Equal("True", Row(f.dbPSPVehicles, "WoodCart").Cells(2).Value)
        ' Six rows start ticked.
        Assert.Equal("6", f.lblSelectedItems.Text)

        Row(f.dbPSPItems, "Rope").Cells(1).Value = "3"
        Row(f.dbPSPItems, "Rope").Cells(2).Value = True
        Row(f.dbPSPFood, "Bread").Cells(2).Value = False
        ' Ticking Rope and unticking Bread cancel out, so the count stays at 6.
        Assert.Equal("6", f.lblSelectedItems.Text)
        f.ckCampsite.Checked = True
        f.txtSlotsCampsite.Text = "12"
        Click(f.Button1)

        Dim t = Read(Override("Player/PlayerDefaults.override.cs"))
        ' The torch stand with 2 is written first, before the ticked rows.
        Assert.Contains("        {" & vbCrLf & "            { typeof(TorchStandItem), 2 }," & vbCrLf, t)
        For Each entry In {"CampfireItem), 1", "RopeItem), 3", "StoneAxeItem), 1", "WoodCartItem), 1", "MiningSkillScroll), 1"}
            Assert.Contains("            { typeof(" & entry & " },", t)
        Next
        ' Bread was unticked, so it must not be written.
        Assert.DoesNotContain("BreadItem", t)
        ' The 12 typed as campsite slots becomes the storage size.
        Assert.Contains("storage.Initialize(12);", Read(Override("Objects/CampsiteObject.override.cs")))
    End Sub

    <Fact>
    Public Sub Campsite_RefusesMoreSelectedItemsThanSlots()
        Dim f = Start()
        Click(f.btnLoadAllItems)
        f.ckCampsite.Checked = True
        ' Five slots are fewer than the six selected items, so the save is refused and no
        ' PlayerDefaults override is written.
        f.txtSlotsCampsite.Text = "5"
        Click(f.Button1)

        Assert.Equal({"Player Start Pack: The number of slots of Campsite cannot handle the number of Selected Items."}, Messages)
        Assert.False(IO.File.Exists(Override("Player/PlayerDefaults.override.cs")))
    End Sub
End Class
