''' <summary>
''' Tests the cooking tab, which turns ticked ingredient rows and a chosen station into a food
''' override under AutoGen/Food in the user code folder. StartWithIngredients loads the ingredient
''' grid, and Tick fills a row's amount and ticks it. One test cooks once for each station and
''' checks the generated text. Another checks that bad input only produces messages. The last drives
''' the My Food window from the Click timer to list and delete a cooked food.
''' </summary>
Public Class CookTests
    Inherits UiTest

    ''' <summary>The form with the ingredients loaded and the food folder that Cook writes into.</summary>
    Private Function StartWithIngredients() As Form1
        Dim f = Start()
        ' The refusal test lists this folder's files at its end, so the folder has to exist before
        ' anything is cooked.
        Directory.CreateDirectory(Override("AutoGen/Food"))
        Click(f.btnLoadIngr)
        Return f
    End Function

    Private Sub Tick(f As Form1, ingredient As String, amount As String)
        ' Column 1 takes the amount as text, so words and zero can be fed in to test validation;
        ' column 2 is the tick that puts the row into the recipe.
        Row(f.dbINGREDIENTS, ingredient).Cells(1).Value = amount
        Row(f.dbINGREDIENTS, ingredient).Cells(2).Value = True
    End Sub

    <Fact>
    Public Sub Cook_WritesTheFoodFromEachStationsTemplate()
        Dim f = StartWithIngredients()
        ' Typed with a comma, this amount is expected to come out as 1.5 in the generated recipe.
        Tick(f, "Bread", "1,5")
        Tick(f, "Wood in General", "3")
        ' Index i matches station index i in txtTypeOf. The last two stations both use
        ' AdvancedCookingSkill.
        Dim skills = {"CampfireCookingSkill", "MillingSkill", "CookingSkill", "AdvancedBakingSkill", "AdvancedCookingSkill", "AdvancedCookingSkill"}
        For i = 0 To 5
            f.txtTypeOf.SelectedIndex = i
            f.txtFILENAME.Text = "Pie" & i
            Click(f.btnCook)
            Dim t = Read(Override("AutoGen/Food/Pie" & i & ".my.override.cs"))
            ' No uppercase word inside braces may remain, meaning every template placeholder was
            ' replaced.
            Assert.DoesNotMatch("\{[A-Z]+\}", t)
            Assert.Contains("public partial class Pie" & i & "Item : FoodItem", t)
            Assert.Contains("[RequiresSkill(typeof(" & skills(i) & "), 1)]", t)
            Assert.Contains("new IngredientElement(typeof(BreadItem) , 1.5, typeof(" & skills(i) & ")", t)
            Assert.Contains("new IngredientElement(""Wood"" , 3, typeof(" & skills(i) & ")", t)
            ' The station's shown name with its spaces removed, plus "Object", names the crafting
            ' table. For example, a station shown as "A B" gives typeof(ABObject).
            Assert.Contains("CraftingComponent.AddRecipe(typeof(" & f.txtTypeOf.Text.Replace(" ", "") & "Object), this);", t)
            ' The test never types calories, so 2000 is the form's starting value.
            Assert.Contains("Calories                  => 2000;", t)
        Next
        ' Each of the six cooks must raise only the success message.
        Assert.All(Messages, Sub(m) Assert.Equal("Food saved. You can now eat your virtual food.", m))
    End Sub

    <Fact>
    Public Sub Cook_RefusesEmptyFieldsAndBadAmounts_AndWritesNothing()
        Dim f = StartWithIngredients()
        ' A tag of a single space counts as empty. With no ingredient ticked yet, this first Cook
        ' reports four reasons in one message, in the order tag, calories, output, ingredients.
        f.txtTAG.Text = " " : f.txtOUTPUT.Text = "" : f.txtCALORIES.Text = ""
        Click(f.btnCook)
        Tick(f, "Bread", "2")
        ' An amount of 0 counts as missing and "a lot" counts as alphanumeric. Both problems are
        ' reported together in the second message, even though Bread is valid.
        Tick(f, "Rope", "0")
        Tick(f, "Brick", "a lot")
        f.txtTAG.Text = "Food" : f.txtOUTPUT.Text = "1" : f.txtCALORIES.Text = "900"
        Click(f.btnCook)

        Assert.Equal({"Tag cannot be empty" & vbNewLine & "Calories cannot be empty" & vbNewLine & "Output cannot be empty" & vbNewLine & "You cannot make food without ingridients",
                      "There are some Ingridients without Amount." & vbNewLine & "You cannot make food from nothing. I tried it and failed miserably." & vbNewLine &
                      "There are some Ingridients with Alphanumeric Amount." & vbNewLine & "You cannot make food using words and symbols. In the best case scenario, using words and symbols, you may make a poem."},
                     Messages)
        ' Neither refused Cook may leave a file behind.
        Assert.Empty(Directory.GetFiles(Override("AutoGen/Food")))
    End Sub

    <Fact>
    Public Sub MyFood_ListsTheCookedFoods_AndDeletesTheSelectedOneAfterAYes()
        Dim f = Start()
        Dim pie = Override("AutoGen/Food/Pie.my.override.cs")
        Directory.CreateDirectory(Path.GetDirectoryName(pie))
        ' A file ending in .my.override.cs is one the user cooked, while the plain override next
        ' to it must be neither listed nor deleted.
        IO.File.WriteAllText(pie, "pie")
        IO.File.WriteAllText(Override("AutoGen/Food/Bread.override.cs"), "bread")
        Dim listed As New List(Of String)
        Dim pressed = False
        ' Every message box is answered Yes, which confirms the deletion. This callback runs on
        ' each timer tick until the My Food window is closed.
        Click(f.Button2, DialogResult.Yes,
              Sub()
                  Dim frm = Application.OpenForms.OfType(Of frmMyFood).FirstOrDefault()
                  If frm Is Nothing OrElse Not frm.Visible Then Return
                  ' The flag makes the listing and the Delete key press happen on one tick only.
                  If Not pressed Then
                      pressed = True
                      listed.AddRange(frm.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)))
                      Assert.NotNull(frm.Icon)
                      frm.DataGridView1.CurrentCell = frm.DataGridView1.Rows(0).Cells(0)
                      ' OnKeyDown is protected, so it is called through reflection. BeginInvoke
                      ' queues it to run after this tick returns, since the key handler opens
                      ' message boxes of its own.
                      frm.BeginInvoke(Sub() GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, {New KeyEventArgs(Keys.Delete)}))
                  ElseIf Messages.Count = 2 Then
                      frm.Close()
                  End If
              End Sub)

        Assert.Equal({"Pie.my.override.cs"}, listed)
        Assert.False(IO.File.Exists(pie))
        Assert.True(IO.File.Exists(Override("AutoGen/Food/Bread.override.cs")))
        Assert.StartsWith("The food deleted.", Messages(1))
    End Sub
End Class
