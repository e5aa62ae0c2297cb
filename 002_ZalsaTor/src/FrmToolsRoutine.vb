Imports BradeRo.SupportObj

Public Class FrmToolsRoutine

    Private Sub uxClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxClose.Click
        Me.Close()
    End Sub

    Public Function V4_ExtractCurves(ByVal path As String, ByVal headInfo1 As HeadInfo.HeadInfo, ByVal curves() As String) As String
        Throw New NotImplementedException()
    End Function

End Class
