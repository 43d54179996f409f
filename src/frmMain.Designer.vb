<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.mnuMain = New System.Windows.Forms.MenuStrip()
        Me.mnuActivate = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblDemo = New DevExpress.XtraEditors.LabelControl()
        Me.mnuMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuMain
        '
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuActivate})
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.TabIndex = 0
        '
        'mnuActivate
        '
        Me.mnuActivate.Name = "mnuActivate"
        Me.mnuActivate.Text = "&Activate"
        '
        'lblDemo
        '
        Me.lblDemo.Location = New System.Drawing.Point(12, 40)
        Me.lblDemo.Name = "lblDemo"
        Me.lblDemo.TabIndex = 1
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(530, 149)
        Me.Controls.Add(Me.lblDemo)
        Me.Controls.Add(Me.mnuMain)
        Me.MainMenuStrip = Me.mnuMain
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuActivate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblDemo As DevExpress.XtraEditors.LabelControl
End Class
