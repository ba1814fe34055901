<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmFisList
    Inherits DevExpress.XtraEditors.XtraForm

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.grid = New System.Windows.Forms.DataGridView()
        Me.gridDetay = New System.Windows.Forms.DataGridView()
        Me.grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grid.ReadOnly = True
        Me.grid.AllowUserToAddRows = False
        Me.grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridDetay.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.gridDetay.ReadOnly = True
        Me.gridDetay.AllowUserToAddRows = False
        Me.gridDetay.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridDetay.Height = 220
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.gridDetay, Me.grid})
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Satış Fişleri"
    End Sub
    Friend WithEvents grid As System.Windows.Forms.DataGridView
    Friend WithEvents gridDetay As System.Windows.Forms.DataGridView
End Class
