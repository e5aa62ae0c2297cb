Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPassword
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.uxPassword = New System.Windows.Forms.TextBox()
        Me.uxContinue = New System.Windows.Forms.Button()
        Me.uxClose = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(20, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 18)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Password:"
        '
        'uxPassword
        '
        Me.uxPassword.AcceptsReturn = True
        Me.uxPassword.Location = New System.Drawing.Point(114, 28)
        Me.uxPassword.Name = "uxPassword"
        Me.uxPassword.Size = New System.Drawing.Size(262, 22)
        Me.uxPassword.TabIndex = 3
        Me.uxPassword.UseSystemPasswordChar = True
        '
        'uxContinue
        '
        Me.uxContinue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxContinue.Location = New System.Drawing.Point(165, 69)
        Me.uxContinue.Name = "uxContinue"
        Me.uxContinue.Size = New System.Drawing.Size(116, 30)
        Me.uxContinue.TabIndex = 4
        Me.uxContinue.Text = "Continue"
        Me.uxContinue.UseVisualStyleBackColor = True
        '
        'uxClose
        '
        Me.uxClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxClose.Location = New System.Drawing.Point(302, 69)
        Me.uxClose.Name = "uxClose"
        Me.uxClose.Size = New System.Drawing.Size(93, 30)
        Me.uxClose.TabIndex = 5
        Me.uxClose.Text = "Close"
        Me.uxClose.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 76)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 17)
        Me.Label1.TabIndex = 6
        '
        'frmPassword
        '
        Me.AcceptButton = Me.uxContinue
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(407, 123)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.uxClose)
        Me.Controls.Add(Me.uxContinue)
        Me.Controls.Add(Me.uxPassword)
        Me.Controls.Add(Me.Label2)
        Me.Name = "frmPassword"
        Me.Text = "frmPassword"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents uxPassword As System.Windows.Forms.TextBox
    Friend WithEvents uxContinue As System.Windows.Forms.Button
    Friend WithEvents uxClose As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
