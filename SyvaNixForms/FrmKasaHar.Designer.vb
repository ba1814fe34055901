<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmKasaHar
    Inherits DevExpress.XtraEditors.XtraForm

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.dtTarih = New System.Windows.Forms.DateTimePicker()
        Me.lblKasa = New DevExpress.XtraEditors.LabelControl()
        Me.cmbKasa = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblKarsi = New DevExpress.XtraEditors.LabelControl()
        Me.cmbKarsi = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblTutar = New DevExpress.XtraEditors.LabelControl()
        Me.txtTutar = New DevExpress.XtraEditors.TextEdit()
        Me.lblAciklama = New DevExpress.XtraEditors.LabelControl()
        Me.txtAciklama = New DevExpress.XtraEditors.TextEdit()
        Me.btnKaydet = New DevExpress.XtraEditors.SimpleButton()
        Me.dtTarih.SetBounds(130, 20, 260, 24)
        Me.lblKasa.SetBounds(20, 55, 100, 24)
        Me.lblKasa.Text = "Kasa"
        Me.cmbKasa.SetBounds(130, 55, 260, 24)
        Me.cmbKasa.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.lblKarsi.SetBounds(20, 90, 100, 24)
        Me.cmbKarsi.SetBounds(130, 90, 260, 24)
        Me.cmbKarsi.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.lblTutar.SetBounds(20, 125, 100, 24)
        Me.lblTutar.Text = "Tutar"
        Me.txtTutar.SetBounds(130, 125, 260, 24)
        Me.lblAciklama.SetBounds(20, 160, 100, 24)
        Me.lblAciklama.Text = "Açıklama"
        Me.txtAciklama.SetBounds(130, 160, 260, 24)
        Me.btnKaydet.SetBounds(130, 200, 140, 40)
        Me.btnKaydet.Text = "Kaydet"
        Me.ClientSize = New System.Drawing.Size(420, 260)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnKaydet, Me.txtAciklama, Me.lblAciklama, Me.txtTutar, Me.lblTutar, Me.cmbKarsi, Me.lblKarsi, Me.cmbKasa, Me.lblKasa, Me.dtTarih})
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Kasa Hareketi"
    End Sub
    Friend WithEvents dtTarih As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblKasa As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbKasa As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblKarsi As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbKarsi As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblTutar As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTutar As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblAciklama As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAciklama As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnKaydet As DevExpress.XtraEditors.SimpleButton
End Class
