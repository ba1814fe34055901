<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmGunSonuGiris
    Inherits DevExpress.XtraEditors.XtraForm

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lblSatis = New DevExpress.XtraEditors.LabelControl()
        Me.lblIade = New DevExpress.XtraEditors.LabelControl()
        Me.btnZRaporu = New DevExpress.XtraEditors.SimpleButton()
        Me.lblSonuc = New DevExpress.XtraEditors.LabelControl()
        Me.lblSatis.SetBounds(20, 20, 380, 24)
        Me.lblIade.SetBounds(20, 50, 380, 24)
        Me.btnZRaporu.SetBounds(20, 90, 200, 50)
        Me.btnZRaporu.Text = "Z Raporu Al"
        Me.lblSonuc.SetBounds(20, 150, 380, 24)
        Me.ClientSize = New System.Drawing.Size(420, 200)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblSonuc, Me.btnZRaporu, Me.lblIade, Me.lblSatis})
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Z Raporu Al"
    End Sub
    Friend WithEvents lblSatis As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblIade As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnZRaporu As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblSonuc As DevExpress.XtraEditors.LabelControl
End Class
