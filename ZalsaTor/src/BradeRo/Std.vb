Imports System.IO
Imports BradeRo.SupportObj

Namespace Global.BradeRo.RoutineObj

    ''' <summary>
    ''' Standard passes over a LAS file: scan, unwrap and wrap. Each writes a new file named by
    ''' CreateTempNewFile and returns its path, or a text holding "file skipped" with the reason,
    ''' which is also added to the message argument.
    ''' </summary>
    Public Class Std

        ''' <summary>
        ''' A copy of the file without the characters other than printable ASCII and tab. Every
        ''' caller passes flag False and needs nothing from h.
        ''' </summary>
        Public Shared Function Scan(ByVal path As String, ByRef message As String, ByVal flag As Boolean, ByVal h As HeadInfo.HeadInfo) As String
            Dim lines As List(Of String)
            Try
                lines = ReadLines(path)
            Catch ex As Exception
                Return Skip(message, ex.Message)
            End Try
            Dim removed As Integer = 0
            For i As Integer = 0 To lines.Count - 1
                Dim kept As New Text.StringBuilder
                For Each c As Char In lines(i)
                    If c = vbTab OrElse (AscW(c) >= 32 AndAlso AscW(c) <= 126) Then kept.Append(c) Else removed += 1
                Next
                lines(i) = kept.ToString
            Next
            If removed > 0 Then message = message & "..." & removed & " non-printable characters removed"
            Return Save(path, lines)
        End Function

        ''' <summary>
        ''' LAS 2.0 WRAP YES to one line per depth: the values of the data section are taken
        ''' NumCurves + 1 at a time, and WRAP becomes NO.
        ''' </summary>
        Public Shared Function UnwrapFile(ByVal path As String, ByVal h As HeadInfo.HeadInfo, ByRef message As String) As String
            Dim lines As List(Of String)
            Try
                lines = ReadLines(path)
            Catch ex As Exception
                Return Skip(message, ex.Message)
            End Try
            Dim a As Integer = DataSection(lines)
            If a < 0 Then Return Skip(message, "no ~A section")
            Dim n As Integer = h.NumCurves + 1
            If n < 2 Then Return Skip(message, "no curves in ~C")
            Dim out As List(Of String) = Header(lines, a, "WRAP", "NO")
            Dim record As New List(Of String)
            For i As Integer = a + 1 To lines.Count - 1
                Dim t As String = LasFunctions.TrimLine(LasFunctions.TabToSpace(lines(i)))
                If t = "" OrElse t.StartsWith("#") Then Continue For
                record.AddRange(t.Split(" "c))
                Do While record.Count >= n
                    out.Add(String.Join(" ", record.GetRange(0, n)))
                    record.RemoveRange(0, n)
                Loop
            Next
            If record.Count > 0 Then Return Skip(message, "the last depth " & record(0) & " has fewer than " & n & " values")
            Return Save(path, out)
        End Function

        ''' <summary>
        ''' One line per depth to LAS 2.0 WRAP YES: the depth alone on a line, then its values on
        ''' lines of at most 80 characters. Each data line is one depth, so h is not needed.
        ''' </summary>
        Public Shared Function WrapFile(ByVal path As String, ByVal h As HeadInfo.HeadInfo, ByRef message As String) As String
            Dim lines As List(Of String)
            Try
                lines = ReadLines(path)
            Catch ex As Exception
                Return Skip(message, ex.Message)
            End Try
            Dim a As Integer = DataSection(lines)
            If a < 0 Then Return Skip(message, "no ~A section")
            Dim out As List(Of String) = Header(lines, a, "WRAP", "YES")
            For i As Integer = a + 1 To lines.Count - 1
                Dim t As String = LasFunctions.TrimLine(LasFunctions.TabToSpace(lines(i)))
                If t = "" OrElse t.StartsWith("#") Then Continue For
                Dim v() As String = t.Split(" "c)
                out.Add(v(0))
                Dim part As String = ""
                For k As Integer = 1 To v.Length - 1
                    If part <> "" AndAlso part.Length + 1 + v(k).Length > 80 Then
                        out.Add(part)
                        part = ""
                    End If
                    part = part & " " & v(k)
                Next
                If part <> "" Then out.Add(part)
            Next
            Return Save(path, out)
        End Function

        Friend Shared Function ReadLines(ByVal path As String) As List(Of String)
            Return New List(Of String)(File.ReadAllLines(path))
        End Function

        ''' <summary>
        ''' Writes the lines, each ended with CR LF as PrintLine does, to a new temp file for a step
        ''' on path, and returns its path.
        ''' </summary>
        Friend Shared Function Save(ByVal path As String, ByVal lines As List(Of String)) As String
            Dim newFile As String = LasFunctions.CreateTempNewFile(path)
            File.WriteAllText(newFile, String.Join(vbCrLf, lines) & vbCrLf)
            Return newFile
        End Function

        Friend Shared Function Skip(ByRef message As String, ByVal reason As String) As String
            Dim text As String = "...Error: " & reason & "...file skipped"
            message = message & text
            Return text
        End Function

        ''' <summary>
        ''' The index of the line that opens the data section (~A, or ~Log_Data of LAS 3.0); -1
        ''' when there is none.
        ''' </summary>
        Friend Shared Function DataSection(ByVal lines As List(Of String)) As Integer
            For i As Integer = 0 To lines.Count - 1
                Dim t As String = LasFunctions.TrimLine(lines(i)).ToUpper
                If t Like "~A*" OrElse t Like "~LOG_DATA*" Then Return i
            Next
            Return -1
        End Function

        ''' <summary>
        ''' The mnemonic of a header line in capitals; "" for a section, comment or blank line.
        ''' </summary>
        Friend Shared Function Mnem(ByVal line As String) As String
            Dim t As String = LasFunctions.TrimLine(LasFunctions.TabToSpace(line))
            If t = "" OrElse t.StartsWith("~") OrElse t.StartsWith("#") Then Return ""
            Return LasFunctions.LftOfDot(LasFunctions.LftOfColon(t)).Trim.ToUpper
        End Function

        ''' <summary>
        ''' The value of a header line.
        ''' </summary>
        Friend Shared Function ValueOf(ByVal line As String) As String
            Return LasFunctions.RtOfSpace(LasFunctions.RtOfDot(LasFunctions.LftOfColon(LasFunctions.TrimLine(LasFunctions.TabToSpace(line))))).Trim
        End Function

        ''' <summary>
        ''' The header line with its value replaced: "MNEM.UNIT  value  :description".
        ''' </summary>
        Friend Shared Function WithValue(ByVal line As String, ByVal value As String) As String
            Dim t As String = LasFunctions.TrimLine(LasFunctions.TabToSpace(line))
            Return (LasFunctions.MnemAndUnits(LasFunctions.LftOfColon(t)).PadRight(15) & " " & value).PadRight(40) & " :" & LasFunctions.RtOfColon(t)
        End Function

        ''' <summary>
        ''' Lines 0 to a, with the value of the line of mnemonic mnem replaced.
        ''' </summary>
        Friend Shared Function Header(ByVal lines As List(Of String), ByVal a As Integer, ByVal mnem As String, ByVal value As String) As List(Of String)
            Dim out As New List(Of String)
            For i As Integer = 0 To a
                If Std.Mnem(lines(i)) = mnem Then out.Add(WithValue(lines(i), value)) Else out.Add(lines(i))
            Next
            Return out
        End Function

        ''' <summary>
        ''' The fields of a data line for the DLM of the file (",", "tab", or spaces).
        ''' </summary>
        Friend Shared Function Fields(ByVal line As String, ByVal dlm As String) As String()
            Dim f() As String
            If dlm = "," Then
                f = line.Split(","c)
            ElseIf dlm = "tab" Then
                f = line.Split(CChar(vbTab))
            Else
                f = LasFunctions.TrimLine(LasFunctions.TabToSpace(line)).Split(" "c)
            End If
            For i As Integer = 0 To f.Length - 1
                f(i) = f(i).Trim
            Next
            Return f
        End Function

        ''' <summary>
        ''' A number written with a dot, whatever the culture.
        ''' </summary>
        Friend Shared Function ToNumber(ByVal text As String, ByRef d As Double) As Boolean
            Return Double.TryParse(text, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, d)
        End Function

        Friend Shared Function Fmt(ByVal d As Double) As String
            Return d.ToString(Globalization.CultureInfo.InvariantCulture)
        End Function

    End Class

End Namespace
