Imports BradeRo.SupportObj

Namespace Global.BradeRo.RoutineObj

    ''' <summary>
    ''' Standard passes over a LAS file: scan, unwrap and wrap.
    ''' </summary>
    Public Class Std

        Public Shared Function Scan(ByVal path As String, ByVal arg2 As String, ByVal flag As Boolean, ByVal h As HeadInfo.HeadInfo) As String
            Throw New NotImplementedException()
        End Function

        Public Shared Function UnwrapFile(ByVal path As String, ByVal h As HeadInfo.HeadInfo, ByVal message As String) As String
            Throw New NotImplementedException()
        End Function

        Public Shared Function WrapFile(ByVal path As String, ByVal h As HeadInfo.HeadInfo, ByVal message As String) As String
            Throw New NotImplementedException()
        End Function

    End Class

End Namespace
