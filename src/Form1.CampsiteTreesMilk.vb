Imports System.IO
Imports System.Drawing
Imports System
Imports System.ComponentModel
Imports Microsoft.Win32

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Campsite Inventory"
    Private Sub DoChangesCampsite(ByVal fs As String, ByVal fileP As String)
        If System.IO.File.Exists(Replace(Replace(fileP, ".cs", ".override.cs"), "__core__", "UserCode")) Then
            fileP = Replace(Replace(fileP, ".cs", ".override.cs"), "__core__", "UserCode")
            Dim objReader As New StreamReader(Replace(Replace(fileP, "{", ""), "}", ""))
            fs = objReader.ReadToEnd()
            objReader.Close()
            objReader.Dispose()
        End If
        Dim oldFs As String = fs
        If ckCampsite.Checked Then
            If fileP.EndsWith("PlayerDefaults.cs") Or fileP.EndsWith("PlayerDefaults.override.cs") Then
                'GetDefaultCampsiteInventory

                Dim functionstring As String = GetFunctionPlayerDefault(fs, "public static Dictionary<Type, int> GetDefaultCampsiteInventory()")
                Dim newfuntionstr As String = ""


                newfuntionstr = "        return new Dictionary<Type, int>" & vbCrLf & "        {"

                For x = 0 To dbPSPFood.Rows.Count - 1
                    If IsNumeric(dbPSPFood.Rows(x).Cells(1).Value) = True And dbPSPFood.Rows(x).Cells(2).Value = "True" Then
                        newfuntionstr = newfuntionstr & vbCrLf & "            { typeof(" & dbPSPFood.Rows(x).Cells(3).Value & "), " & dbPSPFood.Rows(x).Cells(1).Value & " },"
                    End If
                Next
                For x = 0 To dbPSPSeeds.Rows.Count - 1
                    If IsNumeric(dbPSPSeeds.Rows(x).Cells(1).Value) = True And dbPSPSeeds.Rows(x).Cells(2).Value = "True" Then
                        newfuntionstr = newfuntionstr & vbCrLf & "            { typeof(" & dbPSPSeeds.Rows(x).Cells(3).Value & "), " & dbPSPSeeds.Rows(x).Cells(1).Value & " },"
                    End If
                Next
                For x = 0 To dbPSPBlocks.Rows.Count - 1
                    If IsNumeric(dbPSPBlocks.Rows(x).Cells(1).Value) = True And dbPSPBlocks.Rows(x).Cells(2).Value = "True" Then
                        newfuntionstr = newfuntionstr & vbCrLf & "            { typeof(" & dbPSPBlocks.Rows(x).Cells(3).Value & "), " & dbPSPBlocks.Rows(x).Cells(1).Value & " },"
                    End If
                Next
                For x = 0 To dbPSPItems.Rows.Count - 1
                    If IsNumeric(dbPSPItems.Rows(x).Cells(1).Value) = True And dbPSPItems.Rows(x).Cells(2).Value = "True" Then
                        newfuntionstr = newfuntionstr & vbCrLf & "            { typeof(" & dbPSPItems.Rows(x).Cells(3).Value & "), " & dbPSPItems.Rows(x).Cells(1).Value & " },"
                    End If
                Next
                For x = 0 To dbPSPTools.Rows.Count - 1
                    If IsNumeric(dbPSPTools.Rows(x).Cells(1).Value) = True And dbPSPTools.Rows(x).Cells(2).Value = "True" Then
                        newfuntionstr = newfuntionstr & vbCrLf & "            { typeof(" & dbPSPTools.Rows(x).Cells(3).Value & "), " & dbPSPTools.Rows(x).Cells(1).Value & " },"
                    End If
                Next
                For x = 0 To dbPSPVehicles.Rows.Count - 1
                    If IsNumeric(dbPSPVehicles.Rows(x).Cells(1).Value) = True And dbPSPVehicles.Rows(x).Cells(2).Value = "True" Then
                        newfuntionstr = newfuntionstr & vbCrLf & "            { typeof(" & dbPSPVehicles.Rows(x).Cells(3).Value & "), " & dbPSPVehicles.Rows(x).Cells(1).Value & " },"
                    End If
                Next
                For x = 0 To dbPSPSkillScrolls.Rows.Count - 1
                    If IsNumeric(dbPSPSkillScrolls.Rows(x).Cells(1).Value) = True And dbPSPSkillScrolls.Rows(x).Cells(2).Value = "True" Then
                        newfuntionstr = newfuntionstr & vbCrLf & "            { typeof(" & dbPSPSkillScrolls.Rows(x).Cells(3).Value & "), " & dbPSPSkillScrolls.Rows(x).Cells(1).Value & " },"
                    End If
                Next
                fs = Replace(fs, functionstring, newfuntionstr & vbCrLf)

                If Not fileP.Contains("UserCode") Then
                    If Not fileP.Contains("override.cs") Then
                        fileP = Replace(Replace(fileP, ".cs", ".override.cs"), "__core__", "UserCode")
                    Else
                        fileP = Replace(fileP, "__core__", "UserCode")
                    End If
                End If
                Dim thePath As String = System.IO.Path.GetDirectoryName(fileP)
                Try
                    If System.IO.Directory.Exists(thePath) = False Then
                        System.IO.Directory.CreateDirectory(thePath)
                    End If
                Catch ex As Exception
                End Try
                If fs <> oldFs Then
                    Dim bWriter As New System.IO.StreamWriter(fileP) : bWriter.Write(fs) : bWriter.Close() : bWriter.Dispose()
                End If
            End If
        End If
    End Sub
