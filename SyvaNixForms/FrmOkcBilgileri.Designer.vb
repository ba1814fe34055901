<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmOkcBilgileri
    Inherits DevExpress.XtraEditors.XtraForm

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lblMaliNo = New DevExpress.XtraEditors.LabelControl()
        Me.lblAdres = New DevExpress.XtraEditors.LabelControl()
        Me.lblBaglanti = New DevExpress.XtraEditors.LabelControl()
        Me.lblSonKomut = New DevExpress.XtraEditors.LabelControl()
        Me.lblMaliNo.SetBounds(20, 20, 460, 24)
        Me.lblAdres.SetBounds(20, 50, 460, 24)
        Me.lblBaglanti.SetBounds(20, 80, 460, 24)
        Me.lblSonKomut.SetBounds(20, 110, 460, 48)
        Me.ClientSize = New System.Drawing.Size(500, 180)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblMaliNo, Me.lblAdres, Me.lblBaglanti, Me.lblSonKomut})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ÖKC Bilgileri"
    End Sub
    Friend WithEvents lblMaliNo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblAdres As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblBaglanti As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSonKomut As DevExpress.XtraEditors.LabelControl
End Class
