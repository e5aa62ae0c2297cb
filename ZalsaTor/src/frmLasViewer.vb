Imports System.IO
Imports BradeRo.SupportObj

''' <summary>
''' Shows the text of a LAS file. In split mode (caption "Split text file into multiple files",
''' Button1 "Browse_2") it splits the chosen text file into files of uxNumLines lines each.
''' </summary>
Public Class frmLasViewer

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim fd As New OpenFileDialog
        fd.Filter = "LAS files (*.las)|*.las|All files (*.*)|*.*"
        fd.FilterIndex = 2
        fd.FileName = uxFilePath.Text
        If fd.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        uxFilePath.Text = fd.FileName
        If Button1.Text = "Browse_2" Then
            SplitFile(fd.FileName)
        Else
            OpenMyReader(fd.FileName)
        End If
    End Sub

    Public Sub OpenMyReader(ByVal path As String)
        Using myReader As New StreamReader(path)
            TextBox1.Text = myReader.ReadToEnd()
        End Using
    End Sub

    ''' <summary>
    ''' Writes name_1.ext, name_2.ext ... beside the file, each with uxNumLines lines, the last
    ''' with the rest.
    ''' </summary>
    Private Sub SplitFile(ByVal path As String)
        Dim numLines As Integer
        If Not Integer.TryParse(Trim(uxNumLines.Text), numLines) OrElse numLines < 1 Then
            MessageBox.Show("ERROR ... The number of lines per file must be a whole number above 0.")
            Exit Sub
        End If
        Dim part As Integer = 0
        Dim count As Integer = 0
        Dim writer As StreamWriter = Nothing
        Me.Cursor = Cursors.WaitCursor
        Using myReader As New StreamReader(path)
            Do While Not myReader.EndOfStream
                If count = 0 Then
                    part += 1
                    writer = New StreamWriter(LasFunctions.PathWithOutFilrName(path) & LasFunctions.FileName_NoExt(path) & "_" & part & "." & LasFunctions.FileExt(path))
                    writer.NewLine = vbCrLf
                End If
                writer.WriteLine(myReader.ReadLine())
                count += 1
                If count = numLines Then
                    writer.Close()
                    count = 0
                End If
            Loop
        End Using
        If count > 0 Then writer.Close()
        Me.Cursor = Cursors.Default
        LasFunctions.PutInLogFile(path & " split into " & part & " files of up to " & numLines & " lines")
        TextBox1.Text = path & " was split into " & part & " files of up to " & numLines & " lines, beside it."
        MessageBox.Show("Done ... the file was split into " & part & " files.")
    End Sub

End Class
