' Lists food files from the server's AutoGen Food folder and lets the user delete them. On load,
' each entry whose name contains ".my." becomes a grid row with its name in column 0 and its full
' path in column 1. The Delete key and the delete button run the same steps: skip a blank current
' cell, ask for confirmation, delete the file at the current row's path, then drop the row. Other
' exceptions, such as having no current cell, are swallowed.
Imports System.IO
Public Class frmMyFood

    Private Sub frmMyFood_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DataGridView1.Rows.Clear()
        ' The folder path is built from Form1.serverPathString, so that value must already be set
        ' when this form loads.
        Dim DirInfo As New DirectoryInfo(Form1.serverPathString + "\Mods\UserCode\AutoGen\Food")

        For Each foodFile As System.IO.FileSystemInfo In DirInfo.EnumerateFileSystemInfos()
            ' The match is case-sensitive, so "Bread.my.cs" is listed but "Bread.MY.cs" is not.
            If foodFile.Name.Contains(".my.") Then
                DataGridView1.Rows.Add()
                DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(0).Value = foodFile.Name
                ' Column 1 holds the path that both delete handlers pass to File.Delete.
                DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(1).Value = foodFile.FullName
            End If
        Next

    End Sub

    Private Sub frmMyFood_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode <> Keys.Delete Then Exit Sub
        Try

            ' The blank check reads whichever cell is current, while the delete always uses column
            ' 1 of the current row.
            If DataGridView1.CurrentCell.Value = "" Then
            Else
                If MessageBox.Show("---------- Evil Action Detected ----------" + vbNewLine +
                                   "You are trying to make everyone hungry!" + vbNewLine + vbNewLine +
                                   "Are you sure you want to delete this food?" + vbNewLine +
                                   "This action cannot be restored and someone may be hungry cause of this.", "Starve Humanity", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    Try
                        File.Delete(DataGridView1.CurrentRow.Cells(1).Value)
                        ' The row is removed only after File.Delete returns, so a failed delete
                        ' keeps it; a missing file is not an error, so its row is removed too.
                        DataGridView1.Rows.RemoveAt(DataGridView1.CurrentRow.Index)
                        MessageBox.Show("The food deleted. Eco players worldwide, are starting to get starve.." + vbNewLine + "How could you..?!",
                                        "Humanity is starving")
                    Catch ex As Exception
                        MessageBox.Show("Phiew! An error occurred and the food couldn't be deleted." + vbNewLine + "HUMANITY IS SAVED AGAIN!!")
                    End Try
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Try

            ' These are the same steps as the Delete-key handler, so a change to one should be
            ' mirrored in the other.
            If DataGridView1.CurrentCell.Value = "" Then
            Else
                If MessageBox.Show("---------- Evil Action Detected ----------" + vbNewLine +
                                   "You are trying to make everyone hungry!" + vbNewLine + vbNewLine +
                                   "Are you sure you want to delete this food?" + vbNewLine +
                                   "This action cannot be restored and someone may be hungry cause of this.", "Starve Humanity", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    Try
                        File.Delete(DataGridView1.CurrentRow.Cells(1).Value)
                        DataGridView1.Rows.RemoveAt(DataGridView1.CurrentRow.Index)
                        MessageBox.Show("The food deleted. Eco players worldwide, are starting to get starve.." + vbNewLine + "How could you..?!",
                                        "Humanity is starving")
                    Catch ex As Exception
                        MessageBox.Show("Phiew! An error occurred and the food couldn't be deleted." + vbNewLine + "HUMANITY IS SAVED AGAIN!!")
                    End Try
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub
End Class
