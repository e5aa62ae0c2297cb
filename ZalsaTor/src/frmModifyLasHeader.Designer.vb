<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmModifyLasHeader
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.uxSection = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.uxMnemonic = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.uxNewValue = New System.Windows.Forms.TextBox()
        Me.uxContinue = New System.Windows.Forms.Button()
        Me.uxClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(530, 45)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "The value of one mnemonic in one section of the header is changed in every file of the active file list."
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 18)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Section:"
        '
        'uxSection
        '
        Me.uxSection.Location = New System.Drawing.Point(130, 68)
        Me.uxSection.Name = "uxSection"
        Me.uxSection.Size = New System.Drawing.Size(120, 21)
        Me.uxSection.TabIndex = 2
        Me.uxSection.Items.AddRange(New Object() {"~V", "~W", "~C", "~P", "~O"})
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 102)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 18)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Mnemonic:"
        '
        'uxMnemonic
        '
        Me.uxMnemonic.Location = New System.Drawing.Point(130, 100)
        Me.uxMnemonic.Name = "uxMnemonic"
        Me.uxMnemonic.Size = New System.Drawing.Size(120, 20)
        Me.uxMnemonic.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 134)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 18)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "New value:"
        '
        'uxNewValue
        '
        Me.uxNewValue.Location = New System.Drawing.Point(130, 132)
        Me.uxNewValue.Name = "uxNewValue"
        Me.uxNewValue.Size = New System.Drawing.Size(400, 20)
        Me.uxNewValue.TabIndex = 6
        '
        'uxContinue
        '
        Me.uxContinue.Location = New System.Drawing.Point(340, 210)
        Me.uxContinue.Name = "uxContinue"
        Me.uxContinue.Size = New System.Drawing.Size(95, 25)
        Me.uxContinue.TabIndex = 7
        Me.uxContinue.Text = "Continue"
        '
        'uxClose
        '
        Me.uxClose.Location = New System.Drawing.Point(447, 210)
        Me.uxClose.Name = "uxClose"
        Me.uxClose.Size = New System.Drawing.Size(95, 25)
        Me.uxClose.TabIndex = 8
        Me.uxClose.Text = "Close"
        '
        'frmModifyLasHeader
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 250)
        Me.Controls.Add(Me.uxClose)
        Me.Controls.Add(Me.uxContinue)
        Me.Controls.Add(Me.uxNewValue)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.uxMnemonic)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.uxSection)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmModifyLasHeader"
        Me.Text = "Modify LAS heading information"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents uxSection As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents uxMnemonic As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents uxNewValue As System.Windows.Forms.TextBox
    Friend WithEvents uxContinue As System.Windows.Forms.Button
    Friend WithEvents uxClose As System.Windows.Forms.Button
End Class
