<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMiberixFilters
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMiberixFilters))
        Me.uxExecute = New System.Windows.Forms.Button
        Me.uxCancel = New System.Windows.Forms.Button
        Me.uxFilterInfo = New System.Windows.Forms.Button
        Me.chkStartStep = New System.Windows.Forms.CheckBox
        Me.txtDeptStep = New System.Windows.Forms.TextBox
        Me.chkSetStep = New System.Windows.Forms.CheckBox
        Me.uxRadHarmonicFilter = New System.Windows.Forms.RadioButton
        Me.uxRadBoxFilter = New System.Windows.Forms.RadioButton
        Me.SuspendLayout()
        '
        'uxExecute
        '
        Me.uxExecute.Location = New System.Drawing.Point(524, 282)
        Me.uxExecute.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.uxExecute.Name = "uxExecute"
        Me.uxExecute.Size = New System.Drawing.Size(116, 34)
        Me.uxExecute.TabIndex = 2
        Me.uxExecute.Text = "Continue"
        Me.uxExecute.UseVisualStyleBackColor = True
        '
        'uxCancel
        '
        Me.uxCancel.Location = New System.Drawing.Point(669, 283)
        Me.uxCancel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.uxCancel.Name = "uxCancel"
        Me.uxCancel.Size = New System.Drawing.Size(119, 33)
        Me.uxCancel.TabIndex = 3
        Me.uxCancel.Text = "Cancel"
        Me.uxCancel.UseVisualStyleBackColor = True
        '
        'uxFilterInfo
        '
        Me.uxFilterInfo.Enabled = False
        Me.uxFilterInfo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxFilterInfo.Location = New System.Drawing.Point(571, 69)
        Me.uxFilterInfo.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.uxFilterInfo.Name = "uxFilterInfo"
        Me.uxFilterInfo.Size = New System.Drawing.Size(217, 27)
        Me.uxFilterInfo.TabIndex = 25
        Me.uxFilterInfo.Text = "Information on filter"
        Me.uxFilterInfo.UseVisualStyleBackColor = True
        '
        'chkStartStep
        '
        Me.chkStartStep.AutoSize = True
        Me.chkStartStep.Checked = True
        Me.chkStartStep.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkStartStep.Enabled = False
        Me.chkStartStep.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkStartStep.Location = New System.Drawing.Point(75, 37)
        Me.chkStartStep.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkStartStep.Name = "chkStartStep"
        Me.chkStartStep.Size = New System.Drawing.Size(434, 23)
        Me.chkStartStep.TabIndex = 11
        Me.chkStartStep.Text = "Check start depth and step on all files and fix as needed"
        Me.chkStartStep.UseVisualStyleBackColor = True
        '
        'txtDeptStep
        '
        Me.txtDeptStep.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txtDeptStep.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDeptStep.Location = New System.Drawing.Point(392, 69)
        Me.txtDeptStep.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtDeptStep.Name = "txtDeptStep"
        Me.txtDeptStep.Size = New System.Drawing.Size(147, 26)
        Me.txtDeptStep.TabIndex = 13
        '
        'chkSetStep
        '
        Me.chkSetStep.AutoSize = True
        Me.chkSetStep.Checked = True
        Me.chkSetStep.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSetStep.Enabled = False
        Me.chkSetStep.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSetStep.Location = New System.Drawing.Point(76, 69)
        Me.chkSetStep.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.chkSetStep.Name = "chkSetStep"
        Me.chkSetStep.Size = New System.Drawing.Size(268, 23)
        Me.chkSetStep.TabIndex = 12
        Me.chkSetStep.Text = "Set depth step on all LAS files to:"
        Me.chkSetStep.UseVisualStyleBackColor = True
        '
        'uxRadHarmonicFilter
        '
        Me.uxRadHarmonicFilter.AutoSize = True
        Me.uxRadHarmonicFilter.Location = New System.Drawing.Point(195, 140)
        Me.uxRadHarmonicFilter.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.uxRadHarmonicFilter.Name = "uxRadHarmonicFilter"
        Me.uxRadHarmonicFilter.Size = New System.Drawing.Size(117, 21)
        Me.uxRadHarmonicFilter.TabIndex = 33
        Me.uxRadHarmonicFilter.Text = "Harmonic filter"
        Me.uxRadHarmonicFilter.UseVisualStyleBackColor = True
        '
        'uxRadBoxFilter
        '
        Me.uxRadBoxFilter.AutoSize = True
        Me.uxRadBoxFilter.Checked = True
        Me.uxRadBoxFilter.Location = New System.Drawing.Point(195, 112)
        Me.uxRadBoxFilter.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.uxRadBoxFilter.Name = "uxRadBoxFilter"
        Me.uxRadBoxFilter.Size = New System.Drawing.Size(80, 21)
        Me.uxRadBoxFilter.TabIndex = 32
        Me.uxRadBoxFilter.TabStop = True
        Me.uxRadBoxFilter.Text = "Box filter"
        Me.uxRadBoxFilter.UseVisualStyleBackColor = True
        '
        'frmMiberixFilters
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(879, 332)
        Me.Controls.Add(Me.uxRadHarmonicFilter)
        Me.Controls.Add(Me.uxRadBoxFilter)
        Me.Controls.Add(Me.uxCancel)
        Me.Controls.Add(Me.uxFilterInfo)
        Me.Controls.Add(Me.uxExecute)
        Me.Controls.Add(Me.chkStartStep)
        Me.Controls.Add(Me.txtDeptStep)
        Me.Controls.Add(Me.chkSetStep)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "frmMiberixFilters"
        Me.Text = "frmMiberixFilters"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents uxExecute As System.Windows.Forms.Button
    Friend WithEvents uxCancel As System.Windows.Forms.Button
    Friend WithEvents uxFilterInfo As System.Windows.Forms.Button
    Friend WithEvents chkStartStep As System.Windows.Forms.CheckBox
    Friend WithEvents txtDeptStep As System.Windows.Forms.TextBox
    Friend WithEvents chkSetStep As System.Windows.Forms.CheckBox
    Friend WithEvents uxRadHarmonicFilter As System.Windows.Forms.RadioButton
    Friend WithEvents uxRadBoxFilter As System.Windows.Forms.RadioButton
End Class
