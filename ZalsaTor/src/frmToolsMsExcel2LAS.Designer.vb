<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmToolsMsExcel2LAS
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
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.UxExampleCoreFile = New System.Windows.Forms.Button
        Me.UxCancel = New System.Windows.Forms.Button
        Me.UxContinue = New System.Windows.Forms.Button
        Me.UxBrowse = New System.Windows.Forms.Button
        Me.uxTextBox1 = New System.Windows.Forms.TextBox
        Me.uxLabel2 = New System.Windows.Forms.Label
        Me.uxLabel1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(1096, 498)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(124, 28)
        Me.Button1.TabIndex = 6
        Me.Button1.TabStop = False
        Me.Button1.Text = "Help - video"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.18868!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(96, 422)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(373, 20)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Use browse button to find MS Excel spreadsheet"
        '
        'UxExampleCoreFile
        '
        Me.UxExampleCoreFile.Location = New System.Drawing.Point(1021, 258)
        Me.UxExampleCoreFile.Margin = New System.Windows.Forms.Padding(5)
        Me.UxExampleCoreFile.Name = "UxExampleCoreFile"
        Me.UxExampleCoreFile.Size = New System.Drawing.Size(184, 52)
        Me.UxExampleCoreFile.TabIndex = 7
        Me.UxExampleCoreFile.TabStop = False
        Me.UxExampleCoreFile.Text = "Example MS Excel data sheet"
        Me.UxExampleCoreFile.UseVisualStyleBackColor = True
        '
        'UxCancel
        '
        Me.UxCancel.Location = New System.Drawing.Point(935, 498)
        Me.UxCancel.Margin = New System.Windows.Forms.Padding(5)
        Me.UxCancel.Name = "UxCancel"
        Me.UxCancel.Size = New System.Drawing.Size(153, 28)
        Me.UxCancel.TabIndex = 13
        Me.UxCancel.Text = "Cancel/Close"
        Me.UxCancel.UseVisualStyleBackColor = True
        '
        'UxContinue
        '
        Me.UxContinue.Location = New System.Drawing.Point(772, 500)
        Me.UxContinue.Margin = New System.Windows.Forms.Padding(5)
        Me.UxContinue.Name = "UxContinue"
        Me.UxContinue.Size = New System.Drawing.Size(153, 27)
        Me.UxContinue.TabIndex = 11
        Me.UxContinue.Text = "Continue"
        Me.UxContinue.UseVisualStyleBackColor = True
        '
        'UxBrowse
        '
        Me.UxBrowse.Location = New System.Drawing.Point(628, 452)
        Me.UxBrowse.Margin = New System.Windows.Forms.Padding(5)
        Me.UxBrowse.Name = "UxBrowse"
        Me.UxBrowse.Size = New System.Drawing.Size(153, 28)
        Me.UxBrowse.TabIndex = 9
        Me.UxBrowse.Text = "Browse"
        Me.UxBrowse.UseVisualStyleBackColor = True
        '
        'uxTextBox1
        '
        Me.uxTextBox1.Location = New System.Drawing.Point(63, 452)
        Me.uxTextBox1.Margin = New System.Windows.Forms.Padding(5)
        Me.uxTextBox1.Multiline = True
        Me.uxTextBox1.Name = "uxTextBox1"
        Me.uxTextBox1.Size = New System.Drawing.Size(541, 52)
        Me.uxTextBox1.TabIndex = 12
        Me.uxTextBox1.TabStop = False
        '
        'uxLabel2
        '
        Me.uxLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxLabel2.Location = New System.Drawing.Point(19, 153)
        Me.uxLabel2.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.uxLabel2.Name = "uxLabel2"
        Me.uxLabel2.Size = New System.Drawing.Size(957, 245)
        Me.uxLabel2.TabIndex = 10
        Me.uxLabel2.Text = "Label2"
        '
        'uxLabel1
        '
        Me.uxLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.18868!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxLabel1.Location = New System.Drawing.Point(17, 25)
        Me.uxLabel1.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.uxLabel1.Name = "uxLabel1"
        Me.uxLabel1.Size = New System.Drawing.Size(992, 128)
        Me.uxLabel1.TabIndex = 8
        Me.uxLabel1.Text = "Label1"
        '
        'FrmToolsMsExcel2LAS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1247, 565)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.UxExampleCoreFile)
        Me.Controls.Add(Me.UxCancel)
        Me.Controls.Add(Me.UxContinue)
        Me.Controls.Add(Me.UxBrowse)
        Me.Controls.Add(Me.uxTextBox1)
        Me.Controls.Add(Me.uxLabel2)
        Me.Controls.Add(Me.uxLabel1)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmToolsMsExcel2LAS"
        Me.Text = "frmToolsMsExcel2LAS"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents UxExampleCoreFile As System.Windows.Forms.Button
    Friend WithEvents UxCancel As System.Windows.Forms.Button
    Friend WithEvents UxContinue As System.Windows.Forms.Button
    Friend WithEvents UxBrowse As System.Windows.Forms.Button
    Friend WithEvents uxTextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents uxLabel2 As System.Windows.Forms.Label
    Friend WithEvents uxLabel1 As System.Windows.Forms.Label
End Class
