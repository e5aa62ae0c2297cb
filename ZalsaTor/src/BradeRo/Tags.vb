Imports System.Globalization
Imports System.IO
Imports System.Text
Imports BitMiracle.LibTiff.Classic
Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.IO

Namespace Global.BradeRo.Tags

    ''' <summary>
    ''' The summary tag of a TIFF file, kept in its ImageDescription (tag 270).
    ''' </summary>
    Public Class Tif

        ''' <summary>
        ''' The copy that SetTag270 writes; the tag viewer deletes it first and moves it over the file.
        ''' </summary>
        Public Const NewFile As String = "C:\BradeRo\Temp\newfile.tif"

        ''' <summary>
        ''' The ImageDescription of the first image, or Nothing when the file has none or is no TIFF.
        ''' </summary>
        Public Shared Function GetTag270(ByVal path As String) As String
            Using image As Tiff = Tiff.Open(path, "r")
                If image Is Nothing Then Return Nothing
                Dim field As FieldValue() = image.GetField(TiffTag.IMAGEDESCRIPTION)
                If field Is Nothing Then Return Nothing
                Return field(0).ToString()
            End Using
        End Function

        ''' <summary>
        ''' Writes a copy of the file to NewFile with tag270 as the ImageDescription of its first image
        ''' and returns NewFile. When that fails, the result is a message that contains "skip".
        ''' </summary>
        Public Shared Function SetTag270(ByVal path As String, ByVal tag270 As String) As String
            Try
                File.Copy(path, NewFile, True)
                Using image As Tiff = Tiff.Open(NewFile, "r+")
                    If image Is Nothing OrElse Not image.SetField(TiffTag.IMAGEDESCRIPTION, tag270) OrElse Not image.RewriteDirectory() Then
                        Return "...ERROR..tag not saved, not a TIFF file..file skipped: " & path
                    End If
                End Using
                Return NewFile
            Catch ex As Exception
                Return "...ERROR..tag not saved..file skipped: " & path & " " & ex.Message
            End Try
        End Function

        ''' <summary>
        ''' Splits a tag at its commas into its "name value" lines; empty parts are left out, so the
        ''' trailing comma gives no line. Nothing gives an empty list.
        ''' </summary>
        Public Shared Function ParseTif(ByVal tag270 As String) As List(Of String)
            Dim lines As New List(Of String)
            If tag270 = Nothing Then Return lines
            For Each part As String In Split(tag270, ",")
                If Trim(part) <> Nothing Then lines.Add(Trim(part))
            Next
            Return lines
        End Function

    End Class

    ''' <summary>
    ''' The summary tag of a PDF file, kept in its Info entries.
    ''' </summary>
    Public Class Pdf

        ''' <summary>
        ''' Sets the Info entry tagName of the PDF to value (a number in invariant form) and saves the
        ''' file in place. False when the file cannot be opened or saved.
        ''' </summary>
        Public Shared Function SetTag(ByVal path As String, ByVal tagName As String, ByVal value As Object) As Boolean
            Try
                Using doc As PdfDocument = PdfReader.Open(path, PdfDocumentOpenMode.Modify)
                    doc.Info.Elements.SetString("/" & tagName, Convert.ToString(value, CultureInfo.InvariantCulture))
                    doc.Save(path)
                End Using
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

    End Class

    ''' <summary>
    ''' The storage unit label and the explicitly formatted logical records of a DLIS (RP66 V1) file.
    ''' After the 80-byte label the file is a run of visible records, each opened by a 4-byte header
    ''' (length, FF, 01), holding logical record segments, each opened by a 4-byte header (length,
    ''' attributes, type).
    ''' </summary>
    Public Class DLIS

        ''' <summary>
        ''' The label's sequence number, version, structure, maximum record length and storage set
        ''' name, or a text with "ERROR" when the buffer does not open with a DLIS V1 label.
        ''' </summary>
        Public Shared Function GetStorageUnitLabel(ByVal buf As Byte()) As String
            If buf Is Nothing OrElse buf.Length < 80 Then Return "...ERROR..no DLIS storage unit label"
            Dim label As String = Encoding.ASCII.GetString(buf, 0, 80)
            If Mid(label, 5, 2) <> "V1" OrElse Mid(label, 10, 6) <> "RECORD" Then
                Return "...ERROR..no DLIS storage unit label: " & label
            End If
            Return Trim(Mid(label, 1, 4)) & " " & Mid(label, 5, 5) & " " & Mid(label, 10, 6) & " " & Trim(Mid(label, 16, 5)) & " " & Trim(Mid(label, 21, 60))
        End Function

        ''' <summary>
        ''' The length of the logical record segment at pos, its header and trailer included.
        ''' </summary>
        Public Shared Function GetEflrCount(ByVal buf As Byte(), ByVal pos As Integer) As Integer
            Dim length As Integer = buf(pos) * 256 + buf(pos + 1)
            ' No segment is shorter than its own header; a damaged length ends the scan.
            If length < 4 Then Return buf.Length - pos
            Return length
        End Function

        ''' <summary>
        ''' The explicitly formatted logical record that starts at pos, as text: a line "~" and the set
        ''' type, then a line "object.units value : attribute" for each attribute of each object that has
        ''' a value (values of one attribute joined by spaces). Each line starts with a line break. A
        ''' record split over several segments is read whole at its first segment. Later segments,
        ''' indirectly formatted and encrypted records give an empty text.
        ''' </summary>
        Public Shared Function GetEflr(ByVal buf As Byte(), ByVal pos As Integer) As String
            If (buf(pos + 2) And &H80) = 0 OrElse (buf(pos + 2) And &H50) <> 0 Then Return ""
            Dim body As New List(Of Byte)
            Do
                Dim length As Integer = GetEflrCount(buf, pos)
                Dim attributes As Byte = buf(pos + 2)
                ' The trailer holds, from the end: trailing length, checksum, then the pad bytes, the
                ' last of which counts them.
                Dim last As Integer = pos + length
                If (attributes And &H2) <> 0 Then last -= 2
                If (attributes And &H4) <> 0 Then last -= 2
                If (attributes And &H1) <> 0 Then last -= buf(last - 1)
                For i As Integer = pos + 4 To last - 1
                    body.Add(buf(i))
                Next
                If (attributes And &H20) = 0 Then Exit Do
                pos += length
                If buf(pos + 2) = &HFF AndAlso buf(pos + 3) = 1 Then pos += 4
            Loop
            Return ReadSet(body.ToArray())
        End Function

        Private Structure DlisAttribute
            Public Label As String
            Public Count As Integer
            Public Code As Integer
            Public Units As String
            Public Value As String
            Public Invariant As Boolean
        End Structure

        ''' <summary>
        ''' One set: its set component, its template of attributes, then its objects. An object's
        ''' attributes follow the template's order; a missing or absent one keeps the template's
        ''' value, and an object may stop before the template ends.
        ''' </summary>
        Private Shared Function ReadSet(ByVal b As Byte()) As String
            Dim p As Integer = 1
            Dim text As New StringBuilder
            Dim setType As String = Nothing
            If (b(0) And &H10) <> 0 Then setType = ReadValue(b, p, 19)
            If (b(0) And &H8) <> 0 Then ReadValue(b, p, 19)
            text.Append(vbCrLf & "~" & setType)

            Dim template As New List(Of DlisAttribute)
            Do While p < b.Length AndAlso ((b(p) >> 5) = 1 OrElse (b(p) >> 5) = 2)
                Dim invariant As Boolean = (b(p) >> 5) = 2
                Dim a As DlisAttribute = ReadAttribute(b, p, New DlisAttribute With {.Count = 1, .Code = 19})
                a.Invariant = invariant
                template.Add(a)
            Loop

            Do While p < b.Length AndAlso (b(p) >> 5) = 3
                Dim name As String = Nothing
                p += 1
                If (b(p - 1) And &H10) <> 0 Then name = ReadValue(b, p, 23)
                For Each t As DlisAttribute In template
                    Dim a As DlisAttribute = t
                    If Not t.Invariant AndAlso p < b.Length Then
                        If (b(p) >> 5) = 1 Then
                            a = ReadAttribute(b, p, t)
                        ElseIf (b(p) >> 5) = 0 Then
                            p += 1
                            Continue For
                        End If
                    End If
                    If a.Value <> Nothing Then text.Append(vbCrLf & name & "." & a.Units & " " & a.Value & " : " & a.Label)
                Next
            Loop
            Return text.ToString()
        End Function

        ''' <summary>
        ''' An attribute component: what its descriptor says is present replaces the value in a.
        ''' </summary>
        Private Shared Function ReadAttribute(ByVal b As Byte(), ByRef p As Integer, ByVal a As DlisAttribute) As DlisAttribute
            Dim d As Byte = b(p)
            p += 1
            If (d And &H10) <> 0 Then a.Label = ReadValue(b, p, 19)
            If (d And &H8) <> 0 Then
                a.Count = CInt(ReadValue(b, p, 18))
                If a.Count = 0 Then a.Value = Nothing
            End If
            If (d And &H4) <> 0 Then a.Code = CInt(ReadValue(b, p, 15))
            If (d And &H2) <> 0 Then a.Units = ReadValue(b, p, 27)
            If (d And &H1) <> 0 Then
                Dim values As New List(Of String)
                For i As Integer = 1 To a.Count
                    values.Add(ReadValue(b, p, a.Code))
                Next
                a.Value = Join(values.ToArray(), " ")
            End If
            Return a
        End Function

        ''' <summary>
        ''' One value of the given representation code at p, as text; p moves past it. Codes of other
        ''' float formats (IBM, VAX, bounded, complex) are passed over and give an empty text.
        ''' </summary>
        Private Shared Function ReadValue(ByVal b As Byte(), ByRef p As Integer, ByVal code As Integer) As String
            Dim n As Integer
            Select Case code
                Case 2 ' FSINGL
                    Return BitConverter.ToSingle(BigEndian(b, p, 4), 0).ToString(CultureInfo.InvariantCulture)
                Case 7 ' FDOUBL
                    Return BitConverter.ToDouble(BigEndian(b, p, 8), 0).ToString(CultureInfo.InvariantCulture)
                Case 12, 13, 14 ' SSHORT, SNORM, SLONG
                    n = If(code = 12, 1, If(code = 13, 2, 4))
                    Dim full As Long = 1L << (8 * n)
                    Dim v As Long = Unsigned(b, p, n)
                    If v >= full \ 2 Then v -= full
                    Return v.ToString()
                Case 15, 26 ' USHORT, STATUS
                    Return Unsigned(b, p, 1).ToString()
                Case 16 ' UNORM
                    Return Unsigned(b, p, 2).ToString()
                Case 17 ' ULONG
                    Return Unsigned(b, p, 4).ToString()
                Case 18, 22 ' UVARI, ORIGIN: 1, 2 or 4 bytes as the top bits say
                    If b(p) < &H80 Then Return Unsigned(b, p, 1).ToString()
                    If b(p) < &HC0 Then Return (Unsigned(b, p, 2) - &H8000L).ToString()
                    Return (Unsigned(b, p, 4) - &HC0000000L).ToString()
                Case 19, 27 ' IDENT, UNITS
                    n = CInt(Unsigned(b, p, 1))
                Case 20 ' ASCII
                    n = CInt(ReadValue(b, p, 18))
                Case 21 ' DTIME
                    Dim t As New DateTime(1900 + b(p), b(p + 1) And &HF, b(p + 2), b(p + 3), b(p + 4), b(p + 5))
                    p += 8
                    Return t.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
                Case 23 ' OBNAME: origin, copy number, identifier
                    ReadValue(b, p, 18)
                    p += 1
                    Return ReadValue(b, p, 19)
                Case 24 ' OBJREF: object type, then its name
                    ReadValue(b, p, 19)
                    Return ReadValue(b, p, 23)
                Case 25 ' ATTREF: object type, object name, attribute label
                    ReadValue(b, p, 19)
                    ReadValue(b, p, 23)
                    Return ReadValue(b, p, 19)
                Case 1 ' FSHORT
                    p += 2
                    Return ""
                Case 3, 4 ' ISINGL, VSINGL
                    p += 4
                    Return ""
                Case 5, 10 ' FSING1, CSINGL
                    p += 8
                    Return ""
                Case 6 ' FSING2
                    p += 12
                    Return ""
                Case 8, 11 ' FDOUB1, CDOUBL
                    p += 16
                    Return ""
                Case 9 ' FDOUB2
                    p += 24
                    Return ""
                Case Else
                    Throw New InvalidDataException("DLIS representation code " & code & " is not defined")
            End Select
            Dim s As String = Encoding.ASCII.GetString(b, p, n)
            p += n
            Return s
        End Function

        Private Shared Function Unsigned(ByVal b As Byte(), ByRef p As Integer, ByVal size As Integer) As Long
            Dim v As Long = 0
            For i As Integer = 0 To size - 1
                v = v * 256 + b(p + i)
            Next
            p += size
            Return v
        End Function

        Private Shared Function BigEndian(ByVal b As Byte(), ByRef p As Integer, ByVal size As Integer) As Byte()
            Dim a(size - 1) As Byte
            Array.Copy(b, p, a, 0, size)
            p += size
            If BitConverter.IsLittleEndian Then Array.Reverse(a)
            Return a
        End Function

    End Class

    ''' <summary>
    ''' PDS files: the code shows no PDS format, so no header is read from them.
    ''' </summary>
    Public Class PDS

        ''' <summary>
        ''' Leaves h as it is and returns an error status, which the tag viewer shows.
        ''' </summary>
        Public Shared Function getHeadInfoFromPds(ByVal path As String, ByRef h As BradeRo.SupportObj.HeadInfo.HeadInfo) As String
            Return "...Error: the PDS format is not known, no header read from " & path
        End Function

    End Class

End Namespace

Namespace Global.BradeRo.TOCR

    ''' <summary>
    ''' Date checks for text read from scanned logs and headers.
    ''' </summary>
    Public Class support

        Private Shared ReadOnly Months As String() = {"JAN", "FEB", "MAR", "APR", "MAY", "JUN", "JUL", "AUG", "SEP", "OCT", "NOV", "DEC"}

        ''' <summary>
        ''' True when the text holds a date among other characters: year-month-day, day-month-year
        ''' or month-day-year, the month as a number or a name, parts split by "-", "/", ".", "," or
        ''' spaces.
        ''' </summary>
        Public Shared Function isValidDateWithDirt(ByVal s As String) As Boolean
            Return FindDate(s).HasValue
        End Function

        ''' <summary>
        ''' The date found in the text as yyyy-MM-dd, or the text unchanged when it holds none.
        ''' </summary>
        Public Shared Function validateDate(ByVal s As String) As String
            Dim d As Date? = FindDate(s)
            If Not d.HasValue Then Return s
            Return d.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
        End Function

        ''' <summary>
        ''' The first date in the text, tried in the order of the forms below. An all-number date with
        ''' the year last is read day first, or month first when its middle number is above 12. A
        ''' two-digit year below 50 is in the 2000s, any other in the 1900s.
        ''' </summary>
        Private Shared Function FindDate(ByVal s As String) As Date?
            If s = Nothing Then Return Nothing
            Dim sep As String = "[-/., ]+"
            Dim forms As String() = {
                "(?<y>\d{4})" & sep & "(?<m>\d{1,2}|[A-Za-z]{3,9})" & sep & "(?<d>\d{1,2})(?!\d)",
                "(?<!\d)(?<d>\d{1,2})" & sep & "(?<m>[A-Za-z]{3,9})" & sep & "(?<y>\d{4}|\d{2})(?!\d)",
                "(?<m>[A-Za-z]{3,9})" & sep & "(?<d>\d{1,2})" & sep & "(?<y>\d{4}|\d{2})(?!\d)",
                "(?<!\d)(?<d>\d{1,2})" & sep & "(?<m>\d{1,2})" & sep & "(?<y>\d{4}|\d{2})(?!\d)"}
            For k As Integer = 0 To forms.Length - 1
                For Each found As RegularExpressions.Match In RegularExpressions.Regex.Matches(s, forms(k))
                    Dim y As Integer = CInt(found.Groups("y").Value)
                    If y < 50 Then y += 2000 Else If y < 100 Then y += 1900
                    Dim m As String = found.Groups("m").Value.ToUpper()
                    Dim month As Integer = If(IsNumeric(m), CInt(m), Array.IndexOf(Months, Left(m, 3)) + 1)
                    Dim day As Integer = CInt(found.Groups("d").Value)
                    If k = 3 AndAlso month > 12 Then
                        month = day
                        day = CInt(m)
                    End If
                    If month >= 1 AndAlso month <= 12 AndAlso day >= 1 AndAlso day <= Date.DaysInMonth(y, month) Then
                        Return New Date(y, month, day)
                    End If
                Next
            Next
            Return Nothing
        End Function

    End Class

End Namespace
