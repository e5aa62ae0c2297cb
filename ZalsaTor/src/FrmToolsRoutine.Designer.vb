<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmToolsRoutine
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
        Me.uxLas3ToLas2 = New System.Windows.Forms.CheckBox()
        Me.uxUnwrap = New System.Windows.Forms.CheckBox()
        Me.uxDepthStartStep = New System.Windows.Forms.CheckBox()
        Me.uxArrange = New System.Windows.Forms.CheckBox()
        Me.lblPro = New System.Windows.Forms.Label()
        Me.uxContinue = New System.Windows.Forms.Button()
        Me.uxClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(490, 45)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Each file of the active file list is taken through the processes ticked below, in this order."
        '
        'uxLas3ToLas2
        '
        Me.uxLas3ToLas2.Location = New System.Drawing.Point(24, 65)
        Me.uxLas3ToLas2.Name = "uxLas3ToLas2"
        Me.uxLas3ToLas2.Size = New System.Drawing.Size(400, 20)
        Me.uxLas3ToLas2.TabIndex = 1
        Me.uxLas3ToLas2.Text = "Convert LAS 3.0 files to LAS 2.0"
        Me.uxLas3ToLas2.Checked = True
        '
        'uxUnwrap
        '
        Me.uxUnwrap.Location = New System.Drawing.Point(24, 92)
        Me.uxUnwrap.Name = "uxUnwrap"
        Me.uxUnwrap.Size = New System.Drawing.Size(400, 20)
        Me.uxUnwrap.TabIndex = 2
        Me.uxUnwrap.Text = "Unwrap wrapped LAS files"
        Me.uxUnwrap.Checked = True
        '
        'uxDepthStartStep
        '
        Me.uxDepthStartStep.Location = New System.Drawing.Point(24, 119)
        Me.uxDepthStartStep.Name = "uxDepthStartStep"
        Me.uxDepthStartStep.Size = New System.Drawing.Size(400, 20)
        Me.uxDepthStartStep.TabIndex = 3
        Me.uxDepthStartStep.Text = "Check and mend the start, stop and step"
        Me.uxDepthStartStep.Checked = True
        '
        'uxArrange
        '
        Me.uxArrange.Location = New System.Drawing.Point(24, 146)
        Me.uxArrange.Name = "uxArrange"
        Me.uxArrange.Size = New System.Drawing.Size(400, 20)
        Me.uxArrange.TabIndex = 4
        Me.uxArrange.Text = "Re-align the columns"
        Me.uxArrange.Checked = True
        '
        'lblPro
        '
        Me.lblPro.Location = New System.Drawing.Point(480, 270)
        Me.lblPro.Name = "lblPro"
        Me.lblPro.Size = New System.Drawing.Size(30, 20)
        Me.lblPro.TabIndex = 5
        '
        'uxContinue
        '
        Me.uxContinue.Location = New System.Drawing.Point(270, 230)
        Me.uxContinue.Name = "uxContinue"
        Me.uxContinue.Size = New System.Drawing.Size(100, 25)
        Me.uxContinue.TabIndex = 6
        Me.uxContinue.Text = "Continue"
        '
        'uxClose
        '
        Me.uxClose.Location = New System.Drawing.Point(385, 230)
        Me.uxClose.Name = "uxClose"
        Me.uxClose.Size = New System.Drawing.Size(100, 25)
        Me.uxClose.TabIndex = 7
        Me.uxClose.Text = "Close"
        '
        'FrmToolsRoutine
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 300)
        Me.Controls.Add(Me.uxClose)
        Me.Controls.Add(Me.uxContinue)
        Me.Controls.Add(Me.lblPro)
        Me.Controls.Add(Me.uxArrange)
        Me.Controls.Add(Me.uxDepthStartStep)
        Me.Controls.Add(Me.uxUnwrap)
        Me.Controls.Add(Me.uxLas3ToLas2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "FrmToolsRoutine"
        Me.Text = "Routine LAS processes"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents uxLas3ToLas2 As System.Windows.Forms.CheckBox
    Friend WithEvents uxUnwrap As System.Windows.Forms.CheckBox
    Friend WithEvents uxDepthStartStep As System.Windows.Forms.CheckBox
    Friend WithEvents uxArrange As System.Windows.Forms.CheckBox
    Friend WithEvents lblPro As System.Windows.Forms.Label
    Friend WithEvents uxContinue As System.Windows.Forms.Button
    Friend WithEvents uxClose As System.Windows.Forms.Button
End Class
