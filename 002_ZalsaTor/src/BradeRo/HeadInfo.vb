Namespace Global.BradeRo.SupportObj.HeadInfo

    ''' <summary>
    ''' The header of one LAS file, as GetHeadInfo2 reads it.
    ''' </summary>
    Public Structure HeadInfo
        Public c_SkipFileFlag As Boolean
        Public Curves As String
        Public DataStart As Double
        Public DepthStart As Double
        Public DepthStep As Double
        Public DepthStop As Double
        Public NullValue As String
        Public NumCurves As Integer
        Public strStart As String
        Public strStop As String
        Public Time As Boolean
        Public w_api As String
        Public w_base_surface_casing As Double
        Public w_bottom_depth As Double
        Public w_company_name As String
        Public w_country As String
        Public w_county As String
        Public w_date As String
        Public w_depth_units As String
        Public w_description As String
        Public w_dlm As String
        Public w_edition As String
        Public w_elev_perm_datum As Double
        Public w_elev_ref As Double
        Public w_field As String
        Public w_file_ext As String
        Public w_gdat As String
        Public w_hzcs As String
        Public w_indexIsString As Boolean
        Public w_lat As String
        Public w_licence As String
        Public w_loc As String
        Public w_long As String
        Public w_original_file_name As String
        Public w_prov_state As String
        Public w_range As String
        Public w_rmf As String
        Public w_rmft As String
        Public w_rmft_units As String
        Public w_run_number As String
        Public w_sec As String
        Public w_service_company As String
        Public w_service_description As String
        Public w_sort_dls As String
        Public w_subject As String
        Public w_subject_area As String
        Public w_subject_area_type As String
        Public w_tag As String
        Public w_td_logger As Double
        Public w_top_depth As Double
        Public w_town As String
        Public w_uwi As String
        Public w_uwi_ks As String
        Public w_version As String
        Public w_well_name As String
        Public w_x As String
        Public w_y As String
        Public Wrap As String
    End Structure

    ''' <summary>
    ''' How one curve is drawn on the splice plot.
    ''' </summary>
    Public Structure PlotCurves
        Public Color As String
        Public CurveIndex As Integer
        Public CurveName As String
        Public [Left] As Double
        Public LineStyle As String
        Public LineWidth As String
        Public [Log] As Boolean
        Public [Null] As String
        Public [Right] As Double
        Public ShiftLabel As Integer
        Public Track As String
        Public WrapMode As String
    End Structure

    Public Module HeadInfoFunctions

        Public Function GetHeadInfo2(ByVal path As String) As HeadInfo
            Throw New NotImplementedException()
        End Function

    End Module

End Namespace
