Imports System.IO
Imports BradeRo.SupportObj

''' <summary>
''' Writes the ~W data of the files of the active file list to a .csv file that the user names:
''' one row a file, one column a mnemonic.
''' </summary>
Public Class frmCollectHeaderData

    ''' <summary>
    ''' Every file's ~W lines go into one dictionary per file. mnems collects each mnemonic once, in
    ''' the order it is first met across all files. The header and every row are then written in
    ''' that shared order, so the columns line up even when files hold different mnemonics.
    ''' </summary>
    Private Sub uxContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxContinue.Click
        Dim wllist As New WellList
        Dim mnems As New List(Of String)
        Dim rows As New List(Of Dictionary(Of String, String))
        If wllist.GetWellList().Count = 0 Then MessageBox.Show("No files in active file list!") : Exit Sub
        Dim fd As New SaveFileDialog
        fd.Filter = "csv files (*.csv)|*.csv|All files (*.*)|*.*"
        fd.InitialDirectory = Path.GetFullPath("C:\BradeRo\Output")
        fd.FileName = "HeaderData.csv"
        If fd.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub

        For Each tempFile As String In wllist.GetWellList()
            Dim row As New Dictionary(Of String, String)
            Dim inW As Boolean = False
            ' The version is read once per file. For each item, it decides whether that item's
            ' value is the whole text to the right of the colon instead of the usual value.
            Dim version As String = HeadInfo.GetHeadInfo2(tempFile).w_version
            row("File") = tempFile
            For Each line As String In File.ReadLines(tempFile)
                Dim tmp As String = LasFunctions.TrimLine(line)
                If tmp.StartsWith("~") Then
                    ' Every section line turns inW on or off, so only lines between a ~W line and
                    ' the next ~ line are taken.
                    inW = tmp.ToUpper.StartsWith("~W")
                ElseIf inW And tmp <> "" And Not tmp.StartsWith("#") Then
                    Dim mnem As String = LasFunctions.LftOfDot(tmp).Trim
                    ' A mnemonic found again in a later file adds no second column; a repeat
                    ' within one file overwrites the earlier value in that row.
                    If Not mnems.Contains(mnem) Then mnems.Add(mnem)
                    row(mnem) = BradeRo.RoutineObj.Std.ValueOf(tmp)
                    ' This replaces the value taken on the line above, so for text items the
                    ' trimmed text right of the colon is what gets written.
                    If HeadInfo.TextItemAfterColon(version, mnem) Then row(mnem) = Trim(LasFunctions.RtOfColon(tmp))
                End If
            Next
            rows.Add(row)
        Next

        ' "File" is added after the loop so it becomes the first column, matching the "File" key
        ' every row already holds.
        mnems.Insert(0, "File")
        Using writer As New StreamWriter(fd.FileName)
            writer.NewLine = vbCrLf
            writer.WriteLine(Join(mnems.Select(AddressOf CsvValue).ToArray(), ","))
            For Each row As Dictionary(Of String, String) In rows
                ' A file without a given mnemonic gets an empty field there, so every row has as
                ' many fields as the header.
                writer.WriteLine(Join(mnems.Select(Function(m) CsvValue(If(row.ContainsKey(m), row(m), ""))).ToArray(), ","))
            Next
        End Using
        LasFunctions.PutInLogFile("Header data of " & rows.Count & " files written to " & fd.FileName)
        MessageBox.Show("Done ... the header data of " & rows.Count & " files was written to " & fd.FileName)
    End Sub

    ''' <summary>
    ''' A value as a csv field: in quotes, its quotes doubled, when it holds a comma or a quote.
    ''' </summary>
    Private Function CsvValue(ByVal value As String) As String
        ' Example: 5" casing becomes "5"" casing", and 1,5 becomes "1,5". Other values are written
        ' unquoted.
        If value.Contains(",") Or value.Contains("""") Then Return """" & value.Replace("""", """""") & """"
        Return value
    End Function

    Private Sub uxClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxClose.Click
        Me.Close()
    End Sub

End Class
