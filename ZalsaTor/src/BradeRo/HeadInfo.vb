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

        ''' <summary>
        ''' Reads the header of a LAS 1.2, 2.0 or 3.0 file: ~V (version, wrap, DLM), the ~W lines
        ''' the tools use (in LAS 1.2 the text items hold their value after the colon), the curves
        ''' of ~C (or ~Log_Definition) and the first index value of the data. c_SkipFileFlag is set
        ''' when the file cannot be read as LAS: it does not start with ~V, or has no VERS, no
        ''' curve or no data section, or (below 3.0) a start, stop or step that is not a number. A
        ''' start or stop that is not a number (a LAS 3.0 time or date index) gives -999.25, with
        ''' the text kept in strStart and strStop.
        ''' </summary>
        Public Function GetHeadInfo2(ByVal path As String) As HeadInfo
            Dim h As New HeadInfo
            h.Wrap = "NO" : h.w_version = "" : h.w_dlm = " " : h.strStart = "" : h.strStop = ""
            h.c_SkipFileFlag = True
            Dim curves As New List(Of String)
            Dim section As String = Nothing
            Dim stepText As String = Nothing
            Dim gotData As Boolean = False
            Try
                If path = Nothing OrElse Not IO.File.Exists(path) Then Return h
                For Each raw As String In IO.File.ReadLines(path)
                    Dim line As String = LasFunctions.TrimLine(LasFunctions.TabToSpace(raw))
                    If line = "" OrElse line.StartsWith("#") Then Continue For
                    If line.StartsWith("~") Then
                        If section Is Nothing AndAlso Not line.ToUpper.StartsWith("~V") Then Return h
                        section = SectionOf(line)
                        Continue For
                    End If
                    If section Is Nothing Then Return h
                    If section = "A" Then
                        gotData = True
                        h.DataStart = Val(line.Split(" "c, ","c)(0))
                        Exit For
                    End If
                    Dim left As String = LasFunctions.LftOfColon(line)
                    Dim mnem As String = LasFunctions.LftOfDot(left).Trim.ToUpper
                    Dim unit As String = LasFunctions.LftOfSpace(LasFunctions.RtOfDot(left))
                    Dim value As String = LasFunctions.RtOfSpace(LasFunctions.RtOfDot(left)).Trim
                    If section = "V" Then
                        If mnem = "VERS" Then h.w_version = value
                        If mnem = "WRAP" Then h.Wrap = value.ToUpper
                        If mnem = "DLM" Then
                            h.w_dlm = value
                            If value.ToUpper = "SPACE" Then h.w_dlm = " "
                            If value.ToUpper = "TAB" Then h.w_dlm = "tab"
                            If value.ToUpper = "COMMA" Then h.w_dlm = ","
                        End If
                    ElseIf section = "W" Then
                        If mnem = "STEP" Then stepText = value
                        If mnem = "STRT" Then h.w_depth_units = unit.ToLower
                        If TextItemAfterColon(h.w_version, mnem) Then
                            value = LasFunctions.RtOfColon(line).Trim
                        End If
                        ReadWellLine(h, mnem, value)
                    ElseIf section = "C" Then
                        curves.Add(LasFunctions.LftOfDot(left).Trim & "." & unit)
                    End If
                Next
            Catch ex As Exception
                Return h
            End Try
            h.Curves = String.Join(",", curves)
            h.NumCurves = curves.Count - 1
            Dim numbers As Boolean = Number(stepText, h.DepthStep)
            h.w_indexIsString = Not Number(h.strStart, h.DepthStart)
            If h.w_indexIsString Then h.DepthStart = -999.25
            If Not Number(h.strStop, h.DepthStop) Then h.DepthStop = -999.25 : numbers = False
            numbers = numbers AndAlso Not h.w_indexIsString
            Dim indexUnit As String = h.w_depth_units
            If curves.Count > 0 Then indexUnit = LasFunctions.RtOfDot(curves(0)).ToLower
            h.Time = h.w_indexIsString OrElse Array.IndexOf(New String() {"s", "sec", "ms", "min", "h", "hr", "d", "day"}, indexUnit) >= 0
            h.c_SkipFileFlag = h.w_version = "" OrElse curves.Count = 0 OrElse Not gotData OrElse (Not numbers AndAlso Not h.w_version Like "3*")
            Return h
        End Function

        ''' <summary>
        ''' V, W, C (also ~Log_Definition; not ~Core_...), A (also ~Log_Data) or X for the others.
        ''' </summary>
        Private Function SectionOf(ByVal line As String) As String
            Dim s As String = line.ToUpper
            If s Like "~V*" Then Return "V"
            If s Like "~W*" Then Return "W"
            If s Like "~LOG_DEFINITION*" OrElse (s Like "~C*" AndAlso Not s Like "~CORE*") Then Return "C"
            If s Like "~A*" OrElse s Like "~LOG_DATA*" Then Return "A"
            Return "X"
        End Function

        ''' <summary>
        ''' True where a ~W item keeps its value after the colon: in LAS 1.x, every mnemonic but
        ''' STRT, STOP, STEP and NULL.
        ''' </summary>
        Public Function TextItemAfterColon(ByVal version As String, ByVal mnem As String) As Boolean
            Return version Like "1.*" AndAlso Array.IndexOf({"STRT", "STOP", "STEP", "NULL"}, mnem.ToUpper) < 0
        End Function

        Private Sub ReadWellLine(ByRef h As HeadInfo, ByVal mnem As String, ByVal value As String)
            Select Case mnem
                Case "STRT" : h.strStart = value
                Case "STOP" : h.strStop = value
                Case "NULL" : h.NullValue = value
                Case "COMP" : h.w_company_name = value
                Case "WELL" : h.w_well_name = value
                Case "FLD" : h.w_field = value
                Case "LOC" : h.w_loc = value
                Case "PROV", "STAT" : h.w_prov_state = value
                Case "CNTY" : h.w_county = value
                Case "CTRY" : h.w_country = value
                Case "SRVC" : h.w_service_company = value
                Case "DATE" : h.w_date = value
                Case "UWI" : h.w_uwi = value
                Case "API" : h.w_api = value
                Case "LIC" : h.w_licence = value
                Case "LATI", "LAT" : h.w_lat = value
                Case "LONG", "LON" : h.w_long = value
                Case "GDAT" : h.w_gdat = value
                Case "X" : h.w_x = value
                Case "Y" : h.w_y = value
                Case "HZCS" : h.w_hzcs = value
                Case "EPD" : h.w_elev_perm_datum = Val(value)
                Case "EREF" : h.w_elev_ref = Val(value)
                Case "RUN" : h.w_run_number = value
                Case "TOWN", "TWP" : h.w_town = value
                Case "RANG", "RNG", "RGE" : h.w_range = value
                Case "SECT", "SEC" : h.w_sec = value
            End Select
        End Sub

        ''' <summary>
        ''' A number written with a dot, whatever the culture.
        ''' </summary>
        Private Function Number(ByVal text As String, ByRef d As Double) As Boolean
            Return Double.TryParse(text, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, d)
        End Function

    End Module

End Namespace
