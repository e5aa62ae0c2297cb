Imports System.IO

Namespace Global.BradeRo.SupportObj

    ''' <summary>
    ''' Helpers shared by every tool: LAS line splitters, file names, the events log, temp and
    ''' faulty files.
    ''' </summary>
    Public Class LasFunctions

        Public Const LogFile As String = "C:\BradeRo\BradeRo.log"
        ''' <summary>The folder MDIForm1_Load empties at start; results of a job wait here.</summary>
        Public Const TempFolder As String = "C:\BradeRo\Temp\"
        ''' <summary>The folder View > List of faulty files lists.</summary>
        Public Const FaultyFolder As String = "C:\BradeRo\FaultyFiles"

        ''' <summary>
        ''' Every file CreateTempNewFile named, with the file it was made from.
        ''' </summary>
        Private Shared madeFrom As New Dictionary(Of String, String)

        ''' <summary>
        ''' Appends one line to the events log that Load restarts and View > Events log shows.
        ''' </summary>
        Public Shared Sub PutInLogFile(ByVal line As String)
            File.AppendAllText(LogFile, line & vbCrLf)
        End Sub

        ''' <summary>
        ''' The text left of the first dot without the spaces around it: the mnemonic of a header
        ''' line ("FLD .", "RM  .OHMM"). The whole text, trimmed, when it has no dot.
        ''' </summary>
        Public Shared Function LftOfDot(ByVal s As String) As String
            Return LeftPart(s, IndexOf(s, "."c)).Trim
        End Function

        ''' <summary>
        ''' The text right of the first dot, so a unit holding dots stays whole; "" with no dot.
        ''' </summary>
        Public Shared Function RtOfDot(ByVal s As String) As String
            Return RightPart(s, IndexOf(s, "."c))
        End Function

        ''' <summary>
        ''' The text left of the colon that starts the description (see ColonAt).
        ''' </summary>
        Public Shared Function LftOfColon(ByVal s As String) As String
            Return LeftPart(s, ColonAt(s))
        End Function

        ''' <summary>
        ''' The description: the text right of the colon that starts it, its own colons kept.
        ''' </summary>
        Public Shared Function RtOfColon(ByVal s As String) As String
            Return RightPart(s, ColonAt(s))
        End Function

        ''' <summary>
        ''' The text left of the first space. After RtOfDot that is the unit, "" when the dot is
        ''' followed by a space.
        ''' </summary>
        Public Shared Function LftOfSpace(ByVal s As String) As String
            Return LeftPart(s, IndexOf(s, " "c))
        End Function

        ''' <summary>
        ''' The text right of the first space: after RtOfDot, the value.
        ''' </summary>
        Public Shared Function RtOfSpace(ByVal s As String) As String
            Return RightPart(s, IndexOf(s, " "c))
        End Function

        Private Shared Function IndexOf(ByVal s As String, ByVal c As Char) As Integer
            If s Is Nothing Then Return -1
            Return s.IndexOf(c)
        End Function

        Private Shared Function LeftPart(ByVal s As String, ByVal i As Integer) As String
            If s Is Nothing Then Return ""
            If i < 0 Then Return s
            Return s.Substring(0, i)
        End Function

        Private Shared Function RightPart(ByVal s As String, ByVal i As Integer) As String
            If s Is Nothing OrElse i < 0 Then Return ""
            Return s.Substring(i + 1)
        End Function

        ''' <summary>
        ''' Where the description starts in "MNEM.UNIT  VALUE : DESCRIPTION". The search starts
        ''' after the unit (at the first space after the first dot), so a unit such as HH:MM is
        ''' passed over, and takes the first colon with a space before or after it or at the end,
        ''' so a time value such as 12:30 is passed over too; with none such, the first colon after
        ''' the unit. -1 when there is none.
        ''' </summary>
        Private Shared Function ColonAt(ByVal s As String) As Integer
            If s Is Nothing Then Return -1
            Dim dot As Integer = s.IndexOf("."c)
            Dim from As Integer = 0
            If dot >= 0 Then from = s.IndexOf(" "c, dot)
            If from < 0 Then from = dot
            For i As Integer = from To s.Length - 1
                If s(i) = ":"c AndAlso (i = s.Length - 1 OrElse s(i + 1) = " "c OrElse (i > 0 AndAlso s(i - 1) = " "c)) Then Return i
            Next
            Return s.IndexOf(":"c, from)
        End Function

        ''' <summary>
        ''' "MNEM.UNIT" of a header line (or of its part left of the colon), without the value; a
        ''' line with no dot gives its first word.
        ''' </summary>
        Public Shared Function MnemAndUnits(ByVal line As String) As String
            line = TrimLine(line)
            If line.IndexOf("."c) < 0 Then Return LftOfSpace(line)
            Return LftOfDot(line).Trim & "." & LftOfSpace(RtOfDot(line))
        End Function

        ''' <summary>
        ''' The line without spaces and tabs at its ends and with every run of spaces made one, so
        ''' that Split(line, " ") gives the values of a data line. "" for Nothing.
        ''' </summary>
        Public Shared Function TrimLine(ByVal line As String) As String
            If line Is Nothing Then Return ""
            Return SuperTrim(line.Trim())
        End Function

        ''' <summary>
        ''' Every run of spaces made one and the spaces at the ends removed; tabs and line breaks
        ''' stay. "" for Nothing.
        ''' </summary>
        Public Shared Function SuperTrim(ByVal s As String) As String
            If s Is Nothing Then Return ""
            Do While s.Contains("  ")
                s = s.Replace("  ", " ")
            Loop
            Return s.Trim(" "c)
        End Function

        Public Shared Function TabToSpace(ByVal s As String) As String
            If s Is Nothing Then Return ""
            Return s.Replace(vbTab, " ")
        End Function

        ''' <summary>
        ''' Where the file name starts: after the last \ or /.
        ''' </summary>
        Private Shared Function NameStart(ByVal path As String) As Integer
            Return Math.Max(path.LastIndexOf("\"c), path.LastIndexOf("/"c)) + 1
        End Function

        ''' <summary>
        ''' The extension without its dot, or "" when the name has none.
        ''' </summary>
        Public Shared Function FileExt(ByVal path As String) As String
            Dim name As String = FileNameWExt(path)
            If name.LastIndexOf("."c) < 0 Then Return ""
            Return name.Substring(name.LastIndexOf("."c) + 1)
        End Function

        Public Shared Function FileNameWExt(ByVal path As String) As String
            Return path.Substring(NameStart(path))
        End Function

        Public Shared Function FileName_NoExt(ByVal path As String) As String
            Dim name As String = FileNameWExt(path)
            If name.LastIndexOf("."c) < 0 Then Return name
            Return name.Substring(0, name.LastIndexOf("."c))
        End Function

        ''' <summary>
        ''' The folder part of the path with its closing separator, or "" for a bare name.
        ''' </summary>
        Public Shared Function PathWithOutFilrName(ByVal path As String) As String
            Return path.Substring(0, NameStart(path))
        End Function

        ''' <summary>
        ''' The same path with newExt (no dot) as its extension.
        ''' </summary>
        Public Shared Function ChangeExtension(ByVal path As String, ByVal newExt As String) As String
            Return PathWithOutFilrName(path) & FileName_NoExt(path) & "." & newExt
        End Function

        ''' <summary>
        ''' True when the first line that is neither blank nor a # comment starts with ~V. With
        ''' withData the file must also hold a data section (~A, or ~..._Data of LAS 3.0).
        ''' </summary>
        Public Shared Function IsLasFile(ByVal path As String, Optional ByVal withData As Boolean = False) As Boolean
            If Not File.Exists(path) Then Return False
            Dim started As Boolean = False
            For Each line As String In File.ReadLines(path)
                line = TrimLine(line).ToUpper
                If line = "" OrElse line.StartsWith("#") Then Continue For
                If Not started Then
                    If Not line.StartsWith("~V") Then Return False
                    If Not withData Then Return True
                    started = True
                ElseIf line Like "~A*" OrElse line Like "~*_DATA*" Then
                    Return True
                End If
            Next
            Return False
        End Function

        ''' <summary>
        ''' True when the first line of the file ends in a line feed alone.
        ''' </summary>
        Public Shared Function LasIsUnix(ByVal path As String) As Boolean
            Using f As FileStream = File.OpenRead(path)
                Dim last As Integer = -1
                Dim b As Integer = f.ReadByte()
                Do While b >= 0
                    If b = 10 Then Return last <> 13
                    last = b
                    b = f.ReadByte()
                Loop
            End Using
            Return False
        End Function

        ''' <summary>
        ''' Adds a line to the caller's buffer and appends the buffer to the file (which is made if
        ''' missing) every 100 lines. The caller keeps bufferCount and buffer between calls and
        ''' hands them to SaveLine2C at the end.
        ''' </summary>
        Public Shared Sub SaveLineC(ByVal fileName As String, ByRef bufferCount As Integer, ByRef buffer As String, ByVal line As String)
            buffer = buffer & line & vbCrLf
            bufferCount += 1
            If bufferCount >= 100 Then SaveLine2C(fileName, bufferCount, buffer)
        End Sub

        ''' <summary>
        ''' Appends what is left in the buffer to the file and empties the buffer.
        ''' </summary>
        Public Shared Sub SaveLine2C(ByVal fileName As String, ByRef bufferCount As Integer, ByRef buffer As String)
            If buffer <> Nothing Then File.AppendAllText(fileName, buffer)
            buffer = Nothing
            bufferCount = 0
        End Sub

        ''' <summary>
        ''' A path for the result of a step on path: the name of the file the chain of steps started
        ''' from, with ".las", in the temp folder's subfolder n, n the smallest number whose path no
        ''' file has and no caller was given yet. The subfolder is made; the file itself is not.
        ''' </summary>
        Public Shared Function CreateTempNewFile(ByVal path As String) As String
            Dim first As String = path
            Do While madeFrom.ContainsKey(first)
                first = madeFrom(first)
            Loop
            Dim n As Integer = 0
            Dim newFile As String
            Do
                n += 1
                newFile = IO.Path.Combine(TempFolder, CStr(n), FileName_NoExt(first) & ".las")
            Loop While File.Exists(newFile) OrElse madeFrom.ContainsKey(newFile)
            Directory.CreateDirectory(IO.Path.GetDirectoryName(newFile))
            madeFrom(newFile) = path
            Return newFile
        End Function

        ''' <summary>
        ''' Puts a copy of the file in the faulty files folder under its own name; a file that is
        ''' not there is passed over.
        ''' </summary>
        Public Shared Sub SaveFaultyFile(ByVal fileName As String)
            If Not File.Exists(fileName) Then Exit Sub
            Directory.CreateDirectory(FaultyFolder)
            File.Copy(fileName, IO.Path.Combine(FaultyFolder, FileNameWExt(fileName)), True)
        End Sub

        ''' <summary>
        ''' Drops from the list (the program's active file list when none is given) every entry a
        ''' job marked as skipped: those holding "skip", such as "..._file_skipped" or a message
        ''' "...file skipped" in place of a path.
        ''' </summary>
        Public Shared Function UpdateWellList(Optional ByVal list As WellList = Nothing) As Boolean
            If list Is Nothing Then list = New WellList
            Dim wells As ArrayList = list.GetWellList()
            For i As Integer = wells.Count - 1 To 0 Step -1
                If CStr(wells(i)) Like "*skip*" Then wells.RemoveAt(i)
            Next
            Return True
        End Function

        ''' <summary>
        ''' For a file dropped from the list: with flag and the preference "reduce tempdirectory",
        ''' deletes the file itself when it is a temp file, and the temp files it was made from.
        ''' </summary>
        Public Shared Sub CleanOutTempFile(ByVal path As String, ByVal flag As Boolean)
            If flag AndAlso Global.ZalsaTor.My.MyProject.Forms.MDIForm1.flgReduceTemp Then DeleteTempFiles(path, True)
        End Sub

        ''' <summary>
        ''' For the result of a job: with flag and the preference "reduce tempdirectory", deletes the
        ''' intermediate temp files it was made from; the result stays.
        ''' </summary>
        Public Shared Sub CleanUpTempFile(ByVal path As String, ByVal flag As Boolean)
            If flag AndAlso Global.ZalsaTor.My.MyProject.Forms.MDIForm1.flgReduceTemp Then DeleteTempFiles(CStr(path), False)
        End Sub

        Private Shared Sub DeleteTempFiles(ByVal path As String, ByVal withItself As Boolean)
            If path Is Nothing Then Exit Sub
            If withItself AndAlso madeFrom.ContainsKey(path) Then File.Delete(path)
            Dim source As String = Nothing
            Do While madeFrom.TryGetValue(path, source)
                If madeFrom.ContainsKey(source) Then File.Delete(source)
                path = source
            Loop
        End Sub

    End Class

End Namespace
