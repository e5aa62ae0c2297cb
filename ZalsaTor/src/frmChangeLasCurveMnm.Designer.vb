<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChangeLasCurveMnm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmChangeLasCurveMnm))
        Me.Button1 = New System.Windows.Forms.Button
        Me.uxPreserveOriginalCurve = New System.Windows.Forms.CheckBox
        Me.uxScript = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.uxClose = New System.Windows.Forms.Button
        Me.uxBrowse = New System.Windows.Forms.Button
        Me.uxTablePath = New System.Windows.Forms.TextBox
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Button3 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.uxLookUpTbl = New System.Windows.Forms.Button
        Me.uxDirect = New System.Windows.Forms.Button
        Me.uxdirectMethod = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.uxSaveFile = New System.Windows.Forms.Button
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.Label4 = New System.Windows.Forms.Label
        Me.uxWithDepthColumn = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(428, 426)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(103, 24)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "Continue"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'uxPreserveOriginalCurve
        '
        Me.uxPreserveOriginalCurve.AutoSize = True
        Me.uxPreserveOriginalCurve.Location = New System.Drawing.Point(28, 123)
        Me.uxPreserveOriginalCurve.Name = "uxPreserveOriginalCurve"
        Me.uxPreserveOriginalCurve.Size = New System.Drawing.Size(558, 19)
        Me.uxPreserveOriginalCurve.TabIndex = 3
        Me.uxPreserveOriginalCurve.Text = "Preserve original curve name in a comment line (NOTE: leave unchecked when conver" & _
            "ting Cyrillic)"
        Me.uxPreserveOriginalCurve.UseVisualStyleBackColor = True
        '
        'uxScript
        '
        Me.uxScript.Location = New System.Drawing.Point(28, 269)
        Me.uxScript.Multiline = True
        Me.uxScript.Name = "uxScript"
        Me.uxScript.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.uxScript.Size = New System.Drawing.Size(598, 150)
        Me.uxScript.TabIndex = 0
        Me.uxScript.TabStop = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(24, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(522, 112)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Label1"
        '
        'uxClose
        '
        Me.uxClose.Location = New System.Drawing.Point(538, 426)
        Me.uxClose.Name = "uxClose"
        Me.uxClose.Size = New System.Drawing.Size(87, 23)
        Me.uxClose.TabIndex = 8
        Me.uxClose.Text = "Close"
        Me.uxClose.UseVisualStyleBackColor = True
        '
        'uxBrowse
        '
        Me.uxBrowse.Location = New System.Drawing.Point(542, 228)
        Me.uxBrowse.Name = "uxBrowse"
        Me.uxBrowse.Size = New System.Drawing.Size(73, 26)
        Me.uxBrowse.TabIndex = 5
        Me.uxBrowse.Text = "Browse"
        Me.uxBrowse.UseVisualStyleBackColor = True
        '
        'uxTablePath
        '
        Me.uxTablePath.Location = New System.Drawing.Point(28, 228)
        Me.uxTablePath.Multiline = True
        Me.uxTablePath.Name = "uxTablePath"
        Me.uxTablePath.Size = New System.Drawing.Size(509, 35)
        Me.uxTablePath.TabIndex = 0
        Me.uxTablePath.TabStop = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(431, 145)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(105, 25)
        Me.Button3.TabIndex = 0
        Me.Button3.TabStop = False
        Me.Button3.Text = "Example table"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(24, 209)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(164, 15)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Use browse button to get file:"
        '
        'uxLookUpTbl
        '
        Me.uxLookUpTbl.Location = New System.Drawing.Point(125, 40)
        Me.uxLookUpTbl.Name = "uxLookUpTbl"
        Me.uxLookUpTbl.Size = New System.Drawing.Size(146, 33)
        Me.uxLookUpTbl.TabIndex = 1
        Me.uxLookUpTbl.Text = """Look-up table"" method"
        Me.uxLookUpTbl.UseVisualStyleBackColor = True
        Me.uxLookUpTbl.Visible = False
        '
        'uxDirect
        '
        Me.uxDirect.Location = New System.Drawing.Point(277, 40)
        Me.uxDirect.Name = "uxDirect"
        Me.uxDirect.Size = New System.Drawing.Size(134, 33)
        Me.uxDirect.TabIndex = 2
        Me.uxDirect.Text = """Direct"" method"
        Me.uxDirect.UseVisualStyleBackColor = True
        Me.uxDirect.Visible = False
        '
        'uxdirectMethod
        '
        Me.uxdirectMethod.Location = New System.Drawing.Point(520, 94)
        Me.uxdirectMethod.Name = "uxdirectMethod"
        Me.uxdirectMethod.Size = New System.Drawing.Size(105, 25)
        Me.uxdirectMethod.TabIndex = 0
        Me.uxdirectMethod.TabStop = False
        Me.uxdirectMethod.Text = "Help video"
        Me.uxdirectMethod.UseVisualStyleBackColor = True
        Me.uxdirectMethod.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(38, 431)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(220, 15)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Edit text as desired..then click continue."
        '
        'uxSaveFile
        '
        Me.uxSaveFile.Location = New System.Drawing.Point(277, 426)
        Me.uxSaveFile.Margin = New System.Windows.Forms.Padding(2)
        Me.uxSaveFile.Name = "uxSaveFile"
        Me.uxSaveFile.Size = New System.Drawing.Size(81, 25)
        Me.uxSaveFile.TabIndex = 6
        Me.uxSaveFile.Text = "Save file"
        Me.uxSaveFile.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(27, 149)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(384, 23)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "NOTE: Output automatically includes the first column (usually depth)"
        Me.Label4.Visible = False
        '
        'uxWithDepthColumn
        '
        Me.uxWithDepthColumn.AutoSize = True
        Me.uxWithDepthColumn.Checked = True
        Me.uxWithDepthColumn.CheckState = System.Windows.Forms.CheckState.Checked
        Me.uxWithDepthColumn.Location = New System.Drawing.Point(28, 175)
        Me.uxWithDepthColumn.Name = "uxWithDepthColumn"
        Me.uxWithDepthColumn.Size = New System.Drawing.Size(293, 19)
        Me.uxWithDepthColumn.TabIndex = 17
        Me.uxWithDepthColumn.Text = "Automatically include first column (usually depth) "
        Me.uxWithDepthColumn.UseVisualStyleBackColor = True
        Me.uxWithDepthColumn.Visible = False
        '
        'frmChangeLasCurveMnm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(106.0!, 106.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(642, 467)
        Me.Controls.Add(Me.uxWithDepthColumn)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.uxSaveFile)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.uxdirectMethod)
        Me.Controls.Add(Me.uxDirect)
        Me.Controls.Add(Me.uxLookUpTbl)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.uxTablePath)
        Me.Controls.Add(Me.uxBrowse)
        Me.Controls.Add(Me.uxClose)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.uxScript)
        Me.Controls.Add(Me.uxPreserveOriginalCurve)
        Me.Controls.Add(Me.Button1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmChangeLasCurveMnm"
        Me.Text = "Change Las Curve Mnemonics"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents uxPreserveOriginalCurve As System.Windows.Forms.CheckBox
    Friend WithEvents uxScript As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents uxClose As System.Windows.Forms.Button
    Friend WithEvents uxBrowse As System.Windows.Forms.Button
    Friend WithEvents uxTablePath As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents uxLookUpTbl As System.Windows.Forms.Button
    Friend WithEvents uxDirect As System.Windows.Forms.Button
    Friend WithEvents uxdirectMethod As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents uxSaveFile As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents uxWithDepthColumn As System.Windows.Forms.CheckBox
End Class
