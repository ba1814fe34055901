<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmCarKart
    Inherits DevExpress.XtraEditors.XtraForm

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lblKod = New DevExpress.XtraEditors.LabelControl()
        Me.txtKod = New DevExpress.XtraEditors.TextEdit()
        Me.lblAdi = New DevExpress.XtraEditors.LabelControl()
        Me.txtAdi = New DevExpress.XtraEditors.TextEdit()
        Me.lblTel = New DevExpress.XtraEditors.LabelControl()
        Me.txtTel = New DevExpress.XtraEditors.TextEdit()
        Me.lblAdres = New DevExpress.XtraEditors.LabelControl()
        Me.txtAdres = New DevExpress.XtraEditors.TextEdit()
        Me.btnKaydet = New DevExpress.XtraEditors.SimpleButton()
        Me.lblKod.SetBounds(20, 20, 100, 24)
        Me.lblKod.Text = "Kod"
        Me.txtKod.SetBounds(130, 20, 260, 24)
        Me.lblAdi.SetBounds(20, 55, 100, 24)
        Me.lblAdi.Text = "Adı"
        Me.txtAdi.SetBounds(130, 55, 260, 24)
        Me.lblTel.SetBounds(20, 90, 100, 24)
        Me.lblTel.Text = "Telefon"
        Me.txtTel.SetBounds(130, 90, 260, 24)
        Me.lblAdres.SetBounds(20, 125, 100, 24)
        Me.lblAdres.Text = "Adres"
        Me.txtAdres.SetBounds(130, 125, 260, 24)
        Me.btnKaydet.SetBounds(130, 165, 140, 40)
        Me.btnKaydet.Text = "Kaydet"
        Me.ClientSize = New System.Drawing.Size(420, 220)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnKaydet, Me.txtAdres, Me.lblAdres, Me.txtTel, Me.lblTel, Me.txtAdi, Me.lblAdi, Me.txtKod, Me.lblKod})
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Yeni Müşteri"
    End Sub
    Friend WithEvents lblKod As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtKod As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblAdi As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAdi As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblTel As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTel As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblAdres As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAdres As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnKaydet As DevExpress.XtraEditors.SimpleButton
End Class
