<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSpliceCurves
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
        Me.uxBrowse = New System.Windows.Forms.Button()
        Me.UxFilePath = New System.Windows.Forms.TextBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.uxPlot = New System.Windows.Forms.Button()
        Me.uxClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'uxBrowse
        '
        Me.uxBrowse.Location = New System.Drawing.Point(12, 12)
        Me.uxBrowse.Name = "uxBrowse"
        Me.uxBrowse.Size = New System.Drawing.Size(90, 25)
        Me.uxBrowse.TabIndex = 0
        Me.uxBrowse.Text = "Browse"
        '
        'UxFilePath
        '
        Me.UxFilePath.Location = New System.Drawing.Point(110, 14)
        Me.UxFilePath.Name = "UxFilePath"
        Me.UxFilePath.Size = New System.Drawing.Size(510, 20)
        Me.UxFilePath.TabIndex = 1
        Me.UxFilePath.ReadOnly = True
        '
        'DataGridView1
        '
        Me.DataGridView1.Location = New System.Drawing.Point(12, 45)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(608, 320)
        Me.DataGridView1.TabIndex = 2
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        '
        'uxPlot
        '
        Me.uxPlot.Location = New System.Drawing.Point(420, 380)
        Me.uxPlot.Name = "uxPlot"
        Me.uxPlot.Size = New System.Drawing.Size(95, 25)
        Me.uxPlot.TabIndex = 3
        Me.uxPlot.Text = "Plot"
        '
        'uxClose
        '
        Me.uxClose.Location = New System.Drawing.Point(525, 380)
        Me.uxClose.Name = "uxClose"
        Me.uxClose.Size = New System.Drawing.Size(95, 25)
        Me.uxClose.TabIndex = 4
        Me.uxClose.Text = "Close"
        '
        'frmSpliceCurves
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 420)
        Me.Controls.Add(Me.uxClose)
        Me.Controls.Add(Me.uxPlot)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.UxFilePath)
        Me.Controls.Add(Me.uxBrowse)
        Me.Name = "frmSpliceCurves"
        Me.Text = "Splice curves"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents uxBrowse As System.Windows.Forms.Button
    Friend WithEvents UxFilePath As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents uxPlot As System.Windows.Forms.Button
    Friend WithEvents uxClose As System.Windows.Forms.Button
End Class
