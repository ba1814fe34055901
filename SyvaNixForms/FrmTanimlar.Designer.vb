<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmTanimlar
    Inherits DevExpress.XtraEditors.XtraForm

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.tabTanimlar = New System.Windows.Forms.TabControl()
        Me.btnKaydet = New DevExpress.XtraEditors.SimpleButton()
        Me.tabTanimlar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnKaydet.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnKaydet.Text = "Kaydet"
        Me.btnKaydet.Height = 40
        Me.ClientSize = New System.Drawing.Size(800, 500)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnKaydet, Me.tabTanimlar})
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Genel Tanımlar"
    End Sub
    Friend WithEvents tabTanimlar As System.Windows.Forms.TabControl
    Friend WithEvents btnKaydet As DevExpress.XtraEditors.SimpleButton
End Class
