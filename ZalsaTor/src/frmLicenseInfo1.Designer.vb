<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLicenseInfo1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLicenseInfo1))
        Me.Label1 = New System.Windows.Forms.Label
        Me.labelName = New System.Windows.Forms.Label
        Me.labelEmail = New System.Windows.Forms.Label
        Me.uxName = New System.Windows.Forms.TextBox
        Me.uxCancel = New System.Windows.Forms.Button
        Me.uxContinue = New System.Windows.Forms.Button
        Me.uxEmail = New System.Windows.Forms.TextBox
        Me.uxComments = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.uxDoNotShowAgain = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(30, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(621, 107)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Label1"
        '
        'labelName
        '
        Me.labelName.AutoSize = True
        Me.labelName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelName.Location = New System.Drawing.Point(124, 139)
        Me.labelName.Name = "labelName"
        Me.labelName.Size = New System.Drawing.Size(48, 18)
        Me.labelName.TabIndex = 1
        Me.labelName.Text = "Name"
        '
        'labelEmail
        '
        Me.labelEmail.AutoSize = True
        Me.labelEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelEmail.Location = New System.Drawing.Point(66, 172)
        Me.labelEmail.Name = "labelEmail"
        Me.labelEmail.Size = New System.Drawing.Size(106, 18)
        Me.labelEmail.TabIndex = 3
        Me.labelEmail.Text = "Email address:"
        '
        'uxName
        '
        Me.uxName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxName.Location = New System.Drawing.Point(184, 136)
        Me.uxName.Name = "uxName"
        Me.uxName.Size = New System.Drawing.Size(467, 24)
        Me.uxName.TabIndex = 4
        '
        'uxCancel
        '
        Me.uxCancel.Location = New System.Drawing.Point(650, 412)
        Me.uxCancel.Name = "uxCancel"
        Me.uxCancel.Size = New System.Drawing.Size(120, 23)
        Me.uxCancel.TabIndex = 7
        Me.uxCancel.Text = "Cancel/Close"
        Me.uxCancel.UseVisualStyleBackColor = True
        '
        'uxContinue
        '
        Me.uxContinue.Location = New System.Drawing.Point(544, 412)
        Me.uxContinue.Name = "uxContinue"
        Me.uxContinue.Size = New System.Drawing.Size(100, 23)
        Me.uxContinue.TabIndex = 8
        Me.uxContinue.Text = "Continue"
        Me.uxContinue.UseVisualStyleBackColor = True
        '
        'uxEmail
        '
        Me.uxEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxEmail.Location = New System.Drawing.Point(184, 166)
        Me.uxEmail.Name = "uxEmail"
        Me.uxEmail.Size = New System.Drawing.Size(467, 24)
        Me.uxEmail.TabIndex = 10
        '
        'uxComments
        '
        Me.uxComments.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxComments.Location = New System.Drawing.Point(184, 215)
        Me.uxComments.Multiline = True
        Me.uxComments.Name = "uxComments"
        Me.uxComments.Size = New System.Drawing.Size(467, 130)
        Me.uxComments.TabIndex = 13
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(92, 218)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 18)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Comments:"
        '
        'uxDoNotShowAgain
        '
        Me.uxDoNotShowAgain.AutoSize = True
        Me.uxDoNotShowAgain.Location = New System.Drawing.Point(19, 414)
        Me.uxDoNotShowAgain.Name = "uxDoNotShowAgain"
        Me.uxDoNotShowAgain.Size = New System.Drawing.Size(209, 21)
        Me.uxDoNotShowAgain.TabIndex = 15
        Me.uxDoNotShowAgain.Text = "Do not show this form again."
        Me.uxDoNotShowAgain.UseVisualStyleBackColor = True
        '
        'frmLicenseInfo1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(798, 449)
        Me.Controls.Add(Me.uxDoNotShowAgain)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.uxComments)
        Me.Controls.Add(Me.uxEmail)
        Me.Controls.Add(Me.uxContinue)
        Me.Controls.Add(Me.uxCancel)
        Me.Controls.Add(Me.uxName)
        Me.Controls.Add(Me.labelEmail)
        Me.Controls.Add(Me.labelName)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmLicenseInfo1"
        Me.Text = "Free trial of BradeRo-Pro"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents labelName As System.Windows.Forms.Label
    Friend WithEvents labelEmail As System.Windows.Forms.Label
    Friend WithEvents uxName As System.Windows.Forms.TextBox
    Friend WithEvents uxCancel As System.Windows.Forms.Button
    Friend WithEvents uxContinue As System.Windows.Forms.Button
    Friend WithEvents uxEmail As System.Windows.Forms.TextBox
    Friend WithEvents uxComments As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents uxDoNotShowAgain As System.Windows.Forms.CheckBox
End Class
