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
            lines.Insert(index, line)
        End Sub

        Public Sub AddLine(ByVal line As String)
            lines.Add(line)
        End Sub

        ''' <summary>
        ''' The index value (column 0) of a row.
        ''' </summary>
        Public Function DepthAt(ByVal row As Integer) As Double
            Return DataValueAt(0, row)
        End Function

        ''' <summary>
        ''' The value in column col of row row; the columns are parted by spaces.
        ''' </summary>
        Public Function DataValueAt(ByVal col As Integer, ByVal row As Integer) As Double
            Return CDbl(Split(SupportObj.LasFunctions.TrimLine(CStr(lines(row))), " ")(col))
        End Function

    End Class

End Namespace
