Option Explicit On

Imports System.Data.OleDb
Imports System.Data.Common
Imports System.Globalization
Imports System.Threading

Public Class frmCoreXlsToLas1
    ''' <summary>
    ''' Set once the row scan in uxEnd_Click reaches the last selected row (DRow(3)); it ends the
    ''' per-well loop after that well is written.
    ''' </summary>
    Private endFlag As Boolean
    Private DepthUnits1 As String ' to store Depth unit values
    ''' <summary>
    ''' LAS header lines by index. Slots 1-6 are filled on load and the rest of the fixed well
    ''' fields in step 3. Slots 7, 8, 14 and 18 are filled per well, curve lines start at 25, and
    ''' "~A DEPTH" goes at HeadLineCount + 1. Slot 0 is never used.
    ''' </summary>
    Private WholeLineA(160) As String
    ''' <summary>
    ''' Wizard state read by GotoTin: 0 units/null, 1 first row, 2 last row, 3 step, 12 curve-name
    ''' entry done, 16 picking columns.
    ''' </summary>
    Private inLine As Integer
    ''' <summary>
    ''' While True, grid clicks still record the row and column, but GotoTin is not called. This
    ''' holds from the end of step 3 until the depth-curve setup in case 12.
    ''' </summary>
    Private DoNothingFlg As Boolean
    ''' <summary>
    ''' Row indexes: 1 is the first row of the current well, 2 is the last row with the same
    ''' identifier, and 3 is the last row the user picked.
    ''' </summary>
    Private DRow(3) As Integer
    ''' <summary>
    ''' Grid columns in click order. Index 0 is the well id column and 1 is the sample top depth.
    ''' When the step is non-zero, 2 is the sample length. The curve columns follow.
    ''' </summary>
    Private DCol(30) As Integer
    Private colCounter As Integer = 0
    Private DepthStart As Double
    Private DepthStop As Double
    Private NewStep As Double
    Private NewStop As Double
    ''' <summary>
    ''' Index of the last filled header slot; it is 24 after step 3 and grows by one per added curve
    ''' line.
    ''' </summary>
    Private HeadLineCount As Integer
    Private SFactor As String
    Private NumberOfCurves As Integer = 0
    Private tempRow As Integer
    Private CurveText As String
    Private UWIPresent As String
    Private opNum As Integer
    Private well As String
    Private theNewFile As String
    Private II As Integer
    ''' <summary>
    ''' Cleaned cell values, indexed [row within well starting at 1, column index into DCol]; it is
    ''' re-dimensioned for every well.
    ''' </summary>
    Private inData(20, 20) As String
    Private Irow As Integer
    Private aa() As String
    Private dataGridText As String
    Private DepthHi As Double
    Private DepthLo As Double
    Private LinePart2 As String
    Private NullDepth As Double
    Private kk As Integer 'loop counter
    Private nWellList As New BradeRo.SupportObj.WellList
    Private wholeLine As String
    ''' <summary>
    ''' Buffer state passed to every SaveLineC call for one file; both are reset at the start of
    ''' each well and finished with SaveLine2C.
    ''' </summary>
    Private tenLine As String = Nothing
    Private tenCount As Integer = 0
    Private txtColumnAdvisor As String = Nothing
    Private txtColumnCounter As Integer = 0
    Private ffile2 As Integer
    Private tempNewFile As String
    Private tmpLabelTxt As String
    Private rdyForColumns As Boolean = False
    Private NullValue As Double = 0.0#

    Private connectionStringTemplate As String
    Private connectionString As String
    Private sqlSelect As String
    Private workbook As DataSet
    Private excelAdapator As DataAdapter
    Private worksheet As DataTable

    ''' <summary>
    ''' With more than 24 header lines, the curve lines (from slot 23 on) are put into the text box
    ''' for editing, and uxGo writes them back. Otherwise the click just advances the wizard through
    ''' GotoTin.
    ''' </summary>
    Private Sub uxContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxContinue.Click
        Dim i As Integer

        If HeadLineCount > 24 Then
            uxTextInfo.Text = Nothing
            For i = 23 To HeadLineCount
                uxTextInfo.Text += WholeLineA(i) + vbCrLf
            Next
            uxLabel1.Text = "The curve lines displayed below will become part of the output files." +
                            "If these require changing, please edit them now. Click 'continue' to proceed."
            uxTextEntry.Visible = False
            uxTextInfo.ReadOnly = False
            uxGo.Visible = True
            uxContinue.Visible = False
            uxAdd.Visible = False
            Return
        End If
        GotoTin()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Loads the fixed temp workbook, locks the grid until the first step is confirmed, and
    ''' pre-fills the fixed version and well-section header lines.
    ''' </summary>
    Private Sub frmCoreXlsToLas1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '  This loads the Core excel data into the datagridview1
        Dim c As Integer
        Me.Left = 10
        Me.Top = 10
        nWellList.ClearWellList()

        ' Uses the ACE OLE DB provider with HDR=Yes, so the sheet's first row becomes the column
        ' names and is not a data row.
        connectionStringTemplate = "Provider=Microsoft.ACE.OLEDB.16.0;Data Source={0};Extended Properties=" & Chr(34) & "Excel 12.0;HDR=Yes" & Chr(34) & ""
        connectionString = String.Format(connectionStringTemplate, "C:\BradeRo\Temp\Temp.xls")
        Try
            sqlSelect = "Select*From [Sheet1$];"
            workbook = New DataSet
            excelAdapator = New OleDbDataAdapter(sqlSelect, connectionString)
            excelAdapator.Fill(workbook)
            worksheet = workbook.Tables(0)
            DataGridView1.DataSource = worksheet

            endFlag = False
        Catch ex As Exception
            MessageBox.Show("Error...Problems loading file..Possibly cause .xls sheet must be called 'Sheet1'")
            Exit Sub
        End Try
        ' Sorting is turned off so that grid row indexes keep the sheet's order; the row scan in
        ' uxEnd_Click depends on that order.
        For c = 0 To DataGridView1.ColumnCount - 1
            DataGridView1.Columns(c).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        DataGridView1.Enabled = False

        frmCoreXlsToLas.Visible = False
        DepthUnits1 = Nothing
        WholeLineA(1) = "~VERSION INFORMATION"
        WholeLineA(2) = ("VERS.  ".PadRight(15) + " 2.00").PadRight(60) + " :  CWLS LOG ASCII STANDARD - VERSION 2.00"
        WholeLineA(3) = ("WRAP.  ".PadRight(15) + " NO").PadRight(60) + " :   ONE LINE PER DEPTH STEP"
        WholeLineA(4) = "~WELL INFORMATION SECTION"
        WholeLineA(5) = ("#MNEM.UNIT".PadRight(15) + " DATA").PadRight(60) + " :DESCRIPTION OF MNEMONIC"
        WholeLineA(6) = ("#---------".PadRight(15) + " -----").PadRight(60) + " ------------------------------"
        inLine = 0
        NumberOfCurves = 0

        uxLabel1.Text = "Step #1: Pick depth units and a null value. Then click 'Continue' button"
        uxTextEntry.Visible = False
        uxTextInfo.Visible = False
        uxTextInfo.Text = Nothing
        uxMetres.Checked = True
        DoNothingFlg = False

    End Sub

    ''' <summary>
    ''' Records the clicked cell for GotoTin, which uses tempRow for the row steps and
    ''' DCol(NumberOfCurves) for the column steps.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Dim tmpstr As String = Nothing
        tempRow = e.RowIndex
        ' This runs before the DoNothingFlg check, so earlier clicks overwrite DCol(0). The first
        ' click in the column step then sets the well id column for real.
        DCol(NumberOfCurves) = e.ColumnIndex
        If DoNothingFlg = True Then Return
        ' This proc gets the row clicked on in the grid and goes to tin to store 
        ' information related thereto - it also gets the column for identification
        ' purposes - namely what type of information it is.

        If inLine = 16 Then
            ' Only in the column-picking step, keep a visible running count of clicked columns
            ' under the saved instruction text.
            txtColumnCounter += 1
            txtColumnAdvisor += " " & txtColumnCounter.ToString
            uxLabel1.Text = tmpLabelTxt & vbCrLf & "...NUMBER OF COLUMNS SELECTED: " & txtColumnCounter.ToString
        End If
        Call GotoTin()
    End Sub

    ''' <summary>
    ''' Advances the wizard by one step, depending on inLine, from uxContinue, uxGo and grid clicks.
    ''' Each case saves that step's input and sets inLine to the next state.
    ''' </summary>
    Public Sub GotoTin()
        Dim tmpString As String
        Dim i As Integer
        Dim j As Integer
        Dim ErrString As String

        For i = 0 To DataGridView1.ColumnCount - 1
            DataGridView1.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        ' Forces en-US on the thread so that numbers written into the header and data lines use a
        ' dot as the decimal separator.
        Dim culture As CultureInfo = _
          CultureInfo.CreateSpecificCulture("en-US")
        Thread.CurrentThread.CurrentCulture = culture
        DataGridView1.Enabled = True
        DataGridView1.Refresh()
        Select Case inLine
            Case 0    ' get the depth unit and null value
                uxContinue.Visible = False
                If uxMetres.Checked = True Then
                    DepthUnits1 = "M   "
                ElseIf uxMetres.Checked = False Then
                    DepthUnits1 = "F   "
                End If
                j = 0
                ErrString = Nothing
                ' Commas become dots, and more than one dot is rejected. For example, "-999,25"
                ' becomes "-999.25", while "1.000,5" fails with two dots.
                tmpString = Replace(uxNullValue.Text, ",", ".")
                For i = 1 To Len(tmpString)
                    If Mid(tmpString, i, 1) = "." Then
                        j = j + 1
                    End If
                Next
                If j > 1 Then
                    ErrString = "Problem with 'Null value'. The entered value can contain only one dot or comma."
                    MessageBox.Show(ErrString, "ERROR", MessageBoxButtons.OK)
                    Exit Sub
                Else
                    uxNullValue.Text = tmpString.Trim()
                    uxNullValue.Refresh()
                End If
                ' A value that is not numeric is replaced by 0.0001 and the change is logged, not
                ' shown to the user.
                If IsNumeric(uxNullValue.Text) = True Then
                    NullValue = Val(uxNullValue.Text)
                Else
                    Call BradeRo.SupportObj.LasFunctions.PutInLogFile("...WARNING nullvalue entered is not a number .. assuming 0.0001")
                    NullValue = 0.0001
                End If
                uxLabel1.Text = "Step #2: Click on first line to be processed"
                uxLabel1.Refresh()
                inLine = 1
                uxUnitsGroup.Visible = False

            ' The row of the next grid click becomes the first row; inLine 1 is only reached
            ' through a cell click.
            Case 1 ' get row 1 
                DRow(1) = tempRow
                inLine = 2
                uxLabel1.Text = "Step #3: Click on LAST LINE to be processed"
                uxTextEntry.Text = Nothing
                Exit Sub

            ' The next click becomes the last selectable row; the grid is then locked until the
            ' column step.
            Case 2 ' get last row 
                DataGridView1.Enabled = False
                uxContinue.Visible = True
                uxContinue.Enabled = True
                DRow(3) = tempRow
                uxTextEntry.Visible = True
                inLine = 3

                uxLabel1.Text = "Step #4: Enter desired step interval. Then click 'Continue' button."
                uxTextEntry.Text = Nothing
                uxTextEntry.Focus()
                Exit Sub

            ' Validates the step the same way as the null value; a step of 0 later means that
            ' samples are written at their own depths with no resampling.
            Case 3 ' new step interval
                If uxTextEntry.Text.Trim = Nothing Then
                    MessageBox.Show("No depth step entered. Please enter step value.", "WARNING!", MessageBoxButtons.OK)
                    uxTextEntry.Focus()
                    Exit Sub
                End If
                j = 0
                ErrString = Nothing
                tmpString = Replace(uxTextEntry.Text, ",", ".")
                For i = 1 To Len(tmpString)
                    If Mid(tmpString, i, 1) = "." Then
                        j = j + 1
                    End If
                Next
                If j > 1 Then
                    ErrString = "Problem with 'Set depth step'. The entered value can contain only one dot or comma."
                    MessageBox.Show(ErrString, "ERROR", MessageBoxButtons.OK)
                    Exit Sub
                Else
                    uxTextEntry.Text = tmpString.Trim()
                    uxTextEntry.Refresh()
                End If

                ' Val reads the leading number, so "0.25m" gives 0.25 and text with no leading
                ' number gives 0.
                NewStep = Val(uxTextEntry.Text)
                SFactor = CStr(NewStep).PadRight(11)
                ' first put together rest of header information
                WholeLineA(9) = (("STEP." + DepthUnits1).PadRight(15) + " " + SFactor).PadRight(60) +
                    " :Step Interval"
                WholeLineA(10) = ("NULL. ".PadRight(15) + NullValue.ToString).PadRight(60) +
                   " : Null Value"
                WholeLineA(11) = ("COMP.  ".PadRight(15) + " na").PadRight(60) +
                    " :Company Name"
                WholeLineA(12) = ("Well.  ".PadRight(15) + " na").PadRight(60) +
                    " :Well Name"
                WholeLineA(13) = ("FLD .  ".PadRight(15) + " na").PadRight(60) +
                    " :Field Name "
                WholeLineA(15) = ("PROV.  ".PadRight(15) + " na").PadRight(60) +
                    " :Province"
                WholeLineA(16) = ("CNTY.  ".PadRight(15) + " na").PadRight(60) +
                    " :County"
                WholeLineA(17) = ("STAT.  ".PadRight(15) + " na").PadRight(60) +
                   " :State"
                WholeLineA(19) = ("SRVC.  ".PadRight(15) + " na").PadRight(60) +
                    " :Service Company"
                WholeLineA(20) = ("DATE.  ".PadRight(15) + " na").PadRight(60) +
                   " :Date"
                WholeLineA(21) = "~CURVE INFORMATION SECTION  "
                WholeLineA(22) = ("#MNEM.UNIT".PadRight(15) + " API CODES").PadRight(60) +
                   " :CURVE DESCRIPTION"
                WholeLineA(23) = ("#---------".PadRight(15) + " ------------").PadRight(60) +
                   " -------------------"
                ' The DEPT line closes the fixed header at slot 24; curve lines added with uxAdd
                ' follow from slot 25.
                WholeLineA(24) = (("DEPT." + DepthUnits1).PadRight(15) + " ").PadRight(60) +
                   " :Depth Curve"
                HeadLineCount = 24
                ' Skips straight to curve-name entry. uxAdd keeps inLine at 12, and the next
                ' GotoTin call runs case 12.
                inLine = 12  ' straight to accepting new rows
                uxLabel1.Text = "Step #5: Enter the desired curve name (i.e. MNEM.UNITS). Then click 'Add' button." + vbCrLf +
                    "Click 'Continue' button when finished adding all desired curve names."
                uxTextEntry.Text = Nothing
                uxTextEntry.Focus()
                uxAdd.Visible = True
                DoNothingFlg = True
                Exit Sub

            ' Reached from uxContinue with no curves added, or from uxGo after editing; it opens
            ' column picking and adds the "~A DEPTH" line after the last header line.
            Case 12
                'Setting up information for the depth curve
                DataGridView1.Enabled = True
                uxAdd.Visible = False
                uxContinue.Visible = False
                DoNothingFlg = False
                WholeLineA(HeadLineCount + 1) = "~A DEPTH"
                If NewStep = 0 Then
                    uxLabel1.Text = "Click on:1)UWI/well column 2)sample top depth column  3)and the desired curve columns in the same order as the list below." + vbCrLf + "Click 'End' button when done."
                Else
                    uxLabel1.Text = "Click on:1)UWI/well column 2)sample top depth column 3)sample length column 4)and the desired curve columns in the same order as the list below." + vbCrLf + "Click 'End' button when done."
                End If
                tmpLabelTxt = uxLabel1.Text

                uxTextEntry.Visible = False
                txtColumnCounter = 0
                inLine = 16
                Exit Sub
            ' Each picked column raises NumberOfCurves after CellClick has stored it in
            ' DCol(NumberOfCurves). So after picking UWI, top, length and two curves,
            ' NumberOfCurves is 5 and DCol(0..4) is filled.
            Case 16

                NumberOfCurves += 1
                uxContinue.Visible = False
                uxEnd.Visible = True
                uxEnd.Enabled = True
                Exit Sub

        End Select
        uxTextEntry.Text = Nothing
        uxTextEntry.Focus()
    End Sub

    ''' <summary>
    ''' Writes one LAS file per run of consecutive rows with the same well id, from DRow(1) down to
    ''' DRow(3). Each file is built in the temp folder, its header is rearranged, and it is moved to
    ''' the output folder.
    ''' </summary>
    Private Sub uxEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxEnd.Click
        Dim tmpstring As String
        Dim j As Integer
        Dim i As Integer
        Dim tmp As String
        Dim temp As String = Nothing
        Dim wellFile As String
        Dim culture As CultureInfo = _
            CultureInfo.CreateSpecificCulture("en-US")
        Thread.CurrentThread.CurrentCulture = culture
        BradeRo.SupportObj.LasFunctions.PutInLogFile("*****************************Convert MS Excel core data to LAS 2.0")

        MDIForm1.Cursor = Cursors.WaitCursor
        DoNothingFlg = False
        uxEnd.Visible = False
        uxEnd.Refresh()
        uxLabel1.Text = Nothing
        uxLabel1.Refresh()
        uxTextInfo.Text = Nothing

        Do ' get first row of the series
            tenLine = Nothing
            tenCount = 0
            uxTextInfo.Visible = True
            ' DRow(2) starts at the first row of this well and is moved down past every following
            ' row with the same trimmed identifier.
            DRow(2) = DRow(1)
            UWIPresent = DataGridView1.Item(DCol(0), DRow(1)).Value
            UWIPresent = Trim(UWIPresent)
            BradeRo.SupportObj.LasFunctions.PutInLogFile(UWIPresent)
            ' Characters that are not allowed in file names become underscores, so an id like
            ' "100/01-02" gives "100_01-02.las".
            wellFile = WellFileName(UWIPresent)
            Call nWellList.AddWell("C:\BradeRo\Output\" & wellFile & ".las")

            ' to delete any files with same name
            Try
                ' File.Move at the end throws if the target already exists, so an old output for
                ' this well name is removed first; a failed delete is ignored.
                Kill("C:\BradeRo\Output\" & wellFile & ".las")
            Catch ex As Exception
            End Try

            ' To get second row - the first one in which the UWI changes
            Do
                ' The row is read by making it the current cell; when the id differs, DRow(2)
                ' steps back so it stays on the last matching row.
                If DRow(2) < DRow(3) Then
                    DRow(2) += 1  ' this will stop when UWI for DRow(1) re-occurs
                    DataGridView1.ClearSelection()
                    DataGridView1.CurrentCell = DataGridView1.Rows(DRow(2)).Cells(DCol(0))
                    DataGridView1.Select()
                    ' After ClearSelection, the current cell is the only selected cell, so tmp
                    ' ends up as that cell's text.
                    For Each c As DataGridViewCell In DataGridView1.SelectedCells
                        tmp = (c.Value.ToString())
                    Next
                    temp = tmp.Trim
                    If UWIPresent = temp Then Continue Do
                    DRow(2) -= 1
                Else
                    endFlag = True
                End If
                Exit Do
            Loop

            ' With a step, the start is snapped to the step grid and then moved one step lower.
            ' For example, top 100.2 and step 0.25 give 400.8, which rounds to 401 (CType to Long
            ' rounds to nearest, ties to even); 401 × 0.25 − 0.25 = 100.0.
            DepthStart = Val(DataGridView1.Item(DCol(1), DRow(1)).Value)
            If NewStep = 0 Then
                DepthStart = DepthStart
            Else
                DepthStart = CType((DepthStart) / NewStep, Long) * NewStep - NewStep
            End If
            DepthStop = Val(DataGridView1.Item(DCol(1), DRow(2)).Value)

            ' Stop is the last sample's bottom (top + length) snapped to the grid from DepthStart.
            ' For example, start 100.0, last top 103.1, length 0.3 and step 0.25 give 3.4 / 0.25 =
            ' 13.6, which rounds to 14, so the stop is 103.5. An empty length cell gives last top
            ' + one step.
            If NewStep = 0 Then
                NewStop = Math.Round(DepthStop, 5)
            ElseIf DataGridView1(DCol(2), DRow(2)).Value Is Nothing OrElse IsDBNull(DataGridView1(DCol(2), DRow(2)).Value) Then
                NewStop = DepthStop + NewStep
            Else
                NewStop = (CType((DepthStop + _
                               Val(DataGridView1(DCol(2), DRow(2)).Value) - DepthStart) / NewStep, Long)) _
                                            * NewStep + DepthStart
                NewStop = Math.Round(NewStop, 5)
            End If
            ' The per-well header fields are rebuilt on every pass, so each file carries its own
            ' start, stop and identifier.
            WholeLineA(7) = (("STRT." & DepthUnits1).PadRight(15) & " " &
             DepthStart).PadRight(60) & " :Start Depth"
            WholeLineA(8) = (("STOP." & DepthUnits1).PadRight(15) & " " &
             NewStop).PadRight(60) & " :Stop Depth"
            WholeLineA(14) = (("LOC .  ").PadRight(15) & " " & UWIPresent).PadRight(60) &
               " :Location"
            ' The identifier line is labelled UWI or API depending on the MDIForm1.wellId setting.
            If MDIForm1.wellId = "uwi" Then
                WholeLineA(18) = (("UWI .  ").PadRight(15) & " " & UWIPresent).PadRight(60) &
                   " :Unique Well Identifier"
            Else
                WholeLineA(18) = (("API .  ").PadRight(15) & " " & UWIPresent).PadRight(60) &
                   " :API well number"
            End If
            uxTextInfo.Text = "Processing core for " & UWIPresent
            uxTextInfo.Refresh()
            opNum = opNum + 1
            tempNewFile = "C:\BradeRo\Temp\" & wellFile & ".las"
            wholeLine = WholeLineA(1)
            ' The first header line is written straight to the file in append mode; the rest go
            ' through SaveLineC. Slot HeadLineCount + 1 holds "~A DEPTH".
            ffile2 = FreeFile()
            FileOpen(ffile2, tempNewFile, OpenMode.Append)
            PrintLine(ffile2, wholeLine)
            FileClose(ffile2)
            For i = 2 To HeadLineCount + 1
                wholeLine = WholeLineA(i)
                Call BradeRo.SupportObj.LasFunctions.SaveLineC(tempNewFile, tenCount, tenLine, wholeLine)
            Next
            ' procs selected rows of the source file to find the well selected
            If NewStep = 0 Then
                ' II only sets the first dimension of inData, plus 100 spare rows. With a zero
                ' step, that dimension is 1100 regardless of the row count.
                II = 1000
            Else
                II = Math.Abs(DRow(2) - DRow(1)) + 1
            End If
            ' Every row from the first row of this well to DRow(2) is cleaned into inData, column
            ' by column, skipping the well id column (i = 0).
            ReDim inData(II + 100, NumberOfCurves)
            Irow = 1
            For j = DRow(1) To DRow(2)
                wholeLine = Nothing
                For i = 1 To NumberOfCurves - 1
                    dataGridText = DataGridView1(DCol(i), j).Value.ToString
                    ' Remove any alphabetic characters from numerical data value ex 234m to make 234
                    tmpstring = BradeRo.SupportObj.LasFunctions.TrimLine(dataGridText)

                    'If the string is totally empty or has just a space or alphabetic null marker, it;s assigned a nullvalue.
                    If IsNumeric(tmpstring) = False Then
                        ' A cell becomes the null value when its trimmed text is not numeric, or
                        ' is empty, "-", "*" or "**". Otherwise the cleaned number text is kept.
                        dataGridText = NullValue.ToString()
                        GoTo Line4002
                    End If

                    If tmpstring = Nothing Then
                        dataGridText = NullValue.ToString()
                        GoTo Line4002
                    End If

                    If tmpstring.Trim Like ("-") Then
                        dataGridText = NullValue.ToString
                        GoTo Line4002
                    End If
                    If tmpstring.Trim = "**" Then
                        dataGridText = NullValue.ToString
                        GoTo Line4002
                    End If
                    If tmpstring.Trim = "*" Then
                        dataGridText = NullValue.ToString
                        GoTo Line4002
                    End If

                    dataGridText = tmpstring

                    Try
                        'Check if the string can be converted to a number. If not, find the number
                        dataGridText = dataGridText.Trim
                        Dim tmpNum As Double = Val(dataGridText)
                    Catch ex As Exception
                        'Find if the string has a letter in it. If so, strip it out.
                        Dim CaracNo As Integer
                        Dim Carac As String
                        Dim tmpStr As String = Nothing
                        For CaracNo = 1 To dataGridText.Trim.Length
                            Carac = Mid(dataGridText, CaracNo, 1)
                            If IsNumeric(Carac) = True Or Carac = "." Then
                                tmpStr = tmpStr + Carac
                            End If
                        Next
                        dataGridText = tmpStr.Trim
                    End Try

Line4002:
                    ' The value is rounded to 4 decimals before storing, so "12.345678" is stored
                    ' as "12.3457".
                    SFactor = CStr(Math.Round(Val(dataGridText), 4)).PadRight(11)
                    inData(Irow, i) = SFactor.Trim()
                    wholeLine += SFactor + " "
                Next
                Irow += 1
            Next

            ' Now we got all we need. Time to save the core data in the .las file.
            If NewStep = 0 Then
                ' With a zero step, each sample is written at its own depth. Otherwise rows are
                ' resampled onto the fixed step from DepthStart to NewStop.
                Call CoreWithZeroStep(tempNewFile)
            Else ' core data containing a new step.
                Call CoreDataWithNewStep(tempNewFile)
            End If
            ' Finishes the buffered writes for this file before the header is rearranged.
            Call BradeRo.SupportObj.LasFunctions.SaveLine2C(tempNewFile, tenCount, tenLine)
            'All core data saved:
            ' move temp las header to las file and put check that everything is ok

            temp = tempNewFile
            tempNewFile = BradeRo.SupportObj.LasFunctions.CreateTempNewFile(temp)
            tempNewFile = ArrangeLasHeader(temp)
            'rearrange the .las header
            If tempNewFile Like "*skip*" Then
                ' ArrangeLasHeader signals failure with a result containing "skip". The temp file
                ' is then saved as faulty and the well list entry is changed rather than moved to
                ' the output folder.
                Call BradeRo.SupportObj.LasFunctions.PutInLogFile("..Error..encountered problems when rearranging heading.")
                Call BradeRo.SupportObj.LasFunctions.SaveFaultyFile(temp)
                Call nWellList.ReplaceWell(II, "file skipped")
            Else
                ' The moved file takes the base name of the rearranged temp file with a ".las"
                ' extension.
                System.IO.File.Move(tempNewFile, "C:/BradeRo/Output/" & BradeRo.SupportObj.LasFunctions.FileName_NoExt(tempNewFile) & ".las")
            End If


            ' now to get ready for next well.
            If endFlag = True Then
                Exit Do
            End If
            ' The next well begins on the row right after the last row of the current one.
            DRow(1) = DRow(2) + 1
        Loop
        MDIForm1.Cursor = Cursors.Default
        uxTextInfo.Text = "Done!" + vbCrLf + "The output files are located in C:\BradeRo\Output\"
        MessageBox.Show("Done...The output files are located in C:\BradeRo\Output\")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The same id always maps to the same name, so ids that differ only in invalid characters
    ''' share one output file.
    ''' </summary>
    Private Function WellFileName(ByVal wellId As String) As String
        ' Well identifier as a single file name within the output folders
        Dim name As String = If(wellId, String.Empty)
        For Each ch As Char In System.IO.Path.GetInvalidFileNameChars()
            name = name.Replace(ch, "_"c)
        Next
        Return name
    End Function

    ''' <summary>
    ''' Appends a curve line to the header and to the visible list; the entered text is padded so
    ''' the " :" description separator lands in column 61.
    ''' </summary>
    Private Sub uxAdd_Click_1(sender As Object, e As EventArgs) Handles uxAdd.Click
        'Add the new line to the TextBox showing header lines (i.e. mnem.units [if applicable] : curve description)

        Dim tmpStr As String
        inLine = 12
        HeadLineCount += 1
        ' HeadLineCount is raised before the check, so slot 160 is the last slot that can be
        ' written.
        If HeadLineCount > 160 Then
            MessageBox.Show("ERROR!..header is limited to 160 lines")
            Exit Sub
        End If
        tmpStr = uxTextEntry.Text.PadRight(20)
        Try
            ' The description after " :" is left empty; it can be typed in when the lines are
            ' edited before uxGo.
            WholeLineA(HeadLineCount) = tmpStr.PadRight(15).PadRight(60) + " :"
            CurveText += uxTextEntry.Text & vbCrLf
            uxTextInfo.Visible = True
            uxTextInfo.Text = CurveText
            uxTextEntry.Text = Nothing
            uxTextEntry.Focus()
        Catch ex As Exception
            MessageBox.Show("Error..header limited to 160 lines " + ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' With no resampling, writes one data line per stored row: the top depth, then every later
    ''' picked column. In this mode the columns after the depth are all curves.
    ''' </summary>
    Private Sub CoreWithZeroStep(ByVal tempNewFile As String)
        Dim ii, jj As Integer

        ' The rows 1 to DRow(2) − DRow(1) + 1 match the rows filled into inData for this well.
        For ii = 1 To DRow(2) - DRow(1) + 1
            SFactor = CStr(Math.Round(Val(inData(ii, 1)), 4)).PadRight(11)
            wholeLine = SFactor
            LinePart2 = Nothing
            For jj = 2 To NumberOfCurves - 1
                SFactor = CStr(Math.Round(Val(inData(ii, jj)), 4)).PadRight(11)
                ' A rounded value that prints with letters, such as the "E" in "1E+16", is written
                ' as the null value.
                SFactor = CStr(InputNullValueforBlank(SFactor, CStr(NullValue))).PadRight(11)
                LinePart2 += SFactor + " "
            Next
            wholeLine += LinePart2
            Call BradeRo.SupportObj.LasFunctions.SaveLineC(tempNewFile, tenCount, tenLine, wholeLine)
        Next

    End Sub

    ''' <summary>
    ''' Resamples the samples onto an even depth grid. Each sample goes on the first grid depth at
    ''' or below its top. The grid rows inside the previous sample's interval repeat its values, and
    ''' rows below that interval get null values.
    ''' </summary>
    Sub CoreDataWithNewStep(ByVal tempNewFile As String)
        ' This Function uses core data to create a new tempNewFile that
        ' will become the original las file.  This file will have ALL data about 
        ' the Core Sample.

        Dim ii, jj As Integer

        'First we need to take care of the starting depth
        SFactor = CStr(DepthStart).PadRight(11)
        ' The first line sits at DepthStart, one step above the snapped first top, with nulls for
        ' every curve. Curves start at column 3 because 0 to 2 are the id, top and length.
        wholeLine = SFactor
        LinePart2 = Nothing
        ' to take care of any other columns other than depth and UWI
        For jj = 3 To NumberOfCurves - 1
            SFactor = NullValue.ToString + "     "
            LinePart2 += SFactor + " "
        Next
        wholeLine += LinePart2

        Call BradeRo.SupportObj.LasFunctions.SaveLineC(tempNewFile, tenCount, tenLine, wholeLine)

        'First pass is the data listed in the excel spreadsheet, next is empty data.
        DepthHi = DepthStart

        ' Gap rows reuse LinePart2 as long as the depth stays within the previous sample.
        For ii = 1 To DRow(2) - DRow(1) + 1
            If ii = 1 Then
                NullDepth = DepthStart
            Else
                ' The previous sample covers its top plus its length, less 0.01. This keeps a grid
                ' depth exactly at its bottom from repeating its values.
                NullDepth = Val(inData(ii - 1, 1)) + Val(inData(ii - 1, 2) - 0.01)
            End If

            'Deals with the inter-space of the newly created rows to create an equal and constant depth step between each row. 
            Do
                ' Worked case with step 0.25: sample 1 has top 100.25 and length 0.5, and sample 2
                ' has top 101.0. The first line is at 100.0, sample 1 at 100.25, 100.5 repeats
                ' sample 1 (not above 100.74), 100.75 gets nulls, and 101.0 gets sample 2.
                DepthLo = DepthHi
                DepthHi = Math.Round(DepthLo + NewStep, 4)

                ' Depths are rounded to 4 decimals on both sides so that repeated float additions
                ' of the step still meet the sample top.
                If DepthHi >= Math.Round(Val(inData(ii, 1)), 4) Then Exit Do

                SFactor = CStr(DepthHi).PadRight(11)
                wholeLine = SFactor

                ' At or below NullDepth, LinePart2 keeps the values of the last written sample
                ' line.
                If DepthHi > NullDepth Then
                    LinePart2 = Nothing
                    For jj = 3 To NumberOfCurves - 1
                        LinePart2 += NullValue.ToString + "     "
                    Next
                End If
                wholeLine += LinePart2
                Call BradeRo.SupportObj.LasFunctions.SaveLineC(tempNewFile, tenCount, tenLine, wholeLine)

                DepthLo = DepthHi

            Loop

            ' The sample itself is written at the grid depth that stopped the loop, not at its
            ' exact top.
            SFactor = CStr(DepthHi).PadRight(11)
            wholeLine = SFactor
            LinePart2 = Nothing

            ' Only the curve columns are written; the length column (2) only sets the interval.
            For jj = 3 To NumberOfCurves - 1
                SFactor = CStr(Math.Round(Val(inData(ii, jj)), 4)).PadRight(11)
                SFactor = CStr(InputNullValueforBlank(SFactor, CStr(NullValue))).PadRight(11)
                LinePart2 += SFactor + " "
            Next
            wholeLine += LinePart2

            Call BradeRo.SupportObj.LasFunctions.SaveLineC(tempNewFile, tenCount, tenLine, wholeLine)
        Next

        ' After the loop, ii − 1 is the last sample, and its full bottom, with no 0.01 margin,
        ' bounds the repeated trailing rows.
        NullDepth = Val(inData(ii - 1, 1)) + Val(inData(ii - 1, 2))
        ' This now creates rows after the last row of data (as listed in the excel spreadsheet)
        ' but only if Newstop >= DepthHi
        Do

            DepthLo = DepthHi
            DepthHi = Math.Round(DepthLo + NewStep, 4)
            SFactor = CStr(DepthHi).PadRight(11)
            wholeLine = SFactor

            ' Rows continue one step at a time until the next depth would pass NewStop, so the
            ' last line is at or above NewStop.
            If DepthHi <= NewStop Then
                If DepthHi > NullDepth Then
                    LinePart2 = Nothing
                    For jj = 3 To NumberOfCurves - 1
                        LinePart2 += NullValue.ToString + "     "
                    Next
                End If
                wholeLine += LinePart2
                Call BradeRo.SupportObj.LasFunctions.SaveLineC(tempNewFile, tenCount, tenLine, wholeLine)
            Else
                Exit Do
            End If

        Loop
    End Sub

    ''' <summary>
    ''' Returns the padded value unchanged if it holds only digits, "-" and "."; otherwise, or when
    ''' it is blank, returns the null text.
    ''' </summary>
    Function InputNullValueforBlank(ByVal SFactor As String, ByVal nullValue As String)
        ' If the checked in column is all text, then instead display nullValue
        Dim tmpStr As String
        Dim Carac As Char
        Dim Ipos As Short
        Dim Largo As Short

        tmpStr = SFactor.Trim

        Largo = Len(tmpStr)
        ' Any one other character, such as a letter or a space inside the value, switches the
        ' whole result to the null value.
        For Ipos = 1 To Largo
            Carac = Mid(tmpStr, Ipos, 1)
            If IsNumeric(Carac) = False Then
                If Carac <> "-" Then
                    If Carac <> "." Then
                        SFactor = nullValue
                    End If
                End If
            End If
        Next Ipos
        If tmpStr = Nothing Then
            SFactor = nullValue
        End If
        Return (SFactor)
    End Function

    ''' <summary>
    ''' Writes the edited curve lines back over header slots 23 onward and then goes on to column
    ''' picking through GotoTin.
    ''' </summary>
    Private Sub uxGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxGo.Click
        ' uxGo is clicked after user makes changes to curve description lines from the textbox. These are then loaded back into the wholeline array
        ' replacing those created from the datagrid

        Dim i As Integer
        Dim s As String
        Dim myArr() As String
        s = uxTextInfo.Text.Trim
        ' Splitting on CR leaves the LF at the start of each line, which Trim removes. Line k of
        ' the box replaces slot 23 + k, so fewer lines than before raise an index error.
        myArr = s.Split(vbCr)
        For i = 23 To HeadLineCount
            WholeLineA(i) = myArr(i - 23).Trim
        Next

        uxGo.Visible = False
        uxContinue.Visible = True
        uxTextInfo.ReadOnly = True
        If NewStep = 0 Then
            uxLabel1.Text = "Click on:1)UWI/well column 2)sample top depth column " + _
               " 3)and the desired curve columns in the order as shown in the list below" _
               + vbCrLf + "Click 'End' button when done."
        Else
            uxLabel1.Text = "Click on:1)UWI/well column 2)sample top depth column 3)sample length column " + _
            "4)and the desired curve columns in the order as shown in the list below" _
            + vbCrLf + "Click 'End' button when done."

        End If
        Call GotoTin()
    End Sub

    ''' <summary>
    ''' Shows a fixed note about picking a null value.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim str As String
        str = "Note: 1) Some plotting routines do not include null value handling. "
        str += "2) Avoid using 0.0 (zero) as a null value as this may cause "
        str += "problems plotting curves on a logarithmic grid (the log of 0 does not exist) "

        MessageBox.Show(str)
    End Sub
End Class
