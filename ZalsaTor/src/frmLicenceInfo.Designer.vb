<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLicenceInfo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLicenceInfo))
        Me.uxLicenceStatus = New System.Windows.Forms.Button()
        Me.uxExportUnvalidatedSurety = New System.Windows.Forms.Button()
        Me.uxImportAndApplyValidatedSurety = New System.Windows.Forms.Button()
        Me.uxGroupBox = New System.Windows.Forms.GroupBox()
        Me.uxActivationCode = New System.Windows.Forms.TextBox()
        Me.uxContExport = New System.Windows.Forms.Button()
        Me.uxClose = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.uxTextBox = New System.Windows.Forms.Label()
        Me.uxWebsite = New System.Windows.Forms.Button()
        Me.uxGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'uxLicenceStatus
        '
        Me.uxLicenceStatus.Location = New System.Drawing.Point(504, 9)
        Me.uxLicenceStatus.Margin = New System.Windows.Forms.Padding(4)
        Me.uxLicenceStatus.Name = "uxLicenceStatus"
        Me.uxLicenceStatus.Size = New System.Drawing.Size(202, 28)
        Me.uxLicenceStatus.TabIndex = 1
        Me.uxLicenceStatus.Text = " Licence status"
        Me.uxLicenceStatus.UseVisualStyleBackColor = True
        '
        'uxExportUnvalidatedSurety
        '
        Me.uxExportUnvalidatedSurety.Location = New System.Drawing.Point(504, 45)
        Me.uxExportUnvalidatedSurety.Margin = New System.Windows.Forms.Padding(4)
        Me.uxExportUnvalidatedSurety.Name = "uxExportUnvalidatedSurety"
        Me.uxExportUnvalidatedSurety.Size = New System.Drawing.Size(202, 28)
        Me.uxExportUnvalidatedSurety.TabIndex = 2
        Me.uxExportUnvalidatedSurety.Text = "Create unvalidated surety file"
        Me.uxExportUnvalidatedSurety.UseVisualStyleBackColor = True
        '
        'uxImportAndApplyValidatedSurety
        '
        Me.uxImportAndApplyValidatedSurety.Location = New System.Drawing.Point(504, 81)
        Me.uxImportAndApplyValidatedSurety.Margin = New System.Windows.Forms.Padding(4)
        Me.uxImportAndApplyValidatedSurety.Name = "uxImportAndApplyValidatedSurety"
        Me.uxImportAndApplyValidatedSurety.Size = New System.Drawing.Size(202, 28)
        Me.uxImportAndApplyValidatedSurety.TabIndex = 3
        Me.uxImportAndApplyValidatedSurety.Text = "Import validated surety file"
        Me.uxImportAndApplyValidatedSurety.UseVisualStyleBackColor = True
        '
        'uxGroupBox
        '
        Me.uxGroupBox.Controls.Add(Me.uxActivationCode)
        Me.uxGroupBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxGroupBox.Location = New System.Drawing.Point(4, 257)
        Me.uxGroupBox.Margin = New System.Windows.Forms.Padding(4)
        Me.uxGroupBox.Name = "uxGroupBox"
        Me.uxGroupBox.Padding = New System.Windows.Forms.Padding(4)
        Me.uxGroupBox.Size = New System.Drawing.Size(693, 68)
        Me.uxGroupBox.TabIndex = 7
        Me.uxGroupBox.TabStop = False
        Me.uxGroupBox.Text = "Enter activation code"
        '
        'uxActivationCode
        '
        Me.uxActivationCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxActivationCode.Location = New System.Drawing.Point(8, 23)
        Me.uxActivationCode.Margin = New System.Windows.Forms.Padding(4)
        Me.uxActivationCode.Name = "uxActivationCode"
        Me.uxActivationCode.Size = New System.Drawing.Size(569, 30)
        Me.uxActivationCode.TabIndex = 2
        '
        'uxContExport
        '
        Me.uxContExport.Location = New System.Drawing.Point(469, 359)
        Me.uxContExport.Margin = New System.Windows.Forms.Padding(4)
        Me.uxContExport.Name = "uxContExport"
        Me.uxContExport.Size = New System.Drawing.Size(95, 28)
        Me.uxContExport.TabIndex = 4
        Me.uxContExport.Text = "Continue"
        Me.uxContExport.UseVisualStyleBackColor = True
        Me.uxContExport.Visible = False
        '
        'uxClose
        '
        Me.uxClose.Location = New System.Drawing.Point(584, 359)
        Me.uxClose.Margin = New System.Windows.Forms.Padding(4)
        Me.uxClose.Name = "uxClose"
        Me.uxClose.Size = New System.Drawing.Size(113, 28)
        Me.uxClose.TabIndex = 1
        Me.uxClose.Text = "Cancel/Close"
        Me.uxClose.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'uxTextBox
        '
        Me.uxTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uxTextBox.Location = New System.Drawing.Point(4, 9)
        Me.uxTextBox.Name = "uxTextBox"
        Me.uxTextBox.Size = New System.Drawing.Size(473, 230)
        Me.uxTextBox.TabIndex = 9
        '
        'uxWebsite
        '
        Me.uxWebsite.Location = New System.Drawing.Point(504, 117)
        Me.uxWebsite.Name = "uxWebsite"
        Me.uxWebsite.Size = New System.Drawing.Size(202, 45)
        Me.uxWebsite.TabIndex = 11
        Me.uxWebsite.Text = "Go to ZalsaTor webpage"
        Me.uxWebsite.UseVisualStyleBackColor = True
        '
        'frmLicenceInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(736, 403)
        Me.Controls.Add(Me.uxWebsite)
        Me.Controls.Add(Me.uxContExport)
        Me.Controls.Add(Me.uxTextBox)
        Me.Controls.Add(Me.uxClose)
        Me.Controls.Add(Me.uxGroupBox)
        Me.Controls.Add(Me.uxImportAndApplyValidatedSurety)
        Me.Controls.Add(Me.uxExportUnvalidatedSurety)
        Me.Controls.Add(Me.uxLicenceStatus)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmLicenceInfo"
        Me.Text = "Licence Information"
        Me.uxGroupBox.ResumeLayout(False)
        Me.uxGroupBox.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents uxLicenceStatus As System.Windows.Forms.Button
    Friend WithEvents uxExportUnvalidatedSurety As System.Windows.Forms.Button
    Friend WithEvents uxImportAndApplyValidatedSurety As System.Windows.Forms.Button
    Friend WithEvents uxGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents uxActivationCode As System.Windows.Forms.TextBox
    Friend WithEvents uxClose As System.Windows.Forms.Button
    Friend WithEvents uxContExport As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents uxTextBox As System.Windows.Forms.Label
    Friend WithEvents uxWebsite As System.Windows.Forms.Button
End Class
