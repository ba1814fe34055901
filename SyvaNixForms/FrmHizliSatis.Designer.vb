<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmHizliSatis
    Inherits DevExpress.XtraEditors.XtraForm

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.txtbarkod = New DevExpress.XtraEditors.TextEdit()
        Me.pnlOdeme = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblToplam = New DevExpress.XtraEditors.LabelControl()
        Me.pnlHizli = New System.Windows.Forms.FlowLayoutPanel()
        Me.grid = New System.Windows.Forms.DataGridView()
        Me.txtbarkod.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtbarkod.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.pnlOdeme.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlOdeme.Height = 70
        Me.lblToplam.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblToplam.Height = 36
        Me.lblToplam.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Bold)
        Me.lblToplam.Text = "Toplam: 0,00"
        Me.pnlHizli.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlHizli.Width = 320
        Me.grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grid.ReadOnly = True
        Me.grid.AllowUserToAddRows = False
        Me.grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ClientSize = New System.Drawing.Size(1000, 600)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.grid, Me.pnlHizli, Me.lblToplam, Me.pnlOdeme, Me.txtbarkod})
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Hızlı Satış"
    End Sub
    Public WithEvents txtbarkod As DevExpress.XtraEditors.TextEdit
    Friend WithEvents pnlOdeme As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lblToplam As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pnlHizli As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents grid As System.Windows.Forms.DataGridView
End Class
