''' <summary>
''' Asks for one line of text. The caller sets Label1, TextBox1 and Name (shown as the title) and
''' reads TextBox1 when the dialog returns OK.
''' </summary>
Public Class input

    Private Sub input_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = Me.Name
    End Sub
End Class
