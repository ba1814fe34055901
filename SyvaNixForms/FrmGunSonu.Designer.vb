<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmGunSonu
    Inherits DevExpress.XtraEditors.XtraForm

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.grid = New System.Windows.Forms.DataGridView()
        Me.btnXRaporu = New DevExpress.XtraEditors.SimpleButton()
        Me.lblSonuc = New DevExpress.XtraEditors.LabelControl()
        Me.grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grid.ReadOnly = True
        Me.grid.AllowUserToAddRows = False
        Me.grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.btnXRaporu.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnXRaporu.Text = "Kasa Teslim (X Raporu)"
        Me.btnXRaporu.Height = 44
        Me.lblSonuc.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSonuc.Height = 24
        Me.ClientSize = New System.Drawing.Size(500, 400)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblSonuc, Me.btnXRaporu, Me.grid})
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Kasa Teslim"
    End Sub
    Friend WithEvents grid As System.Windows.Forms.DataGridView
    Friend WithEvents btnXRaporu As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblSonuc As DevExpress.XtraEditors.LabelControl
End Class
