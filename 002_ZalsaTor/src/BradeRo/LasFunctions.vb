Imports System.IO

Namespace Global.BradeRo.SupportObj

    ''' <summary>
    ''' Helpers shared by every tool: LAS line splitters, file names, the events log, temp and
    ''' faulty files.
    ''' </summary>
    Public Class LasFunctions

        Public Const LogFile As String = "C:\BradeRo\BradeRo.log"

        ''' <summary>
        ''' Appends one line to the events log that Load restarts and View > Events log shows.
        ''' </summary>
        Public Shared Sub PutInLogFile(ByVal line As String)
            File.AppendAllText(LogFile, line & vbCrLf)
        End Sub

        Public Shared Function LftOfDot(ByVal s As String) As String
            Throw New NotImplementedException()
        End Function

        Public Shared Function RtOfDot(ByVal s As String) As String
            Throw New NotImplementedException()
        End Function

        Public Shared Function LftOfColon(ByVal s As String) As String
            Throw New NotImplementedException()
        End Function

        Public Shared Function RtOfColon(ByVal s As String) As String
            Throw New NotImplementedException()
        End Function

        Public Shared Function LftOfSpace(ByVal s As String) As String
            Throw New NotImplementedException()
        End Function

        Public Shared Function RtOfSpace(ByVal s As String) As String
            Throw New NotImplementedException()
        End Function

        Public Shared Function MnemAndUnits(ByVal line As String) As String
            Throw New NotImplementedException()
        End Function

        Public Shared Function TrimLine(ByVal line As String) As String
            Throw New NotImplementedException()
        End Function

        Public Shared Function SuperTrim(ByVal s As String) As String
            Throw New NotImplementedException()
        End Function

        Public Shared Function TabToSpace(ByVal s As String) As String
            Throw New NotImplementedException()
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

        Public Shared Function ChangeExtension(ByVal path As String, ByVal newExt As String) As String
            Throw New NotImplementedException()
        End Function

        Public Shared Function IsLasFile(ByVal path As String, Optional ByVal flag As Boolean = False) As Boolean
            Throw New NotImplementedException()
        End Function

        Public Shared Function LasIsUnix(ByVal path As String) As Boolean
            Throw New NotImplementedException()
        End Function

        Public Shared Sub SaveLineC(ByVal fileName As String, ByRef bufferCount As Integer, ByRef buffer As String, ByVal line As String)
            Throw New NotImplementedException()
        End Sub

        Public Shared Sub SaveLine2C(ByVal fileName As String, ByRef bufferCount As Integer, ByRef buffer As String)
            Throw New NotImplementedException()
        End Sub

        Public Shared Function CreateTempNewFile(ByVal path As String) As String
            Throw New NotImplementedException()
        End Function

        Public Shared Sub SaveFaultyFile(ByVal fileName As String)
            Throw New NotImplementedException()
        End Sub

        Public Shared Function UpdateWellList(Optional ByVal list As WellList = Nothing) As Boolean
            Throw New NotImplementedException()
        End Function

        Public Shared Sub CleanOutTempFile(ByVal path As String, ByVal flag As Boolean)
            Throw New NotImplementedException()
        End Sub

        Public Shared Sub CleanUpTempFile(ByVal path As String, ByVal flag As Boolean)
            Throw New NotImplementedException()
        End Sub

    End Class

End Namespace
