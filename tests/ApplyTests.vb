''' <summary>
''' Tests that drive the form end to end: each one ticks options and fills text boxes on the form
''' returned by Start, clicks Button1, then checks the collected Messages and the text of files
''' under the override tree. Every setting must be in place before Click, since each click reads the
''' form as it stands then. Messages keeps growing across clicks within one test, so a test with two
''' clicks expects two entries. Later tests click repeatedly on the same form to show that each run
''' starts from the overrides the previous run left behind.
''' </summary>
Public Class ApplyTests
    Inherits UiTest

    ''' <summary>
    ''' Every fragment must appear somewhere in the same override file; their order and distance
    ''' from each other are not checked.
    ''' </summary>
    Private Sub Expect(file As String, ParamArray parts() As String)
        Dim t = Read(Override(file))
        For Each p In parts
            Assert.Contains(p, t)
        Next
    End Sub

    ''' <summary>
    ''' Ticks every option at once so that one click exercises every edit path together and shows
    ''' that none of them cancels another.
    ''' </summary>
    <Fact>
    Public Sub Apply_WritesEveryTickedOptionIntoTheOverrides()
        Dim f = Start()
        For Each ck In {f.ckApplyStorageStackSize, f.ckApplyBackpack, f.ckApplyStorage, f.ckApplySilos, f.ckApplyDefaultStockpileSlots,
                        f.ckApplyAirPolution, f.ckSkidSteer, f.ckExcavator, f.ckSteamTractor, f.ckGeneralItemBlockWeight, f.ckApplyGrowRate,
                        f.ckMaxTreeDebris, f.ckSiloRestr, f.ckLargeBlock, f.ckApplyStockpileRange, f.ckApplySiloRange, f.ckApplyStorageBoxRange,
                        f.ckMineChunks, f.ckMineClick, f.ckBigShovel, f.ckVehicleRange, f.ckRangeCraftingStations, f.ckTreeDebris, f.ckTreeStumps,
                        f.ckTreePickup, f.ckCarts_Maximum, f.ckCarts_SmallWood, f.ckCarts_WoodCart, f.ckCarts_PoweredCart, f.ckCarts_SteamTruck, f.ckCarts_Truck}
            ck.Checked = True
        Next
        f.txtStorageStackSize.Text = "300" : f.txtWeighBackpack.Text = "77777" : f.txtStorageBoxSlots.Text = "40"
        f.txtPoweredStorageSilo.Text = "150" : f.txtDefaultStockpileSlots.Text = "30" : f.txtAirPolutionValue.Text = "0,3"
        f.txtSlotsSkidSteer.Text = "6" : f.txtSlotsExcavator.Text = "8" : f.txtSlotsSteamTractor.Text = "16"
        f.txtGeneralItemBlockWeight.Text = "2" : f.txtGrowRate.Text = "0.5" : f.txtMaxTreeDebris.Text = "40"
        f.rbNumberHeightLimit.Checked = True : f.txtHeightLimitNumber.Text = "3"
        f.rbSiloRestrDisable.Checked = True : f.rbDisableLargeBlock.Checked = True : f.rbTailingsDisable.Checked = True
        f.txtStockpileRange.Text = "12" : f.txtSiloRange.Text = "14" : f.txtStorageBoxRange.Text = "6"
        f.rbMineChunksEnable.Checked = True : f.rbMineClickEnable.Checked = True : f.rbEnableBigShovel.Checked = True
        f.txtWeightCarts.Text = "999" : f.txtSlotsSmallWoodCart.Text = "11" : f.txtSlotsWoodCart.Text = "13"
        f.txtSlotsPoweredCart.Text = "19" : f.txtSlotsSteamTruck.Text = "25" : f.txtSlotsTruck.Text = "37"
        Dim ranges = {f.txtRangeSmallWoodCart, f.txtRangeWoodCart, f.txtRangePoweredCart, f.txtRangeSteamTruck, f.txtRangeTruck,
                      f.txtRangeSkidSteer, f.txtRangeExcavator, f.txtRangeSteamTractor, f.txtRangeCraftingStations}
        For i = 0 To ranges.Length - 1
            ranges(i).Text = CStr(i + 2)
        Next
        f.rbTreeEnableDestroyDebris.Checked = True : f.rbTreeEnableDestroyStumps.Checked = True : f.rbTreeEnablePickupTree.Checked = True
        IO.File.WriteAllText(Core("Objects/ShelfObject.cs"), "            this.GetComponent<PublicStorageComponent>().Initialize(12);")

        Click(f.Button1)

        ' A fully valid run produces exactly one message, the success text.
        Assert.Equal({"All Done! Please restart your server to apply the changes."}, Messages)
        Expect("AutoGen/Block/Brick.override.cs", "[MaxStackSize(300)]" & vbCrLf & "    [Weight(2)]")
        Expect("Items/LandscapeItems.override.cs", "[MaxStackSize(300)]")
        ' The excavator has no link call yet, so one is inserted above the fuel supply call. The
        ' expected text repeats that insertion: vbNewLine followed by twelve spaces.
        Expect("AutoGen/Vehicle/Excavator.override.cs", "StackLimitTypeRestriction(true, 300);", "<Diggable>(), 300);", "<Minable>(), 300);",
               "VehicleToolComponent>().Initialize(8, 300000000,", "LinkComponent>().Initialize(8);" & vbNewLine & "            this.GetComponent<FuelSupplyComponent>()")
        Expect("Player/PlayerDefaults.override.cs", "{ UserStatType.MaxCarryWeight, 77777 }")
        Expect("AutoGen/Clothing/Backpack.override.cs", "{ UserStatType.MaxCarryWeight, 77777 }")
        Expect("Objects/StorageChest.override.cs", "storage.Initialize(40);", "//storage.Storage.AddInvRestriction(new NotCarriedRestriction());")
        Expect("Objects/PoweredStorageSilo.override.cs", "storage.Initialize(150);", "//this.GetComponent<PublicStorageComponent>().Storage.AddInvRestriction(new SiloRestriction());")
        Expect("Objects/TinyStockpileObject.override.cs", "storage.Initialize(30);")
        ' A single-argument call takes the storage box, silo and stockpile slots in turn.
        Expect("Objects/ShelfObject.override.cs", "PublicStorageComponent>().Initialize(30);")
        Expect("Objects/StockpileObject.override.cs", "storage.Initialize(30);", "StockpileStackRestriction(3));",
               "PublicStorageComponent>();" & vbNewLine & "            this.GetComponent<LinkComponent>().Initialize(12);")
        Expect("Objects/SiloObjects.override.cs", "base.PostInitialize();" & vbNewLine & "            this.GetComponent<LinkComponent>().Initialize(14);")
        Expect("Objects/StorageChestObject.override.cs", "storage.Initialize(8);" & vbNewLine & "            this.GetComponent<LinkComponent>().Initialize(6);")
        Expect("AutoGen/WorldObject/BlastFurnace.override.cs", "[AirPollution(0.3f)]", "LinkComponent>().Initialize(10);")
        Expect("AutoGen/Recipe/IronConcentrate.override.cs", "//new CraftingElement<TailingsItem>", "//new CraftingElement<WetTailingsItem>")
        Expect("AutoGen/Vehicle/SkidSteerObject.override.cs", "VehicleToolComponent>().Initialize(6, 240000000,", "LinkComponent>().Initialize(7);")
        Expect("AutoGen/Vehicle/SteamTractor.override.cs", "PublicStorageComponent>().Initialize(16, 300000000,", "LinkComponent>().Initialize(9);")
        Expect("AutoGen/Food/Bread.override.cs", "[Weight(2)]")
        Expect("AutoGen/Plant/Corn.override.cs", "this.MaturityAgeDays = 0.5f;")
        Expect("Items/PickaxeItem.override.cs", "? 4 : 4;", "* 5000000);")
        Expect("Items/ShovelItem.override.cs", "MaxTake                           => 100000", "Dig\nPress E for Big Shovel", "OnActInteract(InteractionContext context)")
        Expect("Objects/TreeObject.override.cs", "MaxTreeDebris = 40;", "using Eco.Gameplay.Skills;", "stop spawning debris",
               "//if logging skil >= 0 then auto destroy stump", "        return true;")
        Expect("AutoGen/Food/Milk.override.cs", "MilkRecipe", "CraftingComponent.AddRecipe(typeof(CastIronStoveObject), this);")
        For Each cart In {"SmallWoodCart|11|2", "WoodCart|13|3", "PoweredCart|19|4", "SteamTruck|25|5", "Truck|37|6"}
            Dim c = cart.Split("|"c)
            Expect("AutoGen/Vehicle/" & c(0) & ".override.cs", "PublicStorageComponent>().Initialize(" & c(1) & ", 999);", "LinkComponent>().Initialize(" & c(2) & ");")
        Next
        ' No override file may be written anywhere in the core tree. Every write has to land under
        ' UserCode.
        Assert.Empty(Directory.GetFiles(Core(""), "*.override.cs", SearchOption.AllDirectories))
    End Sub

    <Fact>
    Public Sub Apply_ListsEveryProblemInOneMessage_AndWritesNothing()
        Dim f = Start(False)
        f.ckApplyStorageStackSize.Checked = True : f.txtStorageStackSize.Text = "many"
        f.ckCarts_Maximum.Checked = True : f.ckWeightIndependently.Checked = True : f.txtWeightTruck.Text = "heavy"
        f.ckSkidSteer.Checked = True : f.txtSlotsSkidSteer.Text = ""
        ' This first click must report all three bad fields together with the path problem, joined
        ' by vbNewLine into a single message.
        Click(f.Button1)
        f.txtEcoServerPath.Text = Path.Combine(Server, "missing")
        f.txtStorageStackSize.Text = "5" : f.txtWeightTruck.Text = "5" : f.txtSlotsSkidSteer.Text = "5"
        ' The fields are now numeric, so the second message holds only the path error. The path
        ' check does not block the field checks; it is simply listed first.
        Click(f.Button1)

        Assert.Equal({"Eco Server Path is not valid." & vbNewLine & "Stack Size is not Numeric" & vbNewLine &
                      "Maximum Weight for Trucks is not Numeric" & vbNewLine & "Skid Steer Slots is not Numeric",
                      "Eco Server Path is not valid."}, Messages)
        ' After both clicks the override folder holds just one entry, so neither failed click
        ' wrote anything.
        Assert.Single(Directory.GetFileSystemEntries(Override("")))
    End Sub

    <Fact>
    Public Sub SecondApply_BuildsOnTheFirst_AndEachToggleUndoesItsOwnOutput()
        Dim f = Start()
        For Each ck In {f.ckApplyStorageStackSize, f.ckLargeBlock, f.ckSiloRestr, f.ckBigShovel, f.ckMineChunks, f.ckMineClick,
                        f.ckTreeDebris, f.ckTreeStumps, f.ckTreePickup}
            ck.Checked = True
        Next
        f.txtStorageStackSize.Text = "300"
        f.rbTailingsDisable.Checked = True : f.rbDisableLargeBlock.Checked = True : f.rbDisableHeightLimit.Checked = True
        f.rbSiloRestrDisable.Checked = True : f.rbEnableBigShovel.Checked = True : f.rbMineChunksEnable.Checked = True
        f.rbMineClickEnable.Checked = True : f.rbTreeEnableDestroyDebris.Checked = True
        f.rbTreeEnableDestroyStumps.Checked = True : f.rbTreeEnablePickupTree.Checked = True
        ' The first run applies every toggle in its enabling direction. The two asserts that
        ' follow confirm the markers that later runs must undo.
        Click(f.Button1)
        Assert.Contains("//storage.Storage.AddInvRestriction(new StockpileStackRestriction(DefaultDim.y));", Read(Override("Objects/StockpileObject.override.cs")))
        Assert.Contains("//BIG FUNCTION", Read(Override("Items/ShovelItem.override.cs")))

        f.txtStorageStackSize.Text = "400"
        f.rbTailingsEnable.Checked = True : f.rbEnableLargeBlock.Checked = True : f.rbEnableHeightLimit.Checked = True
        f.rbSiloRestrEnable.Checked = True : f.rbDisableBigShovel.Checked = True : f.rbMineChunksDisable.Checked = True
        f.rbMineClickDisable.Checked = True : f.rbTreeDisableDestroyDebris.Checked = True
        f.rbTreeDisableDestroyStumps.Checked = True : f.rbTreeDisablePickupTree.Checked = True
        f.ckMilkNo.Checked = True
        ' Every toggle flips to its opposite, so this run works on the overrides written by the
        ' first.
        Click(f.Button1)

        Assert.Contains("[MaxStackSize(400)]", Read(Override("AutoGen/Block/Brick.override.cs")))
        ' After disabling, these overrides must equal their core files character for character.
        ' Undoing an edit therefore restores the exact original text.
        For Each file In {"Objects/StockpileObject.cs", "Objects/StorageChest.cs", "Objects/PoweredStorageSilo.cs",
                          "AutoGen/Recipe/IronConcentrate.cs", "Items/PickaxeItem.cs", "AutoGen/Food/Milk.cs", "Objects/TreeObject.cs"}
            Assert.Equal(Read(Core(file)), Read(Override(file.Replace(".cs", ".override.cs"))))
        Next
        Dim shovel = Read(Override("Items/ShovelItem.override.cs"))
        Assert.Contains("Localizer.DoStr(""Dig"");", shovel)
        Assert.Contains("//" & vbTab & vbTab & "public override InteractResult OnActInteract", shovel)

        f.rbEnableBigShovel.Checked = True
        ' Re-enabling big shovel edits an override that has already been enabled once and disabled
        ' once.
        Click(f.Button1)
        shovel = Read(Override("Items/ShovelItem.override.cs"))
        Assert.Contains(vbTab & vbTab & "public override InteractResult OnActInteract", shovel)
        Assert.DoesNotContain("//" & vbTab & vbTab & "public override", shovel)
        ' Split returns one more piece than there are separators, so 3 means exactly two such else
        ' lines. Enabling a second time must not duplicate the inserted code.
        Assert.Equal(3, shovel.Split({vbNewLine & "            else" & vbNewLine}, StringSplitOptions.None).Length)
    End Sub

    <Fact>
    Public Sub LaterApplies_KeepWhatEarlierOnesWrote()
        Dim f = Start()
        f.ckTreeStumps.Checked = True : f.rbTreeEnableDestroyStumps.Checked = True
        f.ckApplyStorageBoxRange.Checked = True : f.txtStorageBoxRange.Text = "6"
        Click(f.Button1)
        f.ckTreeDebris.Checked = True : f.rbTreeEnableDestroyDebris.Checked = True
        f.ckRangeCraftingStations.Checked = True : f.txtRangeCraftingStations.Text = ""
        Click(f.Button1)

        ' Debris handling is added to the tree override the first run wrote for stumps, rather
        ' than replacing it.
        Assert.Contains("stop spawning debris", Read(Override("Objects/TreeObject.override.cs")))
        Assert.DoesNotContain("//this.GetComponent<LinkComponent>", Read(Override("Objects/StorageChestObject.override.cs")))

        f.ckTreeDebris.Checked = False : f.ckTreeStumps.Checked = False
        ' Unticking options does not revert them. The tree override keeps the using line added by
        ' earlier runs.
        Click(f.Button1)
        Assert.Contains("using Eco.Gameplay.Skills;", Read(Override("Objects/TreeObject.override.cs")))
    End Sub

    <Fact>
    Public Sub Apply_TakesAServerPathWithAComma()
        Dim f = Start()
        ' A comma in the folder name must not split or break the server path. Mods and
        ' EcoServer.exe are moved there so that the path passes the same checks as the default
        ' one.
        Dim folder = Path.Combine(Server, "eco,1")
        Directory.CreateDirectory(folder)
        Directory.Move(Path.Combine(Server, "Mods"), Path.Combine(folder, "Mods"))
        IO.File.Move(Path.Combine(Server, "EcoServer.exe"), Path.Combine(folder, "EcoServer.exe"))
        f.txtEcoServerPath.Text = folder
        f.ckApplyAirPolution.Checked = True
        Click(f.Button1)

        Assert.Equal({"All Done! Please restart your server to apply the changes."}, Messages)
        Assert.True(IO.File.Exists(Path.Combine(folder, "Mods", "UserCode", "AutoGen", "WorldObject", "BlastFurnace.override.cs")))
    End Sub

    <Fact>
    Public Sub Carts_EachTakesOnlyItsOwnValues()
        Dim f = Start()
        ' With weights set per cart, each ticked cart takes its own weight box instead of the
        ' shared one.
        f.ckCarts_WoodCart.Checked = True : f.ckCarts_Truck.Checked = True : f.ckWeightIndependently.Checked = True
        f.txtSlotsWoodCart.Text = "13" : f.txtWeightWoodCart.Text = "7000" : f.txtSlotsTruck.Text = "37" : f.txtWeightTruck.Text = "9000"
        f.ckVehicleRange.Checked = True : f.txtRangeWoodCart.Text = "3" : f.txtRangeTruck.Text = "6"
        Click(f.Button1)

        Assert.Contains("Initialize(13, 7000);", Read(Override("AutoGen/Vehicle/WoodCart.override.cs")))
        Assert.Contains("LinkComponent>().Initialize(6);", Read(Override("AutoGen/Vehicle/Truck.override.cs")))
        ' Even with vehicle range ticked, the carts not ticked here get no override file. A file
        ' is written only when its text changes.
        Assert.False(IO.File.Exists(Override("AutoGen/Vehicle/SmallWoodCart.override.cs")))
        Assert.False(IO.File.Exists(Override("AutoGen/Vehicle/SteamTruck.override.cs")))
    End Sub

    <Fact>
    Public Sub TotalRefresh_StartsFromAnEmptyUserCode()
        Dim f = Start()
        f.ckApplyAirPolution.Checked = True
        Click(f.Button1)
        Assert.True(IO.File.Exists(Override("AutoGen/WorldObject/BlastFurnace.override.cs")))
        f.ckApplyAirPolution.Checked = False
        f.ckGeneralItemBlockWeight.Checked = True : f.ckTotalRefresh.Checked = True
        Click(f.Button1)

        ' With total refresh, the override from the earlier run is gone even though this run never
        ' touches that file, and so is README.txt.
        Assert.False(IO.File.Exists(Override("AutoGen/WorldObject/BlastFurnace.override.cs")))
        Assert.False(IO.File.Exists(Override("README.txt")))
        Assert.Contains("[Weight(1)]", Read(Override("AutoGen/Food/Bread.override.cs")))
    End Sub
End Class
