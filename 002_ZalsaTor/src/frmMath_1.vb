Public Class frmMath_1

    Private Sub uxClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxClose.Click
        Me.Close()
    End Sub

End Class
