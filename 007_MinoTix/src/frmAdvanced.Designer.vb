<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdvanced
    Inherits System.Windows.Forms.Form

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

    Friend WithEvents pnlSwitches As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lblNone As System.Windows.Forms.Label
    Friend WithEvents cmdClose As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlSwitches = New System.Windows.Forms.FlowLayoutPanel
        Me.lblNone = New System.Windows.Forms.Label
        Me.cmdClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'pnlSwitches
        '
        Me.pnlSwitches.AutoScroll = True
        Me.pnlSwitches.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.pnlSwitches.Location = New System.Drawing.Point(12, 12)
        Me.pnlSwitches.Name = "pnlSwitches"
        Me.pnlSwitches.Size = New System.Drawing.Size(256, 120)
        Me.pnlSwitches.TabIndex = 0
        Me.pnlSwitches.WrapContents = False
        '
        'lblNone
        '
        Me.lblNone.Location = New System.Drawing.Point(16, 16)
        Me.lblNone.Name = "lblNone"
        Me.lblNone.Size = New System.Drawing.Size(248, 32)
        Me.lblNone.TabIndex = 1
        Me.lblNone.Text = "This source has no advanced settings."
        '
        'cmdClose
        '
        Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdClose.Location = New System.Drawing.Point(192, 144)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(76, 23)
        Me.cmdClose.TabIndex = 2
        Me.cmdClose.Text = "Close"
        '
        'frmAdvanced
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdClose
        Me.ClientSize = New System.Drawing.Size(280, 180)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.lblNone)
        Me.Controls.Add(Me.pnlSwitches)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAdvanced"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Advanced"
        Me.ResumeLayout(False)

    End Sub

End Class
