Namespace Global.BradeRo.SupportObj

    ''' <summary>
    ''' The active file list. Every New WellList sees the one list of the program.
    ''' </summary>
    Public Class WellList

        Private Shared wells As New ArrayList

        Public Function GetWellList() As ArrayList
            Return wells
        End Function

        Public Sub AddWell(ByVal path As String)
            wells.Add(path)
        End Sub

        Public Sub ReplaceWell(ByVal index As Integer, ByVal path As String)
            wells(index) = path
        End Sub

        Public Sub ClearWellList()
            wells.Clear()
        End Sub

    End Class

End Namespace
