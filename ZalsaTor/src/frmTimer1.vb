''' <summary>
''' Shows as a child of MDIForm1 and records a cancel request in the public cancelProcess flag,
''' which the button or closing the form sets and nothing here clears.
''' </summary>
Friend Class frmTimer1

    Public cancelProcess As Boolean = False

    Private Sub frmTimer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MdiParent = My.Forms.MDIForm1
        Me.Height = 150
        Me.Width = 517

    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        cancelProcess = True
    End Sub

    Private Sub Form_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing the form also counts as a cancel request, so the flag reads True even without a
        ' button click.
        cancelProcess = True
    End Sub
End Class
