<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LogIn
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.uxPassword = New System.Windows.Forms.TextBox()
        Me.uxOK = New System.Windows.Forms.Button()
        Me.uxCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(140, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "SQL Server password:"
        '
        'uxPassword
        '
        Me.uxPassword.Location = New System.Drawing.Point(155, 18)
        Me.uxPassword.Name = "uxPassword"
        Me.uxPassword.Size = New System.Drawing.Size(185, 20)
        Me.uxPassword.TabIndex = 1
        Me.uxPassword.UseSystemPasswordChar = True
        '
        'uxOK
        '
        Me.uxOK.Location = New System.Drawing.Point(150, 80)
        Me.uxOK.Name = "uxOK"
        Me.uxOK.Size = New System.Drawing.Size(90, 25)
        Me.uxOK.TabIndex = 2
        Me.uxOK.Text = "OK"
        '
        'uxCancel
        '
        Me.uxCancel.Location = New System.Drawing.Point(250, 80)
        Me.uxCancel.Name = "uxCancel"
        Me.uxCancel.Size = New System.Drawing.Size(90, 25)
        Me.uxCancel.TabIndex = 3
        Me.uxCancel.Text = "Cancel"
        '
        'LogIn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(360, 120)
        Me.Controls.Add(Me.uxCancel)
        Me.Controls.Add(Me.uxOK)
        Me.Controls.Add(Me.uxPassword)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.AcceptButton = Me.uxOK
        Me.CancelButton = Me.uxCancel
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Name = "LogIn"
        Me.Text = "Log in"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents uxPassword As System.Windows.Forms.TextBox
    Friend WithEvents uxOK As System.Windows.Forms.Button
    Friend WithEvents uxCancel As System.Windows.Forms.Button
End Class
