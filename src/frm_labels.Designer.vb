<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_labels
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents colRow As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLabel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colColor As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents colSymbol As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.colRow = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLabel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colColor = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.colSymbol = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.colRow.DataPropertyName = "Row"
        Me.colRow.HeaderText = "Row"
        Me.colRow.ReadOnly = True
        Me.colRow.Width = 40
        Me.colLabel.DataPropertyName = "Label"
        Me.colLabel.HeaderText = "Label"
        Me.colLabel.Width = 160
        Me.colColor.DataPropertyName = "Color"
        Me.colColor.HeaderText = "Color"
        Me.colColor.Items.AddRange(New Object() {"Black", "Blue", "Red", "Green", "Orange", "Purple", "Brown", "Magenta", "Cyan", "Gray"})
        Me.colColor.Width = 100
        Me.colSymbol.DataPropertyName = "Symbol"
        Me.colSymbol.HeaderText = "Symbol"
        Me.colSymbol.Items.AddRange(New Object() {"Dot", "Box", "Tri", "Diamond", "Star", "Cross"})
        Me.colSymbol.Width = 100
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AutoGenerateColumns = False
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colRow, Me.colLabel, Me.colColor, Me.colSymbol})
        Me.DataGridView1.Location = New System.Drawing.Point(12, 12)
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.Size = New System.Drawing.Size(440, 300)
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Button1.Location = New System.Drawing.Point(296, 322)
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.Text = "Apply"
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Location = New System.Drawing.Point(377, 322)
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.Text = "Cancel"
        Me.AcceptButton = Me.Button1
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(464, 357)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.DataGridView1, Me.Button1, Me.Button2})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Label collection"
        Me.ResumeLayout(False)
    End Sub

End Class
