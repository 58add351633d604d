Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHotKeySettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHotKeySettings))
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboHotKeyAddToShowList = New System.Windows.Forms.ComboBox()
        Me.cboHotKeyAddToHideList = New System.Windows.Forms.ComboBox()
        Me.cboHotKeyBossKey = New System.Windows.Forms.ComboBox()
        Me.cboHotKeyBossKeyMod = New System.Windows.Forms.ComboBox()
        Me.cboHotKeyAddToShowListMod = New System.Windows.Forms.ComboBox()
        Me.cboHotKeyAddToHideListMod = New System.Windows.Forms.ComboBox()
        Me.lnkResetToDefaults = New System.Windows.Forms.LinkLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnUpdateHotKeys = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnUpdateHotKeys, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(345, 129)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(13, 14)
        Me.Label7.TabIndex = 45
        Me.Label7.Text = "+"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(345, 96)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(13, 14)
        Me.Label6.TabIndex = 44
        Me.Label6.Text = "+"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(345, 64)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(13, 14)
        Me.Label5.TabIndex = 43
        Me.Label5.Text = "+"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(13, 129)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(199, 14)
        Me.Label4.TabIndex = 36
        Me.Label4.Text = "Add Active Window to My Show List:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(13, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(196, 14)
        Me.Label3.TabIndex = 35
        Me.Label3.Text = "Add Active Window to My Hide List:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(13, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 14)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "Panic HotKey:"
        '
        'cboHotKeyAddToShowList
        '
        Me.cboHotKeyAddToShowList.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "HotKeyAddToShowList", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cboHotKeyAddToShowList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHotKeyAddToShowList.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboHotKeyAddToShowList.FormattingEnabled = True
        Me.cboHotKeyAddToShowList.Items.AddRange(New Object() {"A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z", "1", "2", "3", "4", "5", "6", "7", "8", "9", "0", "+", "-", "Backspace", "Enter", "Up Arrow", "Down Arrow", "Left Arrow", "Right Arrow"})
        Me.cboHotKeyAddToShowList.Location = New System.Drawing.Point(369, 126)
        Me.cboHotKeyAddToShowList.Name = "cboHotKeyAddToShowList"
        Me.cboHotKeyAddToShowList.Size = New System.Drawing.Size(98, 22)
        Me.cboHotKeyAddToShowList.TabIndex = 42
        Me.cboHotKeyAddToShowList.Text = My.MySettings.Default.HotKeyAddToShowList
        '
        'cboHotKeyAddToHideList
        '
        Me.cboHotKeyAddToHideList.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "HotKeyAddToHideList", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cboHotKeyAddToHideList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHotKeyAddToHideList.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboHotKeyAddToHideList.FormattingEnabled = True
        Me.cboHotKeyAddToHideList.Items.AddRange(New Object() {"A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z", "1", "2", "3", "4", "5", "6", "7", "8", "9", "0", "+", "-", "Backspace", "Enter", "Up Arrow", "Down Arrow", "Left Arrow", "Right Arrow"})
        Me.cboHotKeyAddToHideList.Location = New System.Drawing.Point(369, 93)
        Me.cboHotKeyAddToHideList.Name = "cboHotKeyAddToHideList"
        Me.cboHotKeyAddToHideList.Size = New System.Drawing.Size(98, 22)
        Me.cboHotKeyAddToHideList.TabIndex = 41
        Me.cboHotKeyAddToHideList.Text = My.MySettings.Default.HotKeyAddToHideList
        '
        'cboHotKeyBossKey
        '
        Me.cboHotKeyBossKey.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "HotKeyBossKey", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cboHotKeyBossKey.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHotKeyBossKey.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboHotKeyBossKey.FormattingEnabled = True
        Me.cboHotKeyBossKey.Items.AddRange(New Object() {"A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z", "1", "2", "3", "4", "5", "6", "7", "8", "9", "0", "+", "-", "Backspace", "Enter", "Up Arrow", "Down Arrow", "Left Arrow", "Right Arrow"})
        Me.cboHotKeyBossKey.Location = New System.Drawing.Point(369, 61)
        Me.cboHotKeyBossKey.Name = "cboHotKeyBossKey"
        Me.cboHotKeyBossKey.Size = New System.Drawing.Size(98, 22)
        Me.cboHotKeyBossKey.TabIndex = 40
        Me.cboHotKeyBossKey.Text = My.MySettings.Default.HotKeyBossKey
        '
        'cboHotKeyBossKeyMod
        '
        Me.cboHotKeyBossKeyMod.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "HotKeyBossKeyMod", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cboHotKeyBossKeyMod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHotKeyBossKeyMod.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboHotKeyBossKeyMod.FormattingEnabled = True
        Me.cboHotKeyBossKeyMod.Items.AddRange(New Object() {"CTRL", "CTRL + ALT", "CTRL + SHIFT"})
        Me.cboHotKeyBossKeyMod.Location = New System.Drawing.Point(218, 61)
        Me.cboHotKeyBossKeyMod.Name = "cboHotKeyBossKeyMod"
        Me.cboHotKeyBossKeyMod.Size = New System.Drawing.Size(121, 22)
        Me.cboHotKeyBossKeyMod.TabIndex = 39
        Me.cboHotKeyBossKeyMod.Text = My.MySettings.Default.HotKeyBossKeyMod
        '
        'cboHotKeyAddToShowListMod
        '
        Me.cboHotKeyAddToShowListMod.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "HotKeyAddToShowListMod", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cboHotKeyAddToShowListMod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHotKeyAddToShowListMod.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboHotKeyAddToShowListMod.FormattingEnabled = True
        Me.cboHotKeyAddToShowListMod.Items.AddRange(New Object() {"CTRL", "CTRL + ALT", "CTRL + SHIFT"})
        Me.cboHotKeyAddToShowListMod.Location = New System.Drawing.Point(218, 126)
        Me.cboHotKeyAddToShowListMod.Name = "cboHotKeyAddToShowListMod"
        Me.cboHotKeyAddToShowListMod.Size = New System.Drawing.Size(121, 22)
        Me.cboHotKeyAddToShowListMod.TabIndex = 38
        Me.cboHotKeyAddToShowListMod.Text = My.MySettings.Default.HotKeyAddToShowListMod
        '
        'cboHotKeyAddToHideListMod
        '
        Me.cboHotKeyAddToHideListMod.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "HotKeyAddToHideListMod", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cboHotKeyAddToHideListMod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHotKeyAddToHideListMod.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboHotKeyAddToHideListMod.FormattingEnabled = True
        Me.cboHotKeyAddToHideListMod.Items.AddRange(New Object() {"CTRL", "CTRL + ALT", "CTRL + SHIFT"})
        Me.cboHotKeyAddToHideListMod.Location = New System.Drawing.Point(218, 93)
        Me.cboHotKeyAddToHideListMod.Name = "cboHotKeyAddToHideListMod"
        Me.cboHotKeyAddToHideListMod.Size = New System.Drawing.Size(121, 22)
        Me.cboHotKeyAddToHideListMod.TabIndex = 37
        Me.cboHotKeyAddToHideListMod.Text = My.MySettings.Default.HotKeyAddToHideListMod
        '
        'lnkResetToDefaults
        '
        Me.lnkResetToDefaults.AutoSize = True
        Me.lnkResetToDefaults.LinkColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.lnkResetToDefaults.Location = New System.Drawing.Point(15, 170)
        Me.lnkResetToDefaults.Name = "lnkResetToDefaults"
        Me.lnkResetToDefaults.Size = New System.Drawing.Size(89, 13)
        Me.lnkResetToDefaults.TabIndex = 47
        Me.lnkResetToDefaults.TabStop = True
        Me.lnkResetToDefaults.Text = "Reset to Defaults"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(459, 34)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 48
        Me.PictureBox1.TabStop = False
        '
        'btnUpdateHotKeys
        '
        Me.btnUpdateHotKeys.Image = CType(resources.GetObject("btnUpdateHotKeys.Image"), System.Drawing.Image)
        Me.btnUpdateHotKeys.Location = New System.Drawing.Point(216, 160)
        Me.btnUpdateHotKeys.Name = "btnUpdateHotKeys"
        Me.btnUpdateHotKeys.Size = New System.Drawing.Size(251, 29)
        Me.btnUpdateHotKeys.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnUpdateHotKeys.TabIndex = 49
        Me.btnUpdateHotKeys.TabStop = False
        '
        'frmHotKeySettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(486, 208)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.lnkResetToDefaults)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cboHotKeyAddToShowList)
        Me.Controls.Add(Me.cboHotKeyAddToHideList)
        Me.Controls.Add(Me.cboHotKeyBossKey)
        Me.Controls.Add(Me.cboHotKeyBossKeyMod)
        Me.Controls.Add(Me.cboHotKeyAddToShowListMod)
        Me.Controls.Add(Me.cboHotKeyAddToHideListMod)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnUpdateHotKeys)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmHotKeySettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "HotKey Settings"
        Me.TopMost = True
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnUpdateHotKeys, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboHotKeyAddToShowList As System.Windows.Forms.ComboBox
    Friend WithEvents cboHotKeyAddToHideList As System.Windows.Forms.ComboBox
    Friend WithEvents cboHotKeyBossKey As System.Windows.Forms.ComboBox
    Friend WithEvents cboHotKeyBossKeyMod As System.Windows.Forms.ComboBox
    Friend WithEvents cboHotKeyAddToShowListMod As System.Windows.Forms.ComboBox
    Friend WithEvents cboHotKeyAddToHideListMod As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lnkResetToDefaults As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnUpdateHotKeys As System.Windows.Forms.PictureBox
End Class
