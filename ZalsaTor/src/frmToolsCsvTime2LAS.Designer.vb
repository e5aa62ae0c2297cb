<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmToolsCsvTime2LAS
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
        Me.uxLas20 = New System.Windows.Forms.RadioButton()
        Me.uxLas30 = New System.Windows.Forms.RadioButton()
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
        Me.Label1.Text = "Each time based csv file of the active file list (a row of mnemonics, a row of units, then one row a time stamp) becomes a LAS file indexed by time."
        '
        'uxLas20
        '
        Me.uxLas20.Location = New System.Drawing.Point(24, 95)
        Me.uxLas20.Name = "uxLas20"
        Me.uxLas20.Size = New System.Drawing.Size(400, 20)
        Me.uxLas20.TabIndex = 1
        Me.uxLas20.Text = "LAS 2.0 (the time as a number, in seconds)"
        Me.uxLas20.Checked = True
        '
        'uxLas30
        '
        Me.uxLas30.Location = New System.Drawing.Point(24, 122)
        Me.uxLas30.Name = "uxLas30"
        Me.uxLas30.Size = New System.Drawing.Size(400, 20)
        Me.uxLas30.TabIndex = 2
        Me.uxLas30.Text = "LAS 3.0 (the date and time as they stand)"
        '
        'uxContinue
        '
        Me.uxContinue.Location = New System.Drawing.Point(340, 190)
        Me.uxContinue.Name = "uxContinue"
        Me.uxContinue.Size = New System.Drawing.Size(95, 25)
        Me.uxContinue.TabIndex = 3
        Me.uxContinue.Text = "Continue"
        '
        'uxClose
        '
        Me.uxClose.Location = New System.Drawing.Point(447, 190)
        Me.uxClose.Name = "uxClose"
        Me.uxClose.Size = New System.Drawing.Size(95, 25)
        Me.uxClose.TabIndex = 4
        Me.uxClose.Text = "Close"
        '
        'frmToolsCsvTime2LAS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 230)
        Me.Controls.Add(Me.uxClose)
        Me.Controls.Add(Me.uxContinue)
        Me.Controls.Add(Me.uxLas30)
        Me.Controls.Add(Me.uxLas20)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmToolsCsvTime2LAS"
        Me.Text = "Pason csv time based files to LAS 2.0/LAS 3.0"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents uxLas20 As System.Windows.Forms.RadioButton
    Friend WithEvents uxLas30 As System.Windows.Forms.RadioButton
    Friend WithEvents uxContinue As System.Windows.Forms.Button
    Friend WithEvents uxClose As System.Windows.Forms.Button
End Class
