''' <summary>
''' Gates the library processes screen behind a typed code: Continue opens it on the main MDI form
''' and closes this form only when the entry matches.
''' </summary>
Public Class frmPassword

    Private Sub uxClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxClose.Click
        Me.Close()
    End Sub

    Private Sub uxContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxContinue.Click

        ' A wrong entry shows no message and leaves the form open for another try or Close.
        If uxPassword.Text = "6659" Then
            My.Forms.MDIForm1.ShowLibraryProcesses1a()
            Me.Close()
        End If
    End Sub

    Private Sub frmPassword_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
