<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_axes
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.CheckBox1.Checked = True
        Me.CheckBox1.Location = New System.Drawing.Point(12, 12)
        Me.CheckBox1.Size = New System.Drawing.Size(200, 20)
        Me.CheckBox1.Text = "x-axis: automatic min and max"
        Me.TextBox1.Location = New System.Drawing.Point(220, 12)
        Me.TextBox1.Size = New System.Drawing.Size(70, 20)
        Me.TextBox2.Location = New System.Drawing.Point(296, 12)
        Me.TextBox2.Size = New System.Drawing.Size(70, 20)
        Me.CheckBox2.Checked = True
        Me.CheckBox2.Location = New System.Drawing.Point(12, 38)
        Me.CheckBox2.Size = New System.Drawing.Size(200, 20)
        Me.CheckBox2.Text = "x-axis: automatic spacing"
        Me.TextBox4.Location = New System.Drawing.Point(220, 38)
        Me.TextBox4.Size = New System.Drawing.Size(70, 20)
        Me.CheckBox4.Checked = True
        Me.CheckBox4.Location = New System.Drawing.Point(12, 70)
        Me.CheckBox4.Size = New System.Drawing.Size(200, 20)
        Me.CheckBox4.Text = "y-axis: automatic min and max"
        Me.TextBox6.Location = New System.Drawing.Point(220, 70)
        Me.TextBox6.Size = New System.Drawing.Size(70, 20)
        Me.TextBox5.Location = New System.Drawing.Point(296, 70)
        Me.TextBox5.Size = New System.Drawing.Size(70, 20)
        Me.CheckBox3.Checked = True
        Me.CheckBox3.Location = New System.Drawing.Point(12, 96)
        Me.CheckBox3.Size = New System.Drawing.Size(200, 20)
        Me.CheckBox3.Text = "y-axis: automatic spacing"
        Me.TextBox3.Location = New System.Drawing.Point(220, 96)
        Me.TextBox3.Size = New System.Drawing.Size(70, 20)
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Button1.Location = New System.Drawing.Point(210, 130)
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.Text = "OK"
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Location = New System.Drawing.Point(291, 130)
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.Text = "Cancel"
        Me.AcceptButton = Me.Button1
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(378, 165)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.CheckBox1, Me.TextBox1, Me.TextBox2, Me.CheckBox2, Me.TextBox4, Me.CheckBox4, Me.TextBox6, Me.TextBox5, Me.CheckBox3, Me.TextBox3, Me.Button1, Me.Button2})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Axes settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
