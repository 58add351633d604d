<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.chkHideMySelf = New System.Windows.Forms.CheckBox()
        Me.chkBalloons = New System.Windows.Forms.CheckBox()
        Me.chkMinimiseToSystemTray = New System.Windows.Forms.CheckBox()
        Me.chkMuteSystemSound = New System.Windows.Forms.CheckBox()
        Me.ChangeHotKeySettings = New System.Windows.Forms.LinkLabel()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(474, 34)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 6
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(332, 69)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(128, 128)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 7
        Me.PictureBox2.TabStop = False
        '
        'chkHideMySelf
        '
        Me.chkHideMySelf.AutoSize = True
        Me.chkHideMySelf.Checked = My.MySettings.Default.HideMySelf
        Me.chkHideMySelf.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkHideMySelf.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "HideMySelf", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkHideMySelf.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHideMySelf.ForeColor = System.Drawing.Color.White
        Me.chkHideMySelf.Location = New System.Drawing.Point(21, 137)
        Me.chkHideMySelf.Name = "chkHideMySelf"
        Me.chkHideMySelf.Size = New System.Drawing.Size(242, 18)
        Me.chkHideMySelf.TabIndex = 8
        Me.chkHideMySelf.Text = "Hide Privacy Keys Pro during Panic Mode"
        Me.chkHideMySelf.UseVisualStyleBackColor = True
        '
        'chkBalloons
        '
        Me.chkBalloons.AutoSize = True
        Me.chkBalloons.Checked = My.MySettings.Default.Balloons
        Me.chkBalloons.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkBalloons.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "Balloons", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkBalloons.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBalloons.ForeColor = System.Drawing.Color.White
        Me.chkBalloons.Location = New System.Drawing.Point(21, 170)
        Me.chkBalloons.Name = "chkBalloons"
        Me.chkBalloons.Size = New System.Drawing.Size(180, 18)
        Me.chkBalloons.TabIndex = 5
        Me.chkBalloons.Text = "Enable Balloon Notifications"
        Me.chkBalloons.UseVisualStyleBackColor = True
        '
        'chkMinimiseToSystemTray
        '
        Me.chkMinimiseToSystemTray.AutoSize = True
        Me.chkMinimiseToSystemTray.Checked = My.MySettings.Default.MinimiseToSystemTray
        Me.chkMinimiseToSystemTray.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMinimiseToSystemTray.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "MinimiseToSystemTray", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkMinimiseToSystemTray.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMinimiseToSystemTray.ForeColor = System.Drawing.Color.White
        Me.chkMinimiseToSystemTray.Location = New System.Drawing.Point(21, 104)
        Me.chkMinimiseToSystemTray.Name = "chkMinimiseToSystemTray"
        Me.chkMinimiseToSystemTray.Size = New System.Drawing.Size(211, 18)
        Me.chkMinimiseToSystemTray.TabIndex = 4
        Me.chkMinimiseToSystemTray.Text = "Minimise Program the System Tray"
        Me.chkMinimiseToSystemTray.UseVisualStyleBackColor = True
        '
        'chkMuteSystemSound
        '
        Me.chkMuteSystemSound.AutoSize = True
        Me.chkMuteSystemSound.Checked = My.MySettings.Default.MuteSystemSound
        Me.chkMuteSystemSound.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "MuteSystemSound", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkMuteSystemSound.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMuteSystemSound.ForeColor = System.Drawing.Color.White
        Me.chkMuteSystemSound.Location = New System.Drawing.Point(21, 69)
        Me.chkMuteSystemSound.Name = "chkMuteSystemSound"
        Me.chkMuteSystemSound.Size = New System.Drawing.Size(132, 18)
        Me.chkMuteSystemSound.TabIndex = 3
        Me.chkMuteSystemSound.Text = "Mute System Sound"
        Me.chkMuteSystemSound.UseVisualStyleBackColor = True
        '
        'ChangeHotKeySettings
        '
        Me.ChangeHotKeySettings.AutoSize = True
        Me.ChangeHotKeySettings.ForeColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.ChangeHotKeySettings.LinkColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.ChangeHotKeySettings.Location = New System.Drawing.Point(334, 200)
        Me.ChangeHotKeySettings.Name = "ChangeHotKeySettings"
        Me.ChangeHotKeySettings.Size = New System.Drawing.Size(123, 13)
        Me.ChangeHotKeySettings.TabIndex = 21
        Me.ChangeHotKeySettings.TabStop = True
        Me.ChangeHotKeySettings.Text = "Change HotKey Settings"
        '
        'frmSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(494, 238)
        Me.Controls.Add(Me.ChangeHotKeySettings)
        Me.Controls.Add(Me.chkHideMySelf)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.chkBalloons)
        Me.Controls.Add(Me.chkMinimiseToSystemTray)
        Me.Controls.Add(Me.chkMuteSystemSound)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Advanced Settings"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkMuteSystemSound As System.Windows.Forms.CheckBox
    Friend WithEvents chkMinimiseToSystemTray As System.Windows.Forms.CheckBox
    Friend WithEvents chkBalloons As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents chkHideMySelf As System.Windows.Forms.CheckBox
    Friend WithEvents ChangeHotKeySettings As System.Windows.Forms.LinkLabel
End Class
