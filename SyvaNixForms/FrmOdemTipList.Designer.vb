<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmOdemTipList
    Inherits DevExpress.XtraEditors.XtraForm

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.grid = New System.Windows.Forms.DataGridView()
        Me.grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grid.ReadOnly = True
        Me.grid.AllowUserToAddRows = False
        Me.grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ClientSize = New System.Drawing.Size(800, 500)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.grid})
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pos Hesap Listesi"
    End Sub
    Friend WithEvents grid As System.Windows.Forms.DataGridView
End Class
