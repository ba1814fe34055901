<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmIadeFatura
    Inherits DevExpress.XtraEditors.XtraForm

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.txtFisNo = New DevExpress.XtraEditors.TextEdit()
        Me.btnGetir = New DevExpress.XtraEditors.SimpleButton()
        Me.btnKaydet = New DevExpress.XtraEditors.SimpleButton()
        Me.grid = New System.Windows.Forms.DataGridView()
        Me.txtFisNo.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnGetir.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnGetir.Text = "Fişi Getir"
        Me.btnGetir.Height = 36
        Me.btnKaydet.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnKaydet.Text = "İade Fişi Kaydet"
        Me.btnKaydet.Height = 40
        Me.grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grid.ReadOnly = True
        Me.grid.AllowUserToAddRows = False
        Me.grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ClientSize = New System.Drawing.Size(800, 500)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.grid, Me.btnKaydet, Me.btnGetir, Me.txtFisNo})
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "İade Alış"
    End Sub
    Friend WithEvents txtFisNo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnGetir As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnKaydet As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents grid As System.Windows.Forms.DataGridView
End Class
