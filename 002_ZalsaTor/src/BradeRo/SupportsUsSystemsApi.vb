Namespace Global.BradeRo.SupportObj

    Public Class SupportsUsSystemsApi

        Public Shared Function AddTagStructured(ByVal path As String, ByVal prefix As String, ByVal lengthOfRefNum As Integer, ByRef h As HeadInfo.HeadInfo) As String
            Throw New NotImplementedException()
        End Function

    End Class

End Namespace