#End Region

#Region "Trees don't show on Chunk Auditor  |  Disable tree pickup  |  Disable decaying debris  |  Disable decaying stumps"
    Private Sub DoChangesTrees(ByVal fs As String, ByVal fileP As String)
        If System.IO.File.Exists(Replace(Replace(fileP, ".cs", ".override.cs"), "__core__", "UserCode")) Then
            fileP = Replace(Replace(fileP, ".cs", ".override.cs"), "__core__", "UserCode")
            Dim objReader As New StreamReader(Replace(Replace(fileP, "{", ""), "}", ""))
            fs = objReader.ReadToEnd()
            objReader.Close()
            objReader.Dispose()
        End If
        Dim oldFs As String = fs

        If fileP.EndsWith("TreeObject.cs") Or fileP.EndsWith("TreeObject.override.cs") Then
            If ckTreeDebris.Checked Or ckTreeStumps.Checked Or ckTreePickup.Checked Then
                If rbTreeEnableDestroyDebris.Checked Or rbTreeEnableDestroyStumps.Checked Or rbTreeEnablePickupTree.Checked Then
                    If Not fs.Contains("using Eco.Gameplay.Skills;") Then
                        fs = Replace(fs, "using Eco.Shared.IoC;", "using Eco.Shared.IoC;" & vbCrLf & "using Eco.Gameplay.Skills;" & vbCrLf & "using Eco.Mods.TechTree;")
                    End If
                Else
                    fs = Replace(fs, "using Eco.Shared.IoC;" & vbCrLf & "using Eco.Gameplay.Skills;" & vbCrLf & "using Eco.Mods.TechTree;", "using Eco.Shared.IoC;")
                End If
            ElseIf Not fs.Contains("Skill loggingSkill") Then
                ' With no tree option ticked, the usings go only once no patch needs them.
                fs = Replace(fs, "using Eco.Shared.IoC;" & vbCrLf & "using Eco.Gameplay.Skills;" & vbCrLf & "using Eco.Mods.TechTree;", "using Eco.Shared.IoC;")
            End If

            'Trees still show chunk
            If ckTreeDebris.Checked = True Then
                If rbTreeEnableDestroyDebris.Checked = True Then
                    If Not fs.Contains("//If logging skill >= 0 then stop spawning debris") Then
                        fs = Replace(fs, "                        World.SetBlock(this.Species.DebrisType, abovepos);
                        player.SpawnBlockEffect(abovepos, this.Species.DebrisType, BlockEffect.Place);
                        RoomData.QueueRoomTest(abovepos);
                        if (Interlocked.Increment(ref this.treeDebrisSpawned) >= MaxTreeDebris) return;",
                                                                "                        //If logging skill >= 0 then stop spawning debris and adding debris items to inventory.
                        Skill loggingSkill = player.User.Skillset.GetSkill(typeof(LoggingSkill));
                        if (loggingSkill != null && loggingSkill.Level >= 0)
                        {
                            var changes = new InventoryChangeSet(player.User.Inventory, player.User);
                            var debrisResources = this.Species.DebrisResources;
                            debrisResources.ForEach(x => changes.AddItems(x.Key, x.Value.RandInt));
                            changes.TryApply();
                        }
                        else
                        {
                            World.SetBlock(this.Species.DebrisType, abovepos);
                            player.SpawnBlockEffect(abovepos, this.Species.DebrisType, BlockEffect.Place);
                        }

                        RoomData.QueueRoomTest(abovepos);
                        if (Interlocked.Increment(ref this.treeDebrisSpawned) >= MaxTreeDebris) return;"
                        )
                    End If
                ElseIf rbTreeDisableDestroyDebris.Checked = True Then
                    fs = Replace(fs, "                        //If logging skill >= 0 then stop spawning debris and adding debris items to inventory.
                        Skill loggingSkill = player.User.Skillset.GetSkill(typeof(LoggingSkill));
                        if (loggingSkill != null && loggingSkill.Level >= 0)
                        {
                            var changes = new InventoryChangeSet(player.User.Inventory, player.User);
                            var debrisResources = this.Species.DebrisResources;
                            debrisResources.ForEach(x => changes.AddItems(x.Key, x.Value.RandInt));
                            changes.TryApply();
                        }
                        else
                        {
                            World.SetBlock(this.Species.DebrisType, abovepos);
                            player.SpawnBlockEffect(abovepos, this.Species.DebrisType, BlockEffect.Place);
                        }

                        RoomData.QueueRoomTest(abovepos);
                        if (Interlocked.Increment(ref this.treeDebrisSpawned) >= MaxTreeDebris) return;", "                        World.SetBlock(this.Species.DebrisType, abovepos);
                        player.SpawnBlockEffect(abovepos, this.Species.DebrisType, BlockEffect.Place);
                        RoomData.QueueRoomTest(abovepos);
                        if (Interlocked.Increment(ref this.treeDebrisSpawned) >= MaxTreeDebris) return;")
                End If
            End If

            If ckTreeStumps.Checked Then
                If rbTreeEnableDestroyStumps.Checked Then
                    If Not fs.Contains("//if logging skil >= 0 then auto destroy stump") Then
                        fs = Replace(fs,
                                                "                this.health = 0;
                this.FellTree(damager);
                EcoSim.PlantSim.KillPlant(this, DeathType.Logging, true);",
                                                "                this.health = 0;
                this.FellTree(damager);
                EcoSim.PlantSim.KillPlant(this, DeathType.Logging, true);
                
                //if logging skil >= 0 then auto destroy stump
                Skill loggingSkill = context.Player.User.Skillset.GetSkill(typeof(LoggingSkill));
                if (loggingSkill != null && loggingSkill.Level >= 0)
                {
                    var player = damager as Player;
                    var changes = new InventoryChangeSet(player.User.Inventory, player.User);
                    var trunkResources = this.Species.TrunkResources;
                    if (trunkResources != null) trunkResources.ForEach(x => changes.AddItems(x.Key, x.Value.RandInt));
                    else DebugUtils.Fail(""Trunk resources missing for:  "" + this.Species.Name);
                    changes.TryApply();
                    if (World.GetBlock(this.Position.XYZi).GetType() == this.Species.BlockType) World.DeleteBlock(this.Position.XYZi);
                    this.stumpHealth = 0;
                    this.RPC(""DestroyStump"");
                    EcoSim.PlantSim.UpRootPlant(this);
                    this.CheckDestroy();
                }")

                    End If
                ElseIf rbTreeDisableDestroyStumps.Checked Then
                    fs = Replace(fs,
                                            "                this.health = 0;
                this.FellTree(damager);
                EcoSim.PlantSim.KillPlant(this, DeathType.Logging, true);
                
                //if logging skil >= 0 then auto destroy stump
                Skill loggingSkill = context.Player.User.Skillset.GetSkill(typeof(LoggingSkill));
                if (loggingSkill != null && loggingSkill.Level >= 0)
                {
                    var player = damager as Player;
                    var changes = new InventoryChangeSet(player.User.Inventory, player.User);
                    var trunkResources = this.Species.TrunkResources;
                    if (trunkResources != null) trunkResources.ForEach(x => changes.AddItems(x.Key, x.Value.RandInt));
                    else DebugUtils.Fail(""Trunk resources missing for:  "" + this.Species.Name);
                    changes.TryApply();
                    if (World.GetBlock(this.Position.XYZi).GetType() == this.Species.BlockType) World.DeleteBlock(this.Position.XYZi);
                    this.stumpHealth = 0;
                    this.RPC(""DestroyStump"");
                    EcoSim.PlantSim.UpRootPlant(this);
                    this.CheckDestroy();
                }",
                                            "                this.health = 0;
                this.FellTree(damager);
                EcoSim.PlantSim.KillPlant(this, DeathType.Logging, true);")

                End If
            End If

            If ckTreePickup.Checked Then
                If rbTreeEnablePickupTree.Checked Then
                    fs = Replace(fs,
                            "    private bool CanPickup(TrunkPiece trunk)" & vbCrLf & "    {" & vbCrLf & "        return this.GetBasePickupSize(trunk) <= MaxTrunkPickupSize;" & vbCrLf & "    }",
                            "    private bool CanPickup(TrunkPiece trunk)" & vbCrLf & "    {" & vbCrLf & "        return true;" & vbCrLf & "    }")
                Else
                    fs = Replace(fs,
                            "    private bool CanPickup(TrunkPiece trunk)" & vbCrLf & "    {" & vbCrLf & "        return true;" & vbCrLf & "    }",
                            "    private bool CanPickup(TrunkPiece trunk)" & vbCrLf & "    {" & vbCrLf & "        return this.GetBasePickupSize(trunk) <= MaxTrunkPickupSize;" & vbCrLf & "    }")
                End If
            End If

        End If
        If Not fileP.Contains("UserCode") Then
            If Not fileP.Contains("override.cs") Then
                fileP = Replace(Replace(fileP, ".cs", ".override.cs"), "__core__", "UserCode")
            Else
                fileP = Replace(fileP, "__core__", "UserCode")
            End If
        End If
        Dim thePath As String = System.IO.Path.GetDirectoryName(fileP)
        Try
            If System.IO.Directory.Exists(thePath) = False Then
                System.IO.Directory.CreateDirectory(thePath)
            End If
        Catch ex As Exception
        End Try
        If fs <> oldFs Then
            Dim bWriter As New System.IO.StreamWriter(fileP) : bWriter.Write(fs) : bWriter.Close() : bWriter.Dispose()
        End If
    End Sub
#End Region

#Region "Craftable Milk"
    Private Sub CraftableMilk(ByVal fs As String, ByVal filep As String)
        'REMOVE FROM __CORE__
        If ckMilkYes.Checked = True Then
            If filep.EndsWith("Milk.cs") Or filep.EndsWith("Milk.override.cs") Then
                fs = "// Copyright (c) Strange Loop Games. All rights reserved.
// See LICENSE file in the project root for full license information.
// <auto-generated />

namespace Eco.Mods.TechTree
{
    using System.Collections.Generic;
    using Eco.Core.Items;
    using Eco.Gameplay.Components;
    using Eco.Gameplay.Items;
    using Eco.Gameplay.Players;
    using Eco.Gameplay.Skills;
    using Eco.Gameplay.Systems.TextLinks;
    using Eco.Shared.Localization;
    using Eco.Shared.Serialization;

    [Serialized]
    [LocDisplayName(""Milk"")]
    [MaxStackSize(2000)]
    [Weight(10)]
	[Ecopedia(""Food"", ""Baking"", createAsSubPage: true, display: InPageTooltip.DynamicTooltip)]
    public partial class MilkItem : FoodItem
    {
        public override LocString DisplayDescription    => Localizer.DoStr(""A white smoothie made with corn, beans, camas and love.    WARNING: It may contain Milk."");
        
        public override float Calories                  => 120;
        public override Nutrients Nutrition             => new Nutrients() { Carbs = 3, Fat = 7, Protein = 10, Vitamins = 0};
    }
	
	[RequiresSkill(typeof(CookingSkill), 7)]
    public partial class MilkRecipe : RecipeFamily
    {
        public MilkRecipe()
        {
            var recipe = new Recipe();
            recipe.Init(
                ""Milk"",  //noloc
                Localizer.DoStr(""A white smoothie made with corn, beans, camas and love.    WARNING: It may contain Milk.""),
                new List<IngredientElement>
                {
                    new IngredientElement(typeof(CornItem), 12, typeof(CookingSkill), typeof(CookingLavishResourcesTalent)),
                    new IngredientElement(typeof(BeansItem), 48, typeof(CookingSkill), typeof(CookingLavishResourcesTalent)),
                    new IngredientElement(typeof(CamasBulbItem), 4, typeof(CookingSkill), typeof(CookingLavishResourcesTalent)),
                },
                new List<CraftingElement>
                {
                    new CraftingElement<MilkItem>(1)
                });
            this.Recipes = new List<Recipe> { recipe };
            this.ExperienceOnCraft = 1;
            this.LaborInCalories = CreateLaborInCaloriesValue(20, typeof(CookingSkill));
            this.CraftMinutes = CreateCraftTimeValue(typeof(MilkRecipe), 4, typeof(CookingSkill), typeof(CookingFocusedSpeedTalent), typeof(CookingParallelSpeedTalent));
            this.ModsPreInitialize();
            this.Initialize(Localizer.DoStr(""Milk""), typeof(MilkRecipe));
            this.ModsPostInitialize();
            CraftingComponent.AddRecipe(typeof(CastIronStoveObject), this);
        }

        /// <summary>Hook for mods to customize RecipeFamily before initialization. You can change recipes, xp, labor, time here.</summary>
        partial void ModsPreInitialize();
        /// <summary>Hook for mods to customize RecipeFamily after initialization, but before registration. You can change skill requirements here.</summary>
        partial void ModsPostInitialize();
    }
}"
            End If
        ElseIf ckMilkNo.Checked = True Then
            Dim coreFoodPath As String
            coreFoodPath = serverPathString
            If coreFoodPath.EndsWith("/") Or coreFoodPath.EndsWith("\") Then
                coreFoodPath = serverPathString & "Mods\__core__\AutoGen\Food"
            Else
                coreFoodPath = serverPathString & "\Mods\__core__\AutoGen\Food"
            End If
            Dim objReader As New StreamReader(coreFoodPath & "\Milk.cs")
            fs = objReader.ReadToEnd()
            objReader.Close()
            objReader.Dispose()
        End If
        If filep.EndsWith("Milk.cs") Or filep.EndsWith("Milk.override.cs") Then
            Dim strLocation As String
            strLocation = serverPathString
            If strLocation.EndsWith("/") Or strLocation.EndsWith("\") Then
                strLocation = serverPathString & "Mods\UserCode\AutoGen\Food"
            Else
                strLocation = serverPathString & "\Mods\UserCode\AutoGen\Food"
            End If
            Try
                If System.IO.Directory.Exists(strLocation) = False Then
                    System.IO.Directory.CreateDirectory(strLocation)
                End If
            Catch ex As Exception
            End Try
            Dim bWriter As New System.IO.StreamWriter(strLocation & "\Milk.override.cs") : bWriter.Write(fs) : bWriter.Close() : bWriter.Dispose()
        End If

    End Sub

#End Region


End Class
