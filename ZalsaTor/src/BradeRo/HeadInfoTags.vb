Imports System.Globalization

Namespace Global.BradeRo.SupportObj.HeadInfo

    ''' <summary>
    ''' A HeadInfo written as one tag text and read back, for the archive and its tagged files. A tag
    ''' is a list of "name value" pairs, each ended by a comma, as the tag viewer writes TIFF tags:
    ''' "w_subject wellbore_1.0,w_uwi 100010203004W500,...". Tif.ParseTif splits it into lines.
    ''' </summary>
    Public Module HeadInfoTags

        ''' <summary>
        ''' The value that stands for a missing number, as the tag viewer stores an empty box.
        ''' </summary>
        Private Const NoValue As Double = -999.25

        ''' <summary>
        ''' The tag of the header: its text fields that are not empty and all its numbers (in
        ''' invariant form, as Val reads them back).
        ''' </summary>
        Public Function BuildTag(ByVal h As HeadInfo) As String
            Dim tag As String = Nothing
            For Each pair As String() In TagFields(h)
                If Trim(pair(1)) <> Nothing Then tag &= pair(0) & " " & Trim(pair(1)) & ","
            Next
            Return tag
        End Function

        ''' <summary>
        ''' The fields of a tag, in the order BuildTag writes them, with their values as text.
        ''' </summary>
        Private Function TagFields(ByVal h As HeadInfo) As String()()
            Return New String()() {
                New String() {"w_subject", h.w_subject},
                New String() {"w_subject_area", h.w_subject_area},
                New String() {"w_subject_area_type", h.w_subject_area_type},
                New String() {"w_uwi", h.w_uwi},
                New String() {"w_company_name", h.w_company_name},
                New String() {"w_well_name", h.w_well_name},
                New String() {"w_licence", h.w_licence},
                New String() {"w_prov_state", h.w_prov_state},
                New String() {"w_date", h.w_date},
                New String() {"w_service_company", h.w_service_company},
                New String() {"w_service_description", h.w_service_description},
                New String() {"w_depth_units", h.w_depth_units},
                New String() {"w_top_depth", h.w_top_depth.ToString(CultureInfo.InvariantCulture)},
                New String() {"w_bottom_depth", h.w_bottom_depth.ToString(CultureInfo.InvariantCulture)},
                New String() {"w_base_surface_casing", h.w_base_surface_casing.ToString(CultureInfo.InvariantCulture)},
                New String() {"w_td_logger", h.w_td_logger.ToString(CultureInfo.InvariantCulture)},
                New String() {"w_original_file_name", h.w_original_file_name},
                New String() {"w_description", h.w_description},
                New String() {"w_elev_perm_datum", h.w_elev_perm_datum.ToString(CultureInfo.InvariantCulture)},
                New String() {"w_elev_ref", h.w_elev_ref.ToString(CultureInfo.InvariantCulture)}}
        End Function

        ''' <summary>
        ''' The header written in a tag (a document's w_wellbore property): each line's first word
        ''' names the field, the rest is its value. Fields the tag lacks stay empty.
        ''' </summary>
        Public Function PopulateHeadInfoFromTag(ByVal tagValue As Object) As HeadInfo
            Dim h As HeadInfo = ResetHeadInfo1()
            For Each line As String In BradeRo.Tags.Tif.ParseTif(CStr(tagValue))
                Dim parts() As String = Split(line.Replace(ControlChars.Tab, " "c), " ", 2)
                If parts.Length < 2 Then Continue For
                Dim value As String = Trim(parts(1))
                Select Case parts(0)
                    Case "w_subject" : h.w_subject = value
                    Case "w_subject_area" : h.w_subject_area = value
                    Case "w_subject_area_type" : h.w_subject_area_type = value
                    Case "w_uwi" : h.w_uwi = value
                    Case "w_company_name" : h.w_company_name = value
                    Case "w_well_name" : h.w_well_name = value
                    Case "w_licence" : h.w_licence = value
                    Case "w_prov_state" : h.w_prov_state = value
                    Case "w_date" : h.w_date = value
                    Case "w_service_company" : h.w_service_company = value
                    Case "w_service_description" : h.w_service_description = value
                    Case "w_depth_units" : h.w_depth_units = value
                    Case "w_top_depth" : h.w_top_depth = Val(value)
                    Case "w_bottom_depth" : h.w_bottom_depth = Val(value)
                    Case "w_base_surface_casing" : h.w_base_surface_casing = Val(value)
                    Case "w_td_logger" : h.w_td_logger = Val(value)
                    Case "w_original_file_name" : h.w_original_file_name = value
                    Case "w_description" : h.w_description = value
                    Case "w_elev_perm_datum" : h.w_elev_perm_datum = Val(value)
                    Case "w_elev_ref" : h.w_elev_ref = Val(value)
                End Select
            Next
            Return h
        End Function

        ''' <summary>
        ''' An empty header: no text, and NoValue in the depths, elevations, casing and logger depth
        ''' that a tag carries.
        ''' </summary>
        Public Function ResetHeadInfo1() As HeadInfo
            Dim h As New HeadInfo
            h.w_top_depth = NoValue
            h.w_bottom_depth = NoValue
            h.w_base_surface_casing = NoValue
            h.w_td_logger = NoValue
            h.w_elev_perm_datum = NoValue
            h.w_elev_ref = NoValue
            Return h
        End Function

        ''' <summary>
        ''' Fills h from the text of a DLIS file's records (Tags.DLIS.GetEflr): the ORIGIN set's
        ''' attributes and the VALUES of the PARAMETER set's objects. "ok" when any field was found.
        ''' </summary>
        Public Function GetHeadInfoDlis(ByVal eflrText As String, ByRef h As HeadInfo) As String
            Dim section As String = Nothing
            Dim found As Boolean = False
            For Each line As String In Split(eflrText, vbCrLf)
                If line.StartsWith("~") Then
                    section = line.Substring(1)
                    Continue For
                End If
                ' "object.units value : attribute"
                Dim dot As Integer = line.IndexOf(".")
                Dim colon As Integer = line.LastIndexOf(" : ")
                If dot < 0 OrElse colon < dot Then Continue For
                Dim units As String = Split(line.Substring(dot + 1, colon - dot - 1), " ", 2)(0)
                Dim value As String = Trim(line.Substring(dot + 1 + units.Length, colon - dot - 1 - units.Length))
                Dim key As String = Nothing
                If section = "ORIGIN" Then key = line.Substring(colon + 3)
                If section = "PARAMETER" AndAlso line.Substring(colon + 3) = "VALUES" Then key = line.Substring(0, dot)
                Select Case key
                    Case "WELL-ID", "UWI" : h.w_uwi = value
                    Case "WELL-NAME", "WN" : h.w_well_name = value
                    Case "FIELD-NAME", "FN" : h.w_field = value
                    Case "COMPANY", "CN" : h.w_company_name = value
                    Case "PRODUCER-NAME" : h.w_service_company = value
                    Case "CREATION-TIME", "DATE" : h.w_date = value
                    Case "RUN-NUMBER" : h.w_run_number = value
                    Case "PROV", "STAT" : h.w_prov_state = value
                    Case "LIC" : h.w_licence = value
                    Case "TLI"
                        h.w_top_depth = Val(value)
                        h.w_depth_units = units
                    Case "BLI" : h.w_bottom_depth = Val(value)
                    Case "TDL" : h.w_td_logger = Val(value)
                    Case "CBL" : h.w_base_surface_casing = Val(value)
                    Case "EPD" : h.w_elev_perm_datum = Val(value)
                    Case "EKB" : h.w_elev_ref = Val(value)
                    Case Else : Continue For
                End Select
                found = True
            Next
            If found Then Return "ok"
            Return "...Error: no well information in the DLIS records"
        End Function

    End Module

End Namespace
