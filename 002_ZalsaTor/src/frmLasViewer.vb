Public Class frmLasViewer

    Public Sub OpenMyReader(ByVal path As String)
        Throw New NotImplementedException()
    End Sub

End Class
