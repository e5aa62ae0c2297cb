Namespace Global.BradeRo.SupportObj.HeadInfo

    ''' <summary>
    ''' A HeadInfo written as one tag text and read back, for the archive and its tagged files.
    ''' </summary>
    Public Module HeadInfoTags

        Public Function BuildTag(ByVal h As HeadInfo) As String
            Throw New NotImplementedException()
        End Function

        Public Function PopulateHeadInfoFromTag(ByVal tagValue As Object) As HeadInfo
            Throw New NotImplementedException()
        End Function

        Public Function ResetHeadInfo1() As HeadInfo
            Throw New NotImplementedException()
        End Function

        Public Function GetHeadInfoDlis(ByVal eflrText As String, ByRef h As HeadInfo) As String
            Throw New NotImplementedException()
        End Function

    End Module

End Namespace
