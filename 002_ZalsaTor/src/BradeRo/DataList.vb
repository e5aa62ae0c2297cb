Namespace Global.BradeRo.RoutineObj

    ''' <summary>
    ''' The data lines of a LAS file, by row.
    ''' </summary>
    Public Class DataList

        Private lines As New ArrayList

        Public Function GetDataList() As ArrayList
            Return lines
        End Function

        Public Sub ClearDataList()
            lines.Clear()
        End Sub

        Public Sub AddLine(ByVal index As Integer, ByVal line As String)
            Throw New NotImplementedException()
        End Sub

        Public Sub AddLine(ByVal line As String)
            Throw New NotImplementedException()
        End Sub

        Public Function DepthAt(ByVal row As Integer) As Double
            Throw New NotImplementedException()
        End Function

        Public Function DataValueAt(ByVal row As Integer, ByVal col As Integer) As Double
            Throw New NotImplementedException()
        End Function

    End Class

End Namespace
