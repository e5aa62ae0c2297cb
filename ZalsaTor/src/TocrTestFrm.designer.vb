<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TocrTestFrm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TocrTestFrm))
        Me.uxPath = New System.Windows.Forms.TextBox
        Me.uxBrowse = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.uxContinue = New System.Windows.Forms.Button
        Me.uxPictureBox1 = New System.Windows.Forms.PictureBox
        CType(Me.uxPictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxPath
        '
        Me.uxPath.Location = New System.Drawing.Point(44, 56)
        Me.uxPath.Name = "uxPath"
        Me.uxPath.Size = New System.Drawing.Size(423, 22)
        Me.uxPath.TabIndex = 0
        '
        'uxBrowse
        '
        Me.uxBrowse.Location = New System.Drawing.Point(492, 47)
        Me.uxBrowse.Name = "uxBrowse"
        Me.uxBrowse.Size = New System.Drawing.Size(83, 31)
        Me.uxBrowse.TabIndex = 1
        Me.uxBrowse.Text = "Browse"
        Me.uxBrowse.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(41, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(256, 17)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Select image file to OCR (tif or bmp file)"
        '
        'uxContinue
        '
        Me.uxContinue.Location = New System.Drawing.Point(620, 401)
        Me.uxContinue.Name = "uxContinue"
        Me.uxContinue.Size = New System.Drawing.Size(120, 34)
        Me.uxContinue.TabIndex = 4
        Me.uxContinue.Text = "Continue"
        Me.uxContinue.UseVisualStyleBackColor = True
        '
        'uxPictureBox1
        '
        Me.uxPictureBox1.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.uxPictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.uxPictureBox1.Location = New System.Drawing.Point(44, 94)
        Me.uxPictureBox1.Name = "uxPictureBox1"
        Me.uxPictureBox1.Size = New System.Drawing.Size(645, 299)
        Me.uxPictureBox1.TabIndex = 5
        Me.uxPictureBox1.TabStop = False
        '
        'TocrTestFrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(785, 447)
        Me.Controls.Add(Me.uxPictureBox1)
        Me.Controls.Add(Me.uxContinue)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.uxBrowse)
        Me.Controls.Add(Me.uxPath)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "TocrTestFrm"
        Me.Text = "Form1"
        CType(Me.uxPictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents uxPath As System.Windows.Forms.TextBox
    Friend WithEvents uxBrowse As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents uxContinue As System.Windows.Forms.Button
    Friend WithEvents uxPictureBox1 As System.Windows.Forms.PictureBox
End Class
