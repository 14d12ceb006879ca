''' <summary>
''' The label collection: a name, a colour and a symbol for each label that the toxicity data can
''' carry. The caller binds DataGridView1 to a copy of the Labels table and keeps it on Apply.
''' </summary>
Public Class frm_labels

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        DataGridView1.EndEdit()
        BindingContext(DataGridView1.DataSource).EndCurrentEdit()
    End Sub
End Class
