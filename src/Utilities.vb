''' <summary>
''' Splits semicolon-separated text into an ArrayList, storing empty pieces as a single space.
''' </summary>
Public Class Utilities
    Public Function Split_Array(txt As String) As Object
        Dim ORArray As New ArrayList
        ORArray.Clear()
        Dim inputText As String = txt
        Do
            Dim Pos As Integer = InStr(inputText, ";")
            Dim _val As String = ""

            Try
                ' With no semicolon left, InStr gives 0, Left(…, -1) throws and the rest of the
                ' text is taken whole.
                _val = Left(inputText, (Pos - 1))
            Catch ex As Exception
                _val = inputText
            End Try

            ' The loop ends once the text is used up, e.g. "a;;b;" gives "a", " ", "b".
            If inputText = Nothing Then Exit Do

            If _val = "" Then
                ORArray.Add(" ")
            Else
                ORArray.Add(_val)
            End If

            Try
                inputText = inputText.Remove(0, _val.Length + 1)
            Catch ex As Exception
            End Try

        Loop
        Return ORArray
    End Function
End Class
