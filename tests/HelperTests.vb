''' <summary>
''' Checks helpers that edit no game files. The backup button copies the whole core mods folder into
''' an "Initial Mod Folder" inside a folder picked in the folder dialog, and reports the path. The
''' form's linked controls enable, fill, clear or uncheck one another as a box or option changes.
''' </summary>
Public Class HelperTests
    Inherits UiTest

    <Fact>
    Public Sub Backup_CopiesTheCoreModsIntoTheChosenFolder()
        Dim f = Start()
        Dim target = Path.Combine(Server, "backup")
        ' The chosen folder is created before the click, because the dialog answer only selects
        ' it.
        Directory.CreateDirectory(target)
        Click(f.btnBackup, onTick:=ChooseFolder(f.FolderBrowserDialog1, target))

        Dim copy = Path.Combine(target, "Initial Mod Folder")
        Assert.Equal(Read(Core("AutoGen/Food/Bread.cs")), Read(Path.Combine(copy, "AutoGen/Food/Bread.cs")))
        ' Equal file counts across all subfolders show the whole tree was copied, not just the
        ' file compared above.
        Assert.Equal(Directory.GetFiles(Core(""), "*", SearchOption.AllDirectories).Length, Directory.GetFiles(copy, "*", SearchOption.AllDirectories).Length)
        ' The reported path adds a backslash and the folder name to the chosen folder.
        Assert.Equal({"The content of Mod Folder copied to the following path:" & vbNewLine & target & "\Initial Mod Folder"}, Messages)
    End Sub

    <Fact>
    Public Sub FormHelpers_SwitchTheBoxesTheyBelongTo()
        Dim f = Start()
        Click(f.btnCheckAllCarts)
        Assert.All({f.ckCarts_Maximum, f.ckCarts_PoweredCart, f.ckCarts_SmallWood, f.ckCarts_SteamTruck, f.ckCarts_Truck, f.ckCarts_WoodCart},
                   Sub(c) Assert.True(c.Checked))

        f.ckWeightIndependently.Checked = True
        ' With weights set per cart, the shared weight box is disabled and emptied, and each cart
        ' box shows its own value.
        Assert.False(f.txtWeightCarts.Enabled)
        Assert.Equal({"", "1400000", "2100000", "3500000", "5000000", "8000000"},
                     {f.txtWeightCarts, f.txtWeightSmallWoodCart, f.txtWeightWoodCart, f.txtWeightPoweredCart, f.txtWeightSteamTruck, f.txtWeightTruck}.Select(Function(t) t.Text))
        ' Unticking fills the shared box with 800000000 again and disables the per-cart boxes.
        f.ckWeightIndependently.Checked = False
        Assert.Equal("800000000", f.txtWeightCarts.Text)
        Assert.False(f.txtWeightTruck.Enabled)

        f.rbNumberHeightLimit.Checked = True
        Assert.True(f.txtHeightLimitNumber.Enabled)
        f.txtHeightLimitNumber.Text = "4"
        ' Moving to another height option disables the number box and clears the 4 typed into it.
        f.rbEnableHeightLimit.Checked = True
        Assert.False(f.txtHeightLimitNumber.Enabled)
        Assert.Equal("", f.txtHeightLimitNumber.Text)

        ' The two milk boxes act as a pair: ticking one unticks the other, in both directions.
        f.ckMilkNo.Checked = True
        Assert.False(f.ckMilkYes.Checked)
        f.ckMilkYes.Checked = True
        Assert.False(f.ckMilkNo.Checked)
    End Sub
End Class
