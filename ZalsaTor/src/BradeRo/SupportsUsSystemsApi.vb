Imports System.IO

Namespace Global.BradeRo.SupportObj

    ''' <summary>
    ''' Tags for the structured files (LAS and DLIS) of the well data library.
    ''' </summary>
    Public Class SupportsUsSystemsApi

        ''' <summary>
        ''' Writes the tagged copy of a LAS or DLIS file to C:\BradeRo\Temp\ under its own name and
        ''' returns that path, or a text with "Error" when the file cannot be read, a LAS file has no ~W
        ''' section or a DLIS file no storage unit label. h.w_tag is set to the header's tag (BuildTag).
        ''' The LAS copy carries it right below its ~W line as a comment line: "#", prefix, a space and
        ''' the tag, in place of any such line it had. The DLIS copy is the file unchanged, as its header
        ''' lies in its own records; h is first filled from them. lengthOfRefNum is not needed, as the
        ''' caller has already set h.w_original_file_name without the reference number.
        ''' </summary>
        Public Shared Function AddTagStructured(ByVal path As String, ByVal prefix As String, ByVal lengthOfRefNum As Integer, ByRef h As HeadInfo.HeadInfo) As String
            Dim parts() As String = path.Split("\"c, "/"c)
            Dim tagged As String = "C:\BradeRo\Temp\" & parts(parts.Length - 1)
            Dim marker As String = "#" & prefix & " "
            Try
                If parts(parts.Length - 1).ToLower.EndsWith(".dlis") Then
                    Dim buf() As Byte = File.ReadAllBytes(path)
                    HeadInfo.GetHeadInfoDlis(DlisText(buf), h)
                    h.w_tag = HeadInfo.BuildTag(h)
                    File.WriteAllBytes(tagged, buf)
                    Return tagged
                End If
                h.w_tag = HeadInfo.BuildTag(h)
                Dim lines As New List(Of String)
                Dim tagAdded As Boolean = False
                For Each line As String In File.ReadAllLines(path)
                    If line.StartsWith(marker) Then Continue For
                    lines.Add(line)
                    If Not tagAdded AndAlso line.Trim.ToUpper.StartsWith("~W") Then
                        lines.Add(marker & h.w_tag)
                        tagAdded = True
                    End If
                Next
                If Not tagAdded Then Return "Error..no ~W section, tag not added to " & path
                File.WriteAllText(tagged, Join(lines.ToArray(), vbCrLf) & vbCrLf)
                Return tagged
            Catch ex As Exception
                Return "Error..tag not added to " & path & " " & ex.Message
            End Try
        End Function

        ''' <summary>
        ''' The text of a DLIS file's explicitly formatted records, scanned as the tag viewer scans them.
        ''' </summary>
        Private Shared Function DlisText(ByVal buf As Byte()) As String
            Dim label As String = BradeRo.Tags.DLIS.GetStorageUnitLabel(buf)
            If label Like "*ERROR*" Then Throw New InvalidDataException(label)
            Dim text As String = Nothing
            Dim pos As Integer = 80
            Do While pos < buf.Length - 1
                If buf(pos + 2) = &HFF AndAlso buf(pos + 3) = 1 Then pos += 4
                text &= BradeRo.Tags.DLIS.GetEflr(buf, pos)
                pos += BradeRo.Tags.DLIS.GetEflrCount(buf, pos)
            Loop
            Return text
        End Function

    End Class

End Namespace
