<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChangeExtension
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtInput = New System.Windows.Forms.TextBox()
        Me.uxNewExtension = New System.Windows.Forms.TextBox()
        Me.uxChangeDLM = New System.Windows.Forms.ComboBox()
        Me.uxReplaceCharInFileNames = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.uxOldChar = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.uxNewChar = New System.Windows.Forms.TextBox()
        Me.uxTemp2Location = New System.Windows.Forms.TextBox()
        Me.uxContinue = New System.Windows.Forms.Button()
        Me.uxClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(590, 80)
        Me.Label2.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 95)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(300, 18)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Files in the active file list:"
        '
        'txtInput
        '
        Me.txtInput.Location = New System.Drawing.Point(12, 116)
        Me.txtInput.Name = "txtInput"
        Me.txtInput.Size = New System.Drawing.Size(590, 150)
        Me.txtInput.TabIndex = 2
        Me.txtInput.Multiline = True
        Me.txtInput.ReadOnly = True
        Me.txtInput.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtInput.WordWrap = False
        '
        'uxNewExtension
        '
        Me.uxNewExtension.Location = New System.Drawing.Point(170, 280)
        Me.uxNewExtension.Name = "uxNewExtension"
        Me.uxNewExtension.Size = New System.Drawing.Size(80, 20)
        Me.uxNewExtension.TabIndex = 3
        Me.uxNewExtension.Visible = False
        '
        'uxChangeDLM
        '
        Me.uxChangeDLM.Location = New System.Drawing.Point(170, 280)
        Me.uxChangeDLM.Name = "uxChangeDLM"
        Me.uxChangeDLM.Size = New System.Drawing.Size(120, 21)
        Me.uxChangeDLM.TabIndex = 4
        Me.uxChangeDLM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.uxChangeDLM.Items.AddRange(New Object() {"TAB", "SPACE", "COMMA"})
        Me.uxChangeDLM.Visible = False
        '
        'uxReplaceCharInFileNames
        '
        Me.uxReplaceCharInFileNames.Location = New System.Drawing.Point(12, 272)
        Me.uxReplaceCharInFileNames.Name = "uxReplaceCharInFileNames"
        Me.uxReplaceCharInFileNames.Size = New System.Drawing.Size(400, 50)
        Me.uxReplaceCharInFileNames.TabIndex = 5
        Me.uxReplaceCharInFileNames.Visible = False
        Me.uxReplaceCharInFileNames.Controls.Add(Me.Label3)
        Me.uxReplaceCharInFileNames.Controls.Add(Me.uxOldChar)
        Me.uxReplaceCharInFileNames.Controls.Add(Me.Label4)
        Me.uxReplaceCharInFileNames.Controls.Add(Me.uxNewChar)
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(10, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 18)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Replace"
        '
        'uxOldChar
        '
        Me.uxOldChar.Location = New System.Drawing.Point(75, 18)
        Me.uxOldChar.Name = "uxOldChar"
        Me.uxOldChar.Size = New System.Drawing.Size(40, 20)
        Me.uxOldChar.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(125, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 18)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "with"
        '
        'uxNewChar
        '
        Me.uxNewChar.Location = New System.Drawing.Point(170, 18)
        Me.uxNewChar.Name = "uxNewChar"
        Me.uxNewChar.Size = New System.Drawing.Size(40, 20)
        Me.uxNewChar.TabIndex = 9
        '
        'uxTemp2Location
        '
        Me.uxTemp2Location.Location = New System.Drawing.Point(12, 330)
        Me.uxTemp2Location.Name = "uxTemp2Location"
        Me.uxTemp2Location.Size = New System.Drawing.Size(400, 20)
        Me.uxTemp2Location.TabIndex = 10
        '
        'uxContinue
        '
        Me.uxContinue.Location = New System.Drawing.Point(412, 365)
        Me.uxContinue.Name = "uxContinue"
        Me.uxContinue.Size = New System.Drawing.Size(90, 25)
        Me.uxContinue.TabIndex = 11
        Me.uxContinue.Text = "Continue"
        '
        'uxClose
        '
        Me.uxClose.Location = New System.Drawing.Point(512, 365)
        Me.uxClose.Name = "uxClose"
        Me.uxClose.Size = New System.Drawing.Size(90, 25)
        Me.uxClose.TabIndex = 12
        Me.uxClose.Text = "Close"
        '
        'frmChangeExtension
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(620, 400)
        Me.Controls.Add(Me.uxClose)
        Me.Controls.Add(Me.uxContinue)
        Me.Controls.Add(Me.uxTemp2Location)
        Me.Controls.Add(Me.uxReplaceCharInFileNames)
        Me.Controls.Add(Me.uxChangeDLM)
        Me.Controls.Add(Me.uxNewExtension)
        Me.Controls.Add(Me.txtInput)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Name = "frmChangeExtension"
        Me.Text = "Change file extensions"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtInput As System.Windows.Forms.TextBox
    Friend WithEvents uxNewExtension As System.Windows.Forms.TextBox
    Friend WithEvents uxChangeDLM As System.Windows.Forms.ComboBox
    Friend WithEvents uxReplaceCharInFileNames As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents uxOldChar As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents uxNewChar As System.Windows.Forms.TextBox
    Friend WithEvents uxTemp2Location As System.Windows.Forms.TextBox
    Friend WithEvents uxContinue As System.Windows.Forms.Button
    Friend WithEvents uxClose As System.Windows.Forms.Button
End Class
