Namespace Global.BradeRo.Tags

    ''' <summary>
    ''' The summary tag of a TIFF file, kept in its ImageDescription (tag 270).
    ''' </summary>
    Public Class Tif

        Public Shared Function GetTag270(ByVal path As String) As String
            Throw New NotImplementedException()
        End Function

        Public Shared Function SetTag270(ByVal path As String, ByVal tag270 As String) As String
            Throw New NotImplementedException()
        End Function

        Public Shared Function ParseTif(ByVal tag270 As String) As List(Of String)
            Throw New NotImplementedException()
        End Function

    End Class

    ''' <summary>
    ''' The summary tag of a PDF file, kept in its Info entries.
    ''' </summary>
    Public Class Pdf

        Public Shared Function SetTag(ByVal path As String, ByVal tagName As String, ByVal value As Object) As Boolean
            Throw New NotImplementedException()
        End Function

    End Class

    ''' <summary>
    ''' The storage unit label and the explicitly formatted logical records of a DLIS file.
    ''' </summary>
    Public Class DLIS

        Public Shared Function GetStorageUnitLabel(ByVal buf As Byte()) As String
            Throw New NotImplementedException()
        End Function

        Public Shared Function GetEflr(ByVal buf As Byte(), ByVal pos As Integer) As String
            Throw New NotImplementedException()
        End Function

        Public Shared Function GetEflrCount(ByVal buf As Byte(), ByVal pos As Integer) As Integer
            Throw New NotImplementedException()
        End Function

    End Class

    Public Class PDS

        Public Shared Function getHeadInfoFromPds(ByVal path As String, ByRef h As BradeRo.SupportObj.HeadInfo.HeadInfo) As String
            Throw New NotImplementedException()
        End Function

    End Class

End Namespace

Namespace Global.BradeRo.TOCR

    ''' <summary>
    ''' Date checks for text read from scanned logs.
    ''' </summary>
    Public Class support

        Public Shared Function isValidDateWithDirt(ByVal s As String) As Boolean
            Throw New NotImplementedException()
        End Function

        Public Shared Function validateDate(ByVal s As String) As String
            Throw New NotImplementedException()
        End Function

    End Class

End Namespace
