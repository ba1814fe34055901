<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmTanimHizliMenu
    Inherits DevExpress.XtraEditors.XtraForm

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.grid = New System.Windows.Forms.DataGridView()
        Me.btnKaydet = New DevExpress.XtraEditors.SimpleButton()
        Me.grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnKaydet.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnKaydet.Text = "Kaydet"
        Me.btnKaydet.Height = 40
        Me.ClientSize = New System.Drawing.Size(600, 450)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnKaydet, Me.grid})
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Hızlı Menü Tanımları"
    End Sub
    Friend WithEvents grid As System.Windows.Forms.DataGridView
    Friend WithEvents btnKaydet As DevExpress.XtraEditors.SimpleButton
End Class
