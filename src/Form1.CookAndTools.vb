' Generates a C# food recipe file for a game server from the form's text fields and an ingredient
' grid, and fills that grid and a tool grid from server files and resources. Loading ingredients
' reads the server's __core__ AutoGen folders into dbINGREDIENTS, whose columns hold a name, an
' amount, a use checkbox and an optional class name. Cooking then validates the text boxes and the
' checked rows, picks a resource template by station, fills its placeholders and writes the result
' under the server's UserCode folder. Both handlers build their paths from the shared
' serverPathString. Tool durability defaults are copied from a resource into dbTools, and the
' tools are loaded first when that grid is empty.
Imports System.ComponentModel
Imports System.IO
Imports System.Security.Permissions

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Validation collects every problem into toThrow, one per line, and shows them all together so
    ''' the user can fix every field at once; nothing is written unless toThrow stays empty.
    ''' </summary>
    Private Sub btnCook_Click(sender As Object, e As EventArgs) Handles btnCook.Click
        ' The comma-to-dot swap is written back into the text box, so the user sees the changed
        ' value, and the later float check and the template substitution both read the dotted
        ' form.
        txtCraftingTime.Text = Replace(txtCraftingTime.Text, ",", ".")
        'Make sure the textboxes and all dropdown are not empty
        Dim toThrow As String = ""
        ' A field counts as empty when it holds only spaces, because all spaces are removed before
        ' the comparison; values are not checked to be numeric here, so nutrient values go into
        ' the template as typed.
        If Not Replace(txtFILENAME.Text, " ", "") <> "" Then
            If toThrow = "" Then toThrow = "File Name cannot be empty" Else toThrow &= vbNewLine & "File Name cannot be empty"
        End If
        If Not Replace(txtDISPLAYNAME.Text, " ", "") <> "" Then
            If toThrow = "" Then toThrow = "Display Name cannot be empty" Else toThrow &= vbNewLine & "Display Name cannot be empty"
        End If
        If Not Replace(txtTAG.Text, " ", "") <> "" Then
            If toThrow = "" Then toThrow = "Tag cannot be empty" Else toThrow &= vbNewLine & "Tag cannot be empty"
        End If
        If Not Replace(txtDISCRIPTION.Text, " ", "") <> "" Then
            If toThrow = "" Then toThrow = "Description cannot be empty" Else toThrow &= vbNewLine & "Description cannot be empty"
        End If
        If Not Replace(txtCARBS.Text, " ", "") <> "" Then
            If toThrow = "" Then toThrow = "Crabs cannot be empty" Else toThrow &= vbNewLine & "Crabs cannot be empty"
        End If
        If Not Replace(txtFAT.Text, " ", "") <> "" Then
            If toThrow = "" Then toThrow = "Fat cannot be empty" Else toThrow &= vbNewLine & "Fat cannot be empty"
        End If
        If Not Replace(txtPROTEIN.Text, " ", "") <> "" Then
            If toThrow = "" Then toThrow = "Protein cannot be empty" Else toThrow &= vbNewLine & "Protein cannot be empty"
        End If
        If Not Replace(txtVITAMINS.Text, " ", "") <> "" Then
            If toThrow = "" Then toThrow = "Vitamins cannot be empty" Else toThrow &= vbNewLine & "Vitamins cannot be empty"
        End If
        If Not Replace(txtCALORIES.Text, " ", "") <> "" Then
            If toThrow = "" Then toThrow = "Calories cannot be empty" Else toThrow &= vbNewLine & "Calories cannot be empty"
        End If
        If Not Replace(txtLOCALIZERDESCRIPTION.Text, " ", "") <> "" Then
            If toThrow = "" Then toThrow = "Localization Description cannot be empty" Else toThrow &= vbNewLine & "Localization Description cannot be empty"
        End If

        If Not Replace(txtOUTPUT.Text, " ", "") <> "" Then
            If toThrow = "" Then toThrow = "Output cannot be empty" Else toThrow &= vbNewLine & "Output cannot be empty"
        End If
        If Not Replace(txtCraftingTime.Text, " ", "") <> "" Then
            If toThrow = "" Then toThrow = "Crafting Time cannot be empty" Else toThrow &= vbNewLine & "Crafting Time cannot be empty"
        End If


        If Not Replace(txtCREATELABORCALORIES.Text, " ", "") <> "" Then
            If toThrow = "" Then toThrow = "Create Labor Calories cannot be empty" Else toThrow &= vbNewLine & "Create Labor Calories cannot be empty"
        End If
        If Not Replace(txtWEIGHT.Text, " ", "") <> "" Then
            If toThrow = "" Then toThrow = "Weight cannot be empty" Else toThrow &= vbNewLine & "Weight cannot be empty"
        End If

        ' Three counters sort each checked ingredient row: valid rows hold a numeric amount other
        ' than "0", wrong rows hold "0" or a blank amount, and alphanumeric rows hold anything
        ' non-numeric.
        Dim _numberOfIngredients As Integer = 0
        Dim _numberOfIngredientsWrong As Integer = 0
        Dim _numberOfIngredientsAlphanumeric As Integer = 0

        ' Column 2 is the checkbox, so unchecked rows are neither counted nor emitted later,
        ' whatever their amount.
        For i = 0 To dbINGREDIENTS.Rows.Count - 1 Step 1
            If dbINGREDIENTS.Rows(i).Cells(2).Value = True Then 'Check if checkbox is true
                ' As with the crafting time, a comma becomes the '.' of a C# literal.
                dbINGREDIENTS.Rows(i).Cells(1).Value = Replace(dbINGREDIENTS.Rows(i).Cells(1).Value, ",", ".")
                ' Example: checked rows with amounts "2", "0" and "abc" give one valid, one wrong
                ' and one alphanumeric row, which adds both the missing-amount message and the
                ' alphanumeric message.
                If dbINGREDIENTS.Rows(i).Cells(1).Value <> "0" And Replace(dbINGREDIENTS.Rows(i).Cells(1).Value, " ", "") <> "" And Not IsNothing(dbINGREDIENTS.Rows(i).Cells(1).Value) Then
                    If Not IsNumeric(dbINGREDIENTS.Rows(i).Cells(1).Value) Then _numberOfIngredientsAlphanumeric += 1 Else _numberOfIngredients += 1
                Else
                    _numberOfIngredientsWrong += 1
                End If
            End If
        Next

        'Make sure there is alteast 1 Ingredient
        If _numberOfIngredients = 0 Then
            If toThrow = "" Then toThrow = "You cannot make food without ingridients" Else toThrow &= vbNewLine & "You cannot make food without ingridients"
        Else
            ' The missing-amount message appears only when at least one valid ingredient exists;
            ' with none, the no-ingredients message covers the case. The alphanumeric message
            ' below is added either way.
            If _numberOfIngredientsWrong > 0 Then
                If toThrow = "" Then toThrow = "There are some Ingridients without Amount." & vbNewLine & "You cannot make food from nothing. I tried it and failed miserably." Else toThrow &= vbNewLine & "There are some Ingridients without Amount." & vbNewLine & "You cannot make food from nothing. I tried it and failed miserably."
            End If
        End If
        If _numberOfIngredientsAlphanumeric > 0 Then
            If toThrow = "" Then toThrow = "There are some Ingridients with Alphanumeric Amount." & vbNewLine & "You cannot make food using words and symbols. In the best case scenario, using words and symbols, you may make a poem." Else toThrow &= vbNewLine & "There are some Ingridients with Alphanumeric Amount." & vbNewLine & "You cannot make food using words and symbols. In the best case scenario, using words and symbols, you may make a poem."
        End If


        ' Any collected message stops the handler before a template is chosen or a file is
        ' touched.
        If toThrow <> "" Then
            MessageBox.Show(toThrow, "Found Some Errors")
            Exit Sub
        End If

        'If all goes well, here we go!
        Dim template As String = ""
        ' The station name picks one of six resource templates; a value that matches none leaves
        ' template as the empty string, so the later substitutions have nothing to act on.
        If txtTypeOf.Text = "Campfire" Then template = My.Resources.campfireTemplate Else If txtTypeOf.Text = "Mill" Then template = My.Resources.MillTemplate Else If txtTypeOf.Text = "Cast Iron Stove" Then template = My.Resources.CastIronStoveTemplate Else If txtTypeOf.Text = "Bakery Oven" Then template = My.Resources.BakeryOvenTemplate Else If txtTypeOf.Text = "Kitchen" Then template = My.Resources.KitchenTemplate Else If txtTypeOf.Text = "Stove" Then template = My.Resources.StoveTemplate

        ' Text fields are wrapped in double quotes so they become C# string literals, while
        ' numeric fields go in bare; quotes typed inside a text field are inserted as they are.
        template = Replace(template, "{DISPLAYNAME}", ControlChars.Quote & txtDISPLAYNAME.Text & ControlChars.Quote)
        template = Replace(template, "{TAG}", ControlChars.Quote & txtTAG.Text & ControlChars.Quote)
        template = Replace(template, "{DISCRIPTION}", ControlChars.Quote & txtDISCRIPTION.Text & ControlChars.Quote)
        template = Replace(template, "{CRABS}", txtCARBS.Text)
        template = Replace(template, "{FAT}", txtFAT.Text)
        template = Replace(template, "{PROTEIN}", txtPROTEIN.Text)
        template = Replace(template, "{VITAMINS}", txtVITAMINS.Text)
        template = Replace(template, "{CALORIES}", txtCALORIES.Text)
        ' The placeholder keeps any spaces in the file name, while the saved file name below has
        ' them removed.
        template = Replace(template, "{FILENAME}", txtFILENAME.Text)
        template = Replace(template, "{LOCALIZERDESCRIPTION}", ControlChars.Quote & txtLOCALIZERDESCRIPTION.Text & ControlChars.Quote)
        template = Replace(template, "{OUTPUT}", txtOUTPUT.Text)
        template = Replace(template, "{CREATELABORCALORIES}", txtCREATELABORCALORIES.Text)
        template = Replace(template, "{WEIGHT}", txtWEIGHT.Text)
        template = Replace(template, "{SKILLLEVEL}", txtSKILLLEVEL.Text)

        ' After the comma swap at the top a decimal time such as "2,5" reads "2.5" and gets an "f"
        ' suffix, so the C# template receives the float literal 2.5f. A whole number like "3" is
        ' inserted unchanged.
        If txtCraftingTime.Text.Contains(".") Or txtCraftingTime.Text.Contains(",") Then template = Replace(template, "{CRAFTTIME}", (txtCraftingTime.Text & "f")) Else template = Replace(template, "{CRAFTTIME}", txtCraftingTime.Text)


        ' Each checked row becomes one IngredientElement line that carries the amount and the
        ' skill and talent types for the chosen station; Kitchen and Stove emit the same types.
        Dim _ingredientsCode As String = ""
        For i = 0 To dbINGREDIENTS.Rows.Count - 1 Step 1
            If dbINGREDIENTS.Rows(i).Cells(2).Value = True Then 'Check if checkbox is true
                ' Column 3 holds a class name set by btnLoadIngr_Click. When it is empty the row
                ' is emitted as a quoted name taken from column 0 with " in General" removed, so
                ' "Wood in General" becomes "Wood" in quotes, while a row holding BreadItem
                ' becomes typeof(BreadItem).
                Dim _typeOf As String = "typeof(" & dbINGREDIENTS.Rows(i).Cells(3).Value & ")"
                If _typeOf = "typeof()" Then _typeOf = ControlChars.Quote & Replace(dbINGREDIENTS.Rows(i).Cells(0).Value, " in General", "") & ControlChars.Quote
                If txtTypeOf.Text = "Campfire" Then
                    ' The first entry has no leading break; later entries start on a new line
                    ' indented by twelve spaces to line up under the first inside the template.
                    ' Every entry, the last included, ends with a comma.
                    If _ingredientsCode = "" Then
                        ' Example for a Campfire row named Bread with class BreadItem and amount
                        ' 2: new IngredientElement(typeof(BreadItem) , 2,
                        ' typeof(CampfireCookingSkill),
                        ' typeof(CampfireCookingLavishResourcesTalent)),
                        _ingredientsCode = "new IngredientElement(" & _typeOf & " , " & dbINGREDIENTS.Rows(i).Cells(1).Value & ", typeof(CampfireCookingSkill), typeof(CampfireCookingLavishResourcesTalent)),"
                    Else
                        _ingredientsCode &= vbNewLine & "            new IngredientElement(" & _typeOf & " , " & dbINGREDIENTS.Rows(i).Cells(1).Value & ", typeof(CampfireCookingSkill), typeof(CampfireCookingLavishResourcesTalent)),"
                    End If
                ElseIf txtTypeOf.Text = "Mill" Then
                    If _ingredientsCode = "" Then
                        _ingredientsCode = "new IngredientElement(" & _typeOf & " , " & dbINGREDIENTS.Rows(i).Cells(1).Value & ", typeof(MillingSkill), typeof(MillingLavishResourcesTalent)),"
                    Else
                        _ingredientsCode &= vbNewLine & "            new IngredientElement(" & _typeOf & " , " & dbINGREDIENTS.Rows(i).Cells(1).Value & ", typeof(MillingSkill), typeof(MillingLavishResourcesTalent)),"
                    End If
                ElseIf txtTypeOf.Text = "Cast Iron Stove" Then
                    If _ingredientsCode = "" Then
                        _ingredientsCode = "new IngredientElement(" & _typeOf & " , " & dbINGREDIENTS.Rows(i).Cells(1).Value & ", typeof(CookingSkill), typeof(CookingLavishResourcesTalent)),"
                    Else
                        _ingredientsCode &= vbNewLine & "            new IngredientElement(" & _typeOf & " , " & dbINGREDIENTS.Rows(i).Cells(1).Value & ", typeof(CookingSkill), typeof(CookingLavishResourcesTalent)),"
                    End If
                ElseIf txtTypeOf.Text = "Bakery Oven" Then
                    If _ingredientsCode = "" Then
                        _ingredientsCode = "new IngredientElement(" & _typeOf & " , " & dbINGREDIENTS.Rows(i).Cells(1).Value & ", typeof(AdvancedBakingSkill), typeof(AdvancedBakingLavishResourcesTalent)),"
                    Else
                        _ingredientsCode &= vbNewLine & "            new IngredientElement(" & _typeOf & " , " & dbINGREDIENTS.Rows(i).Cells(1).Value & ", typeof(AdvancedBakingSkill), typeof(AdvancedBakingLavishResourcesTalent)),"
                    End If
                ElseIf txtTypeOf.Text = "Kitchen" Then
                    If _ingredientsCode = "" Then
                        _ingredientsCode = "new IngredientElement(" & _typeOf & " , " & dbINGREDIENTS.Rows(i).Cells(1).Value & ", typeof(AdvancedCookingSkill), typeof(AdvancedCookingLavishResourcesTalent)),"
                    Else
                        _ingredientsCode &= vbNewLine & "            new IngredientElement(" & _typeOf & " , " & dbINGREDIENTS.Rows(i).Cells(1).Value & ", typeof(AdvancedCookingSkill), typeof(AdvancedCookingLavishResourcesTalent)),"
                    End If
                ElseIf txtTypeOf.Text = "Stove" Then
                    If _ingredientsCode = "" Then
                        _ingredientsCode = "new IngredientElement(" & _typeOf & " , " & dbINGREDIENTS.Rows(i).Cells(1).Value & ", typeof(AdvancedCookingSkill), typeof(AdvancedCookingLavishResourcesTalent)),"
                    Else
                        _ingredientsCode &= vbNewLine & "            new IngredientElement(" & _typeOf & " , " & dbINGREDIENTS.Rows(i).Cells(1).Value & ", typeof(AdvancedCookingSkill), typeof(AdvancedCookingLavishResourcesTalent)),"
                    End If
                End If
            End If
        Next
        template = Replace(template, "{INGREDIENTS}", _ingredientsCode)

        Dim path As String = serverPathString
        ' A separator is inserted only when the server path lacks a trailing slash or backslash,
        ' so "C:\Server" and "C:\Server\" both lead to the same Food folder.
        If path.EndsWith("/") Or path.EndsWith("\") Then path = serverPathString & "Mods\UserCode\AutoGen\Food" Else path = serverPathString & "\Mods\UserCode\AutoGen\Food"
        ' The file name is the File Name text with spaces removed plus ".my.override.cs", so
        ' "Pumpkin Pie" becomes PumpkinPie.my.override.cs; an existing file of that name is
        ' overwritten, and the Food folder must already exist or the constructor throws.
        Dim sw As New StreamWriter(path & "\" & Replace(txtFILENAME.Text, " ", "") & ".my.override.cs")


        sw.Write(template)
        sw.Close()
        sw.Dispose()
        MessageBox.Show("Food saved. You can now eat your virtual food.", "Humanity Saved")
        Exit Sub
    End Sub


    ''' <summary>
    ''' Rebuilds the ingredient grid from the server's generated files after checking that
    ''' serverPathString is set and contains EcoServer.exe; btnCook_Click reads the resulting grid
    ''' by column index.
    ''' </summary>
    Private Sub btnLoadIngr_Click(sender As Object, e As EventArgs) Handles btnLoadIngr.Click
        Dim toThrow As String = ""
        ' A path made only of spaces counts as blank, using the same test as the text boxes in
        ' btnCook_Click.
        If Replace(serverPathString, " ", "") = "" Then
            If toThrow = "" Then toThrow = "Eco Server Path is not valid." Else toThrow &= vbNewLine & "Eco Server Path is not valid."
        Else
            ' The path is rejected when it is blank, the folder does not exist or it holds no
            ' EcoServer.exe.
            If Not Directory.Exists(serverPathString) Or Not File.Exists(serverPathString & "\EcoServer.exe") Then
                If Not File.Exists(serverPathString & "\EcoServer.exe") Then
                    If toThrow = "" Then toThrow = "Eco Server Path is not valid." Else toThrow &= vbNewLine & "Eco Server Path is not valid."
                End If
            End If

        End If

        If toThrow <> "" Then
            MessageBox.Show(toThrow, "Found some Errors", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        'checksDone, let's start
        Dim _autoGenPath As String = serverPathString
        ' Uses the same trailing-separator rule as btnCook_Click, but this path keeps its own
        ' trailing backslash so folder names can be appended to it directly.
        If _autoGenPath.EndsWith("/") Or _autoGenPath.EndsWith("\") Then _autoGenPath = serverPathString & "Mods\__core__\AutoGen\" Else _autoGenPath = serverPathString & "\Mods\__core__\AutoGen\"

        ' Confirmation is asked only when the grid already has rows, and it defaults to No,
        ' because clearing the grid discards every amount and checkbox the user set.
        If dbINGREDIENTS.Rows.Count > 0 Then
            Dim answer = MessageBox.Show("Are you sure you want to reload the Food Nutrition list?" & vbNewLine & "Reloading the Food Nutrition any changes you may did, will be lost.", "Reload Food Nutrition List", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If answer = DialogResult.No Then Exit Sub
        End If
        dbINGREDIENTS.Rows.Clear()

        ' These thirteen general rows fill only column 0; their column 3 stays empty, so
        ' btnCook_Click emits them as quoted names with " in General" removed.
        dbINGREDIENTS.Rows.Add("Wood in General")
        dbINGREDIENTS.Rows.Add("Hewnlog in General")
        dbINGREDIENTS.Rows.Add("WoodBoard in General")
        dbINGREDIENTS.Rows.Add("Rock in General")
        dbINGREDIENTS.Rows.Add("Fruit in General")
        dbINGREDIENTS.Rows.Add("Crop Seed in General")
        dbINGREDIENTS.Rows.Add("Seeds in General")
        dbINGREDIENTS.Rows.Add("Food in General")
        dbINGREDIENTS.Rows.Add("Fuel in General")
        dbINGREDIENTS.Rows.Add("NaturalFiber in General")
        dbINGREDIENTS.Rows.Add("Burnable Fuel in General")
        dbINGREDIENTS.Rows.Add("Metal in General")
        dbINGREDIENTS.Rows.Add("MortaredStone in General")


        ' Only these five AutoGen subfolders are scanned, each at its top level; folders nested
        ' inside them are not entered, and a missing folder makes the enumeration throw.
        Dim foldersToScan As New ArrayList
        foldersToScan.Clear()
        foldersToScan.Add("Food")
        foldersToScan.Add("Seed")
        foldersToScan.Add("Block")
        foldersToScan.Add("Item")
        foldersToScan.Add("Tool")
        For i = 0 To foldersToScan.Count - 1 Step 1
            Dim dirToScan As New DirectoryInfo(_autoGenPath & foldersToScan(i))
            For Each entry As FileSystemInfo In dirToScan.EnumerateFileSystemInfos()
                ' Entries are filtered by a ".cs" ending on the full name, so directories and
                ' other files are skipped; each match adds a row named after the file with ".cs"
                ' removed.
                If entry.FullName.EndsWith(".cs") Then
                    dbINGREDIENTS.Rows.Add()
                    dbINGREDIENTS.Rows(dbINGREDIENTS.Rows.Count - 1).Cells(0).Value = Replace(entry.Name, ".cs", "")
                    ' The whole file is read only to search for the class declaration checked
                    ' below, and the reader is closed before the next entry.
                    Dim streamreader As New StreamReader(entry.FullName)
                    Dim content As String = streamreader.ReadToEnd
                    streamreader.Close()
                    streamreader.Dispose()
                    ' Column 3 is set only when the file declares a class named after the file
                    ' plus "Item". For example, Bread.cs containing "class BreadItem" gives
                    ' BreadItem. Other rows keep column 3 empty and are emitted as quoted names by
                    ' btnCook_Click.
                    If content.Contains("class " & dbINGREDIENTS.Rows(dbINGREDIENTS.Rows.Count - 1).Cells(0).Value & "Item") Then
                        dbINGREDIENTS.Rows(dbINGREDIENTS.Rows.Count - 1).Cells(3).Value = dbINGREDIENTS.Rows(dbINGREDIENTS.Rows.Count - 1).Cells(0).Value & "Item"
                    End If
                End If
            Next
        Next
    End Sub


    ''' <summary>
    ''' Tool loading lives in Load_Tools so that btnDefaultDurability_Click can reuse it when the
    ''' tool grid is empty.
    ''' </summary>
    Private Sub btnLoadTools_Click(sender As Object, e As EventArgs) Handles btnLoadTools.Click
        Load_Tools()
    End Sub


    ''' <summary>
    ''' Durabilities are assigned by position: the i-th value returned by Utilities.Split_Array goes
    ''' into column 1 of the i-th row of dbTools, so the resource's order must match the row order
    ''' of the tool grid.
    ''' </summary>
    Private Sub btnDefaultDurability_Click(sender As Object, e As EventArgs) Handles btnDefaultDurability.Click
        ' Tools are loaded on demand; if the grid is still empty afterwards, the handler stops
        ' without changing anything.
        If dbTools.Rows.Count = 0 Then Load_Tools()
        If dbTools.Rows.Count = 0 Then Exit Sub
        Dim _content As String = My.Resources.ToolDurability
        Dim _durabilityArray As ArrayList = Utilities.Split_Array(_content)
        For i = 0 To _durabilityArray.Count - 1 Step 1
            dbTools.Rows(i).Cells(1).Value = _durabilityArray(i)
        Next

    End Sub


End Class
