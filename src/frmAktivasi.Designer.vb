<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAktivasi
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAktivasi))
        Me.cmdBatal = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdAktivasi = New DevExpress.XtraEditors.SimpleButton()
        Me.txtKd_produk = New DevExpress.XtraEditors.TextEdit()
        Me.txtKd_aktivasi = New DevExpress.XtraEditors.MemoEdit()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.txtKd_produk.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKd_aktivasi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdBatal
        '
        Me.cmdBatal.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdBatal.Location = New System.Drawing.Point(287, 112)
        Me.cmdBatal.Name = "cmdBatal"
        Me.cmdBatal.Size = New System.Drawing.Size(101, 23)
        Me.cmdBatal.TabIndex = 5
        Me.cmdBatal.Text = "&Cancel"
        '
        'cmdAktivasi
        '
        Me.cmdAktivasi.Location = New System.Drawing.Point(155, 112)
        Me.cmdAktivasi.Name = "cmdAktivasi"
        Me.cmdAktivasi.Size = New System.Drawing.Size(101, 23)
        Me.cmdAktivasi.TabIndex = 4
        Me.cmdAktivasi.Text = "&Activate"
        '
        'txtKd_produk
        '
        Me.txtKd_produk.EnterMoveNextControl = True
        Me.txtKd_produk.Location = New System.Drawing.Point(155, 12)
        Me.txtKd_produk.Name = "txtKd_produk"
        Me.txtKd_produk.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtKd_produk.Properties.MaxLength = 200
        Me.txtKd_produk.Properties.ReadOnly = True
        Me.txtKd_produk.Size = New System.Drawing.Size(364, 20)
        Me.txtKd_produk.TabIndex = 1
        '
        'txtKd_aktivasi
        '
        Me.txtKd_aktivasi.EnterMoveNextControl = True
        Me.txtKd_aktivasi.Location = New System.Drawing.Point(155, 38)
        Me.txtKd_aktivasi.Name = "txtKd_aktivasi"
        Me.txtKd_aktivasi.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Office2003
        Me.txtKd_aktivasi.Properties.MaxLength = 200
        Me.txtKd_aktivasi.Size = New System.Drawing.Size(364, 68)
        Me.txtKd_aktivasi.TabIndex = 3
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(12, 41)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(69, 13)
        Me.LabelControl11.TabIndex = 2
        Me.LabelControl11.Text = "&Licensed Code"
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(12, 15)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(65, 13)
        Me.LabelControl10.TabIndex = 0
        Me.LabelControl10.Text = "&Product Code"
        '
        'frmAktivasi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdBatal
        Me.ClientSize = New System.Drawing.Size(530, 149)
        Me.Controls.Add(Me.cmdBatal)
        Me.Controls.Add(Me.cmdAktivasi)
        Me.Controls.Add(Me.txtKd_produk)
        Me.Controls.Add(Me.txtKd_aktivasi)
        Me.Controls.Add(Me.LabelControl11)
        Me.Controls.Add(Me.LabelControl10)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAktivasi"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Get Licensed"
        CType(Me.txtKd_produk.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKd_aktivasi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdBatal As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdAktivasi As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtKd_produk As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtKd_aktivasi As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
End Class
