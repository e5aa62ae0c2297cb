Public Class frmSpliceCurves

    Private Sub uxClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxClose.Click
        Me.Close()
    End Sub

    Public Sub LookAtLasFile(ByVal path As String, ByVal flag As Boolean)
        Throw New NotImplementedException()
    End Sub

    Public Sub PopulateDataGrid()
        Throw New NotImplementedException()
    End Sub

    Public Sub ShowPlot(ByVal left As Integer, ByVal top As Integer, ByVal height As Integer, ByVal width As Integer)
        Throw New NotImplementedException()
    End Sub

End Class
