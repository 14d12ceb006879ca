''' <summary>
''' Axis ranges and spacing of a chart. A checked box means automatic and disables its text boxes;
''' the caller fills the boxes and reads them back when the dialog returns OK.
''' </summary>
Public Class frm_axes

    Private Sub CheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged, CheckBox2.CheckedChanged, CheckBox3.CheckedChanged, CheckBox4.CheckedChanged, MyBase.Load
        TextBox1.Enabled = Not CheckBox1.Checked
        TextBox2.Enabled = Not CheckBox1.Checked
        TextBox4.Enabled = Not CheckBox2.Checked
        TextBox3.Enabled = Not CheckBox3.Checked
        TextBox6.Enabled = Not CheckBox4.Checked
        TextBox5.Enabled = Not CheckBox4.Checked
    End Sub
End Class
