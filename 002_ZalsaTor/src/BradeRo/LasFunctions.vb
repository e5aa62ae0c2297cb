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

        Public Shared Function FileExt(ByVal path As String) As String
            Throw New NotImplementedException()
        End Function

        Public Shared Function FileNameWExt(ByVal path As String) As String
            Throw New NotImplementedException()
        End Function

        Public Shared Function FileName_NoExt(ByVal path As String) As String
            Throw New NotImplementedException()
        End Function

        Public Shared Function PathWithOutFilrName(ByVal path As String) As String
            Throw New NotImplementedException()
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
