' Steps through the active well file list one file per Continue click. For each file it reads well
' header metadata according to the file extension and shows each field in its own text box: TIFF
' tag 270 for tif, the w_wellbore info entry for pdf, logical records for dlis, the PDS header for
' pds, and for any other extension the w_wellbore custom document property read through DSOFile.
' The user can edit the boxes and write them back with SaveTag. SaveTag sets PDF info entries,
' rewrites TIFF tag 270, or, for dlis, renames the file into the archive under a reference number
' and copies it to a ready-for-archiving folder. State carries across clicks in II, the list
' index, and in tempFile, the path last shown or chosen, which Save Tag writes to.
Imports BradeRo.SupportObj.LasFunctions
Imports System.IO
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports Acrobat
Imports Microsoft.Win32
Imports System.Data.OleDb
Imports BradeRo.SupportObj.HeadInfo
Imports System.Xml.Serialization
Imports BradeRo.Tags
Imports BradeRo.SupportObj.WellList
Imports BradeRo.RoutineObj
Imports DSOFile

Friend Class frmViewSummaryTag
    Inherits System.Windows.Forms.Form
#Region "Declarations"
    Public jsObj As Object
    ''' <summary>
    ''' Index into the well list of the next file to show. It starts at 0, is kept between Continue
    ''' clicks and only ever grows in this form.
    ''' </summary>
    Dim II As Long
    Dim temp() As String
    Dim sFileType As String
    Dim tmpAlias() As String
    Dim i, j, K As Short
    Dim InProcessFlg As Boolean = False
    Dim Message As String
    ''' <summary>
    ''' Path of the file currently shown. Set by cmdContinue_Click and uxSaveToDifferentFile_Click,
    ''' and passed to SaveTag by the Save Tag button.
    ''' </summary>
    Dim tempFile As String
    Dim sFile As String
    Dim NumCrvs As Short
    Dim tCrvMn(151) As String
    Dim DataString() As String
    Dim CurveLine(101) As String
    Dim Part As String
    Dim IsVisible As Boolean = False
    Dim oCustProp As CustomProperty
    Dim sName As String
    Dim sTmp As String
    Dim sValueText As String
    Dim vValue As Object
    Dim fOpenReadOnly As Boolean
    Private m_oDocumentProps As DSOFile.OleDocumentProperties
    Private Const c_strGlobalFileFilter As String = "All Office Files|*.doc;*.txt;*.las;*.docx;*.docm;*.dot;*.dotx;" & _
"*.xls;*.xlsx;*.xlsm;*.xlsb;*.xla;*xlam;*.ppt;*.pptx;*.pptm;*.vsd;*.mpp|All Files|*.*"
#End Region

    ''' <summary>
    ''' Resets the file name box and pins the form to 854 by 475 at the top-left corner of its
    ''' parent area.
    ''' </summary>
    Private Sub frmViewMetaData_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        InProcessFlg = False
        uxFileName.Text = Nothing
        Me.Height = 475
        Me.Width = 854
        Me.Top = 0
        Me.Left = 0
        Me.BringToFront()
    End Sub

    ''' <summary>
    ''' Each click shows the file at index II and then advances II. A Nothing entry, the end of the
    ''' list, or the InProcess branch leads to Done, which refreshes the list and closes the form.
    ''' </summary>
    Private Sub cmdContinue_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdContinue.Click
        Dim File As String
        Dim files() As String
        Dim fname As String
        Dim objWellList As New BradeRo.SupportObj.WellList
        If InProcessFlg Then GoTo InProcess

