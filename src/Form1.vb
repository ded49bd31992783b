''' <summary>
''' Main window: the list of people as "name (yyyy/mm/dd)" that Resl reads, with add, remove and
''' calculate buttons.
''' </summary>
Public Class Form1
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        CheckedListBox1.Items.Add(TextBox1.Text & " (" & MaskedTextBox1.Text & ")")
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        For i = CheckedListBox1.CheckedIndices.Count - 1 To 0 Step -1
            CheckedListBox1.Items.RemoveAt(CheckedListBox1.CheckedIndices(i))
        Next
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Resl.ShowDialog(Me)
    End Sub
End Class
