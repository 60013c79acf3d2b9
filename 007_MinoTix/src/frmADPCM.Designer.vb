<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmADPCM
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents cboChannels As System.Windows.Forms.ComboBox
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbFQ44100 As System.Windows.Forms.RadioButton
    Friend WithEvents rbFQ22050 As System.Windows.Forms.RadioButton
    Friend WithEvents rbFQ11025 As System.Windows.Forms.RadioButton
    Friend WithEvents rbFQ8000 As System.Windows.Forms.RadioButton
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmADPCM))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cboChannels = New System.Windows.Forms.ComboBox
        Me.btnApply = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rbFQ44100 = New System.Windows.Forms.RadioButton
        Me.rbFQ22050 = New System.Windows.Forms.RadioButton
        Me.rbFQ11025 = New System.Windows.Forms.RadioButton
        Me.rbFQ8000 = New System.Windows.Forms.RadioButton
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cboChannels)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Location = New System.Drawing.Point(8, 104)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(232, 64)
        Me.GroupBox2.TabIndex = 36
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Channels"
        '
        'cboChannels
        '
        Me.cboChannels.DisplayMember = "0"
        Me.cboChannels.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChannels.Items.AddRange(New Object() {"Mono", "Stereo"})
        Me.cboChannels.Location = New System.Drawing.Point(16, 24)
        Me.cboChannels.Name = "cboChannels"
        Me.cboChannels.Size = New System.Drawing.Size(200, 21)
        Me.cboChannels.TabIndex = 0
        '
        'btnApply
        '
        Me.btnApply.Location = New System.Drawing.Point(176, 176)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(64, 23)
        Me.btnApply.TabIndex = 35
        Me.btnApply.Text = "Save"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(96, 176)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 23)
        Me.btnCancel.TabIndex = 34
        Me.btnCancel.Text = "Cancel"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbFQ44100)
        Me.GroupBox1.Controls.Add(Me.rbFQ22050)
        Me.GroupBox1.Controls.Add(Me.rbFQ11025)
        Me.GroupBox1.Controls.Add(Me.rbFQ8000)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(232, 88)
        Me.GroupBox1.TabIndex = 32
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Frequency (kHz)"
        '
        'rbFQ44100
        '
        Me.rbFQ44100.Checked = True
        Me.rbFQ44100.Location = New System.Drawing.Point(136, 48)
        Me.rbFQ44100.Name = "rbFQ44100"
        Me.rbFQ44100.Size = New System.Drawing.Size(64, 24)
        Me.rbFQ44100.TabIndex = 6
        Me.rbFQ44100.TabStop = True
        Me.rbFQ44100.Text = "44100"
        '
        'rbFQ22050
        '
        Me.rbFQ22050.Location = New System.Drawing.Point(136, 24)
        Me.rbFQ22050.Name = "rbFQ22050"
        Me.rbFQ22050.Size = New System.Drawing.Size(64, 24)
        Me.rbFQ22050.TabIndex = 3
        Me.rbFQ22050.Text = "22050"
        '
        'rbFQ11025
        '
        Me.rbFQ11025.Location = New System.Drawing.Point(40, 48)
        Me.rbFQ11025.Name = "rbFQ11025"
        Me.rbFQ11025.Size = New System.Drawing.Size(64, 24)
        Me.rbFQ11025.TabIndex = 1
        Me.rbFQ11025.Text = "11025"
        '
        'rbFQ8000
        '
        Me.rbFQ8000.Location = New System.Drawing.Point(40, 24)
        Me.rbFQ8000.Name = "rbFQ8000"
        Me.rbFQ8000.Size = New System.Drawing.Size(64, 24)
        Me.rbFQ8000.TabIndex = 0
        Me.rbFQ8000.Text = "8000"
        '
        'frmADPCM
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(250, 206)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmADPCM"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ADPCM Format Settings"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
