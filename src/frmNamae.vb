''' <summary>
''' Stores the typed text in namae, or a fixed default when the box is empty, then shows it as
''' form1's GroupBox1 caption and closes.
''' </summary>
Public Class frmNamae
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If TextBox1.Text <> "" Then
            namae = TextBox1.Text
        Else
            namae = "F商店"
        End If
        My.Forms.form1.GroupBox1.Text = namae
        Me.Close()

    End Sub
End Class
