<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lvMyList = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AddProgram = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveProgram = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveAllPrograms = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.P1 = New System.Windows.Forms.PictureBox()
        Me.dlgFileOpen = New System.Windows.Forms.OpenFileDialog()
        Me.ChangeHotKeySettings = New System.Windows.Forms.LinkLabel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lvMyShowList = New System.Windows.Forms.ListView()
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RemoveWindow = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveAllWindows = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.P2 = New System.Windows.Forms.PictureBox()
        Me.btnSettings = New System.Windows.Forms.PictureBox()
        Me.btnHelp = New System.Windows.Forms.PictureBox()
        Me.TrayIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.TrayIconMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuShowAllWindows = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTrayExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnlHideList = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.pnlShowList = New System.Windows.Forms.Panel()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.P1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip2.SuspendLayout()
        CType(Me.P2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TrayIconMenuStrip.SuspendLayout()
        Me.pnlHideList.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlShowList.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Black
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(17, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(619, 83)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'lvMyList
        '
        Me.lvMyList.AllowDrop = True
        Me.lvMyList.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvMyList.BackColor = System.Drawing.Color.Black
        Me.lvMyList.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvMyList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader11, Me.ColumnHeader12})
        Me.lvMyList.ContextMenuStrip = Me.ContextMenuStrip1
        Me.lvMyList.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvMyList.ForeColor = System.Drawing.Color.White
        Me.lvMyList.FullRowSelect = True
        Me.lvMyList.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvMyList.Location = New System.Drawing.Point(1, 1)
        Me.lvMyList.MultiSelect = False
        Me.lvMyList.Name = "lvMyList"
        Me.lvMyList.Size = New System.Drawing.Size(854, 150)
        Me.lvMyList.SmallImageList = Me.ImageList1
        Me.lvMyList.TabIndex = 3
        Me.lvMyList.UseCompatibleStateImageBehavior = False
        Me.lvMyList.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Program"
        Me.ColumnHeader1.Width = 180
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Publisher"
        Me.ColumnHeader2.Width = 190
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Running"
        Me.ColumnHeader3.Width = 90
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Hidden"
        Me.ColumnHeader4.Width = 90
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "During Panic Mode"
        Me.ColumnHeader11.Width = 290
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Path"
        Me.ColumnHeader12.Width = 0
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddProgram, Me.RemoveProgram, Me.RemoveAllPrograms})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(189, 70)
        '
        'AddProgram
        '
        Me.AddProgram.Image = CType(resources.GetObject("AddProgram.Image"), System.Drawing.Image)
        Me.AddProgram.Name = "AddProgram"
        Me.AddProgram.Size = New System.Drawing.Size(188, 22)
        Me.AddProgram.Text = "Add Program"
        '
        'RemoveProgram
        '
        Me.RemoveProgram.Image = CType(resources.GetObject("RemoveProgram.Image"), System.Drawing.Image)
        Me.RemoveProgram.Name = "RemoveProgram"
        Me.RemoveProgram.ShowShortcutKeys = False
        Me.RemoveProgram.Size = New System.Drawing.Size(188, 22)
        Me.RemoveProgram.Text = "Remove Program"
        '
        'RemoveAllPrograms
        '
        Me.RemoveAllPrograms.Image = CType(resources.GetObject("RemoveAllPrograms.Image"), System.Drawing.Image)
        Me.RemoveAllPrograms.Name = "RemoveAllPrograms"
        Me.RemoveAllPrograms.Size = New System.Drawing.Size(188, 22)
        Me.RemoveAllPrograms.Text = "Remove All Programs"
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(24, 24)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Black
        Me.Label1.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(13, 108)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(424, 14)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "My Hide List: (All windows for these programs will be Hidden in Panic Mode)"
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.BackColor = System.Drawing.Color.Black
        Me.lblStatus.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.White
        Me.lblStatus.Location = New System.Drawing.Point(14, 524)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(85, 14)
        Me.lblStatus.TabIndex = 5
        Me.lblStatus.Text = "Status: Ready.."
        '
        'P1
        '
        Me.P1.Image = CType(resources.GetObject("P1.Image"), System.Drawing.Image)
        Me.P1.Location = New System.Drawing.Point(598, 108)
        Me.P1.Name = "P1"
        Me.P1.Size = New System.Drawing.Size(16, 16)
        Me.P1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.P1.TabIndex = 19
        Me.P1.TabStop = False
        Me.P1.Visible = False
        '
        'ChangeHotKeySettings
        '
        Me.ChangeHotKeySettings.AutoSize = True
        Me.ChangeHotKeySettings.ForeColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.ChangeHotKeySettings.LinkColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(209, Byte), Integer))
        Me.ChangeHotKeySettings.Location = New System.Drawing.Point(747, 525)
        Me.ChangeHotKeySettings.Name = "ChangeHotKeySettings"
        Me.ChangeHotKeySettings.Size = New System.Drawing.Size(123, 13)
        Me.ChangeHotKeySettings.TabIndex = 20
        Me.ChangeHotKeySettings.TabStop = True
        Me.ChangeHotKeySettings.Text = "Change HotKey Settings"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Black
        Me.Label2.Font = New System.Drawing.Font("Calibri", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(13, 318)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(544, 14)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "My Show List: (These windows will be Shown in Panic Mode - these windows are also" & _
            " never saved)"
        '
        'lvMyShowList
        '
        Me.lvMyShowList.AllowDrop = True
        Me.lvMyShowList.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvMyShowList.BackColor = System.Drawing.Color.Black
        Me.lvMyShowList.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lvMyShowList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader10})
        Me.lvMyShowList.ContextMenuStrip = Me.ContextMenuStrip2
        Me.lvMyShowList.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvMyShowList.ForeColor = System.Drawing.Color.White
        Me.lvMyShowList.FullRowSelect = True
        Me.lvMyShowList.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvMyShowList.Location = New System.Drawing.Point(1, 1)
        Me.lvMyShowList.MultiSelect = False
        Me.lvMyShowList.Name = "lvMyShowList"
        Me.lvMyShowList.Size = New System.Drawing.Size(854, 150)
        Me.lvMyShowList.SmallImageList = Me.ImageList2
        Me.lvMyShowList.TabIndex = 21
        Me.lvMyShowList.UseCompatibleStateImageBehavior = False
        Me.lvMyShowList.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Window"
        Me.ColumnHeader13.Width = 280
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Hidden"
        Me.ColumnHeader14.Width = 90
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Program"
        Me.ColumnHeader6.Width = 180
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "During Panic Mode"
        Me.ColumnHeader7.Width = 290
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Path"
        Me.ColumnHeader8.Width = 0
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "hWnd"
        Me.ColumnHeader10.Width = 0
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RemoveWindow, Me.RemoveAllWindows})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(187, 48)
        '
        'RemoveWindow
        '
        Me.RemoveWindow.Image = CType(resources.GetObject("RemoveWindow.Image"), System.Drawing.Image)
        Me.RemoveWindow.Name = "RemoveWindow"
        Me.RemoveWindow.ShowShortcutKeys = False
        Me.RemoveWindow.Size = New System.Drawing.Size(186, 22)
        Me.RemoveWindow.Text = "Remove Window"
        '
        'RemoveAllWindows
        '
        Me.RemoveAllWindows.Image = CType(resources.GetObject("RemoveAllWindows.Image"), System.Drawing.Image)
        Me.RemoveAllWindows.Name = "RemoveAllWindows"
        Me.RemoveAllWindows.Size = New System.Drawing.Size(186, 22)
        Me.RemoveAllWindows.Text = "Remove All Windows"
        '
        'ImageList2
        '
        Me.ImageList2.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList2.ImageSize = New System.Drawing.Size(24, 24)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        '
        'P2
        '
        Me.P2.Image = CType(resources.GetObject("P2.Image"), System.Drawing.Image)
        Me.P2.Location = New System.Drawing.Point(598, 315)
        Me.P2.Name = "P2"
        Me.P2.Size = New System.Drawing.Size(16, 16)
        Me.P2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.P2.TabIndex = 23
        Me.P2.TabStop = False
        Me.P2.Visible = False
        '
        'btnSettings
        '
        Me.btnSettings.Image = CType(resources.GetObject("btnSettings.Image"), System.Drawing.Image)
        Me.btnSettings.Location = New System.Drawing.Point(838, 1)
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.Size = New System.Drawing.Size(33, 32)
        Me.btnSettings.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnSettings.TabIndex = 32
        Me.btnSettings.TabStop = False
        '
        'btnHelp
        '
        Me.btnHelp.Image = CType(resources.GetObject("btnHelp.Image"), System.Drawing.Image)
        Me.btnHelp.Location = New System.Drawing.Point(805, 1)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(33, 32)
        Me.btnHelp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnHelp.TabIndex = 33
        Me.btnHelp.TabStop = False
        '
        'TrayIcon
        '
        Me.TrayIcon.ContextMenuStrip = Me.TrayIconMenuStrip
        Me.TrayIcon.Icon = CType(resources.GetObject("TrayIcon.Icon"), System.Drawing.Icon)
        Me.TrayIcon.Text = "Privacy Keys Pro"
        Me.TrayIcon.Visible = True
        '
        'TrayIconMenuStrip
        '
        Me.TrayIconMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuShowAllWindows, Me.mnuTrayExit})
        Me.TrayIconMenuStrip.Name = "TrayIconMenuStrip"
        Me.TrayIconMenuStrip.Size = New System.Drawing.Size(173, 48)
        '
        'mnuShowAllWindows
        '
        Me.mnuShowAllWindows.Name = "mnuShowAllWindows"
        Me.mnuShowAllWindows.Size = New System.Drawing.Size(172, 22)
        Me.mnuShowAllWindows.Text = "Show All Windows"
        '
        'mnuTrayExit
        '
        Me.mnuTrayExit.BackColor = System.Drawing.Color.White
        Me.mnuTrayExit.Name = "mnuTrayExit"
        Me.mnuTrayExit.Size = New System.Drawing.Size(172, 22)
        Me.mnuTrayExit.Text = "Exit"
        '
        'pnlHideList
        '
        Me.pnlHideList.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.pnlHideList.Controls.Add(Me.lvMyList)
        Me.pnlHideList.Location = New System.Drawing.Point(16, 148)
        Me.pnlHideList.Name = "pnlHideList"
        Me.pnlHideList.Size = New System.Drawing.Size(856, 152)
        Me.pnlHideList.TabIndex = 35
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(16, 126)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(856, 22)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 4
        Me.PictureBox2.TabStop = False
        '
        'pnlShowList
        '
        Me.pnlShowList.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.pnlShowList.Controls.Add(Me.lvMyShowList)
        Me.pnlShowList.Location = New System.Drawing.Point(16, 359)
        Me.pnlShowList.Name = "pnlShowList"
        Me.pnlShowList.Size = New System.Drawing.Size(856, 152)
        Me.pnlShowList.TabIndex = 36
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(16, 337)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(856, 22)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 37
        Me.PictureBox3.TabStop = False
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(889, 558)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnSettings)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.pnlShowList)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.pnlHideList)
        Me.Controls.Add(Me.P2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.P1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.ChangeHotKeySettings)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.Opacity = 0.95R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Privacy Keys Pro"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.P1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip2.ResumeLayout(False)
        CType(Me.P2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSettings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnHelp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TrayIconMenuStrip.ResumeLayout(False)
        Me.pnlHideList.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlShowList.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lvMyList As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents P1 As System.Windows.Forms.PictureBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AddProgram As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dlgFileOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents RemoveProgram As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoveAllPrograms As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChangeHotKeySettings As System.Windows.Forms.LinkLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lvMyShowList As System.Windows.Forms.ListView
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents P2 As System.Windows.Forms.PictureBox
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents RemoveWindow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoveAllWindows As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnSettings As System.Windows.Forms.PictureBox
    Friend WithEvents btnHelp As System.Windows.Forms.PictureBox
    Friend WithEvents TrayIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents TrayIconMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuShowAllWindows As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTrayExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnlHideList As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlShowList As System.Windows.Forms.Panel
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
End Class
