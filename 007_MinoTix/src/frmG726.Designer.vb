<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmG726
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbFQ48000 As System.Windows.Forms.RadioButton
    Friend WithEvents rbFQ44100 As System.Windows.Forms.RadioButton
    Friend WithEvents rbFQ32000 As System.Windows.Forms.RadioButton
    Friend WithEvents rbFQ24000 As System.Windows.Forms.RadioButton
    Friend WithEvents rbFQ22050 As System.Windows.Forms.RadioButton
    Friend WithEvents rbFQ16000 As System.Windows.Forms.RadioButton
    Friend WithEvents rbFQ11025 As System.Windows.Forms.RadioButton
    Friend WithEvents rbFQ8000 As System.Windows.Forms.RadioButton
    Friend WithEvents rbFQ6000 As System.Windows.Forms.RadioButton
    Friend WithEvents rbFQ12000 As System.Windows.Forms.RadioButton
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents rbBits5 As System.Windows.Forms.RadioButton
    Friend WithEvents rbBits3 As System.Windows.Forms.RadioButton
    Friend WithEvents rbBits4 As System.Windows.Forms.RadioButton
    Friend WithEvents rbBits2 As System.Windows.Forms.RadioButton
    Friend WithEvents btnApply As System.Windows.Forms.Button
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmG726))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rbFQ12000 = New System.Windows.Forms.RadioButton
        Me.rbFQ6000 = New System.Windows.Forms.RadioButton
        Me.rbFQ48000 = New System.Windows.Forms.RadioButton
        Me.rbFQ44100 = New System.Windows.Forms.RadioButton
        Me.rbFQ32000 = New System.Windows.Forms.RadioButton
        Me.rbFQ24000 = New System.Windows.Forms.RadioButton
        Me.rbFQ22050 = New System.Windows.Forms.RadioButton
        Me.rbFQ16000 = New System.Windows.Forms.RadioButton
        Me.rbFQ11025 = New System.Windows.Forms.RadioButton
        Me.rbFQ8000 = New System.Windows.Forms.RadioButton
        Me.btnCancel = New System.Windows.Forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.rbBits5 = New System.Windows.Forms.RadioButton
        Me.rbBits3 = New System.Windows.Forms.RadioButton
        Me.rbBits4 = New System.Windows.Forms.RadioButton
        Me.rbBits2 = New System.Windows.Forms.RadioButton
        Me.btnApply = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbFQ12000)
        Me.GroupBox1.Controls.Add(Me.rbFQ6000)
        Me.GroupBox1.Controls.Add(Me.rbFQ48000)
        Me.GroupBox1.Controls.Add(Me.rbFQ44100)
        Me.GroupBox1.Controls.Add(Me.rbFQ32000)
        Me.GroupBox1.Controls.Add(Me.rbFQ24000)
        Me.GroupBox1.Controls.Add(Me.rbFQ22050)
        Me.GroupBox1.Controls.Add(Me.rbFQ16000)
        Me.GroupBox1.Controls.Add(Me.rbFQ11025)
        Me.GroupBox1.Controls.Add(Me.rbFQ8000)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(184, 152)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Frequency (kHz)"
        '
        'rbFQ12000
        '
        Me.rbFQ12000.Location = New System.Drawing.Point(16, 96)
        Me.rbFQ12000.Name = "rbFQ12000"
        Me.rbFQ12000.Size = New System.Drawing.Size(64, 24)
        Me.rbFQ12000.TabIndex = 9
        Me.rbFQ12000.Text = "12000"
        '
        'rbFQ6000
        '
        Me.rbFQ6000.Location = New System.Drawing.Point(16, 24)
        Me.rbFQ6000.Name = "rbFQ6000"
        Me.rbFQ6000.Size = New System.Drawing.Size(64, 24)
        Me.rbFQ6000.TabIndex = 8
        Me.rbFQ6000.Text = "6000"
        '
        'rbFQ48000
        '
        Me.rbFQ48000.Location = New System.Drawing.Point(104, 120)
        Me.rbFQ48000.Name = "rbFQ48000"
        Me.rbFQ48000.Size = New System.Drawing.Size(64, 24)
        Me.rbFQ48000.TabIndex = 7
        Me.rbFQ48000.Text = "48000"
        '
        'rbFQ44100
        '
        Me.rbFQ44100.Checked = True
        Me.rbFQ44100.Location = New System.Drawing.Point(104, 96)
        Me.rbFQ44100.Name = "rbFQ44100"
        Me.rbFQ44100.Size = New System.Drawing.Size(64, 24)
        Me.rbFQ44100.TabIndex = 6
        Me.rbFQ44100.TabStop = True
        Me.rbFQ44100.Text = "44100"
        '
        'rbFQ32000
        '
        Me.rbFQ32000.Location = New System.Drawing.Point(104, 72)
        Me.rbFQ32000.Name = "rbFQ32000"
        Me.rbFQ32000.Size = New System.Drawing.Size(64, 24)
        Me.rbFQ32000.TabIndex = 5
        Me.rbFQ32000.Text = "32000"
        '
        'rbFQ24000
        '
        Me.rbFQ24000.Location = New System.Drawing.Point(104, 48)
        Me.rbFQ24000.Name = "rbFQ24000"
        Me.rbFQ24000.Size = New System.Drawing.Size(64, 24)
        Me.rbFQ24000.TabIndex = 4
        Me.rbFQ24000.Text = "24000"
        '
        'rbFQ22050
        '
        Me.rbFQ22050.Location = New System.Drawing.Point(104, 24)
        Me.rbFQ22050.Name = "rbFQ22050"
        Me.rbFQ22050.Size = New System.Drawing.Size(64, 24)
        Me.rbFQ22050.TabIndex = 3
        Me.rbFQ22050.Text = "22050"
        '
        'rbFQ16000
        '
        Me.rbFQ16000.Location = New System.Drawing.Point(16, 120)
        Me.rbFQ16000.Name = "rbFQ16000"
        Me.rbFQ16000.Size = New System.Drawing.Size(64, 24)
        Me.rbFQ16000.TabIndex = 2
        Me.rbFQ16000.Text = "16000"
        '
        'rbFQ11025
        '
        Me.rbFQ11025.Location = New System.Drawing.Point(16, 72)
        Me.rbFQ11025.Name = "rbFQ11025"
        Me.rbFQ11025.Size = New System.Drawing.Size(64, 24)
        Me.rbFQ11025.TabIndex = 1
        Me.rbFQ11025.Text = "11025"
        '
        'rbFQ8000
        '
        Me.rbFQ8000.Location = New System.Drawing.Point(16, 48)
        Me.rbFQ8000.Name = "rbFQ8000"
        Me.rbFQ8000.Size = New System.Drawing.Size(64, 24)
        Me.rbFQ8000.TabIndex = 0
        Me.rbFQ8000.Text = "8000"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(176, 168)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 23)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.rbBits5)
        Me.GroupBox4.Controls.Add(Me.rbBits3)
        Me.GroupBox4.Controls.Add(Me.rbBits4)
        Me.GroupBox4.Controls.Add(Me.rbBits2)
        Me.GroupBox4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox4.Location = New System.Drawing.Point(200, 8)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(128, 152)
        Me.GroupBox4.TabIndex = 9
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Bits per sample"
        '
        'rbBits5
        '
        Me.rbBits5.Location = New System.Drawing.Point(24, 112)
        Me.rbBits5.Name = "rbBits5"
        Me.rbBits5.Size = New System.Drawing.Size(64, 24)
        Me.rbBits5.TabIndex = 3
        Me.rbBits5.Text = "5 kbps"
        '
        'rbBits3
        '
        Me.rbBits3.Checked = True
        Me.rbBits3.Location = New System.Drawing.Point(24, 56)
        Me.rbBits3.Name = "rbBits3"
        Me.rbBits3.Size = New System.Drawing.Size(64, 24)
        Me.rbBits3.TabIndex = 2
        Me.rbBits3.TabStop = True
        Me.rbBits3.Text = "3 kbps"
        '
        'rbBits4
        '
        Me.rbBits4.Location = New System.Drawing.Point(24, 80)
        Me.rbBits4.Name = "rbBits4"
        Me.rbBits4.Size = New System.Drawing.Size(64, 24)
        Me.rbBits4.TabIndex = 1
        Me.rbBits4.Text = "4 kbps"
        '
        'rbBits2
        '
        Me.rbBits2.Location = New System.Drawing.Point(24, 24)
        Me.rbBits2.Name = "rbBits2"
        Me.rbBits2.Size = New System.Drawing.Size(64, 24)
        Me.rbBits2.TabIndex = 0
        Me.rbBits2.Text = "2 kbps"
        '
        'btnApply
        '
        Me.btnApply.Location = New System.Drawing.Point(256, 168)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(64, 23)
        Me.btnApply.TabIndex = 10
        Me.btnApply.Text = "Save"
        '
        'frmG726
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(340, 198)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmG726"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Set CCUIT G.726 Format"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
