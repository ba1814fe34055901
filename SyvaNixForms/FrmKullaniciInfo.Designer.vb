<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmKullaniciInfo
    Inherits DevExpress.XtraEditors.XtraForm

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lblKod = New DevExpress.XtraEditors.LabelControl()
        Me.lblAdi = New DevExpress.XtraEditors.LabelControl()
        Me.lblDepartman = New DevExpress.XtraEditors.LabelControl()
        Me.lblSevNo = New DevExpress.XtraEditors.LabelControl()
        Me.lblDepo = New DevExpress.XtraEditors.LabelControl()
        Me.lblKod.SetBounds(20, 20, 380, 24)
        Me.lblAdi.SetBounds(20, 50, 380, 24)
        Me.lblDepartman.SetBounds(20, 80, 380, 24)
        Me.lblSevNo.SetBounds(20, 110, 380, 24)
        Me.lblDepo.SetBounds(20, 140, 380, 24)
        Me.ClientSize = New System.Drawing.Size(420, 180)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblDepo, Me.lblSevNo, Me.lblDepartman, Me.lblAdi, Me.lblKod})
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Profilim"
    End Sub
    Friend WithEvents lblKod As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblAdi As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDepartman As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSevNo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblDepo As DevExpress.XtraEditors.LabelControl
End Class
