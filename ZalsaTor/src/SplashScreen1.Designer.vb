<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SplashScreen1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SplashScreen1))
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.PicBoxBradeRo = New System.Windows.Forms.PictureBox()
        Me.uxPro = New System.Windows.Forms.Label()
        Me.picBoxZalsaTor = New System.Windows.Forms.PictureBox()
        Me.uxShowProOptions = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PicBoxBradeRo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBoxZalsaTor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Button1.FlatAppearance.BorderSize = 5
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.Button1.Location = New System.Drawing.Point(40, -1)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(399, 59)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "LAS Applications"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(20, 32)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(529, 114)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Label5"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Location = New System.Drawing.Point(40, 163)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(557, 165)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Las Applications Version and Copyrights"
        '
        'PicBoxBradeRo
        '
        Me.PicBoxBradeRo.Image = CType(resources.GetObject("PicBoxBradeRo.Image"), System.Drawing.Image)
        Me.PicBoxBradeRo.Location = New System.Drawing.Point(505, 13)
        Me.PicBoxBradeRo.Margin = New System.Windows.Forms.Padding(4)
        Me.PicBoxBradeRo.Name = "PicBoxBradeRo"
        Me.PicBoxBradeRo.Size = New System.Drawing.Size(84, 84)
        Me.PicBoxBradeRo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicBoxBradeRo.TabIndex = 10
        Me.PicBoxBradeRo.TabStop = False
        '
        'uxPro
        '
        Me.uxPro.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxPro.Location = New System.Drawing.Point(39, 62)
        Me.uxPro.Name = "uxPro"
        Me.uxPro.Size = New System.Drawing.Size(394, 70)
        Me.uxPro.TabIndex = 11
        Me.uxPro.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picBoxZalsaTor
        '
        Me.picBoxZalsaTor.Image = CType(resources.GetObject("picBoxZalsaTor.Image"), System.Drawing.Image)
        Me.picBoxZalsaTor.InitialImage = Nothing
        Me.picBoxZalsaTor.Location = New System.Drawing.Point(505, 13)
        Me.picBoxZalsaTor.Name = "picBoxZalsaTor"
        Me.picBoxZalsaTor.Size = New System.Drawing.Size(84, 84)
        Me.picBoxZalsaTor.TabIndex = 12
        Me.picBoxZalsaTor.TabStop = False
        '
        'uxShowProOptions
        '
        Me.uxShowProOptions.AutoSize = True
        Me.uxShowProOptions.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxShowProOptions.Location = New System.Drawing.Point(115, 132)
        Me.uxShowProOptions.Name = "uxShowProOptions"
        Me.uxShowProOptions.Size = New System.Drawing.Size(412, 21)
        Me.uxShowProOptions.TabIndex = 13
        Me.uxShowProOptions.Text = "Unhide the routines only available in the Pro version"
        Me.uxShowProOptions.UseVisualStyleBackColor = True
        Me.uxShowProOptions.Visible = False
        '
        'SplashScreen1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 358)
        Me.Controls.Add(Me.uxShowProOptions)
        Me.Controls.Add(Me.picBoxZalsaTor)
        Me.Controls.Add(Me.uxPro)
        Me.Controls.Add(Me.PicBoxBradeRo)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "SplashScreen1"
        Me.Text = "About LAS Applications"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.PicBoxBradeRo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBoxZalsaTor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PicBoxBradeRo As System.Windows.Forms.PictureBox
    Friend WithEvents uxPro As System.Windows.Forms.Label
    Friend WithEvents picBoxZalsaTor As System.Windows.Forms.PictureBox
    Friend WithEvents uxShowProOptions As System.Windows.Forms.CheckBox
End Class