StartOver:
        Message = Nothing
        ' An empty list ends the click without touching II or closing the form.
        If objWellList.GetWellList().Count = 0 Then
            MessageBox.Show("No files in active file list!")
            Exit Sub
        End If

        'clear all info in window before getting info from active file
        Dim ctl1 As System.Windows.Forms.Control = New System.Windows.Forms.Control()
        ' Boxes are cleared so fields missing from this file's metadata do not keep the previous
        ' file's values. Me.Controls holds only the form's direct children, so text boxes inside
        ' containers are not visited here.
        For Each ctl1 In Me.Controls
            If TypeOf ctl1 Is TextBox Then
                Dim txt As TextBox = CType(ctl1, System.Windows.Forms.TextBox)
                txt.Text = String.Empty
            End If
        Next

        ' From here any runtime error jumps to err1, which reports, logs tempFile and restarts at
        ' StartOver.
        On Error GoTo err1
        File = objWellList.GetWellList(II)
        ' A Nothing entry counts as the end of the list and goes straight to the closing steps.
        If File = Nothing Then GoTo Done

        ' Clearing the attributes to Normal removes read-only and hidden flags so the later tag
        ' writes are not refused.
        SetAttr(File, vbNormal)
        tempFile = File
        Message = tempFile
        ' The name is the text after the last backslash and the type the text after the last dot.
        ' For example "C:\logs\a.b.tif" gives "a.b.tif" and "tif". A name without a dot yields the
        ' whole path as its type and falls to the document properties branch.
        files = Split(tempFile, "\", -1)
        fname = files(UBound(files))
        uxFileName.Text = fname
        temp = Split(tempFile, ".", -1)
        sFileType = temp(UBound(temp))

        ' get well info
        If sFileType.ToLower = "tif" Then ' Good! Well info stored in tif header
            ViewTifTags(tempFile)
        ElseIf sFileType.ToLower = "pdf" Then ' Good! Well info stored in pdf document header 
            View_PDF_metadata(tempFile)
        ElseIf sFileType.ToLower = "dlis" Then
            View_Dlis_metadata(tempFile)
        ElseIf sFileType.ToLower = "pds" Then ' Good! Well info stored in pds tag 128
            View_Pds_metadata(tempFile)
        Else ' for office appliation word, excel, power point...Better? Well info stored as custom tag = w_wellbore
            ViewDocumentProperties(tempFile)
        End If

        'finished
        InProcessFlg = False
        ' II advances only after a view finishes, so the next click shows the next entry.
        II += 1 ' read next file from file list
        Exit Sub

InProcess:  ' refuse to show next if in middle of processing a file
        Dim ctl As System.Windows.Forms.Control
        For Each ctl In Me.Controls
            If TypeOf ctl Is TextBox Then
                ctl.Text = Nothing
            End If
        Next

        ' Advances only while a later entry exists. With a count of 3, II values 0 and 1 step on
        ' and restart, while II 2 logs the finishing message and falls into Done.
        If II < objWellList.GetWellList().Count - 1 Then
            II += 1 '     read next file from file list
            PutInLogFile(Message)
            Application.DoEvents()
            GoTo StartOver
        Else
            Message &= ControlChars.CrLf & "  " & TimeOfDay & "    ...Done!..Exit WordPad program to continue. "
            PutInLogFile(Message)
        End If
' Closing steps: clear the name boxes, signal completion, refresh the well list through
' UpdateWellList, then close this form.
Done:
        uxFileName.Text = Nothing
        uxOrigFileName.Text = Nothing
        Beep()
        MsgBox("done")
        If Not UpdateWellList() Then
            MessageBox.Show("...ERROR!..Problems updating file list")
        End If
        Me.Close()
        Exit Sub
' After reporting, control returns to StartOver with II unchanged.
err1:
        MessageBox.Show("Error ... skip file ... file not specified or too large")
        PutInLogFile(tempFile & " Error: file not specified or too large")
        GoTo StartOver
    End Sub

    ''' <summary>
    ''' Reads the text of TIFF tag 270 (ImageDescription), lets Tif.ParseTif split it into lines of
    ''' the form "key value", and routes each known key to its box. Unknown keys are ignored.
    ''' </summary>
    Sub ViewTifTags(ByVal tempfile As String)
        Dim tagsList As New List(Of String)
        tagsList = Tif.ParseTif(BradeRo.Tags.Tif.GetTag270(tempfile))
        Try
            'reformat the original_tag270 tag to populate the text boxes
            For Each line As String In tagsList
                ' Tabs are made spaces so a tab or a space may separate key and value. Split with
                ' a limit of 2 keeps spaces inside the value, so "w_well_name<Tab>ABC 12" gives
                ' key "w_well_name" and value "ABC 12". A line with no separator is skipped.
                line = Trim(line)
                line = line.Replace(ControlChars.Tab, " "c)
                Dim parts() As String = Split(line, " ", 2)
                If parts.Length > 1 Then
                    Select Case parts(0)
                        Case "w_original_tag" : uxOriginalTag.Text = parts(1)
                        Case "w_company_name" : uxComp.Text = parts(1)
                        Case "w_service_company" : uxServiceComp.Text = parts(1)
                        ' Both spellings of the permanent datum key fill the same box. UWI values
                        ' are upper-cased for display.
                        Case "w_elev_per_datum", "w_elev_perm_datum" : uxElevPD.Text = parts(1)
                        Case "w_elev_ref" : uxElevRef.Text = parts(1)
                        Case "w_well_name" : uxWell.Text = parts(1)
                        Case "w_subject" : uxSubject.Text = parts(1)
                        Case "w_subject_area" : uxSubjectArea.Text = parts(1)
                        Case "w_uwi" : uxUWI.Text = parts(1).ToUpper
                        Case "w_licence" : uxLIC.Text = parts(1)
                        Case "w_prov_state" : uxProvState.Text = parts(1)
                        Case "w_date" : uxDate.Text = parts(1)
                        Case "w_subject_area_type" : uxSubjectAreaType.Text = parts(1)
                        Case "w_top_depth" : uxTop.Text = parts(1)
                        Case "w_bottom_depth" : uxBottom.Text = parts(1)
                        Case "w_description" : uxDescription.Text = parts(1)
                        Case "w_service_description" : uxServiceDescription.Text = parts(1)
                        Case "w_base_surface_casing" : uxCasing.Text = parts(1)
                        Case "w_depth_units" : uxUnits.Text = parts(1)
                        Case "w_original_file_name" : uxOrigFileName.Text = parts(1)
                        Case Else
                    End Select
                End If
            Next
        Catch ex As Exception
            MessageBox.Show("tag not found")
        End Try
    End Sub


    ''' <summary>
    ''' Fills a freshly reset HeadInfo from the PDS file, splits its identifier into API and UWI,
    ''' and copies every field to the boxes.
    ''' </summary>
    Sub View_Pds_metadata(ByVal tempfile As String)
        Dim headInfo1 As BradeRo.SupportObj.HeadInfo.HeadInfo
        headInfo1 = BradeRo.SupportObj.HeadInfo.ResetHeadInfo1()

        ' get headinfo from pds file 
        Dim status As String = PDS.getHeadInfoFromPds(tempfile, headInfo1)
        ' A status containing "Err" is shown, but display continues with whatever the header
        ' holds.
        If status Like "*Err*" Then
            MessageBox.Show(status)
        End If

        'since we got w_uwi above: But first.. we will override w_uwi from pds tag 128
        'and w_api according to orig isa file, toolbox ,"manager", item 10 otherwise leave as is
        '  this is to separate UWI from API
        headInfo1.w_api = headInfo1.w_uwi
        headInfo1.w_uwi = BradeRo.RoutineObj.Std1.UWI_Wizard1(headInfo1.w_uwi, 0)
        If headInfo1.w_uwi Like "Err*" Then headInfo1.w_uwi = headInfo1.w_api

        'assign to text box
        uxSubjectArea.Text = headInfo1.w_subject_area
        uxUWI.Text = headInfo1.w_uwi
        uxComp.Text = headInfo1.w_company_name
        uxWell.Text = headInfo1.w_well_name
        uxServiceComp.Text = headInfo1.w_service_company
        uxServiceDescription.Text = headInfo1.w_service_description
        uxSubject.Text = headInfo1.w_subject
        uxSubjectArea.Text = headInfo1.w_subject_area
        uxSubjectAreaType.Text = headInfo1.w_subject_area_type
        uxDescription.Text = headInfo1.w_description
        uxOrigFileName.Text = headInfo1.w_original_file_name
        uxLIC.Text = headInfo1.w_licence
        uxProvState.Text = headInfo1.w_prov_state
        uxDate.Text = headInfo1.w_date
        uxTop.Text = headInfo1.w_top_depth
        uxBottom.Text = headInfo1.w_bottom_depth
        uxUnits.Text = headInfo1.w_depth_units
        uxCasing.Text = headInfo1.w_base_surface_casing
        uxElevPD.Text = headInfo1.w_elev_perm_datum
        uxElevRef.Text = headInfo1.w_elev_ref
        uxTdLogger.Text = headInfo1.w_td_logger
    End Sub
    ''' <summary>
    ''' Uses the Acrobat COM objects to open the PDF hidden and read its "w_wellbore" document info
    ''' entry. That single string holds the same "key value" lines as the TIFF tag, so Tif.ParseTif
    ''' and the same key routing are reused.
    ''' </summary>
    Sub View_PDF_metadata(ByVal tempfile As String)

        Dim AVDoc As Acrobat.CAcroAVDoc = Nothing
        Dim PDDoc As Acrobat.CAcroPDDoc = Nothing
        Dim tagsList As New List(Of String)
        ' declare a variable. for to acess adobe database
        ' as a result of CreateObject, the return will be an adobe document database
        PDDoc = CType(CreateObject("AcroExch.PDDoc"), CAcroPDDoc)

        ' this command creates an instance of acrobat, that is a new process
        Dim AcroApp As Acrobat.AcroApp = New Acrobat.AcroApp
        ' this command open the pdf file, at this momment the file is member of the adobe database
        Dim rc As Boolean = PDDoc.Open(tempfile)
        '  this command make the addobe application invisible
        CType(AcroApp, Acrobat.CAcroApp).Hide()

        ' this command creates a Document object
        ' this commad openthe file on the acrobat window and moves the adobe file
        AVDoc = CType(PDDoc.OpenAVDoc(tempfile), Acrobat.CAcroAVDoc)

        ' If the view document is not valid, tagsList stays empty and the loop below fills
        ' nothing.
        If AVDoc.IsValid() Then
            PDDoc = CType(AVDoc.GetPDDoc(), Acrobat.CAcroPDDoc)
            'show the wellbore tag in the subject area field
            uxSubjectArea.Text = PDDoc.GetInfo("w_wellbore")
            ' Get Subject info
            tagsList = Tif.ParseTif(PDDoc.GetInfo("w_wellbore"))
            PDDoc.Close()
        End If ' end of if

        Try
            'reformat the original_tag270 tag to populate the text boxes
            For Each line As String In tagsList
                line = Trim(line)
                line = line.Replace(ControlChars.Tab, " "c)
                Dim parts() As String = Split(line, " ", 2)
                If parts.Length > 1 Then
                    Select Case parts(0)
                        Case "w_original_tag" : uxOriginalTag.Text = parts(1)
                        Case "w_company_name" : uxComp.Text = parts(1)
                        Case "w_service_company" : uxServiceComp.Text = parts(1)
                        Case "w_elev_per_datum", "w_elev_perm_datum" : uxElevPD.Text = parts(1)
                        Case "w_elev_ref" : uxElevRef.Text = parts(1)
                        Case "w_well_name" : uxWell.Text = parts(1)
                        Case "w_subject" : uxSubject.Text = parts(1)
                        Case "w_subject_area" : uxSubjectArea.Text = parts(1)
                        Case "w_uwi" : uxUWI.Text = parts(1).ToUpper
                        Case "w_licence" : uxLIC.Text = parts(1)
                        Case "w_prov_state" : uxProvState.Text = parts(1)
                        Case "w_date" : uxDate.Text = parts(1)
                        Case "w_subject_area_type" : uxSubjectAreaType.Text = parts(1)
                        Case "w_top_depth" : uxTop.Text = parts(1)
                        Case "w_bottom_depth" : uxBottom.Text = parts(1)
                        Case "w_description" : uxDescription.Text = parts(1)
                        Case "w_service_description" : uxServiceDescription.Text = parts(1)
                        Case "w_base_surface_casing" : uxCasing.Text = parts(1)
                        Case "w_depth_units" : uxUnits.Text = parts(1)
                        Case "w_original_file_name" : uxOrigFileName.Text = parts(1)
                        Case Else
                    End Select
                End If
            Next
        Catch ex As Exception
            MessageBox.Show("tag not found")
        End Try
    End Sub

    ''' <summary>
    ''' Reads the whole DLIS file into memory, walks its records from byte 80 collecting text from
    ''' DLIS.GetEflr into Result, and parses that text into a HeadInfo. Fixed subject values and the
    ''' alias-table subject area type are added before the fields are shown.
    ''' </summary>
    Private Sub View_Dlis_metadata(ByVal tempFile)
        Dim Pos As Integer
        Dim EflrCount As Integer
        Dim Result As String
        Dim buf() As Byte = Nothing
        Dim Msg As String
        'read whole file first
        Try
            ' On a read failure the message is shown and buf stays Nothing.
            buf = My.Computer.FileSystem.ReadAllBytes(tempFile)
        Catch ex As Exception
            MessageBox.Show("Error ... skip file ... file not specified or too large")
        End Try

        Result = Nothing
        Msg = DLIS.GetStorageUnitLabel(buf)
        ' A storage unit label error is logged and shown, but the scan below still runs.
        If Msg Like "*ERROR*" Then
            Message = Msg
            PutInLogFile(Message)
            MessageBox.Show("error reading file")
        End If

        ' Scanning starts at byte 80, just past the 80-byte storage unit label read above.
        Pos = 80
Scan:   'remove undefined attributes
        ' Hex gives no leading zero, so the byte 01 is compared as "1". When bytes Pos+2 and Pos+3
        ' are FF and 01, four bytes are skipped before the record is read.
        If Hex(buf(Pos + 2)) = "FF" And Hex(buf(Pos + 3)) = "1" Then
            EflrCount = 4
            Pos = Pos + EflrCount
        End If

        'pick up informaiton from various eflrs 
        If Hex(Pos + 2) <> "FF" Then
            Result = Result + DLIS.GetEflr(buf, Pos)
            ' GetEflrCount supplies the length to step over. The loop repeats until Pos reaches
            ' the last byte index, so a zero length would keep Pos from advancing.
            Pos = Pos + DLIS.GetEflrCount(buf, Pos)
        End If
        If Pos < buf.Length - 1 Then GoTo Scan

        'copy the first few lines of curve section to hd
        Result &= ControlChars.CrLf & "~A"

        'get logical header information from Dlis database
        Dim w_subject_area_type As String()
        Dim aliasTable(,) As String = New String(50, 50) {}

        'intialize head to empty 
        Dim headInfo1 As New BradeRo.SupportObj.HeadInfo.HeadInfo

        'put common info here
        headInfo1.w_file_ext = "dlis"

        'read info from the logical file
        If GetHeadInfoDlis(Result, headInfo1) = "ok" Then
        Else
        End If

        'put remaining items here
        headInfo1.w_subject = "wellbore_1.0"

        'find the subject area type
        aliasTable = ReadAliasTable()
        w_subject_area_type = GetSubjectAreaType(aliasTable, headInfo1)

        headInfo1.w_subject_area = "logs"

        ' GetSubjectAreaType returns an array, and element 1 is taken as the subject area type.
        headInfo1.w_subject_area_type = w_subject_area_type(1)
        headInfo1.w_original_file_name = FileNameWExt(tempFile)

        ' The UWI is reformatted here without the PDS path's fallback, so whatever UWI_Wizard1
        ' returns is shown.
        headInfo1.w_uwi = BradeRo.RoutineObj.Std1.UWI_Wizard1(headInfo1.w_uwi, 0)

        'assign to text box
        uxSubjectArea.Text = headInfo1.w_subject_area
        uxUWI.Text = headInfo1.w_uwi
        uxComp.Text = headInfo1.w_company_name
        uxWell.Text = headInfo1.w_well_name
        uxServiceComp.Text = headInfo1.w_service_company
        uxSubject.Text = headInfo1.w_subject
        uxSubjectArea.Text = headInfo1.w_subject_area
        uxSubjectAreaType.Text = headInfo1.w_subject_area_type
        uxDescription.Text = headInfo1.w_description
        uxOrigFileName.Text = headInfo1.w_original_file_name
        uxLIC.Text = headInfo1.w_licence
        uxProvState.Text = headInfo1.w_prov_state
        uxDate.Text = headInfo1.w_date
        uxTop.Text = headInfo1.w_top_depth
        uxBottom.Text = headInfo1.w_bottom_depth
        uxUnits.Text = headInfo1.w_depth_units
        uxCasing.Text = headInfo1.w_base_surface_casing
        uxElevPD.Text = headInfo1.w_elev_perm_datum
        uxElevRef.Text = headInfo1.w_elev_ref
        uxTdLogger.Text = headInfo1.w_td_logger
    End Sub

    Private Sub cmdEnd_Click()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the file through DSOFile, read-only when there is no write access. It scans the custom
    ''' properties for "w_wellbore", parses that value with PopulateHeadInfoFromTag and fills the
    ''' boxes. A file without that property leaves the boxes as cleared by cmdContinue_Click.
    ''' </summary>
    Function ViewDocumentProperties(ByVal activeFile As String) As Boolean
        Dim atr As Integer
        Dim Dout As String = Nothing
        Dim Result As String = Nothing
        Dim headInfo1 As BradeRo.SupportObj.HeadInfo.HeadInfo

        ' this shows what properries are in the document
        m_oDocumentProps = Nothing
        m_oDocumentProps = New OleDocumentProperties
        Dim oCustProp As CustomProperty
        Dim fOpenReadOnly As Boolean
        'get headInfo
        sFile = activeFile
        atr = GetAttr(activeFile)

        m_oDocumentProps.Open(sFile, fOpenReadOnly, dsoFileOpenOptions.dsoOptionOpenReadOnlyIfNoWriteAccess)
        Message = Result
        For Each oCustProp In m_oDocumentProps.CustomProperties
            Select Case oCustProp.Name
                Case "w_wellbore"  ' to check if property was declared 
                    'get headinfo from tag string here to populate textboxes on screen
                    headInfo1 = BradeRo.SupportObj.HeadInfo.PopulateHeadInfoFromTag(oCustProp.Value)

                    'fill in the info textboxes
                    uxComp.Text = headInfo1.w_company_name
                    uxServiceComp.Text = headInfo1.w_service_company
                    ' Numeric HeadInfo fields go through ToString before display.
                    uxElevPD.Text = headInfo1.w_elev_perm_datum.ToString
                    uxElevRef.Text = headInfo1.w_elev_ref.ToString
                    uxTdLogger.Text = headInfo1.w_td_logger.ToString
                    uxSubject.Text = headInfo1.w_subject
                    uxSubjectArea.Text = headInfo1.w_subject_area
                    uxOrigFileName.Text = headInfo1.w_original_file_name
                    uxWell.Text = headInfo1.w_well_name
                    uxUWI.Text = headInfo1.w_uwi
                    uxLIC.Text = headInfo1.w_licence
                    uxProvState.Text = headInfo1.w_prov_state
                    uxDate.Text = headInfo1.w_date
                    uxSubjectAreaType.Text = headInfo1.w_subject_area_type
                    uxTop.Text = headInfo1.w_top_depth.ToString
                    uxBottom.Text = headInfo1.w_bottom_depth.ToString
                    uxDescription.Text = headInfo1.w_description
                    uxCasing.Text = headInfo1.w_base_surface_casing.ToString
                    uxUnits.Text = headInfo1.w_depth_units
                    uxOrigFileName.Text = headInfo1.w_original_file_name
                Case Else
            End Select
        Next oCustProp

        ' dispose of the object
        m_oDocumentProps.Close(False)
        m_oDocumentProps = Nothing
    End Function

    ''' <summary>
    ''' Toggles uxTextBox. IsVisible tracks its state and starts False, so the first click shows it.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        If IsVisible Then
            IsVisible = False
        Else
            IsVisible = True
        End If
        uxTextBox.Visible = IsVisible
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes to whichever path tempFile holds: the file last shown by Continue or the one last set
    ''' by Save To Different File.
    ''' </summary>
    Private Sub uxSaveTag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxSaveTag.Click
        SaveTag(tempFile)
    End Sub

    ''' <summary>
    ''' Builds a HeadInfo from the boxes and writes the header to the file in a format chosen by
    ''' extension. PDF and TIFF take their values straight from the boxes, while the dlis branch
    ''' reads subject area, subject area type and UWI from tagInfo. Any other extension gets no
    ''' write.
    ''' </summary>
    Sub SaveTag(ByVal tempFile As String)
        Dim tagInfo As BradeRo.SupportObj.HeadInfo.HeadInfo
        Dim Result As String = Nothing
        Dim tag270 As String = Nothing
        Dim s As String
        Dim Str As String
        Dim newName As String

        tagInfo = New BradeRo.SupportObj.HeadInfo.HeadInfo
        s = MDIForm1.archiveLocation
        ' The archive folder comes from MDIForm1 and falls back to a fixed default when unset.
        If s = Nothing Then s = "C:\BradeRo\Archive"

        'setups w_ tags from text boxes first
        tagInfo.w_subject = uxSubject.Text
        tagInfo.w_subject_area = uxSubjectArea.Text
        tagInfo.w_subject_area_type = uxSubjectAreaType.Text
        tagInfo.w_depth_units = uxUnits.Text
        ' Blank numeric boxes become -999.25; otherwise Val reads the leading number, so "1234.5
        ' m" gives 1234.5 and "abc" gives 0.
        If uxTop.Text <> Nothing Then
            tagInfo.w_top_depth = Val(uxTop.Text)
        Else
            tagInfo.w_top_depth = -999.25
        End If

        If uxBottom.Text <> Nothing Then
            tagInfo.w_bottom_depth = Val(uxBottom.Text)
        Else
            tagInfo.w_bottom_depth = -999.25
        End If

        tagInfo.w_uwi = uxUWI.Text
        tagInfo.w_licence = uxLIC.Text
        tagInfo.w_well_name = uxWell.Text
        tagInfo.w_service_company = uxServiceComp.Text
        tagInfo.w_company_name = uxComp.Text
        tagInfo.w_original_file_name = uxOrigFileName.Text
        tagInfo.w_date = uxDate.Text
        tagInfo.w_run_number = Nothing
        tagInfo.w_edition = Nothing
        tagInfo.w_description = uxDescription.Text
        If uxElevRef.Text <> Nothing Then
            tagInfo.w_elev_ref = Val(uxElevRef.Text)
        Else
            tagInfo.w_elev_ref = -999.25
        End If

        If uxElevPD.Text <> Nothing Then
            tagInfo.w_elev_perm_datum = Val(uxElevPD.Text)
        Else
            tagInfo.w_elev_perm_datum = -999.25
        End If

        If uxTdLogger.Text <> Nothing Then
            tagInfo.w_td_logger = Val(uxTdLogger.Text)
        Else
            tagInfo.w_td_logger = -999.25
        End If

        If uxCasing.Text <> Nothing Then
            tagInfo.w_base_surface_casing = Val(uxCasing.Text)
        Else
            tagInfo.w_base_surface_casing = -999.25
        End If

        tagInfo.w_sort_dls = Nothing

        'assign tags from the text boxes to the file
        If FileExt(tempFile).ToLower = "pdf" Then
            If Not Pdf.SetTag(tempFile, "w_uwi", Trim(uxUWI.Text)) Then
            End If
            If Not Pdf.SetTag(tempFile, "w_company_name", Trim(uxComp.Text)) Then
            End If
            If Not Pdf.SetTag(tempFile, "w_well_name", Trim(uxWell.Text)) Then
            End If
            If Not Pdf.SetTag(tempFile, "w_service_company", Trim(uxServiceComp.Text)) Then
            End If
            If Not Pdf.SetTag(tempFile, "w_subject", Trim(uxSubject.Text)) Then
            End If
            If Not Pdf.SetTag(tempFile, "w_subject_area", Trim(uxSubjectArea.Text)) Then
            End If
            If Not Pdf.SetTag(tempFile, "w_subject_area_type", Trim(uxSubjectAreaType.Text)) Then
            End If
            If Not Pdf.SetTag(tempFile, "w_description", Trim(uxDescription.Text)) Then
            End If
            If Not Pdf.SetTag(tempFile, "w_original_file_name", Trim(uxOrigFileName.Text)) Then
            End If
            If Not Pdf.SetTag(tempFile, "w_licence", Trim(uxLIC.Text)) Then
            End If
            If Not Pdf.SetTag(tempFile, "w_date", Trim(uxDate.Text)) Then
            End If
            ' Top and bottom depth are always written, since Val of a blank box gives 0. The four
            ' numeric keys below are written only when their box has text.
            If Not Pdf.SetTag(tempFile, "w_top_depth", Val(Trim(uxTop.Text))) Then
            End If
            If Not Pdf.SetTag(tempFile, "w_bottom_depth", Val(Trim(uxBottom.Text))) Then
            End If
            If Not Pdf.SetTag(tempFile, "w_depth_units", Trim(uxUnits.Text)) Then
            End If
            If uxCasing.Text <> Nothing Then
                If Not Pdf.SetTag(tempFile, "w_base_surface_casing", Val(Trim(uxCasing.Text))) Then
                End If
            End If
            If uxElevPD.Text <> Nothing Then
                If Not Pdf.SetTag(tempFile, "w_elev_perm_datum", Val(Trim(uxElevPD.Text))) Then
                End If
            End If
            If uxElevRef.Text <> Nothing Then
                If Not Pdf.SetTag(tempFile, "w_elev_ref", Val(Trim(uxElevRef.Text))) Then
                End If
            End If
            If uxTdLogger.Text <> Nothing Then
                If Not Pdf.SetTag(tempFile, "w_td_logger", Val(Trim(uxTdLogger.Text))) Then
                End If
            End If
        ElseIf FileExt(tempFile).ToLower = "tif" Then
            ' Each non-blank box adds "key value," to the tag text. For example, UWI "ABC" and
            ' well "W1" with all else blank give "w_uwi ABC,w_well_name W1,".
            If Trim(uxUWI.Text) <> Nothing Then
                tag270 &= "w_uwi " & Trim(uxUWI.Text) & ","
            End If
            If Trim(uxComp.Text) <> Nothing Then
                tag270 &= "w_company_name " & Trim(uxComp.Text) & ","
            End If
            If Trim(uxWell.Text) <> Nothing Then
                tag270 &= "w_well_name " & Trim(uxWell.Text) & ","
            End If
            If Trim(uxServiceComp.Text) <> Nothing Then
                tag270 &= "w_service_company " & Trim(uxServiceComp.Text) & ","
            End If
            If Trim(uxSubject.Text) <> Nothing Then
                tag270 &= "w_subject " & Trim(uxSubject.Text) & ","
            End If
            If Trim(uxSubjectArea.Text) <> Nothing Then
                tag270 &= "w_subject_area " & Trim(uxSubjectArea.Text) & ","
            End If
            If Trim(uxSubjectAreaType.Text) <> Nothing Then
                tag270 &= "w_subject_area_type " & Trim(uxSubjectAreaType.Text) & ","
            End If
            If Trim(uxDescription.Text) <> Nothing Then
                tag270 &= "w_description " & Trim(uxDescription.Text) & ","
            End If
            If Trim(uxOrigFileName.Text) <> Nothing Then
                tag270 &= "w_original_file_name " & Trim(uxOrigFileName.Text) & ","
            End If
            If Trim(uxLIC.Text) <> Nothing Then
                tag270 &= "w_licence " & Trim(uxLIC.Text) & ","
            End If
            If Trim(uxDate.Text) <> Nothing Then
                tag270 &= "w_date " & Trim(uxDate.Text) & ","
            End If
            If Trim(uxTop.Text) <> Nothing Then
                tag270 &= "w_top_depth " & Trim(uxTop.Text) & ","
            End If
            If Trim(uxBottom.Text) <> Nothing Then
                tag270 &= "w_bottom_depth " & Trim(uxBottom.Text) & ","
            End If
            If Trim(uxUnits.Text) <> Nothing Then
                tag270 &= "w_depth_units " & Trim(uxUnits.Text) & ","
            End If
            If Trim(uxCasing.Text) <> Nothing Then
                tag270 &= "w_base_surface_casing " & Trim(uxCasing.Text) & ","
            End If
            If Trim(uxElevPD.Text) <> Nothing Then
                tag270 &= "w_elev_perm_datum " & Trim(uxElevPD.Text) & ","
            End If
            If Trim(uxElevRef.Text) <> Nothing Then
                tag270 &= "w_elev_ref " & Trim(uxElevRef.Text) & ","
            End If
            If Trim(uxTdLogger.Text) <> Nothing Then
                tag270 &= "w_td_logger " & Trim(uxTdLogger.Text) & ","
            End If

            Try
                ' Deletes any leftover file at this fixed path. The error raised when it is absent
                ' is ignored.
                Kill("C:\BradeRo\Temp\newfile.tif")
            Catch ex As Exception


            End Try
            ' SetTag270 returns either a message containing "skip", which is shown, or the path of
            ' a rewritten file. In the second case the original is deleted and that file is moved
            ' into its name.
            Str = Tif.SetTag270(tempFile, tag270)

            If Str Like "*skip*" Then
                MessageBox.Show(Str)
            Else
                If File.Exists(tempFile) Then Kill(tempFile)
                File.Move(Str, tempFile)
            End If
        ElseIf FileExt(tempFile).ToLower = "dlis" Then
            Dim size As Integer
            Dim m1Shortname As String
            Dim subjectMnem As String
            Dim newPathfile As String
            Dim refNum As String = Nothing
            Dim refYear As String = Nothing
            Dim copy As String
            refNum = Nothing
            'read(adds when needed) ref_count file in Ref_num folder to keep track of counter
            Message = GetRefNumFromDb(refNum, refYear)

            If Message.ToLower <> "ok" Then
                MessageBox.Show(Message)
            End If
            ' The prefix is the current four-digit year followed by refYear. size is the prefix
            ' length plus the refNum length; for example a 5-character prefix and refNum "0007"
            ' give 9.
            copy = Mid(Year(Today).ToString, 1, 4) + refYear

            size = copy.Length + refNum.Length

            'add 1 to refnum and save in Ref_count file in Ref_num folder
            If IncrementRefNum(refNum) <> "ok" Then
                PutInLogFile("..ERROR..file skipped")
                AddToFaultyFileList(tempFile, FileNameWExt(tempFile))
                MessageBox.Show("Error saving to database")
            End If

            ' The archived name is the prefix, refNum and the original name with extension, placed
            ' in the archive folder.
            newName = s & "\" & copy & refNum & FileNameWExt(tempFile)

            SaveCounterToDb(refNum)

            Try
                ' Copy then delete. If either step fails, the error is logged and the new name is
                ' still used below.
                FileCopy(tempFile, newName)
                Kill(tempFile)
            Catch ex As Exception
                Message &= "ERROR ............copy error  18..." & tempFile
                PutInLogFile(Message)
            End Try

            ' This assigns the parameter, which hides the form field, so the field tempFile keeps
            ' the old path.
            tempFile = newName   'reassign tempfile to new name

            ' Taking size characters of the new name yields exactly the prefix plus refNum, for
            ' example the first 9 characters.
            m1Shortname = Mid(FileNameWExt(tempFile), 1, size)

            ' Joins the first three letters of the subject area with the alias mnemonic for the
            ' subject area type. "logs" with mnemonic "GR" gives "log_GR_"; with no mnemonic it
            ' gives "log_".
            subjectMnem = GetShortSubject_AreaMnem(tagInfo.w_subject_area_type)
            If subjectMnem = Nothing Then
                'no short name as we didn't find the subject area type in alias table
                subjectMnem = Mid(tagInfo.w_subject_area, 1, 3) & "_"
            Else
                subjectMnem = Mid(tagInfo.w_subject_area, 1, 3) & "_" & subjectMnem & "_"
            End If
            newPathfile = "C:\BradeRo\ReadyForArchiving\" & tagInfo.w_uwi & "_" & subjectMnem & m1Shortname & ".dlis"
            ' File.Copy without overwrite throws when the destination already exists, and nothing
            ' here catches it.
            System.IO.File.Copy(tempFile, newPathfile)
            uxFileName.Text = newPathfile
        End If
    End Sub

    Private Sub uxBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxBrowse.Click
        Dim OpenFileDialog As New OpenFileDialog

        ' FilterIndex is 1-based, so 2 preselects "All files". RestoreDirectory puts the process
        ' current directory back after the dialog closes.
        OpenFileDialog.InitialDirectory = "c:\"

        OpenFileDialog.Filter = "txt files (*.txt)|*.txt|All files (*.*)|*.*"

        OpenFileDialog.FilterIndex = 2

        OpenFileDialog.RestoreDirectory = True

        If OpenFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Try
                Try
                    ' Setting the path raises uxOtherPath_TextChanged, which shows the Save To
                    ' Different File button.
                    uxOtherPath.Text = OpenFileDialog.FileName.ToString
                Catch Ex As Exception
                    MessageBox.Show("Cannot read file from disk. Original error: " & Ex.Message)
                End Try
            Finally
            End Try
        End If

    End Sub

    Private Sub uxOtherPath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxOtherPath.TextChanged
        ' The button is offered only while the path box has non-blank text.
        If Trim(uxOtherPath.Text) = Nothing Then
            uxSaveToDifferentFile.Visible = False
        Else
            uxSaveToDifferentFile.Visible = True
        End If
    End Sub

    Private Sub uxSaveToDifferentFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxSaveToDifferentFile.Click
        Dim s As String
        Dim sFile As String = Trim(uxOtherPath.Text)

        ' Only tif, pdf, docx, pptx and xlsx paths pass this check.
        s = FileExt(sFile).ToLower
        If s <> "tif" AndAlso s <> "pdf" AndAlso s <> "docx" AndAlso s <> "pptx" AndAlso s <> "xlsx" Then
            MessageBox.Show("File extension limited to 'tif', 'pdf', 'xlsx', pptx', docx")
            Exit Sub
        End If
        ' tempFile is set as well, so a later Save Tag click also targets this file.
        tempFile = Trim(uxOtherPath.Text)
        SaveTag(tempFile)
    End Sub

End Class
