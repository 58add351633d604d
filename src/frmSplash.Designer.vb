<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSplash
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSplash))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnBuyItNow = New System.Windows.Forms.PictureBox()
        Me.btnTrial = New System.Windows.Forms.PictureBox()
        Me.btnRegister = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnBuyItNow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnTrial, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnRegister, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(648, 468)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'btnBuyItNow
        '
        Me.btnBuyItNow.Image = CType(resources.GetObject("btnBuyItNow.Image"), System.Drawing.Image)
        Me.btnBuyItNow.Location = New System.Drawing.Point(36, 332)
        Me.btnBuyItNow.Name = "btnBuyItNow"
        Me.btnBuyItNow.Size = New System.Drawing.Size(128, 33)
        Me.btnBuyItNow.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnBuyItNow.TabIndex = 3
        Me.btnBuyItNow.TabStop = False
        '
        'btnTrial
        '
        Me.btnTrial.BackColor = System.Drawing.Color.Transparent
        Me.btnTrial.Image = CType(resources.GetObject("btnTrial.Image"), System.Drawing.Image)
        Me.btnTrial.Location = New System.Drawing.Point(428, 332)
        Me.btnTrial.Name = "btnTrial"
        Me.btnTrial.Size = New System.Drawing.Size(123, 29)
        Me.btnTrial.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnTrial.TabIndex = 4
        Me.btnTrial.TabStop = False
        '
        'btnRegister
        '
        Me.btnRegister.Image = CType(resources.GetObject("btnRegister.Image"), System.Drawing.Image)
        Me.btnRegister.Location = New System.Drawing.Point(188, 332)
        Me.btnRegister.Name = "btnRegister"
        Me.btnRegister.Size = New System.Drawing.Size(128, 33)
        Me.btnRegister.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnRegister.TabIndex = 5
        Me.btnRegister.TabStop = False
        '
        'frmSplash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(647, 468)
        Me.Controls.Add(Me.btnRegister)
        Me.Controls.Add(Me.btnTrial)
        Me.Controls.Add(Me.btnBuyItNow)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSplash"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Privacy Keys Pro - 3 Day Free Trial"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnBuyItNow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnTrial, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnRegister, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnBuyItNow As System.Windows.Forms.PictureBox
    Friend WithEvents btnTrial As System.Windows.Forms.PictureBox
    Friend WithEvents btnRegister As System.Windows.Forms.PictureBox

End Class
