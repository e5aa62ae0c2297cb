<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGenBigFile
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.uxNumLines = New System.Windows.Forms.TextBox()
        Me.uxContinue = New System.Windows.Forms.Button()
        Me.uxClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(530, 60)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "A large text file is written to C:\BradeRo\Output from the first file of the active file list, by repeating its data lines."
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 85)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 18)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Number of lines:"
        '
        'uxNumLines
        '
        Me.uxNumLines.Location = New System.Drawing.Point(140, 83)
        Me.uxNumLines.Name = "uxNumLines"
        Me.uxNumLines.Size = New System.Drawing.Size(120, 20)
        Me.uxNumLines.TabIndex = 2
        Me.uxNumLines.Text = "1000000"
        '
        'uxContinue
        '
        Me.uxContinue.Location = New System.Drawing.Point(340, 150)
        Me.uxContinue.Name = "uxContinue"
        Me.uxContinue.Size = New System.Drawing.Size(95, 25)
        Me.uxContinue.TabIndex = 3
        Me.uxContinue.Text = "Continue"
        '
        'uxClose
        '
        Me.uxClose.Location = New System.Drawing.Point(447, 150)
        Me.uxClose.Name = "uxClose"
        Me.uxClose.Size = New System.Drawing.Size(95, 25)
        Me.uxClose.TabIndex = 4
        Me.uxClose.Text = "Close"
        '
        'frmGenBigFile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 190)
        Me.Controls.Add(Me.uxClose)
        Me.Controls.Add(Me.uxContinue)
        Me.Controls.Add(Me.uxNumLines)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmGenBigFile"
        Me.Text = "Generate a big file"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents uxNumLines As System.Windows.Forms.TextBox
    Friend WithEvents uxContinue As System.Windows.Forms.Button
    Friend WithEvents uxClose As System.Windows.Forms.Button
End Class
