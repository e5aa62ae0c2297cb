''' <summary>
''' Opens as a fixed-size child window of MDIForm1 and sets the public cancelProcess flag to True
''' when Button1 is clicked or the form starts closing; nothing here sets it back to False.
''' </summary>
Friend Class frmTimer

    Public cancelProcess As Boolean = False

    Private Sub frmTimer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MdiParent = My.Forms.MDIForm1
        Me.Height = 150
        Me.Width = 517
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        cancelProcess = True
    End Sub

    Private Sub Form_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        cancelProcess = True
    End Sub
End Class
