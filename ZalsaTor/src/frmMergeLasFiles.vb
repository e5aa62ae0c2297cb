Imports System.IO
Imports BradeRo.SupportObj

''' <summary>
''' More Tools > Merge LAS 2.0 Files: the LAS 2.0 files of the active file list become one LAS file
''' with all their curves on one depth index, written to C:\BradeRo\Merge2; it becomes the active
''' file list. Without uxMultiFile (Pro only) the first two files are merged.
''' </summary>
Public Class frmMergeLasFiles

    Private Const MergeFolder As String = "C:\BradeRo\Merge2"

    Private Sub uxContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxContinue.Click
        Dim wllist As New WellList
        Dim numbwells As Integer = wllist.GetWellList().Count
        Dim files As New List(Of String)
        Dim heads As New List(Of HeadInfo.HeadInfo)
        Dim curveLines As New List(Of List(Of String))
        Dim datas As New List(Of Dictionary(Of Double, String()))
        Dim anyErrors As Boolean = False
        Dim result As String

        If numbwells = 0 Then MessageBox.Show("No files in active file list!") : Exit Sub
        LasFunctions.PutInLogFile(vbCrLf & TimeOfDay & "***************************************************Merge LAS 2.0 files")
        If Not uxMultiFile.Checked Then numbwells = Math.Min(numbwells, 2)
        Me.Cursor = Cursors.WaitCursor

        For j As Integer = 0 To numbwells - 1
            Dim tempFile As String = wllist.GetWellList()(j)
            Dim h As HeadInfo.HeadInfo = HeadInfo.GetHeadInfo2(tempFile)
            Dim crvs As New List(Of String)
            Dim data As New Dictionary(Of Double, String())
            LasFunctions.PutInLogFile(tempFile)
            If h.c_SkipFileFlag OrElse Not h.w_version Like "2*" OrElse h.Wrap <> "NO" OrElse h.NullValue = Nothing Then
                result = "...ERROR .. not an unwrapped LAS 2.0 file"
                ' Every file must share the depth units of the first file merged.
            ElseIf heads.Count > 0 AndAlso h.w_depth_units <> heads(0).w_depth_units Then
                result = "...ERROR .. depth units differ from those of the first file"
            Else
                result = ReadLas(tempFile, h, crvs, data)
            End If
            If result <> Nothing Then
                LasFunctions.PutInLogFile(result & vbCrLf & "   File skipped.")
                LasFunctions.SaveFaultyFile(tempFile)
                wllist.ReplaceWell(j, tempFile & "_file_skipped")
                anyErrors = True
            Else
                files.Add(tempFile) : heads.Add(h) : curveLines.Add(crvs) : datas.Add(data)
            End If
        Next

        If files.Count > 0 Then
            result = WriteMerge(files, heads, curveLines, datas)
            LasFunctions.PutInLogFile("...merged into " & result)
            wllist.ClearWellList()
            wllist.AddWell(result)
        End If
        Me.Cursor = Cursors.Default
        EndOfBatch(anyErrors)
    End Sub

    ''' <summary>
    ''' The ~C lines and the data lines (by depth, the depth kept as its text in slot 0) of an
    ''' unwrapped LAS 2.0 file; Nothing, or a message with "ERROR" when a data line is not a depth
    ''' and one value a curve.
    ''' </summary>
    Private Function ReadLas(ByVal lasFile As String, ByVal h As HeadInfo.HeadInfo, ByVal crvs As List(Of String), ByVal data As Dictionary(Of Double, String())) As String
        Dim section As String = Nothing
        Dim depth As Double
        For Each line As String In File.ReadLines(lasFile)
            Dim tmp As String = LasFunctions.TrimLine(LasFunctions.TabToSpace(line))
            If tmp = Nothing OrElse tmp.StartsWith("#") Then Continue For
            If tmp.StartsWith("~") Then
                section = UCase(Mid(tmp, 2, 1))
            ElseIf section = "C" Then
                crvs.Add(line.Trim)
            ElseIf section = "A" Then
                Dim vals() As String = Split(tmp, " ")
                If vals.Length <> h.NumCurves + 1 OrElse Not Double.TryParse(vals(0), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, depth) Then
                    Return "...ERROR .. data line '" & tmp & "' is not a depth and " & h.NumCurves & " values"
                End If
                data(depth) = vals
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Writes the merged file: the header of the first file with the curves of the others added to
    ''' ~C and STRT, STOP and STEP set to the merged index, then one line a depth of any file (in
    ''' the direction of the first file), each file's values or the first file's null value where
    ''' it has none. Returns its path.
    ''' </summary>
    Private Function WriteMerge(ByVal files As List(Of String), ByVal heads As List(Of HeadInfo.HeadInfo), ByVal curveLines As List(Of List(Of String)), ByVal datas As List(Of Dictionary(Of Double, String()))) As String
        Dim newFile As String = Path.Combine(MergeFolder, LasFunctions.FileName_NoExt(files(0)) & "_merged.las")
        Dim nullValue As String = heads(0).NullValue
        Dim tenCount As Integer = 0
        Dim tenLine As String = Nothing
        Dim section As String = Nothing
        Dim vals() As String = Nothing

        Dim depths As New SortedSet(Of Double)
        For Each data As Dictionary(Of Double, String()) In datas
            depths.UnionWith(data.Keys)
        Next
        Dim order As List(Of Double) = depths.ToList()
        If heads(0).DepthStart > heads(0).DepthStop Then order.Reverse()

        ' Each line: the depth as the first file holding it writes it, then the values of every file.
        Dim rows As New List(Of String())
        For Each depth As Double In order
            Dim row As New List(Of String)
            row.Add(datas.First(Function(d) d.ContainsKey(depth))(depth)(0))
            For i As Integer = 0 To datas.Count - 1
                If datas(i).TryGetValue(depth, vals) Then
                    For k As Integer = 1 To vals.Length - 1
                        row.Add(If(Val(vals(k)) = Val(heads(i).NullValue), nullValue, vals(k)))
                    Next
                Else
                    row.AddRange(Enumerable.Repeat(nullValue, heads(i).NumCurves))
                End If
            Next
            rows.Add(row.ToArray())
        Next

        Dim stepText As String = "0"
        If order.Count > 1 Then
            Dim depthStep As Double = order(1) - order(0)
            stepText = Math.Round(depthStep, 6).ToString(Globalization.CultureInfo.InvariantCulture)
            For i As Integer = 2 To order.Count - 1
                If Math.Abs(order(i) - order(i - 1) - depthStep) > 0.000001 Then stepText = "0" : Exit For
            Next
        End If

        If File.Exists(newFile) Then File.Delete(newFile)
        For Each line As String In File.ReadLines(files(0))
            Dim tmp As String = LasFunctions.TrimLine(LasFunctions.TabToSpace(line))
            If tmp.StartsWith("~") Then
                If section = "C" Then
                    For i As Integer = 1 To files.Count - 1
                        For Each crv As String In curveLines(i).Skip(1)
                            LasFunctions.SaveLineC(newFile, tenCount, tenLine, crv)
                        Next
                    Next
                End If
                section = UCase(Mid(tmp, 2, 1))
                If section = "A" Then Exit For
                LasFunctions.SaveLineC(newFile, tenCount, tenLine, line)
            ElseIf section = "W" And LasFunctions.LftOfDot(tmp).Trim.ToUpper = "STRT" Then
                LasFunctions.SaveLineC(newFile, tenCount, tenLine, WellLine(line, rows(0)(0)))
            ElseIf section = "W" And LasFunctions.LftOfDot(tmp).Trim.ToUpper = "STOP" Then
                LasFunctions.SaveLineC(newFile, tenCount, tenLine, WellLine(line, rows(rows.Count - 1)(0)))
            ElseIf section = "W" And LasFunctions.LftOfDot(tmp).Trim.ToUpper = "STEP" Then
                LasFunctions.SaveLineC(newFile, tenCount, tenLine, WellLine(line, stepText))
            Else
                LasFunctions.SaveLineC(newFile, tenCount, tenLine, line)
            End If
        Next
        LasFunctions.SaveLineC(newFile, tenCount, tenLine, "~A")
        For Each row As String() In rows
            LasFunctions.SaveLineC(newFile, tenCount, tenLine, String.Join(" ", row.Select(Function(v) v.PadRight(16))))
        Next
        LasFunctions.SaveLine2C(newFile, tenCount, tenLine)
        Return newFile
    End Function

    ''' <summary>
    ''' A ~W line with a new value: "MNEM.UNIT" padded to 15, the value, out to column 60, then the
    ''' description, as ArrangeLasHeader lays them out.
    ''' </summary>
    Private Function WellLine(ByVal line As String, ByVal value As String) As String
        Return ((LasFunctions.MnemAndUnits(LasFunctions.LftOfColon(line)).PadRight(15) & " " & value).PadRight(60)) & ":" & LasFunctions.RtOfColon(line)
    End Function

    Private Sub uxClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxClose.Click
        Me.Close()
    End Sub

End Class
