<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChangeIndexCurve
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.UxClose = New System.Windows.Forms.Button
        Me.UxExecute = New System.Windows.Forms.Button
        Me.uxFilePath = New System.Windows.Forms.TextBox
        Me.UxBrowse = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RdBtnAddIndex = New System.Windows.Forms.RadioButton
        Me.RdBtnSelectIndex = New System.Windows.Forms.RadioButton
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.UxNote = New System.Windows.Forms.Button
        Me.uxIndexComments = New System.Windows.Forms.Label
        Me.UxNewStep = New System.Windows.Forms.TextBox
        Me.UxNewIndexCurve = New System.Windows.Forms.TextBox
        Me.UxPossibleCrvs = New System.Windows.Forms.ListBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.18868!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(63, 7)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(977, 57)
        Me.Label1.TabIndex = 0
        '
        'UxClose
        '
        Me.UxClose.Location = New System.Drawing.Point(889, 614)
        Me.UxClose.Margin = New System.Windows.Forms.Padding(4)
        Me.UxClose.Name = "UxClose"
        Me.UxClose.Size = New System.Drawing.Size(151, 28)
        Me.UxClose.TabIndex = 7
        Me.UxClose.Text = "Close/Cancel"
        Me.UxClose.UseVisualStyleBackColor = True
        '
        'UxExecute
        '
        Me.UxExecute.Location = New System.Drawing.Point(701, 614)
        Me.UxExecute.Margin = New System.Windows.Forms.Padding(4)
        Me.UxExecute.Name = "UxExecute"
        Me.UxExecute.Size = New System.Drawing.Size(148, 28)
        Me.UxExecute.TabIndex = 8
        Me.UxExecute.Text = "Execute"
        Me.UxExecute.UseVisualStyleBackColor = True
        '
        'uxFilePath
        '
        Me.uxFilePath.Location = New System.Drawing.Point(68, 170)
        Me.uxFilePath.Margin = New System.Windows.Forms.Padding(4)
        Me.uxFilePath.Name = "uxFilePath"
        Me.uxFilePath.Size = New System.Drawing.Size(471, 22)
        Me.uxFilePath.TabIndex = 10
        '
        'UxBrowse
        '
        Me.UxBrowse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UxBrowse.Location = New System.Drawing.Point(560, 167)
        Me.UxBrowse.Margin = New System.Windows.Forms.Padding(4)
        Me.UxBrowse.Name = "UxBrowse"
        Me.UxBrowse.Size = New System.Drawing.Size(100, 28)
        Me.UxBrowse.TabIndex = 11
        Me.UxBrowse.Text = "Browse"
        Me.UxBrowse.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.150944!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(72, 146)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(305, 17)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Step #1: Select file using 'browse' button"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.18868!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(68, 64)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(972, 72)
        Me.Label6.TabIndex = 13
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(450, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(36, 20)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "OR"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.GroupBox1.Controls.Add(Me.RdBtnAddIndex)
        Me.GroupBox1.Controls.Add(Me.RdBtnSelectIndex)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(72, 196)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(729, 62)
        Me.GroupBox1.TabIndex = 19
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Step #2"
        '
        'RdBtnAddIndex
        '
        Me.RdBtnAddIndex.AutoSize = True
        Me.RdBtnAddIndex.Location = New System.Drawing.Point(543, 24)
        Me.RdBtnAddIndex.Name = "RdBtnAddIndex"
        Me.RdBtnAddIndex.Size = New System.Drawing.Size(147, 22)
        Me.RdBtnAddIndex.TabIndex = 20
        Me.RdBtnAddIndex.Text = "Add index curve"
        Me.RdBtnAddIndex.UseVisualStyleBackColor = True
        '
        'RdBtnSelectIndex
        '
        Me.RdBtnSelectIndex.AutoSize = True
        Me.RdBtnSelectIndex.Checked = True
        Me.RdBtnSelectIndex.Location = New System.Drawing.Point(32, 23)
        Me.RdBtnSelectIndex.Name = "RdBtnSelectIndex"
        Me.RdBtnSelectIndex.Size = New System.Drawing.Size(339, 22)
        Me.RdBtnSelectIndex.TabIndex = 19
        Me.RdBtnSelectIndex.TabStop = True
        Me.RdBtnSelectIndex.Text = "Select desired index curve from list beloe"
        Me.RdBtnSelectIndex.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.150944!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(479, 263)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(221, 30)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Step #3: Set step value."
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.UxNote)
        Me.GroupBox2.Controls.Add(Me.uxIndexComments)
        Me.GroupBox2.Controls.Add(Me.UxNewStep)
        Me.GroupBox2.Controls.Add(Me.UxNewIndexCurve)
        Me.GroupBox2.Controls.Add(Me.UxPossibleCrvs)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Location = New System.Drawing.Point(44, 264)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1037, 350)
        Me.GroupBox2.TabIndex = 20
        Me.GroupBox2.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.150944!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(453, 22)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(98, 17)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Index Curve:"
        '
        'UxNote
        '
        Me.UxNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.830189!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UxNote.Location = New System.Drawing.Point(762, 251)
        Me.UxNote.Margin = New System.Windows.Forms.Padding(4)
        Me.UxNote.Name = "UxNote"
        Me.UxNote.Size = New System.Drawing.Size(219, 68)
        Me.UxNote.TabIndex = 20
        Me.UxNote.Text = "Re: DATE and TIME curves"
        Me.UxNote.UseVisualStyleBackColor = True
        '
        'uxIndexComments
        '
        Me.uxIndexComments.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.830189!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxIndexComments.Location = New System.Drawing.Point(439, 99)
        Me.uxIndexComments.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.uxIndexComments.Name = "uxIndexComments"
        Me.uxIndexComments.Size = New System.Drawing.Size(528, 148)
        Me.uxIndexComments.TabIndex = 19
        Me.uxIndexComments.Text = "Label7"
        '
        'UxNewStep
        '
        Me.UxNewStep.BackColor = System.Drawing.SystemColors.Window
        Me.UxNewStep.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UxNewStep.Location = New System.Drawing.Point(480, 297)
        Me.UxNewStep.Margin = New System.Windows.Forms.Padding(4)
        Me.UxNewStep.Name = "UxNewStep"
        Me.UxNewStep.Size = New System.Drawing.Size(180, 22)
        Me.UxNewStep.TabIndex = 18
        Me.UxNewStep.Text = "0"
        '
        'UxNewIndexCurve
        '
        Me.UxNewIndexCurve.Location = New System.Drawing.Point(456, 47)
        Me.UxNewIndexCurve.Margin = New System.Windows.Forms.Padding(4)
        Me.UxNewIndexCurve.Name = "UxNewIndexCurve"
        Me.UxNewIndexCurve.Size = New System.Drawing.Size(405, 22)
        Me.UxNewIndexCurve.TabIndex = 17
        '
        'UxPossibleCrvs
        '
        Me.UxPossibleCrvs.FormattingEnabled = True
        Me.UxPossibleCrvs.ItemHeight = 16
        Me.UxPossibleCrvs.Location = New System.Drawing.Point(23, 22)
        Me.UxPossibleCrvs.Margin = New System.Windows.Forms.Padding(4)
        Me.UxPossibleCrvs.Name = "UxPossibleCrvs"
        Me.UxPossibleCrvs.Size = New System.Drawing.Size(365, 308)
        Me.UxPossibleCrvs.TabIndex = 16
        '
        'frmChangeIndexCurve
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ClientSize = New System.Drawing.Size(1092, 727)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.UxBrowse)
        Me.Controls.Add(Me.uxFilePath)
        Me.Controls.Add(Me.UxExecute)
        Me.Controls.Add(Me.UxClose)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmChangeIndexCurve"
        Me.Text = "Step #2:"
        Me.TransparencyKey = System.Drawing.Color.Transparent
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents UxClose As System.Windows.Forms.Button
    Friend WithEvents UxExecute As System.Windows.Forms.Button
    Friend WithEvents uxFilePath As System.Windows.Forms.TextBox
    Friend WithEvents UxBrowse As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RdBtnAddIndex As System.Windows.Forms.RadioButton
    Friend WithEvents RdBtnSelectIndex As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents UxNote As System.Windows.Forms.Button
    Friend WithEvents uxIndexComments As System.Windows.Forms.Label
    Friend WithEvents UxNewStep As System.Windows.Forms.TextBox
    Friend WithEvents UxNewIndexCurve As System.Windows.Forms.TextBox
    Friend WithEvents UxPossibleCrvs As System.Windows.Forms.ListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
