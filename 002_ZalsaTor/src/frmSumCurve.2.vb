Partial Public Class frmSumCurve

    Private Sub uxContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Throw New NotImplementedException()
    End Sub

End Class
