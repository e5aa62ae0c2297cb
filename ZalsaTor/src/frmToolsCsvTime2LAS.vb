Imports System.IO
Imports BradeRo.SupportObj

''' <summary>
''' Conversion Tools > Pason csv time based files to LAS 2.0/LAS 3.0: each csv file of the active
''' file list (a row of mnemonics, a row of units, then one row a time stamp and its values)
''' becomes a LAS file indexed by time. LAS 3.0 keeps the date and time as they stand; LAS 2.0
''' gives the seconds from the first time stamp.
''' </summary>
Public Class frmToolsCsvTime2LAS

    Private Const NullValue As String = "-999.25"

    Private Sub uxContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxContinue.Click
        Dim wllist As New WellList
        Dim result As String
        Dim anyErrors As Boolean = False

        If wllist.GetWellList().Count = 0 Then MessageBox.Show("No files in active file list!") : Exit Sub
        LasFunctions.PutInLogFile(vbCrLf & TimeOfDay & "***************************************************" & Me.Text)
        Me.Cursor = Cursors.WaitCursor
        For j As Integer = 0 To wllist.GetWellList().Count - 1
            LasFunctions.PutInLogFile(wllist.GetWellList()(j))
            Try
                result = CsvToLas(wllist.GetWellList()(j), uxLas30.Checked)
            Catch ex As Exception
                result = "...Error " & ex.Message
            End Try
            If result Like "*rror*" Then
                LasFunctions.PutInLogFile(result & vbCrLf & "   File skipped.")
                LasFunctions.SaveFaultyFile(wllist.GetWellList()(j))
                wllist.ReplaceWell(j, wllist.GetWellList()(j) & "_file_skipped")
                anyErrors = True
            Else
                wllist.ReplaceWell(j, result)
            End If
        Next
        Me.Cursor = Cursors.Default
        EndOfBatch(anyErrors)
    End Sub

    ''' <summary>
    ''' The new LAS file of one csv file, or a message with "Error" when the file is not a row of
    ''' mnemonics, a row of units and rows that start with a time stamp. A value that is not a
    ''' number is written as the null value.
    ''' </summary>
    Private Function CsvToLas(ByVal csvFile As String, ByVal las30 As Boolean) As String
        Dim lines() As String = File.ReadAllLines(csvFile).Where(Function(l) Trim(l) <> Nothing).ToArray()
        If lines.Length < 3 Then Return "...Error: not a row of mnemonics, a row of units and data"
        Dim mnems() As String = Fields(lines(0))
        Dim units() As String = Fields(lines(1))
        Dim stamps As New List(Of Date)
        Dim rows As New List(Of String())
        Dim stamp As Date
        Dim number As Double

        If units.Length <> mnems.Length Then Return "...Error: the rows of mnemonics and units differ in length"
        For i As Integer = 2 To lines.Length - 1
            Dim vals() As String = Fields(lines(i))
            If vals.Length <> mnems.Length OrElse Not Date.TryParse(vals(0), Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, stamp) Then
                Return "...Error: line " & (i + 1) & " is not a time stamp and " & (mnems.Length - 1) & " values"
            End If
            For k As Integer = 1 To vals.Length - 1
                If Not Double.TryParse(vals(k), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, number) Then vals(k) = NullValue
            Next
            stamps.Add(stamp)
            rows.Add(vals)
        Next

        ' Seconds from the first time stamp, the LAS 2.0 index.
        Dim seconds As List(Of String) = stamps.Select(Function(s) (s - stamps(0)).TotalSeconds.ToString(Globalization.CultureInfo.InvariantCulture)).ToList()
        Dim stepText As String = "0"
        If Not las30 And stamps.Count > 1 Then
            stepText = seconds(1)
            For i As Integer = 2 To stamps.Count - 1
                If (stamps(i) - stamps(i - 1)) <> (stamps(1) - stamps(0)) Then stepText = "0" : Exit For
            Next
        End If

        Dim newFile As String = LasFunctions.CreateTempNewFile(csvFile)
        Dim tenCount As Integer = 0
        Dim tenLine As String = Nothing
        Dim head As New List(Of String)
        Dim timeUnit As String = If(las30, "", "S")
        If las30 Then
            head.Add("~Version")
            head.Add(HeadLine("VERS.", "3.0", "CWLS LOG ASCII STANDARD - VERSION 3.0"))
            head.Add(HeadLine("WRAP.", "NO", "One line per time step"))
            head.Add(HeadLine("DLM .", "COMMA", "Delimiting character between data columns"))
            head.Add("~Well")
            head.Add(HeadLine("STRT.", rows(0)(0), "First time stamp"))
            head.Add(HeadLine("STOP.", rows(rows.Count - 1)(0), "Last time stamp"))
        Else
            head.Add("~VERSION INFORMATION")
            head.Add(HeadLine("VERS.", "2.0", "CWLS LOG ASCII STANDARD - VERSION 2.0"))
            head.Add(HeadLine("WRAP.", "NO", "One line per time step"))
            head.Add("~WELL INFORMATION")
            head.Add(HeadLine("STRT.S", seconds(0), "Start time"))
            head.Add(HeadLine("STOP.S", seconds(seconds.Count - 1), "Stop time"))
        End If
        head.Add(HeadLine("STEP." & timeUnit, stepText, "Step"))
        head.Add(HeadLine("NULL.", NullValue, "Null value"))
        head.Add(HeadLine("COMP.", "na", "Company"))
        head.Add(HeadLine("WELL.", "na", "Well"))
        head.Add(HeadLine("FLD .", "na", "Field"))
        head.Add(HeadLine("LOC .", "na", "Location"))
        head.Add(HeadLine("SRVC.", "na", "Service company"))
        head.Add(HeadLine("DATE.", rows(0)(0), "Date and time of the first time stamp"))
        head.Add(HeadLine("UWI .", "na", "Unique well identifier"))
        ' LAS 3.0 asks for a country and a position in ~Well (Certify checks them).
        If las30 Then
            head.Add(HeadLine("CTRY.", "na", "Country"))
            head.Add(HeadLine("LATI.", "na", "Latitude"))
            head.Add(HeadLine("LONG.", "na", "Longitude"))
        End If
        head.Add(If(las30, "~Log_Definition", "~CURVE INFORMATION"))
        head.Add(HeadLine("TIME." & timeUnit, "", If(las30, "Date and time", "Seconds from " & rows(0)(0))))
        For k As Integer = 1 To mnems.Length - 1
            head.Add(HeadLine(Mnemonic(mnems(k)) & "." & Replace(units(k), " ", "_"), "", mnems(k)))
        Next
        head.Add(If(las30, "~Log_Data | Log_Definition", "~A"))
        For Each line As String In head
            LasFunctions.SaveLineC(newFile, tenCount, tenLine, line)
        Next
        For i As Integer = 0 To rows.Count - 1
            If las30 Then
                LasFunctions.SaveLineC(newFile, tenCount, tenLine, String.Join(",", rows(i)))
            Else
                rows(i)(0) = seconds(i)
                LasFunctions.SaveLineC(newFile, tenCount, tenLine, String.Join(" ", rows(i).Select(Function(v) v.PadRight(16))))
            End If
        Next
        LasFunctions.SaveLine2C(newFile, tenCount, tenLine)
        Return newFile
    End Function

    ''' <summary>
    ''' The fields of a csv row, trimmed and without their quotes.
    ''' </summary>
    Private Function Fields(ByVal line As String) As String()
        Return Split(line, ",").Select(Function(f) Trim(f).Trim(""""c).Trim()).ToArray()
    End Function

    ''' <summary>
    ''' A csv column name as a LAS mnemonic, which holds no space, dot or colon.
    ''' </summary>
    Private Function Mnemonic(ByVal name As String) As String
        Return Replace(Replace(Replace(name, " ", "_"), ".", "_"), ":", "_")
    End Function

    ''' <summary>
    ''' A header line: "MNEM.UNIT" padded to 15, the value, out to column 60, then the description.
    ''' </summary>
    Private Function HeadLine(ByVal mnemUnit As String, ByVal value As String, ByVal description As String) As String
        Return (mnemUnit.PadRight(15) & " " & value).PadRight(60) & " :" & description
    End Function

    Private Sub uxClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxClose.Click
        Me.Close()
    End Sub

End Class
