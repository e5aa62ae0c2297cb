Imports BradeRo.SupportObj

Namespace Global.BradeRo.RoutineObj

    ''' <summary>
    ''' Routine changes to a LAS file: depth start, stop and step, intervals, LAS 3.0 to 2.0,
    ''' header values and well identifiers.
    ''' </summary>
    Public Class Std1

        Public Shared Function DepthStartStep(ByVal path As String, ByVal h As HeadInfo.HeadInfo, ByVal text As String, ByVal f1 As Boolean, ByVal f2 As Boolean, ByVal newStep As String, ByVal f3 As Boolean, ByVal n1 As Integer, ByVal n2 As Integer) As String
            Throw New NotImplementedException()
        End Function

        Public Shared Function ExtractLasInterval1(ByVal path As String, ByVal startDepth As String, ByVal stopDepth As String, ByVal h As HeadInfo.HeadInfo) As String
            Throw New NotImplementedException()
        End Function

        Public Shared Function Las3ToLas2(ByVal path As String, ByVal h As HeadInfo.HeadInfo, ByVal line As String, ByVal desc As String) As String
            Throw New NotImplementedException()
        End Function

        Public Shared Function FindReplace(ByVal path As String, ByVal section As String, ByVal mnemonic As String, ByVal findValue As String, ByVal replaceValue As String) As String
            Throw New NotImplementedException()
        End Function

        Public Shared Function GetAPIFromFileName(ByVal s As String) As String
            Throw New NotImplementedException()
        End Function

        Public Shared Function UWI_Wizard1(ByVal s As String, Optional ByVal mode As Integer = 0) As String
            Throw New NotImplementedException()
        End Function

    End Class

End Namespace
