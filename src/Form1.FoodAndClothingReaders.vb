' Reads item source files into memory and extracts values by searching for fixed declaration text.
' It pulls nutrition values for food, five stats plus a description for clothing, and calories.
' The nutrition and calorie readers also overwrite the form fields OrigCarbsVar and
' OrigCaloriesVar with the full matched declaration.
Imports System.Object
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Function Get_FoodNutrition(f As String) As ArrayList 'This sub gets Carbs, Vitamins, Protein and Fat from food items and splts them into an array
        Dim reader As New System.IO.StreamReader(f) 'Read filedata to memory
        Dim filedata As String = reader.ReadToEnd
        reader.Close()
        reader.Dispose()
        ' The marker, including its run of spaces, must match the file text exactly.
        Dim TempVar As String = GetFoodNutrition(filedata, "public override Nutrients Nutrition             => new Nutrients() { ")
        ' Rebuilds the whole declaration line from the marker and the extracted body.
        OrigCarbsVar = "public override Nutrients Nutrition             => new Nutrients() { " + TempVar + "};"
        ' Strips spaces and field names, so "Carbs = 5, Fat = 2, Protein = 1, Vitamins = 3 }"
        ' becomes "5;2;1;3" with values in file order.
        TempVar = Replace(TempVar, " ", "")
        TempVar = Replace(TempVar, "Carbs=", "")
        TempVar = Replace(TempVar, "Fat=", "")
        TempVar = Replace(TempVar, "Protein=", "")
        TempVar = Replace(TempVar, "Vitamins=", "")
        TempVar = Replace(TempVar, ",", ";")
        TempVar = Replace(TempVar, "}", "")
        ' A trailing semicolon is added only when missing, so every value ends with one.
        If TempVar.EndsWith(";") = False Then
            TempVar = TempVar & ";"
        End If
        Return Utilities.Split_Array(TempVar)
    End Function

    Private Function ClothingAtrib(f As String) As ArrayList 'This sub gets cloth items and splts them into an array
        Dim ClothingAttributes As New ArrayList
        ClothingAttributes.Clear()

        Dim reader As New System.IO.StreamReader(f) 'Read filedata to memory
        Dim filedata As String = reader.ReadToEnd
        reader.Close()
        reader.Dispose()
        ' The marker spans a CRLF line break and an eight-space indent, so the file layout must
        ' match.
        Dim TempVar As String = GetFoodNutrition(filedata, "private static Dictionary<UserStatType, float> flatStats = new Dictionary<UserStatType, float>()" & vbCrLf & "        {")
        Dim ClothDescr As String = GetClothDescr(filedata)
        ' List order is fixed: five stats by position, then the description at index 5.
        ClothingAttributes.Add(GetCloth(TempVar, "MaxCalories"))
        ClothingAttributes.Add(GetCloth(TempVar, "MaxCarryWeight"))
        ClothingAttributes.Add(GetCloth(TempVar, "CalorieRate"))
        ClothingAttributes.Add(GetCloth(TempVar, "MovementSpeed"))
        ClothingAttributes.Add(GetCloth(TempVar, "DetectionRange"))
        ClothingAttributes.Add(ClothDescr)

        Return ClothingAttributes
    End Function

    Private Function GetCalories(f As String) As String 'This sub gets Calories from a item file.
        Dim TempCal As String = ""
        Dim reader As New System.IO.StreamReader(f) 'Read filedata to memory
        Dim filedata As String = reader.ReadToEnd
        reader.Close()
        reader.Dispose()
        TempCal = Get_Calories(filedata, "public override float Calories                  => ")
        ' Keeps the full declaration text alongside the returned calorie value.
        OrigCaloriesVar = "public override float Calories                  => " + TempCal + ";"
        Return TempCal
    End Function


End Class
