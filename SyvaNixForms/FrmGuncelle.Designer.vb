<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmGuncelle
    Inherits DevExpress.XtraEditors.XtraForm

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.btnGuncelle = New DevExpress.XtraEditors.SimpleButton()
        Me.lblSonuc = New DevExpress.XtraEditors.LabelControl()
        Me.btnGuncelle.SetBounds(20, 20, 200, 50)
        Me.btnGuncelle.Text = "Verileri Güncelle"
        Me.lblSonuc.SetBounds(20, 90, 380, 50)
        Me.ClientSize = New System.Drawing.Size(420, 160)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblSonuc, Me.btnGuncelle})
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Verileri Güncelle"
    End Sub
    Friend WithEvents btnGuncelle As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblSonuc As DevExpress.XtraEditors.LabelControl
End Class
