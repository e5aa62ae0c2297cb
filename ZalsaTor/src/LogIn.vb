''' <summary>
''' Collects a password: OK copies the typed text into MDIForm1.sqlpwd before closing, while Cancel
''' closes without setting it.
''' </summary>
Public Class LogIn

    Private Sub uxOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxOK.Click
        MDIForm1.sqlpwd = uxPassword.Text
        Me.Close()
    End Sub

    Private Sub uxCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxCancel.Click
        Me.Close()
    End Sub

End Class
