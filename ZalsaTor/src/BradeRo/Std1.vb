Imports System.Text.RegularExpressions
Imports BradeRo.SupportObj

Namespace Global.BradeRo.RoutineObj

    ''' <summary>
    ''' Routine changes to a LAS file: depth start, stop and step, intervals, LAS 3.0 to 2.0,
    ''' header values and well identifiers. A changed file is a new temp file whose path is
    ''' returned; a file that cannot be handled gives a text holding "file skipped".
    ''' </summary>
    Public Class Std1

        ''' <summary>
        ''' For LAS 2.0 data one line per depth. With checkStartStep, STRT and STOP of ~W become the
        ''' first and last index of the data and STEP its step (0 when the steps differ). With
        ''' setStep, the data is interpolated linearly to the depths of newStep that lie inside it
        ''' (multiples of the step; a null or text value at either side gives null), the index
        ''' written with indexDecimals and STRT, STOP, STEP set to match. The data values are
        ''' rounded to dataDecimals (a value that is not a number becomes null). The headers that
        ''' changed are told in message. Every caller passes boxFilter False: no filter is written.
        ''' </summary>
        Public Shared Function DepthStartStep(ByVal path As String, ByVal h As HeadInfo.HeadInfo, ByRef message As String, ByVal checkStartStep As Boolean, ByVal setStep As Boolean, ByVal newStep As String, ByVal boxFilter As Boolean, ByVal indexDecimals As Integer, ByVal dataDecimals As Integer) As String
            Dim lines As List(Of String)
            Try
                lines = Std.ReadLines(path)
            Catch ex As Exception
                Return Std.Skip(message, ex.Message)
            End Try
            Dim a As Integer = Std.DataSection(lines)
            If a < 0 Then Return Std.Skip(message, "no ~A section")
            Dim rows As New List(Of String())
            Dim depths As New List(Of Double)
            For i As Integer = a + 1 To lines.Count - 1
                Dim t As String = LasFunctions.TrimLine(LasFunctions.TabToSpace(lines(i)))
                If t = "" OrElse t.StartsWith("#") Then Continue For
                Dim d As Double
                rows.Add(t.Split(" "c))
                If Not Std.ToNumber(rows(rows.Count - 1)(0), d) Then Return Std.Skip(message, "the index " & rows(rows.Count - 1)(0) & " is not a number")
                depths.Add(d)
            Next
            If rows.Count = 0 Then Return Std.Skip(message, "no data")
            Dim nullText As String = h.NullValue
            If nullText = Nothing Then nullText = "-999.25"
            Dim data As New List(Of String)
            Dim strt, stp, stepText As String
            If setStep Then
                Dim s As Double
                If Not Std.ToNumber(newStep, s) OrElse s = 0 Then Return Std.Skip(message, "the step " & newStep & " is not a number other than 0")
                Dim last As Double = depths(depths.Count - 1)
                Dim dir As Integer = If(last < depths(0), -1, 1)
                s = Math.Abs(s)
                Dim x0 As Double = s * If(dir > 0, Math.Ceiling(depths(0) / s - 0.000001), Math.Floor(depths(0) / s + 0.000001))
                Dim j As Integer = 0
                Dim k As Integer = 0
                Dim x As Double = x0
                Do While dir * (x - last) <= 0.000001
                    Do While j < depths.Count - 2 AndAlso dir * (depths(j + 1) - x) < -0.000001
                        j += 1
                    Loop
                    Dim line As String = Std.Fmt(Math.Round(x, indexDecimals))
                    Dim f As Double = 0
                    If depths.Count > 1 AndAlso depths(j + 1) <> depths(j) Then f = (x - depths(j)) / (depths(j + 1) - depths(j))
                    For c As Integer = 1 To rows(j).Length - 1
                        line = line & " " & Between(rows(j)(c), If(depths.Count > 1 AndAlso c < rows(j + 1).Length, rows(j + 1)(c), nullText), f, nullText, dataDecimals)
                    Next
                    data.Add(line)
                    k += 1
                    x = x0 + dir * k * s
                Loop
                If data.Count = 0 Then Return Std.Skip(message, "no depth of step " & newStep & " inside the data")
                strt = LasFunctions.LftOfSpace(data(0))
                stp = LasFunctions.LftOfSpace(data(data.Count - 1))
                stepText = Std.Fmt(Math.Round(dir * s, indexDecimals))
            Else
                For Each r As String() In rows
                    Dim line As String = r(0)
                    For c As Integer = 1 To r.Length - 1
                        line = line & " " & Between(r(c), r(c), 0, nullText, dataDecimals)
                    Next
                    data.Add(line)
                Next
                strt = rows(0)(0)
                stp = rows(rows.Count - 1)(0)
                stepText = "0"
                If rows.Count > 1 Then
                    Dim d As Double = depths(1) - depths(0)
                    stepText = Std.Fmt(Math.Round(d, 8))
                    For i As Integer = 2 To depths.Count - 1
                        If Math.Abs(depths(i) - depths(i - 1) - d) > 0.000001 Then stepText = "0"
                    Next
                End If
            End If
            Dim header As List(Of String) = lines.GetRange(0, a + 1)
            For i As Integer = 0 To a
                Dim m As String = Std.Mnem(header(i))
                Dim value As String = Nothing
                If m = "STRT" Then value = strt
                If m = "STOP" Then value = stp
                If m = "STEP" Then value = stepText
                Dim old As Double, wanted As Double
                If value IsNot Nothing AndAlso Not (Std.ToNumber(Std.ValueOf(header(i)), old) AndAlso Std.ToNumber(value, wanted) AndAlso old = wanted) Then
                    message = message & " " & m & " " & Std.ValueOf(header(i)) & " set to " & value & ";"
                    header(i) = Std.WithValue(header(i), value)
                End If
            Next
            header.AddRange(data)
            Return Std.Save(path, header)
        End Function

        ''' <summary>
        ''' The value at fraction f of the way from v0 to v1, rounded to decimals; a text or null at
        ''' a side that counts gives the null text.
        ''' </summary>
        Private Shared Function Between(ByVal v0 As String, ByVal v1 As String, ByVal f As Double, ByVal nullText As String, ByVal decimals As Integer) As String
            Dim n, a, b As Double
            Dim isNull As Boolean = Std.ToNumber(nullText, n)
            If f > 0.999999 Then v0 = v1
            If f < 0.000001 OrElse f > 0.999999 Then v1 = v0
            If Not Std.ToNumber(v0, a) OrElse Not Std.ToNumber(v1, b) OrElse (isNull AndAlso (a = n OrElse b = n)) Then Return nullText
            Return Std.Fmt(Math.Round(a + f * (b - a), decimals))
        End Function

        ''' <summary>
        ''' The data lines whose index lies between startDepth and stopDepth (both kept), with STRT
        ''' and STOP set to the first and last index kept. A wrapped file is unwrapped first and
        ''' wrapped again. Start and stop must run the way the file runs (a stop above the start
        ''' of a file going down is refused); an interval outside the file gives "no common
        ''' interval ...".
        ''' </summary>
        Public Shared Function ExtractLasInterval1(ByVal path As String, ByVal startDepth As String, ByVal stopDepth As String, ByVal h As HeadInfo.HeadInfo) As String
            Dim message As String = Nothing
            Dim top, bottom As Double
            If Not Std.ToNumber(startDepth, top) OrElse Not Std.ToNumber(stopDepth, bottom) Then Return Std.Skip(message, "the start or stop depth is not a number")
            Dim file As String = path
            If UCase(h.Wrap) = "YES" Then file = Std.UnwrapFile(path, h, message)
            If file Like "*skip*" Then Return file
            Dim lines As List(Of String) = Std.ReadLines(file)
            Dim a As Integer = Std.DataSection(lines)
            If a < 0 Then Return Std.Skip(message, "no ~A section")
            Dim data As New List(Of String)
            Dim depths As New List(Of Double)
            Dim kept As New List(Of String)
            For i As Integer = a + 1 To lines.Count - 1
                Dim t As String = LasFunctions.TrimLine(LasFunctions.TabToSpace(lines(i)))
                If t = "" OrElse t.StartsWith("#") Then Continue For
                Dim d As Double
                If Not Std.ToNumber(Std.Fields(lines(i), h.w_dlm)(0), d) Then Return Std.Skip(message, "the index " & Std.Fields(lines(i), h.w_dlm)(0) & " is not a number")
                data.Add(lines(i))
                depths.Add(d)
                If d >= Math.Min(top, bottom) - 0.000001 AndAlso d <= Math.Max(top, bottom) + 0.000001 Then kept.Add(lines(i))
            Next
            If data.Count = 0 Then Return Std.Skip(message, "no data")
            If (depths(depths.Count - 1) - depths(0)) * (bottom - top) < 0 Then Return Std.Skip(message, "start " & startDepth & " and stop " & stopDepth & " run against the file (" & Std.Fmt(depths(0)) & " to " & Std.Fmt(depths(depths.Count - 1)) & "): the stop depth is " & If(depths(depths.Count - 1) > depths(0), "above", "below") & " the start depth")
            If kept.Count = 0 Then Return "no common interval between the file (" & Std.Fmt(depths(0)) & " to " & Std.Fmt(depths(depths.Count - 1)) & ") and " & startDepth & " to " & stopDepth & "...file skipped"
            Dim out As List(Of String) = Std.Header(lines, a, "STRT", Std.Fields(kept(0), h.w_dlm)(0))
            out = Std.Header(out, a, "STOP", Std.Fields(kept(kept.Count - 1), h.w_dlm)(0))
            out.AddRange(kept)
            file = Std.Save(file, out)
            If UCase(h.Wrap) = "YES" Then file = Std.WrapFile(file, h, message)
            Return file
        End Function

        ''' <summary>
        ''' LAS 3.0 to LAS 2.0: ~Version with VERS 2.0, WRAP NO and no DLM; ~Well, ~Curve (or
        ''' ~Log_Definition), ~Parameter (or ~Log_Parameter) and ~Other as they are; the data of
        ''' ~Log_Data (or ~A) split at the DLM and joined with spaces, an empty value made null and
        ''' spaces in a value made "_". The sections LAS 2.0 cannot hold are left out and named in
        ''' desc.
        ''' </summary>
        Public Shared Function Las3ToLas2(ByVal path As String, ByVal h As HeadInfo.HeadInfo, ByRef message As String, ByRef desc As String) As String
            If Not h.w_version Like "3*" Then Return Std.Skip(message, "not a LAS 3.0 file")
            Dim lines As List(Of String)
            Try
                lines = Std.ReadLines(path)
            Catch ex As Exception
                Return Std.Skip(message, ex.Message)
            End Try
            Dim out As New List(Of String)
            Dim dropped As New List(Of String)
            Dim section As String = ""
            For Each line As String In lines
                Dim t As String = LasFunctions.TrimLine(LasFunctions.TabToSpace(line))
                Dim u As String = t.ToUpper
                If t.StartsWith("~") Then
                    section = ""
                    If u Like "~V*" Then section = "~Version Information"
                    If u Like "~W*" Then section = "~Well Information"
                    If u Like "~LOG_DEFINITION*" OrElse (u Like "~C*" AndAlso Not u Like "~CORE*") Then section = "~Curve Information"
                    If u Like "~LOG_PARAMETER*" OrElse u Like "~P*" Then section = "~Parameter Information"
                    If u Like "~O*" Then section = "~Other Information"
                    If u Like "~LOG_DATA*" OrElse u Like "~A*" Then section = "~A"
                    If section = "" Then dropped.Add(t) Else out.Add(section)
                ElseIf section = "~Version Information" Then
                    If Std.Mnem(line) = "VERS" Then
                        out.Add("VERS.                 2.0 : CWLS LOG ASCII STANDARD - VERSION 2.0")
                        out.Add("WRAP.                  NO : ONE LINE PER DEPTH STEP")
                    ElseIf Std.Mnem(line) <> "WRAP" AndAlso Std.Mnem(line) <> "DLM" Then
                        out.Add(line)
                    End If
                ElseIf section = "~A" Then
                    If t = "" OrElse t.StartsWith("#") Then Continue For
                    Dim f() As String = Std.Fields(line.Trim, h.w_dlm)
                    For i As Integer = 0 To f.Length - 1
                        If f(i) = "" Then f(i) = If(h.NullValue, "-999.25")
                        f(i) = f(i).Replace(" ", "_")
                    Next
                    out.Add(String.Join(" ", f))
                ElseIf section <> "" Then
                    out.Add(line)
                End If
            Next
            If Not out.Contains("~A") Then Return Std.Skip(message, "no ~Log_Data section")
            desc = String.Join(",", dropped)
            Return Std.Save(path, out)
        End Function

        ''' <summary>
        ''' In the given section ("~W"), on the line of the mnemonic, replaces findValue with
        ''' replaceValue.
        ''' </summary>
        Public Shared Function FindReplace(ByVal path As String, ByVal section As String, ByVal mnemonic As String, ByVal findValue As String, ByVal replaceValue As String) As String
            Dim message As String = Nothing
            Dim lines As List(Of String)
            Try
                lines = Std.ReadLines(path)
            Catch ex As Exception
                Return Std.Skip(message, ex.Message)
            End Try
            Dim inSection As Boolean = False
            For i As Integer = 0 To lines.Count - 1
                Dim t As String = LasFunctions.TrimLine(lines(i)).ToUpper
                If t.StartsWith("~") Then inSection = t.StartsWith(section.ToUpper)
                If inSection AndAlso Std.Mnem(lines(i)) = mnemonic.ToUpper AndAlso lines(i).Contains(findValue) Then
                    Dim at As Integer = lines(i).IndexOf(findValue)
                    lines(i) = lines(i).Substring(0, at) & replaceValue & lines(i).Substring(at + findValue.Length)
                    Return Std.Save(path, lines)
                End If
            Next
            Return Std.Skip(message, "no " & mnemonic & " line holding " & findValue & " in " & section)
        End Function

        ''' <summary>
        ''' The API number in the text (10, 12 or 14 digits, in groups 2-3-5-2-2 that may be
        ''' parted by - or a space) as 14 digits, the missing codes "00"; a text holding "Error"
        ''' when there is none.
        ''' </summary>
        Public Shared Function GetAPIFromFileName(ByVal s As String) As String
            Dim m As Match = Regex.Match(s & "", "(?<!\d)\d{2}[- ]?\d{3}[- ]?\d{5}(?:[- ]?\d{2}){0,2}(?!\d)")
            If Not m.Success Then Return "Error: no API number in " & s
            Return m.Value.Replace("-", "").Replace(" ", "").PadRight(14, "0"c)
        End Function

        ''' <summary>
        ''' The Canadian UWI in the text, from character skipChars + 1 on, written as its 16
        ''' characters without separators (e.g. 100/01-02-003-04W5/00 as 100010200304W500, an NTS
        ''' UWI 200/D-096-H/094-A-16/00 as 200D096H094A1600), the form the library sorts and stores;
        ''' a text holding "error" when there is none.
        ''' </summary>
        Public Shared Function UWI_Wizard1(ByVal s As String, Optional ByVal skipChars As Integer = 0) As String
            Dim text As String = Mid(s & "", skipChars + 1)
            Dim sep As String = "[-/_. ]?"
            Dim dls As String = "1[0-9A-Z]{2}" & sep & "\d{2}" & sep & "\d{2}" & sep & "\d{3}" & sep & "\d{2}" & sep & "W\d" & sep & "[0-9A-Z]{2}"
            Dim nts As String = "2[0-9A-Z]{2}" & sep & "[A-D]" & sep & "\d{3}" & sep & "[A-L]" & sep & "\d{3}" & sep & "[A-P]" & sep & "\d{2}" & sep & "[0-9A-Z]{2}"
            Dim m As Match = Regex.Match(text.ToUpper, "(?<!\d)(" & dls & "|" & nts & ")")
            If Not m.Success Then Return "error: no UWI in " & s
            Return Regex.Replace(m.Value, "[-/_. ]", "")
        End Function

    End Class

End Namespace
