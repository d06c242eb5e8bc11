''' <summary>
''' Tests the food, clothing and tool grids. Each Load button fills a grid from the server's files,
''' and each Save writes override files under the user code folder and confirms with a message box.
''' Most tests start with StartApplied, so saves rewrite existing overrides; one test starts without
''' it, so saves work from grids loaded straight from the core files. Other tests cover repeated
''' saves, cells that are not numbers and a folder that holds no server.
''' </summary>
Public Class GridTests
    Inherits UiTest

    ''' <summary>Starts the form and applies one weight change, so every item gets its override.</summary>
    Private Function StartApplied() As Form1
        Dim f = Start()
        f.ckGeneralItemBlockWeight.Checked = True
        Click(f.Button1)
        ' Button1's own messages are dropped, so the assertions count only the grid saves.
        Messages.Clear()
        Return f
    End Function

    <Fact>
    Public Sub Food_LoadListsNutrition_AndSaveWritesIt()
        Dim f = StartApplied()
        Click(f.btnLoadReceipe)
        Dim bread = Row(f.dbReceipies, "Bread")
        ' Bread's cells 1 to 5 are carbs, fat, protein, vitamins and calories. Setting cell 1 to
        ' 33 and cell 5 to 650 shows up as Carbs = 33 and Calories => 650.
        Assert.Equal({"12", "4", "6", "2", "600"}, Enumerable.Range(1, 5).Select(Function(i) CStr(bread.Cells(i).Value)))
        bread.Cells(1).Value = "33"
        bread.Cells(5).Value = "650"
        Click(f.btnSaveReceipies)

        Dim t = Read(Override("AutoGen/Food/Bread.override.cs"))
        Assert.Contains("new Nutrients() { Carbs = 33, Fat = 4, Protein = 6, Vitamins = 2};", t)
        Assert.Contains("Calories                  => 650;", t)
        ' A second save with carbs at 34 must replace the 33 already in the file.
        bread.Cells(1).Value = "34"
        Click(f.btnSaveReceipies)
        Assert.Contains("Carbs = 34, Fat = 4", Read(Override("AutoGen/Food/Bread.override.cs")))
        ' Each save raises exactly one confirmation.
        Assert.Equal(2, Messages.FindAll(Function(m) m = "Food Nutrition is saved! Please restart your server to apply the changes.").Count)
    End Sub

    <Fact>
    Public Sub Clothing_LoadListsStats_AndSaveWritesThem()
        Dim f = StartApplied()
        Click(f.btnLoadClothes)
        Dim pack = Row(f.dbClothing, "Backpack")
        Dim hat = Row(f.dbClothing, "BasicHat")
        ' Empty cells are stats the item lacks. For the Backpack, cell 2 (10000) is
        ' MaxCarryWeight, cell 4 (1) is MovementSpeed and cell 6 is the description.
        Assert.Equal({"", "10000", "", "1", "", "A bag to carry more."}, Enumerable.Range(1, 6).Select(Function(i) CStr(pack.Cells(i).Value)))
        ' The hat's cell 2 is locked while the Backpack's can be edited, so locking is decided row
        ' by row.
        Assert.True(hat.Cells(2).ReadOnly)
        Assert.False(pack.Cells(2).ReadOnly)
        pack.Cells(2).Value = "20000"
        pack.Cells(6).Value = "A bigger bag."
        hat.Cells(1).Value = "5"
        Click(f.btnSaveClothes)

        Dim t = Read(Override("AutoGen/Clothing/Backpack.override.cs"))
        ' Only filled stat cells become lines, in column order: 20000 from cell 2, then 1 from
        ' cell 4.
        Assert.Contains("        {" & vbNewLine & "{ UserStatType.MaxCarryWeight, 20000}," & vbNewLine & "{ UserStatType.MovementSpeed, 1}," & vbNewLine & "        };", t)
        Assert.Contains("Localizer.DoStr(""A bigger bag."");", t)
        ' Cell 1 of the hat (5) becomes its MaxCalories stat, placed right after the getter and
        ' the flatStats declaration.
        Assert.Contains("{ get { return false ; } }" & vbNewLine & vbNewLine & "        private static Dictionary<UserStatType, float> flatStats = new Dictionary<UserStatType, float>()" &
                        vbNewLine & "        {" & vbNewLine & "{ UserStatType.MaxCalories, 5},", Read(Override("AutoGen/Clothing/BasicHat.override.cs")))
        ' Saving again with a new description must replace the one written first.
        pack.Cells(6).Value = "The biggest bag."
        Click(f.btnSaveClothes)
        Assert.Contains("Localizer.DoStr(""The biggest bag."");", Read(Override("AutoGen/Clothing/Backpack.override.cs")))
        Assert.Equal(2, Messages.FindAll(Function(m) m = "Clothes saved! Please restart your server and get dressed like a king!").Count)
    End Sub

    <Fact>
    Public Sub Saves_WriteTheOverridesOfGridsLoadedFromTheCore()
        ' No apply is run first, so each of the three saves must create its override from the core
        ' files.
        Dim f = Start()
        Click(f.btnLoadReceipe)
        Row(f.dbReceipies, "Bread").Cells(1).Value = "33"
        Click(f.btnSaveReceipies)
        Click(f.btnLoadClothes)
        Row(f.dbClothing, "Backpack").Cells(6).Value = "A bigger bag."
        Click(f.btnSaveClothes)
        Click(f.btnLoadTools)
        ' Only ticked tool rows are saved. A durability of 750 is written as DurabilityMax / 750f.
        Row(f.dbTools, "StoneAxe").Cells(1).Value = "750" : Row(f.dbTools, "StoneAxe").Cells(2).Value = True
        Click(f.btnSaveTools)

        Assert.Contains("Carbs = 33, Fat = 4", Read(Override("AutoGen/Food/Bread.override.cs")))
        Assert.Contains("Localizer.DoStr(""A bigger bag."");", Read(Override("AutoGen/Clothing/Backpack.override.cs")))
        Assert.Contains("DurabilityMax / 750f;", Read(Override("AutoGen/Tool/StoneAxe.override.cs")))
        ' There is one message for each save, in the order the saves ran.
        Assert.Equal({"Food Nutrition is saved! Please restart your server to apply the changes.",
                      "Clothes saved! Please restart your server and get dressed like a king!", "Tool Durability applied successfuly"}, Messages)
    End Sub

    <Fact>
    Public Sub Loads_RefuseAFolderThatHoldsNoServer()
        Dim f = Start()
        ' Override("") is the user code folder itself, which is not a server folder, so both loads
        ' are refused with the same message.
        f.txtEcoServerPath.Text = Override("")
        Click(f.btnLoadReceipe)
        Click(f.btnLoadClothes)

        Assert.Equal({"Eco Server Path is not valid.", "Eco Server Path is not valid."}, Messages)
    End Sub

    <Fact>
    Public Sub FoodAndClothingSaves_BlankCellsThatAreNotNumbers()
        Dim f = StartApplied()
        Click(f.btnLoadReceipe)
        Click(f.btnLoadClothes)
        Dim milk = Row(f.dbReceipies, "Milk")
        ' Column 2 of the Milk row is its fat, which gets a value that is not a number.
        milk.Cells(2).Value = "lots"
        Click(f.btnSaveReceipies)
        Row(f.dbClothing, "Backpack").Cells(4).Value = "fast"
        Click(f.btnSaveClothes)

        ' Saving blanks the bad cell and marks its row light blue, while a valid row such as Bread
        ' stays white.
        Assert.Equal("", milk.Cells(2).Value)
        Assert.Equal(Drawing.Color.LightBlue, milk.DefaultCellStyle.BackColor)
        Assert.Equal(Drawing.Color.White, Row(f.dbReceipies, "Bread").DefaultCellStyle.BackColor)
        Dim pack = Read(Override("AutoGen/Clothing/Backpack.override.cs"))
        ' The word typed into the Backpack's speed cell drops that stat from the file, while the
        ' valid carry weight is still written.
        Assert.Contains("{ UserStatType.MaxCarryWeight, 10000},", pack)
        Assert.DoesNotContain("MovementSpeed", pack)
    End Sub

    <Fact>
    Public Sub Tools_LoadDefaultAndSave_AndSaveAgain()
        Dim f = StartApplied()
        Click(f.btnLoadTools)
        ' The rows are listed before any edits, so the same two rows can be compared after
        ' Default.
        Dim rows = f.dbTools.Rows.Cast(Of DataGridViewRow).ToList()
        Assert.Equal("2500", Row(f.dbTools, "StoneAxe").Cells(1).Value)
        rows(0).Cells(1).Value = "1"
        Click(f.btnDefaultDurability)
        ' Default puts back 5000 over the 1 typed into the first row. The exact two-item list also
        ' shows the grid has just two rows.
        Assert.Equal({"5000", "2500"}, rows.Select(Function(r) CStr(r.Cells(1).Value)))

        Row(f.dbTools, "StoneAxe").Cells(1).Value = "750" : Row(f.dbTools, "StoneAxe").Cells(2).Value = True
        Row(f.dbTools, "IronPickaxe").Cells(1).Value = "1250" : Row(f.dbTools, "IronPickaxe").Cells(2).Value = True
        Click(f.btnSaveTools)
        Assert.Contains("DurabilityMax / 750f;", Read(Override("AutoGen/Tool/StoneAxe.override.cs")))
        Assert.Contains("DurabilityMax / 1250f;", Read(Override("AutoGen/Tool/IronPickaxe.override.cs")))

        ' The row is ticked again before the second save, which must replace 750 with 800.
        Row(f.dbTools, "StoneAxe").Cells(1).Value = "800" : Row(f.dbTools, "StoneAxe").Cells(2).Value = True
        Click(f.btnSaveTools)
        Assert.Contains("DurabilityMax / 800f;", Read(Override("AutoGen/Tool/StoneAxe.override.cs")))
        Assert.Equal({"Tool Durability applied successfuly", "Tool Durability applied successfuly"}, Messages)
    End Sub

    <Fact>
    Public Sub Tools_RefuseATickedValueThatIsNotANumber()
        Dim f = StartApplied()
        Click(f.btnLoadTools)
        Dim before = Read(Override("AutoGen/Tool/StoneAxe.override.cs"))
        Row(f.dbTools, "StoneAxe").Cells(1).Value = "strong" : Row(f.dbTools, "StoneAxe").Cells(2).Value = True
        Row(f.dbTools, "IronPickaxe").Cells(1).Value = "900" : Row(f.dbTools, "IronPickaxe").Cells(2).Value = True
        Click(f.btnSaveTools)

        ' One ticked row that is not a number stops the whole save. StoneAxe keeps its previous
        ' text, and IronPickaxe still reads 5000f although 900 was ticked for it.
        Assert.Equal({"Tool's (StoneAxe) durability is not numeric."}, Messages)
        Assert.Equal(before, Read(Override("AutoGen/Tool/StoneAxe.override.cs")))
        Assert.Contains("DurabilityMax / 5000f;", Read(Override("AutoGen/Tool/IronPickaxe.override.cs")))
    End Sub
End Class
