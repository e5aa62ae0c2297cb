<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLasViewer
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
        Me.Button1 = New System.Windows.Forms.Button()
        Me.uxFilePath = New System.Windows.Forms.TextBox()
        Me.uxLabel = New System.Windows.Forms.Label()
        Me.uxNumLines = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(12, 12)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(90, 25)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Browse"
        '
        'uxFilePath
        '
        Me.uxFilePath.Location = New System.Drawing.Point(110, 14)
        Me.uxFilePath.Name = "uxFilePath"
        Me.uxFilePath.Size = New System.Drawing.Size(630, 20)
        Me.uxFilePath.TabIndex = 1
        Me.uxFilePath.ReadOnly = True
        '
        'uxLabel
        '
        Me.uxLabel.Location = New System.Drawing.Point(12, 46)
        Me.uxLabel.Name = "uxLabel"
        Me.uxLabel.Size = New System.Drawing.Size(120, 18)
        Me.uxLabel.TabIndex = 2
        Me.uxLabel.Text = "Lines per file:"
        Me.uxLabel.Visible = False
        '
        'uxNumLines
        '
        Me.uxNumLines.Location = New System.Drawing.Point(135, 44)
        Me.uxNumLines.Name = "uxNumLines"
        Me.uxNumLines.Size = New System.Drawing.Size(100, 20)
        Me.uxNumLines.TabIndex = 3
        Me.uxNumLines.Text = "100000"
        Me.uxNumLines.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(12, 72)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(728, 435)
        Me.TextBox1.TabIndex = 4
        Me.TextBox1.Multiline = True
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox1.WordWrap = False
        Me.TextBox1.Font = New System.Drawing.Font("Courier New", 9.0!)
        '
        'frmLasViewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 520)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.uxNumLines)
        Me.Controls.Add(Me.uxLabel)
        Me.Controls.Add(Me.uxFilePath)
        Me.Controls.Add(Me.Button1)
        Me.Name = "frmLasViewer"
        Me.Text = "Text viewer for LAS files"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents uxFilePath As System.Windows.Forms.TextBox
    Friend WithEvents uxLabel As System.Windows.Forms.Label
    Friend WithEvents uxNumLines As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
End Class
