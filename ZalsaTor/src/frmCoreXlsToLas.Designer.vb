<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCoreXlsToLas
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCoreXlsToLas))
        Me.uxLabel1 = New System.Windows.Forms.Label()
        Me.uxLabel2 = New System.Windows.Forms.Label()
        Me.uxTextBox1 = New System.Windows.Forms.TextBox()
        Me.uxBrowse = New System.Windows.Forms.Button()
        Me.uxContinue = New System.Windows.Forms.Button()
        Me.uxCancel = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.uxExampleCoreFile = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'uxLabel1
        '
        Me.uxLabel1.Location = New System.Drawing.Point(15, 24)
        Me.uxLabel1.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.uxLabel1.Name = "uxLabel1"
        Me.uxLabel1.Size = New System.Drawing.Size(742, 40)
        Me.uxLabel1.TabIndex = 0
        Me.uxLabel1.Text = "Label1"
        '
        'uxLabel2
        '
        Me.uxLabel2.Location = New System.Drawing.Point(15, 74)
        Me.uxLabel2.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.uxLabel2.Name = "uxLabel2"
        Me.uxLabel2.Size = New System.Drawing.Size(785, 256)
        Me.uxLabel2.TabIndex = 1
        Me.uxLabel2.Text = "Label2"
        '
        'uxTextBox1
        '
        Me.uxTextBox1.Location = New System.Drawing.Point(18, 365)
        Me.uxTextBox1.Margin = New System.Windows.Forms.Padding(5, 5, 5, 5)
        Me.uxTextBox1.Multiline = True
        Me.uxTextBox1.Name = "uxTextBox1"
        Me.uxTextBox1.Size = New System.Drawing.Size(460, 48)
        Me.uxTextBox1.TabIndex = 2
        Me.uxTextBox1.TabStop = False
        '
        'uxBrowse
        '
        Me.uxBrowse.Location = New System.Drawing.Point(512, 361)
        Me.uxBrowse.Margin = New System.Windows.Forms.Padding(5, 5, 5, 5)
        Me.uxBrowse.Name = "uxBrowse"
        Me.uxBrowse.Size = New System.Drawing.Size(130, 26)
        Me.uxBrowse.TabIndex = 1
        Me.uxBrowse.Text = "Browse"
        Me.uxBrowse.UseVisualStyleBackColor = True
        '
        'uxContinue
        '
        Me.uxContinue.Location = New System.Drawing.Point(406, 430)
        Me.uxContinue.Margin = New System.Windows.Forms.Padding(5, 5, 5, 5)
        Me.uxContinue.Name = "uxContinue"
        Me.uxContinue.Size = New System.Drawing.Size(130, 25)
        Me.uxContinue.TabIndex = 2
        Me.uxContinue.Text = "Continue"
        Me.uxContinue.UseVisualStyleBackColor = True
        '
        'uxCancel
        '
        Me.uxCancel.Location = New System.Drawing.Point(545, 429)
        Me.uxCancel.Margin = New System.Windows.Forms.Padding(5, 5, 5, 5)
        Me.uxCancel.Name = "uxCancel"
        Me.uxCancel.Size = New System.Drawing.Size(130, 26)
        Me.uxCancel.TabIndex = 3
        Me.uxCancel.Text = "Cancel/Close"
        Me.uxCancel.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'uxExampleCoreFile
        '
        Me.uxExampleCoreFile.Location = New System.Drawing.Point(619, 282)
        Me.uxExampleCoreFile.Margin = New System.Windows.Forms.Padding(5, 5, 5, 5)
        Me.uxExampleCoreFile.Name = "uxExampleCoreFile"
        Me.uxExampleCoreFile.Size = New System.Drawing.Size(156, 48)
        Me.uxExampleCoreFile.TabIndex = 0
        Me.uxExampleCoreFile.TabStop = False
        Me.uxExampleCoreFile.Text = "Example MS Excel core data sheet"
        Me.uxExampleCoreFile.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(108, 341)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(313, 17)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Use browse button to find MS Excel spreadsheet"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(682, 429)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(105, 26)
        Me.Button1.TabIndex = 0
        Me.Button1.TabStop = False
        Me.Button1.Text = "Help - video"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'frmCoreXlsToLas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(815, 478)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.uxExampleCoreFile)
        Me.Controls.Add(Me.uxCancel)
        Me.Controls.Add(Me.uxContinue)
        Me.Controls.Add(Me.uxBrowse)
        Me.Controls.Add(Me.uxTextBox1)
        Me.Controls.Add(Me.uxLabel2)
        Me.Controls.Add(Me.uxLabel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(5, 5, 5, 5)
        Me.Name = "frmCoreXlsToLas"
        Me.Text = "frmCoreXlsToLas"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents uxLabel1 As System.Windows.Forms.Label
    Friend WithEvents uxLabel2 As System.Windows.Forms.Label
    Friend WithEvents uxTextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents uxBrowse As System.Windows.Forms.Button
    Friend WithEvents uxContinue As System.Windows.Forms.Button
    Friend WithEvents uxCancel As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents uxExampleCoreFile As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
