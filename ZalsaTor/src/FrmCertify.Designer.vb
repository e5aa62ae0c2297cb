<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCertify
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Public WithEvents chkSuppressWarnings As System.Windows.Forms.CheckBox
    Public WithEvents Label1 As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCertify))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkSuppressWarnings = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.uxLabel = New System.Windows.Forms.Label()
        Me.uxRemoveFilesWthErrsFromInputList = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.uXDateWithTime = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.UxExecute = New System.Windows.Forms.Button()
        Me.UxClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'chkSuppressWarnings
        '
        Me.chkSuppressWarnings.BackColor = System.Drawing.SystemColors.Menu
        Me.chkSuppressWarnings.Checked = True
        Me.chkSuppressWarnings.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSuppressWarnings.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSuppressWarnings.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSuppressWarnings.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSuppressWarnings.Location = New System.Drawing.Point(12, 226)
        Me.chkSuppressWarnings.Name = "chkSuppressWarnings"
        Me.chkSuppressWarnings.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSuppressWarnings.Size = New System.Drawing.Size(175, 28)
        Me.chkSuppressWarnings.TabIndex = 1
        Me.chkSuppressWarnings.Text = "Suppress warnings"
        Me.chkSuppressWarnings.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(26, 202)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(491, 22)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Note: Certify results are located in C:\BradeRo\BradeRo.log "
        '
        'uxLabel
        '
        Me.uxLabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxLabel.Location = New System.Drawing.Point(58, 12)
        Me.uxLabel.Name = "uxLabel"
        Me.uxLabel.Size = New System.Drawing.Size(756, 36)
        Me.uxLabel.TabIndex = 6
        '
        'uxRemoveFilesWthErrsFromInputList
        '
        Me.uxRemoveFilesWthErrsFromInputList.AutoSize = True
        Me.uxRemoveFilesWthErrsFromInputList.Location = New System.Drawing.Point(199, 230)
        Me.uxRemoveFilesWthErrsFromInputList.Name = "uxRemoveFilesWthErrsFromInputList"
        Me.uxRemoveFilesWthErrsFromInputList.Size = New System.Drawing.Size(269, 20)
        Me.uxRemoveFilesWthErrsFromInputList.TabIndex = 2
        Me.uxRemoveFilesWthErrsFromInputList.Text = "Remove files with errors from input list"
        Me.uxRemoveFilesWthErrsFromInputList.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(693, 12)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(92, 34)
        Me.Button1.TabIndex = 0
        Me.Button1.TabStop = False
        Me.Button1.Text = "Help"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'uXDateWithTime
        '
        Me.uXDateWithTime.AutoSize = True
        Me.uXDateWithTime.Location = New System.Drawing.Point(393, 148)
        Me.uXDateWithTime.Margin = New System.Windows.Forms.Padding(2)
        Me.uXDateWithTime.Name = "uXDateWithTime"
        Me.uXDateWithTime.Size = New System.Drawing.Size(294, 20)
        Me.uXDateWithTime.TabIndex = 0
        Me.uXDateWithTime.TabStop = False
        Me.uXDateWithTime.Text = "The ""DATE"" line must include a time value"
        Me.uXDateWithTime.UseVisualStyleBackColor = True
        Me.uXDateWithTime.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(393, 127)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(157, 16)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Optional Requirements:"
        Me.Label2.Visible = False
        '
        'UxExecute
        '
        Me.UxExecute.Location = New System.Drawing.Point(512, 226)
        Me.UxExecute.Name = "UxExecute"
        Me.UxExecute.Size = New System.Drawing.Size(120, 31)
        Me.UxExecute.TabIndex = 3
        Me.UxExecute.Text = "Excecute"
        Me.UxExecute.UseVisualStyleBackColor = True
        '
        'UxClose
        '
        Me.UxClose.Location = New System.Drawing.Point(649, 226)
        Me.UxClose.Name = "UxClose"
        Me.UxClose.Size = New System.Drawing.Size(125, 28)
        Me.UxClose.TabIndex = 4
        Me.UxClose.Text = "Close window"
        Me.UxClose.UseVisualStyleBackColor = True
        '
        'FrmCertify
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Menu
        Me.ClientSize = New System.Drawing.Size(802, 278)
        Me.Controls.Add(Me.UxClose)
        Me.Controls.Add(Me.UxExecute)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.uXDateWithTime)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.uxRemoveFilesWthErrsFromInputList)
        Me.Controls.Add(Me.uxLabel)
        Me.Controls.Add(Me.chkSuppressWarnings)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmCertify"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Certify: Determine if files meets LAS 1.2, LAS 2.0 and LAS 3.0 specifications. "
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents uxLabel As System.Windows.Forms.Label
    Friend WithEvents uxRemoveFilesWthErrsFromInputList As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents uXDateWithTime As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents UxExecute As System.Windows.Forms.Button
    Friend WithEvents UxClose As System.Windows.Forms.Button
End Class
