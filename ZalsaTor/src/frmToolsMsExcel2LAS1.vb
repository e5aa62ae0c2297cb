' Converts a worksheet read from a fixed temporary spreadsheet into an LAS 2.0 text file, then
' opens the result in the LAS viewer. Load reads the sheet into DataGridView1 and fills the fixed
' version lines of the header array. A cell click finds the well name, loads header data from a
' donor LAS file or falls back to a blank header, checks that the clicked column is a depth, time
' or index column, and calls GotoTin. GotoTin works out the row and curve ranges, builds the
' header in WholeLineA and writes the header and data rows to C:\BradeRo\Temp, using the
' form-level fields for state.
Option Strict Off
Option Explicit On
Imports BradeRo.SupportObj.HeadInfo
Imports BradeRo.SupportObj.LasFunctions
Imports BradeRo.SupportObj.Conversions
Imports BradeRo.RoutineObj.TiDataProcessing
Imports BradeRo.RoutineObj.Std1
Imports System.Data
Imports System.Data.OleDb
Imports Microsoft.VisualBasic.FileIO
Imports BradeRo.SupportObj
Imports System.IO
Imports BradeRo.SupportObj.My

Public Class frmToolsMsExcel2LAS1

    Dim EndFlag As Boolean
    Dim DepthUnits1 As String
    ''' <summary>
    ''' Header lines by slot: 1-3 version, 4-6 well-section titles, 7-8 STRT/STOP, 9 STEP, 10 NULL,
    ''' 11-21 well data, 22-24 curve-section titles, and from 25 one line per curve followed by a
    ''' column-title line.
    ''' </summary>
    Dim WholeLineA(60) As String
    ''' <summary>
    ''' Conversion state: GotoTin works only while this is 0 and sets it to 12 after a run, so later
    ''' cell clicks no longer reach the conversion.
    ''' </summary>
    Dim inLine As Integer = 0
    Dim DoNothingFlg As Boolean
    Dim DRow(3) As Integer
    ''' <summary>
    ''' DCol(0) holds the grid column of the depth/index cell the user clicked.
    ''' </summary>
    Dim DCol(30) As Integer
    Dim DepthStart As Double
    Dim DepthStop As Double
    Dim DepthStep As Double
    Dim NewStep As Double
    Dim NewStop As Double
    Dim HeadLineCount As Integer
    Dim SFactor As String
    Dim FirstColumn As Integer = 0
    Dim FirstRow As Integer = 0
    Dim LastRow As Integer
    Dim NumberOfCurves As Integer = 0
    Dim tempRow As Integer
    Dim CurveText As String
    Dim UWIPresent As String
    Dim opNum As Integer
    Dim well As String
    Dim theNewFile As String
    Dim II As Integer
    Dim inData(20, 20) As String
    Dim Irow As Integer
    Dim aa() As String
    Dim dataGridText As String
    Dim DepthHi As Double
    Dim DepthLo As Double
    Dim LinePart2 As String
    Dim NullDepth As Double
    Dim kk As Integer
    Dim nWellList As New WellList
    Dim wholeLine As String
    ''' <summary>
    ''' tenLine and tenCount are handed to every SaveLineC call and then to SaveLine2C, so they
    ''' carry shared state across one output file and are reset before each run.
    ''' </summary>
    Dim tenLine As String = Nothing
    Dim tenCount As Integer = 0

    Dim txtColumnAdvisor As String = Nothing
    Dim txtColumnCounter As Integer = 0
    Dim ffile2 As Integer
    Dim tempNewFile As String
    Dim tmpLabelTxt As String
    Dim rdyForColumns As Boolean = False
    ''' <summary>
    ''' Written in place of any data cell that is not numeric; set from uxNullValue, or -999.25 when
    ''' that text is not a number.
    ''' </summary>
    Dim NullValue As Double = 0
    '''''''''' olde db code
    Dim connectionStringTemplate As String
    Dim HeadInfo1 As BradeRo.SupportObj.HeadInfo.HeadInfo
    Dim connectionString As String
    Dim sqlSelect As String
    Dim workbook As DataSet
    Dim excelAdapator As System.Data.Common.DataAdapter
    Dim worksheet As DataTable
    Private Sub frmToolsMsExcel2LAS1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Left = 10
        Me.Top = 10

        ' HDR=Yes makes the first worksheet row the column names, so header texts such as "DEPTH
        ' (FT)" become grid column headers that the click handlers parse.
        connectionStringTemplate = "Provider=Microsoft.ACE.OLEDB.16.0;Data Source={0};Extended Properties=""Excel 12.0;HDR=Yes"""

        connectionString = String.Format(connectionStringTemplate, "C:\BradeRo\Temp\Temp.xls")
        sqlSelect = "Select*From [Sheet1$];"

        workbook = New DataSet

        excelAdapator = New OleDbDataAdapter(sqlSelect, connectionString)
        ' The sheet is read as "Sheet1$" and, if that query fails, as "Sheet 1$"; an error on the
        ' second attempt is not caught here.
        Try
            excelAdapator.Fill(workbook)
        Catch ex As Exception
            sqlSelect = "Select*From [Sheet 1$];"
            excelAdapator = New OleDbDataAdapter(sqlSelect, connectionString)
            excelAdapator.Fill(workbook)
        End Try


        ' Only the first table of the filled DataSet is shown in the grid.
        worksheet = workbook.Tables(0)

        DataGridView1.DataSource = worksheet


        EndFlag = False
        DataGridView1.Enabled = True

        FrmToolsMsExcel2LAS.Visible = False

        DepthUnits1 = Nothing
        ' Slots 1-6 never change during a run, so they are filled once at load; the slots that
        ' depend on the data are filled in GotoTin.
        WholeLineA(1) = "~VERSION INFORMATION"
        WholeLineA(2) = "VERS. ".PadRight(15) + " 2.00"
        WholeLineA(2) = WholeLineA(2).PadRight(60) + ":CWLS LOG ASCII STANDARD - VERSION 2.00"
        WholeLineA(3) = "WRAP. ".PadRight(15) + " NO"
        WholeLineA(3) = WholeLineA(3).PadRight(60) + ":ONE LINE PER DEPTH STEP"

        WholeLineA(4) = "~WELL INFORMATION SECTION"
        WholeLineA(5) = "#MNEM.UNIT".PadRight(15) + " DATA"
        WholeLineA(5) = WholeLineA(5).PadRight(60) + "DESCRIPTION OF MNEMONIC"
        WholeLineA(6) = "#---------".PadRight(15) + "---------"
        WholeLineA(6) = WholeLineA(6).PadRight(60) + "------------------------------"


        inLine = 0

        NumberOfCurves = 0

        uxLabel1.Text = "Step #2: Select the cell that represents the desired starting point of the output file. This is normally the cell located directly below the header labelled 'DEPTH', 'TIME', or 'INDEX'"

        wholeLine = Nothing

        DoNothingFlg = False

    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick

        Dim tHeadLine As String = Nothing
        ' The well name is the first list entry with its folder and extension removed, e.g.
        ' "C:\logs\W100.las" gives "W100". It names the output file and fills the blank header.
        UWIPresent = nWellList.GetWellList(0)
        Dim work() As String = Split(UWIPresent, "\")
        UWIPresent = work(UBound(work))
        work = Split(UWIPresent, ".")
        UWIPresent = work(0)

        ' With a donor file chosen, its header is read here; if that fails or the header is
        ' flagged as unusable, the blank header is switched on and the file name is used for the
        ' well fields.
        If uxRadUseBlankHeader.Checked Then
        Else
            Try
                HeadInfo1 = GetHeadInfo2(uxHeaderSource.Text)
                If HeadInfo1.c_SkipFileFlag Then
                    PutInLogFile("..Warning! ..Unable to read header of donor LAS file. " & UWIPresent & " will be used for file name, UWI/API LOC, WEll.")
                    uxRadUseBlankHeader.Checked = True
                End If
            Catch ex As Exception
                PutInLogFile("..Warning! ..Unable to read header of donor LAS file. " & UWIPresent & " will be used for file name, UWI/API LOC, WEll.")
                uxRadUseBlankHeader.Checked = True
            End Try
        End If

        Dim dataGridText As Object
        Try
            ' A click on the column header row gives RowIndex -1, which is treated as row 0.
            tempRow = e.RowIndex                ' find cell row selected
            If (e.RowIndex = -1) Then tempRow = 0
            ' NumberOfCurves is 0 before a run, so this stores the clicked column in DCol(0), the
            ' depth column GotoTin reads.
            DCol(NumberOfCurves) = e.ColumnIndex       'find cell column selected
            Dim txt1 As String = DataGridView1.Columns(e.ColumnIndex).HeaderText

            ' A header such as "DEPTH (FT)" splits on "(" into "DEPTH " and "FT)"; the name must
            ' contain DEPT, TIME or INDEX, and the units become "FT". A header with no "(" gives
            ' the units "na".
            work = Split(txt1, "(")
            If UBound(work) > 0 Then
                dataGridText = " " & work(0) & " "
                If ((dataGridText.ToUpper Like ("*DEPT*")) Or (dataGridText.ToUpper Like ("*TIME*")) Or (dataGridText.ToUpper Like ("*INDEX*"))) Then
                Else
                    MessageBox.Show("The cell you selected does not have the curve name 'DEPT', 'DEPTH' or 'INDEX'. Please select the depth/index cell that represents the desired starting point.")
                    Exit Sub
                End If
                DepthUnits1 = Replace(work(1), ")", "")
            Else
                dataGridText = " " & work(0) & " "
                If ((dataGridText.ToUpper Like ("*DEPT*")) Or (dataGridText.ToUpper Like ("*TIME*")) Or (dataGridText.ToUpper Like ("*INDEX*"))) Then
                Else
                    MessageBox.Show("The cell you selected does not have the curve name 'DEPT', 'DEPTH' or 'INDEX'. Please select the depth/index cell that represents the desired starting point.")
                    Exit Sub
                End If
                DepthUnits1 = "na"

            End If

            If DoNothingFlg Then
                Exit Sub
            End If

            If inLine = 16 Then
                txtColumnCounter += 1
                txtColumnAdvisor += " " & txtColumnCounter.ToString
            End If


        Catch ex As Exception
            MessageBox.Show("Please select the depth cell that represents the desired starting point.")
            Exit Sub
        End Try

        GotoTin()

    End Sub


    ''' <summary>
    ''' Runs the conversion once. Curves are the contiguous filled columns from the depth column,
    ''' rows run from the clicked row down to the last filled depth cell, and the output is
    ''' C:\BradeRo\Temp\&lt;well&gt;.las. When the step is constant, the file is then passed through
    ''' DepthStartStep, and the final path is registered in the well list and opened in
    ''' frmLasViewer.
    ''' </summary>
    Sub GotoTin()

        Dim datasConnection As New WellList
        Dim KK As Integer
        Dim ValDep As String
        Dim tempLine As String
        Dim jj As Integer
        Dim tHeadLine() As String = Nothing
        Dim PassHead() As String = Nothing
        Dim tempCurveText As String
        Dim DataGrid As New Frmtimer
        Dim mod5 As Integer = 10
        Dim NewFileName As String = Nothing

        PutInLogFile("  **************************************MS Excel to LAS converter****")

        ' With en-US as the thread culture, CStr of doubles uses a dot as decimal separator, which
        ' the LAS text needs.
        Dim cultureInfo = Globalization.CultureInfo.CreateSpecificCulture("en-US")
        Threading.Thread.CurrentThread.CurrentCulture = cultureInfo
        DataGridView1.Enabled = True
        DataGridView1.Refresh()



        Cursor = Cursors.WaitCursor
        Select Case inLine
            Case 0
                FirstRow = tempRow
                FirstColumn = DCol(0)
                Try
                    ' Counts curves starting at the depth column itself, stopping at the first
                    ' DBNull cell or at column 20. E.g. depth in column 0 and columns 1-4 filled
                    ' gives NumberOfCurves = 5. An index past the last column throws and ends the
                    ' count through the empty catch.
                    For jj = FirstColumn To 20

                        If IsDBNull(DataGridView1.Item(jj, tempRow).Value) Then
                            jj = 21
                        Else
                            NumberOfCurves += 1
                        End If
                    Next jj
                Catch ex As Exception
                End Try

                DepthStart = DataGridView1.Item(DCol(0), tempRow).Value


                ' Step from the first two rows, rounded to 4 decimals, e.g. 1000.0 then 1000.5
                ' gives 0.5. It is compared later with the step between the last two rows.
                DepthStep = CDbl(DataGridView1.Item(DCol(0), tempRow + 1).Value) - DepthStart
                DepthStep = Math.Round(DepthStep, 4)
                NewStep = DepthStep

                Dim counter As Integer = 0
                Dim errMess As String = Nothing

                'check the null value

                tmpLabelTxt = Replace(uxNullValue.Text, ",", ".")


                ' Commas were turned into dots, so more than one dot means the entry mixes
                ' separators or repeats them. It is refused, and NumberOfCurves is reset so the
                ' next click counts again from zero.
                For ii As Integer = 1 To Len(tmpLabelTxt)

                    If Mid(tmpLabelTxt, ii, 1) = "." Then counter += 1

                Next

                If counter > 1 Then
                    errMess = "Problem with 'Null value'. The entered value can contain only one dot or comma."
                    MessageBox.Show(errMess, "ERROR", MessageBoxButtons.OK)
                    NumberOfCurves = 0
                    Cursor = Cursors.Default
                    Exit Sub
                End If

                uxNullValue.Text = tmpLabelTxt.Trim
                uxNullValue.Refresh()

                If IsNumeric(uxNullValue.Text) Then
                    ' Val reads the text with a dot as decimal separator whatever the culture is.
                    NullValue = Val(uxNullValue.Text)
                Else
                    PutInLogFile("...WARNING nullvalue entered is not a number .. assuming -999.25")
                    NullValue = -999.25
                End If


                DataGrid.Text = "Convert MS Excel to LAS 2.0"

                DataGrid.Focus()
                DataGrid.Button1.Visible = True
                DataGrid.Show()


                Try


                    ' Scans down the depth column for the first DBNull cell; the row above it is
                    ' LastRow. When the index runs past the grid, the catch sets LastRow two rows
                    ' back from the offset that failed.
                    For jj = 1 To 100000   ' find the last row
                        If IsDBNull(DataGridView1.Item(FirstColumn, (FirstRow + jj)).Value) Then
                            LastRow = FirstRow + jj - 1
                            jj = 100001
                        End If
                    Next jj
                Catch ex As Exception
                    LastRow = FirstRow + jj - 2
                End Try
                DepthStop = DataGridView1.Item(DCol(0), LastRow).Value
                NewStep = CDbl(DataGridView1.Item(DCol(0), LastRow).Value) - CDbl(DataGridView1.Item(DCol(0), LastRow - 1).Value)
                NewStep = Math.Round(NewStep, 4)

                ' If the last step differs from the first, e.g. 0.5 against 0.25, DepthStep
                ' becomes 0; that later skips the DepthStartStep pass at skp1.
                If NewStep <> DepthStep Then
                    MessageBox.Show("Depth step not equal. DepthStep set to 0.0")
                    DepthStep = 0
                End If

                PutInLogFile("... make heading")
                ' The STEP line uses the step between the last two rows, padded to 11 characters.
                SFactor = CStr(NewStep).PadRight(11)


                WholeLineA(9) = ("STEP." & DepthUnits1).PadRight(15) + " " + CStr(SFactor)
                WholeLineA(9) = WholeLineA(9).PadRight(60) + ":Step Interval"

                WholeLineA(10) = "NULL. ".PadRight(15) + " " + NullValue.ToString
                WholeLineA(10) = WholeLineA(10).PadRight(60) + ":Null Value"

                ' Donor header fields fill slots 11-19. MDIForm1.wellId picks API/county/state
                ' lines or UWI/province lines, and in the UWI case slot 18 is a "#" comment line.
                If uxRadUseBlankHeader.Checked = False Then
                    WholeLineA(11) = "COMP. ".PadRight(15) + " " + CStr(HeadInfo1.w_company_name)
                    WholeLineA(11) = WholeLineA(11).PadRight(60) + ":Company Name"

                    WholeLineA(12) = "WELL. ".PadRight(15) + " " + CStr(HeadInfo1.w_well_name)
                    WholeLineA(12) = WholeLineA(12).PadRight(60) + ":Well Name"

                    WholeLineA(13) = "FLD . ".PadRight(15) + " " + CStr(HeadInfo1.w_field)
                    WholeLineA(13) = WholeLineA(13).PadRight(60) + ":Field Name"

                    WholeLineA(14) = "LOC . ".PadRight(15) + " " + CStr(HeadInfo1.w_loc)
                    WholeLineA(14) = WholeLineA(14).PadRight(60) + ":Location"

                    WholeLineA(15) = "SRVC. ".PadRight(15) + " " + CStr(HeadInfo1.w_service_company)
                    WholeLineA(15) = WholeLineA(15).PadRight(60) + ":Service Company"
                    If MDIForm1.wellId = "api" Then
                        WholeLineA(16) = "API. ".PadRight(15) + " " + CStr(HeadInfo1.w_api)
                        WholeLineA(16) = WholeLineA(16).PadRight(60) + ":API"

                        WholeLineA(17) = "CNTY. ".PadRight(15) + " " + HeadInfo1.w_county
                        WholeLineA(17) = WholeLineA(17).PadRight(60) + ":County"

                        WholeLineA(18) = "STAT. ".PadRight(15) + " " + CStr(HeadInfo1.w_prov_state)
                        WholeLineA(18) = WholeLineA(18).PadRight(60) + ":State"
                    Else
                        WholeLineA(16) = "UWI. ".PadRight(15) + " " + CStr(HeadInfo1.w_uwi)
                        WholeLineA(16) = WholeLineA(16).PadRight(60) + ":Unique well identifier"

                        WholeLineA(17) = "PROV. ".PadRight(15) + " " + CStr(HeadInfo1.w_prov_state)
                        WholeLineA(17) = WholeLineA(17).PadRight(60) + ":Province"

                        WholeLineA(18) = "#  "
                    End If


                    WholeLineA(19) = "CTRY. ".PadRight(15) + " " + CStr(HeadInfo1.w_country)
                    WholeLineA(19) = WholeLineA(19).PadRight(60) + ":Country"
                Else
                    ' The blank header puts the well name from the file name into WELL, LOC and
                    ' API/UWI, and "na" into the other fields.
                    WholeLineA(11) = "COMP. ".PadRight(15) + " na"
                    WholeLineA(11) = WholeLineA(11).PadRight(60) + ":Company Name"

                    WholeLineA(12) = "WELL. ".PadRight(15) + " " + CStr(UWIPresent)
                    WholeLineA(12) = WholeLineA(12).PadRight(60) + ":Well Name"

                    WholeLineA(13) = "FLD . ".PadRight(15) + " na"
                    WholeLineA(13) = WholeLineA(13).PadRight(60) + ":Field Name"

                    WholeLineA(14) = "LOC . ".PadRight(15) + " " + CStr(UWIPresent)
                    WholeLineA(14) = WholeLineA(14).PadRight(60) + ":Location"

                    WholeLineA(15) = "SRVC. ".PadRight(15) + " na"
                    WholeLineA(15) = WholeLineA(15).PadRight(60) + ":Service Company"

                    If MDIForm1.wellId = "api" Then
                        WholeLineA(16) = "API. ".PadRight(15) + " " + CStr(UWIPresent)
                        WholeLineA(16) = WholeLineA(16).PadRight(60) + ":API"

                        WholeLineA(17) = "CNTY. ".PadRight(15) + " na"
                        WholeLineA(17) = WholeLineA(17).PadRight(60) + ":County"

                        WholeLineA(18) = "STAT. ".PadRight(15) + " na "
                        WholeLineA(18) = WholeLineA(18).PadRight(60) + ":State"
                    Else
                        WholeLineA(16) = "UWI. ".PadRight(15) + " " + CStr(UWIPresent)
                        WholeLineA(16) = WholeLineA(16).PadRight(60) + ":Unique well identifier"

                        WholeLineA(17) = "PROV. ".PadRight(15) + " na "
                        WholeLineA(17) = WholeLineA(17).PadRight(60) + ":Province"

                        WholeLineA(18) = "#  "
                    End If
                End If

                ' Slot 19 is written here only for the blank header, so its country line is
                ' "na". Slots 20-21 are written for both header sources.
                If uxRadUseBlankHeader.Checked Then
                    WholeLineA(19) = "CTRY. ".PadRight(15) + " na "
                    WholeLineA(19) = WholeLineA(19).PadRight(60) + ":Country"
                End If

                WholeLineA(20) = "#  "

                WholeLineA(21) = "DATE. ".PadRight(15) + " na "
                WholeLineA(21) = WholeLineA(21).PadRight(60) + ":Date"


                WholeLineA(22) = "~CURVE INFORMATION SECTION  "
                WholeLineA(23) = "#MNEM.UNIT".PadRight(15) + " API CODES"
                WholeLineA(23) = WholeLineA(23).PadRight(60) + "CURVE DESCRIPTION"
                WholeLineA(24) = "#---------".PadRight(15) + "------------"
                WholeLineA(24) = WholeLineA(24).PadRight(60) + "---------------"
                ' Curve lines start at slot 25. After the loop, HeadLineCount points to the slot
                ' after the last curve line, which receives the column-title line.
                HeadLineCount = 25
                inLine = 12 'total line count


                KK = 0
                tempCurveText = DataGridView1.Columns(FirstColumn).HeaderText

                tempCurveText = " " & tempCurveText.ToUpper & " "
                ' The depth column is written as DEPTH, TIME or INDEX with the units taken from
                ' the clicked header. A header that matches none of these ends the run here.
                Select Case True
                    Case tempCurveText Like ("*DEPT*")
                        tempCurveText = "DEPTH"
                    Case tempCurveText Like ("*TIME*")
                        tempCurveText = "TIME"
                    Case tempCurveText Like ("*INDEX*")
                        tempCurveText = "INDEX"
                    Case Else
                        Exit Sub
                End Select

                ReDim Preserve PassHead(1)
                PassHead(0) = "#" + CStr(tempCurveText)
                PassHead(0) = PassHead(0).PadRight(14)

                WholeLineA(HeadLineCount + KK) = tempCurveText + "." & CStr(DepthUnits1)
                WholeLineA(HeadLineCount + KK) = WholeLineA(HeadLineCount + KK).PadRight(60) + ":"

                ' A header "GR (API)" becomes the curve line "GR.API" padded to 60 characters plus
                ' ":", and a header without "(" becomes "GR.". Each name is also padded to 14
                ' characters into PassHead for the title line.
                For KK = 1 To NumberOfCurves - 1
                    tempCurveText = Nothing

                    tempCurveText = DataGridView1.Columns(FirstColumn + KK).HeaderText
                    tHeadLine = Split(tempCurveText, "(")
                    If UBound(tHeadLine) > 0 Then
                        tHeadLine(0) = Trim(tHeadLine(0))
                        ReDim Preserve PassHead(KK)
                        PassHead(KK) = CStr(tHeadLine(0)).ToString.PadRight(14)


                        tHeadLine(1) = Trim(tHeadLine(1))
                        tempCurveText = CStr(tHeadLine(0)) + "." + CStr(tHeadLine(1))
                        tempCurveText = Replace(tempCurveText, ")", "")
                        tempCurveText = CStr(tempCurveText).ToUpper.PadRight(60) + ":"
                    Else
                        ReDim Preserve PassHead(KK)
                        PassHead(KK) = CStr(tHeadLine(0)).ToString.PadRight(14)

                        tempCurveText = CStr(tHeadLine(0)).ToUpper.Trim + "."
                        tempCurveText = CStr(tempCurveText).PadRight(60) + ":"
                    End If

                    WholeLineA(HeadLineCount + KK) = CStr(tempCurveText)
                Next KK
                ' When the For loop runs, it ends with KK = NumberOfCurves, e.g. 3 curves fill
                ' slots 25-27 and put the title line in slot 28. With a single curve the loop does
                ' not run and KK stays 1.
                HeadLineCount += KK


                ' Joins the padded curve names into one "#" line that labels the data columns
                ' under the header.
                For ii As Integer = 0 To UBound(PassHead)
                    WholeLineA(HeadLineCount) += PassHead(ii)
                Next ii

                tenLine = Nothing
                tenCount = 0
                well = UWIPresent
                PutInLogFile("Building header")


                ' delete temp output files
                Try
                    ' Deletes an earlier output of the same well, because the file is opened for
                    ' appending below; the error when no such file exists is ignored.
                    Kill("C:\BradeRo\Temp\" & UWIPresent & ".las")

                Catch ex As Exception
                End Try

                ' STRT and STOP are filled only now, after LastRow and DepthStop are known.
                WholeLineA(7) = ("STRT." & DepthUnits1).PadRight(15) + " " + CStr(DepthStart)
                WholeLineA(7) = WholeLineA(7).PadRight(60) + ":Start "

                WholeLineA(8) = ("STOP." & DepthUnits1).PadRight(15) + " " + CStr(DepthStop)
                WholeLineA(8) = WholeLineA(8).PadRight(60) + ":Stop "

                opNum += 1


                ' The file is opened in Append mode; an earlier file at this path was deleted
                ' above.
                tempNewFile = "C:\BradeRo\Temp\" & UWIPresent & ".las"

                wholeLine = WholeLineA(1)
                ffile2 = FreeFile()
                ' The first header line is written straight to the file; all lines after it go
                ' through SaveLineC with the shared tenCount/tenLine state.
                FileOpen(ffile2, tempNewFile, OpenMode.Append)
                PrintLine(ffile2, wholeLine)
                FileClose(ffile2)

                For KK = 2 To HeadLineCount
                    wholeLine = WholeLineA(KK)
                    SaveLineC(tempNewFile, tenCount, tenLine, wholeLine)
                Next KK
                ' "~A" opens the LAS data section, so it must follow the last header line and come
                ' before the first data row.
                SaveLineC(tempNewFile, tenCount, tenLine, "~A")

                PutInLogFile("processing data section")

                'Start of new processing logic
                For jj = FirstRow To LastRow   'return each row
                    tempLine = Nothing

                    ' Each cell becomes a 13-character field plus a space. Numeric values are
                    ' rounded to 4 decimals, e.g. 12.345678 gives "12.3457". A non-numeric or
                    ' empty cell gets the null value, and if rounding throws, the cell text is
                    ' written unrounded.
                    For KK = 0 To NumberOfCurves - 1   'return each column
                        If IsNumeric(DataGridView1.Item(FirstColumn + KK, jj).Value) Then
                            Try

                                ValDep = Math.Round(DataGridView1.Item(FirstColumn + KK, jj).Value, 4)
                                ValDep = ValDep.PadRight(13, " ")
                            Catch ex As Exception
                                ValDep = CStr(DataGridView1.Item(FirstColumn + KK, jj).Value)
                                ValDep = ValDep.PadRight(13, " ")
                            End Try
                        Else
                            ValDep = CStr(NullValue).PadRight(13, " ")
                        End If

                        tempLine += ValDep & " "

                    Next KK

                    wholeLine = tempLine
                    SaveLineC(tempNewFile, tenCount, tenLine, wholeLine)

                    DataGrid.uxworkingOn.Text = tempNewFile

                    ' mod5 starts at 10, so the first row refreshes the progress window, and after
                    ' that every 11th row does. Application.DoEvents lets the Cancel click
                    ' register before cancelProcess is checked.
                    mod5 += 1
                    If mod5 > 10 Then
                        DataGrid.ProgressBar1.Value = (jj / LastRow) * 100
                        DataGrid.Refresh()
                        mod5 = 0

                        Application.DoEvents()

                        If DataGrid.cancelProcess Then
                            DataGrid.cancelProcess = False
                            MessageBox.Show("Process canceled...")
                            PutInLogFile("Processes canceled by user")
                            DataGrid.Close()
                            Cursor = Cursors.Default
                            Exit Sub
                        End If

                    End If


                Next jj

                ' Called after the last data row with the same tenCount/tenLine state as the
                ' SaveLineC calls.
                SaveLine2C(tempNewFile, tenCount, tenLine)


                '++++figure out what type of file it is 7/5/2005

                If Path.GetExtension(tempNewFile).ToUpper <> ".LAS" Then

                    Dim newName As String = Path.GetFileNameWithoutExtension(tempNewFile)

                    newName = newName & ".las"

                    My.Computer.FileSystem.RenameFile(tempNewFile, newName)

                End If
                NewFileName = tempNewFile

                ' With a zero DepthStep, the written file is registered and opened as it is.
                If DepthStep = 0 Then GoTo skp1

                tempNewFile = CreateTempNewFile(NewFileName)

                ' The header is read back from the written file, so DepthStartStep gets the step
                ' as written in the STEP line; the path it returns becomes the file that is
                ' registered and opened.
                HeadInfo1 = GetHeadInfo2(NewFileName)

                Dim exepText As String
                exepText = "checking start and step intervals ... "
                tempNewFile = DepthStartStep(NewFileName, HeadInfo1, exepText, True, False, CStr(HeadInfo1.DepthStep), False, 1, 5)

                PutInLogFile(exepText)

                NewFileName = tempNewFile

skp1:
                ' The well list is left holding only the new file.
                datasConnection.ClearWellList()
                datasConnection.AddWell(NewFileName)
                Cursor = Cursors.Default
                DataGrid.Close()
                PutInLogFile("********************************End of MS Excel to LAS converter **************")
                DataGridView1.Enabled = False
                Me.Hide()
                Dim frmLasViewer1 As New frmLasViewer
                frmLasViewer1.uxFilePath.Text = tempNewFile.ToString

                frmLasViewer1.Show()
                frmLasViewer1.BringToFront()
                ' On both paths tempNewFile is the path of the last file produced, so the viewer
                ' opens the final output.
                frmLasViewer1.OpenMyReader(tempNewFile)

                MessageBox.Show("Done!  Remember to Save the resulting file")

        End Select

    End Sub

    Private Sub uxClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Lets the user pick a donor LAS file, which is opened only to check that it can be read and
    ''' is then closed. Its header is then read from the path in uxHeaderSource, even when the
    ''' dialog was cancelled, and a header flagged as unusable is reported and logged.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        uxHeaderSource.ForeColor = Color.Black
        If uxRadUseBlankHeader.Checked Then
            uxHeaderSource.BackColor = Color.White
        End If

        Dim myStream As Stream = Nothing
        Dim openFileDialog1 As New OpenFileDialog

        openFileDialog1.InitialDirectory = "c:\"
        openFileDialog1.Filter = "las files (*.las)|*.LAS|All files (*.*)|*.*"
        openFileDialog1.FilterIndex = 2
        openFileDialog1.RestoreDirectory = True

        If openFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Try
                myStream = openFileDialog1.OpenFile()
                uxHeaderSource.Text = openFileDialog1.FileName.ToString

                If (myStream IsNot Nothing) Then
                End If
            Catch Ex As Exception
                MessageBox.Show("Cannot read file from disk. Original error: " & Ex.Message)
            Finally
                If (myStream IsNot Nothing) Then
                    myStream.Close()
                End If
            End Try
        End If

        HeadInfo1 = GetHeadInfo2(uxHeaderSource.Text)
        Dim errMsg As String

        If HeadInfo1.c_SkipFileFlag = True Then
            errMsg = "...ERROR: Problem getting header information from specified LAS file" & vbNewLine

            PutInLogFile(errMsg)
            MessageBox.Show(errMsg)
        Else

        End If


    End Sub


    ''' <summary>
    ''' Disables the donor-file controls while the blank header is selected; the cell-click fallback
    ''' also checks this option, which brings this handler into play.
    ''' </summary>
    Private Sub uxRadUseBlankHeader_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxRadUseBlankHeader.CheckedChanged
        If uxRadUseBlankHeader.Checked Then
            uxBoxHeadInfoFrmDonorFile.Enabled = False
            uxInstructions1.Visible = False
        Else
            uxBoxHeadInfoFrmDonorFile.Enabled = True
            uxInstructions1.Visible = True
        End If

    End Sub

End Class
