<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMergeLasFiles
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
        Me.uxMultiFile = New System.Windows.Forms.CheckBox()
        Me.uxContinue = New System.Windows.Forms.Button()
        Me.uxClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(530, 70)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "The LAS 2.0 files of the active file list are merged into one LAS file on one depth index. The header comes from the first file. The result is written to C:\BradeRo\Merge2 and becomes the active file list."
        '
        'uxMultiFile
        '
        Me.uxMultiFile.Location = New System.Drawing.Point(20, 95)
        Me.uxMultiFile.Name = "uxMultiFile"
        Me.uxMultiFile.Size = New System.Drawing.Size(500, 20)
        Me.uxMultiFile.TabIndex = 1
        Me.uxMultiFile.Text = "Merge all the files of the list (otherwise the first two)"
        '
        'uxContinue
        '
        Me.uxContinue.Location = New System.Drawing.Point(340, 180)
        Me.uxContinue.Name = "uxContinue"
        Me.uxContinue.Size = New System.Drawing.Size(95, 25)
        Me.uxContinue.TabIndex = 2
        Me.uxContinue.Text = "Continue"
        '
        'uxClose
        '
        Me.uxClose.Location = New System.Drawing.Point(447, 180)
        Me.uxClose.Name = "uxClose"
        Me.uxClose.Size = New System.Drawing.Size(95, 25)
        Me.uxClose.TabIndex = 3
        Me.uxClose.Text = "Close"
        '
        'frmMergeLasFiles
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 220)
        Me.Controls.Add(Me.uxClose)
        Me.Controls.Add(Me.uxContinue)
        Me.Controls.Add(Me.uxMultiFile)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmMergeLasFiles"
        Me.Text = "Merge LAS 2.0 files"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents uxMultiFile As System.Windows.Forms.CheckBox
    Friend WithEvents uxContinue As System.Windows.Forms.Button
    Friend WithEvents uxClose As System.Windows.Forms.Button
End Class
