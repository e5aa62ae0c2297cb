<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFileOpen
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
        Me.uxBrowse = New System.Windows.Forms.Button()
        Me.uxLblNumFiles = New System.Windows.Forms.Label()
        Me.uxNumFiles = New System.Windows.Forms.Label()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.uxClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(570, 30)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Click 'Select files' and pick one or more files. They become the active file list."
        '
        'uxBrowse
        '
        Me.uxBrowse.Location = New System.Drawing.Point(12, 48)
        Me.uxBrowse.Name = "uxBrowse"
        Me.uxBrowse.Size = New System.Drawing.Size(110, 25)
        Me.uxBrowse.TabIndex = 1
        Me.uxBrowse.Text = "Select files"
        '
        'uxLblNumFiles
        '
        Me.uxLblNumFiles.Location = New System.Drawing.Point(140, 53)
        Me.uxLblNumFiles.Name = "uxLblNumFiles"
        Me.uxLblNumFiles.Size = New System.Drawing.Size(100, 20)
        Me.uxLblNumFiles.TabIndex = 2
        Me.uxLblNumFiles.Text = "Number of files:"
        '
        'uxNumFiles
        '
        Me.uxNumFiles.Location = New System.Drawing.Point(245, 53)
        Me.uxNumFiles.Name = "uxNumFiles"
        Me.uxNumFiles.Size = New System.Drawing.Size(80, 20)
        Me.uxNumFiles.TabIndex = 3
        Me.uxNumFiles.Text = "0"
        '
        'ListBox1
        '
        Me.ListBox1.Location = New System.Drawing.Point(12, 82)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(570, 270)
        Me.ListBox1.TabIndex = 4
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.HorizontalScrollbar = True
        '
        'uxClose
        '
        Me.uxClose.Location = New System.Drawing.Point(492, 362)
        Me.uxClose.Name = "uxClose"
        Me.uxClose.Size = New System.Drawing.Size(90, 25)
        Me.uxClose.TabIndex = 5
        Me.uxClose.Text = "Close"
        '
        'frmFileOpen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(600, 400)
        Me.Controls.Add(Me.uxClose)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.uxNumFiles)
        Me.Controls.Add(Me.uxLblNumFiles)
        Me.Controls.Add(Me.uxBrowse)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmFileOpen"
        Me.Text = "Select files"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents uxBrowse As System.Windows.Forms.Button
    Friend WithEvents uxLblNumFiles As System.Windows.Forms.Label
    Friend WithEvents uxNumFiles As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents uxClose As System.Windows.Forms.Button
End Class
