Imports System.IO
Imports BradeRo.SupportObj

''' <summary>
''' Writes a large text file to C:\BradeRo\Output from the first file of the active file list:
''' its header, then its data lines repeated up to the number of lines asked for.
''' </summary>
Public Class frmGenBigFile

    Private Sub uxContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxContinue.Click
        Dim wllist As New WellList
        Dim numLines As Integer
        If wllist.GetWellList().Count = 0 Then MessageBox.Show("No files in active file list!") : Exit Sub
        If Not Integer.TryParse(Trim(uxNumLines.Text), numLines) OrElse numLines < 1 Then
            MessageBox.Show("ERROR ... The number of lines must be a whole number above 0.")
            Exit Sub
        End If
        Dim tempFile As String = wllist.GetWellList()(0)
        Dim lines() As String = File.ReadAllLines(tempFile)
        Dim dataStart As Integer = Array.FindIndex(lines, Function(l) l.Trim.ToUpper.StartsWith("~A")) + 1
        If dataStart = 0 OrElse dataStart = lines.Length Then
            MessageBox.Show("ERROR ... " & tempFile & " has no data lines.")
            Exit Sub
        End If
        Dim bigFile As String = Path.Combine("C:\BradeRo\Output", LasFunctions.FileName_NoExt(tempFile) & "_big." & LasFunctions.FileExt(tempFile))
        Me.Cursor = Cursors.WaitCursor
        Using writer As New StreamWriter(bigFile)
            writer.NewLine = vbCrLf
            ' The output always has exactly numLines lines. If numLines is smaller than dataStart,
            ' only the first numLines header lines are written.
            For i As Integer = 0 To numLines - 1
                If i < dataStart Then
                    writer.WriteLine(lines(i))
                Else
                    writer.WriteLine(lines(dataStart + (i - dataStart) Mod (lines.Length - dataStart)))
                End If
            Next
        End Using
        Me.Cursor = Cursors.Default
        LasFunctions.PutInLogFile(bigFile & " written with " & numLines & " lines from " & tempFile)
        MessageBox.Show("Done ... " & bigFile & " has " & numLines & " lines.")
    End Sub

    Private Sub uxClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxClose.Click
        Me.Close()
    End Sub

End Class
