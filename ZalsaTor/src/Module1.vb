Imports System.IO
Imports System.Data.OleDb
Imports Ionic.Zip
Imports BradeRo.SupportObj
Imports BradeRo.SupportObj.LasFunctions
Imports BradeRo.RoutineObj

Module Module1

    ''' <summary>
    ''' Shared between GetRefNumFromDb, which fills it, and SaveCounterToDb, which hands it to an
    ''' adapter.
    ''' </summary>
    Public myDataSet As DataSet
    Public CurveSetUp() As HeadInfo.PlotCurves  'this gives the curves and what scale and index they are associated with

    ''' <summary>
    ''' The upper bound is 4, so the array holds five values, indexes 0 to 4.
    ''' </summary>
    Public PlotLoc(4) As Integer


    ''' <summary>
    ''' Extracts or copies every file in the well list into temp2 under a numbered name, then
    ''' replaces the list with the temp2 files. Returns "ok", "process stopped by user" or an error
    ''' message. lengthOfRefnum is set by reference.
    ''' </summary>
    Public Function AddRefNumToFileName(ByVal keepStructured As Boolean, ByVal keepUnstructured As Boolean, ByVal temp2Location As String, ByRef lengthOfRefnum As Integer, ByVal getUwiFromPath As Boolean) As String
        Dim f_name, ext, tempFile As String
        Dim NewName As String = Nothing
        Dim newName3 As String = Nothing  'archive file name no path

        Dim Progress = New frmTimer
        Dim FileCount As Long
        Dim wellList1 As New WellList
        Dim extension As String = Nothing
        Dim tempfile1 As String = Nothing
        Dim iCount As Long = 0
        Dim zipTempFile, uwi As String : zipTempFile = Nothing

        Dim x As String = "x"
        uwi = Nothing
        Dim extractToFile As String = Nothing
        Dim X1, Z1 As String
        Dim II As Integer
        Dim yearPrefix As String = Nothing
        Dim libraryName As String = Nothing
        Dim NewName2 = Nothing
        Dim kl3 As String : kl3 = Nothing
        Dim av4 As String : av4 = Nothing
        Dim proceedFurther As Boolean
        'Delete everything in the temp2 folder first
        Try
            ' Errors are ignored so that a locked or missing file does not stop the run. Anything
            ' left in temp2 is added to the well list at Done3 together with this run's files.
            If IO.Directory.GetFiles(temp2Location).Length > 0 Then Kill(temp2Location & "\*.*")    ' - delete all files in temp2
        Catch rt As Exception
        End Try

        'need to clean out t extract folder before 
        Try
            Dim DI As DirectoryInfo
            ' Leftover files here would be renamed and archived with this run, so the folder is
            ' emptied first. Errors are ignored.
            DI = New DirectoryInfo("C:\BradeRo\Unzip\")
            Dim fi() As FileInfo = DI.GetFiles("*.*")   'a list of files from the current directory
            Dim di1() As DirectoryInfo = DI.GetDirectories("*.*", SearchOption.AllDirectories) 'get an array of directories and subdirectories
            Dim d As DirectoryInfo 'one of the subdirectory
            Dim f As FileInfo 'one of the files within theindividual subdirectory

            'delete all files in the current working directory
            For Each f In fi
                f.Delete()
            Next

            'delete all subfolders and all files within the subfolder
            For Each d In di1
                Dim fia() As FileInfo = d.GetFiles("*.*", SearchOption.AllDirectories)
                For Each f In fia
                    f.Delete()
                Next
                'delete all subfolders
                Directory.Delete(d.FullName.ToString(), True)
            Next

        Catch ex As Exception
        End Try

        If wellList1.GetWellList.Count = 0 Then Return ("...ERROR! No files in file list")

        Dim fcount As Integer = 0
        Progress.Text = "Adding reference number to file names"
        Progress.Focus() : Progress.Button1.Visible = True : Progress.Show()
        '___________________________________________________________________
        'get refnumber from db
        '___________________________________________________________________
        X1 = GetRefNumFromDb(Z1, libraryName)

        If X1.ToLower <> "ok" Then
            Progress.Close()
            Return (X1)
        End If

        ' Starting Mid at the second character keeps the last three digits of the four-digit year.
        yearPrefix = Mid(Year(Today).ToString, 2, 3)
        x = yearPrefix & libraryName

        ' Example: a three-digit year part, library name "AB" and a five-character counter give 3
        ' + 2 + 5 + 1 = 11. That is the number of leading characters oldFileName strips.
        lengthOfRefnum = x.Length + Z1.Length + 1  'I added 1 to include the underline "_"
        FileCount = wellList1.GetWellList.Count
        Do While True ' Loop through the list box and extract the zip files
            Application.DoEvents()

            ' Example: with 4 files the bar shows 25, 50, 75 and 100 as fcount goes from 0 to 3.
            Progress.ProgressBar1.Value = (fcount + 1) / FileCount * 100 : Progress.Refresh()

            f_name = wellList1.GetWellList(fcount)
            ' An empty entry jumps to Done3, which also skips SaveCounterToDb.
            If f_name = Nothing Then GoTo Done3

            ext = f_name
            tempFile = ext
            PutInLogFile(tempFile)
            Progress.uxworkingOn.Text = tempFile : Progress.Refresh()
            extension = FileExt(ext).ToLower

            Try
                If extension.ToLower = "zip" Then
                    uwi = Nothing

                    Dim CurVal As String
                    If getUwiFromPath Then
                        uwi = Std1.UWI_Wizard1(ext, 0)
                        If uwi Like "*error*" Then uwi = Nothing
                    End If

                    Using zipsRes1 As ZipFile = ZipFile.Read(ext)
                        For Each zipsR1 As ZipEntry In zipsRes1
                            CurVal = zipsR1.FileName
                            ' Entries with no dot in the name, which includes folder entries, are
                            ' skipped without being extracted or logged.
                            If CurVal.LastIndexOf(".") = -1 Then
                            ElseIf Not EntryStaysInFolder("C:\BradeRo\Unzip", CurVal) Then
                                tempFile = tempFile & "problem with: " & CurVal
                                PutInLogFile(tempFile)
                                SaveFaultyFile(ext)
                            Else
                                Try
                                    zipsR1.Extract("C:\BradeRo\Unzip", True)
                                    If uwi <> Nothing Then
                                        Rename("C:\BradeRo\unzip\" & zipsR1.FileName, "C:\BradeRo\Unzip\" & uwi & "_" & zipsR1.FileName)
                                    End If
                                Catch ex As Exception
                                    tempFile = tempFile & "problem with: " & CurVal & " " & Err.Description
                                    PutInLogFile(tempFile)
                                    SaveFaultyFile(ext)
                                End Try
                            End If
                            Application.DoEvents()
                        Next
                    End Using

' Re-entered by GoTo after each nested zip is expanded, so the unzip folder is listed again from
' scratch and newly extracted zips are found. tempfile1 holds the nested zip just read; deleting
' it here stops the rescan from reading it again.
Next_Two:
                    Try
                        Kill(tempfile1)
                    Catch lk As Exception
                    End Try
                    Dim DI1 As DirectoryInfo
                    DI1 = New DirectoryInfo("C:\BradeRo\Unzip")
                    ' Each pass expands at most one zip before restarting. Other files are
                    ' numbered and renamed into temp2, which takes them out of this folder, so
                    ' later passes do not see them again.
                    For Each f As FileInfo In DI1.GetFiles("*.*", SearchOption.AllDirectories)
                        kl3 = f.Extension.ToLower
                        If kl3 = ".zip" Then ' if it is a zip 

                            ' A zero-length zip is deleted and skipped instead of being read.
                            If f.Length < 1 Then f.Delete() : GoTo Next_Two3

                            uwi = Nothing

                            If getUwiFromPath Then
                                uwi = Std1.UWI_Wizard1(f.Name, 0)
                                If uwi Like "*error*" Then uwi = Nothing
                            End If
                            iCount += 1

                            Try
                                Using zipsRes1 As ZipFile = ZipFile.Read(f.FullName)

                                    For Each zipsR1 As ZipEntry In zipsRes1

                                        CurVal = zipsR1.FileName
                                        If CurVal.LastIndexOf(".") = -1 Then
                                        ElseIf Not EntryStaysInFolder(temp2Location, CurVal) Or Not EntryStaysInFolder("C:\BradeRo\Unzip", CurVal) Then
                                            PutInLogFile(tempFile & "problem with: " & CurVal)
                                        Else
                                            zipsR1.Extract(temp2Location, True)
                                            'change name of extracted file
                                            If uwi <> Nothing Then
                                                ' The iCount prefix stops entries with the same name
                                                ' from different nested zips from overwriting each
                                                ' other. iCount rises once for each nested zip read.
                                                Rename(temp2Location & "\" & zipsR1.FileName, "C:\BradeRo\Unzip\" & iCount.ToString & "_" & uwi & zipsR1.FileName)
                                            Else
                                                Rename(temp2Location & "\" & zipsR1.FileName, "C:\BradeRo\Unzip\" & iCount.ToString & "_" & zipsR1.FileName)
                                            End If
                                        End If
                                        Application.DoEvents()
                                    Next 'next entry in unzipped library

                                    tempfile1 = f.FullName
                                End Using

                            Catch ex As Exception
                                If Err.Number <> 57 Then
                                    If uwi <> Nothing Then
                                        Rename("C:\BradeRo\unzip\" & f.Name, "C:\BradeRo\Unzip\" & uwi & "_" & f.Name)
                                        f = New FileInfo("C:\BradeRo\Unzip\" & uwi & "_" & f.Name)
                                        GoTo Out20

                                    Else

                                        tempFile = tempFile & "problem with: " & f.Name
                                        PutInLogFile(tempFile)
                                        SaveFaultyFile(f.Name)
                                        GoTo Out20
                                    End If
                                End If
                            End Try

                            ' Restart the listing because extraction changed the folder contents.
                            GoTo Next_Two

                        End If   'end of test for zip file
Out20:

                        '__________________________________________
                        '___add reference number to extracted files
                        '__________________________________________

                        newName3 = Nothing
                        newName3 = kcRemoveSpaces(f.Name)  'make sure no sapaces are in the file name
                        ' Example: a 200-character name becomes its first 185 characters, then
                        ' "__", then its last 6 characters, 193 in all. The last 6 keep an
                        ' extension such as ".las".
                        If newName3.Length > 195 Then newName3 = Mid(newName3, 1, 185) & "__" & Mid(newName3, newName3.Length - 5, 6)

                        'increment refnumber
                        If IncrementRefNum(Z1) <> "ok" Then
                            PutInLogFile("..ERROR..file skipped")
                            AddToFaultyFileList(f.FullName, f.Name)
                            GoTo Out
                        End If

                        'change extension to lower case.
                        extension = FileExt(f.Name).ToLower

                        If uwi <> Nothing Then
                            ' With a uwi, the name is prefix, counter, "_", uwi, "_" and the
                            ' space-free name. The next branch puts "_" and the space-free name
                            ' straight after the counter.
                            NewName = temp2Location & "\" & x & Z1 & "_" & uwi & "_" & newName3
                        ElseIf extension = "las" Or extension = "dlis" Or extension = "pds" Or extension = "tif" Or extension = "tiff" Or extension = "pdf" Then
                            NewName = temp2Location & "\" & x & Z1 & "_" & newName3
                        Else
                            tempFile = tempFile & "ERROR ..no uwi/api in path of file: " & f.FullName
                            PutInLogFile(tempFile)
                            AddToFaultyFileList(f.FullName, f.Name)
                            ' A file that cannot be named is copied to the faulty list and then
                            ' deleted from the unzip folder, so the next rescan does not meet it
                            ' again.
                            Kill(f.FullName)
                            GoTo Next_Two3
                        End If
                        Try
                            Rename(f.FullName, NewName)
                        Catch ex As Exception
                            tempFile = tempFile & "ERROR ............copy error  18..." & f.FullName
                            PutInLogFile(tempFile)
                            AddToFaultyFileList(f.FullName, f.Name)
                            ' Deleted for the same reason as above: a file left in the unzip
                            ' folder would be met again on the next rescan.
                            Kill(f.FullName)
                        End Try


Next_Two3:
                        Progress.Refresh()

                    Next 'f in Directory

                Else  'extension is not a zip

                    newName3 = Nothing

                    If MDIForm1.wellId = "uwi" Then
                        uwi = Std1.UWI_Wizard1(FileName_NoExt(ext), 0)
                        If uwi Like "*error*" Then
                            uwi = Std1.UWI_Wizard1(ext, 0)
                            If uwi Like "*error*" Then uwi = Nothing
                        End If

                    Else
                        ' Otherwise the id is built by GetUwi_KS from the township, range and
                        ' section in the LAS header.
                        uwi = GetUwi_KS(ext)
                    End If

                    If uwi <> Nothing Then lengthOfRefnum = uwi.Length + 1
                    If uwi <> Nothing Then
                        NewName = temp2Location & "\" & uwi & "_" & Replace(FileNameWExt(ext), " ", "")
                    ElseIf extension = "las" Or extension = "dlis" Or extension = "pds" Or extension = "tif" Or extension = "tiff" Or extension = "pdf" Then
                        NewName = temp2Location & "\" & Replace(FileNameWExt(ext), " ", "")
                    Else
                        tempFile = tempFile & "ERROR ..no uwi/api in path of file: " & FileNameWExt(ext)
                        PutInLogFile(tempFile)
                        AddToFaultyFileList(ext, FileNameWExt(ext))

                        GoTo Out

                    End If
                    NewName = Replace(NewName, " ", "")
                    ' The source is copied, so the original file stays where it was.
                    FileCopy(ext, NewName)
                    ext = NewName

                    'increment the reference number
                    If IncrementRefNum(Z1) <> "ok" Then
                        PutInLogFile("..ERROR..file skipped")
                        AddToFaultyFileList(ext, FileNameWExt(ext))
                        GoTo Out
                    End If

                End If 'finished processing file whehther it is a zip file or not.

            Catch ex As Exception
                If uwi <> Nothing Then
                    If IncrementRefNum(Z1) <> "ok" Then
                        PutInLogFile("..ERROR..reference counter not working .. file skipped")
                        NewName = temp2Location & "\" & FileNameWExt(ext)
                        FileCopy(ext, NewName)
                        Exit Try
                    End If
                    NewName = temp2Location & "\" & x & Z1 & uwi & "_" & FileNameWExt(ext)
                    FileCopy(ext, NewName)
                Else
                    NewName = temp2Location & "\" & x & Z1 & FileNameWExt(ext)
                    FileCopy(ext, NewName)
                    PutInLogFile("..ERROR..file skipped..no uwi/api.." & Err.Description & " " & ext)
                End If
            End Try

Out:
            ' Cancel is checked only between files. Returning here skips SaveCounterToDb, so the
            ' numbers used so far in this run are not written back.
            If Progress.cancelProcess Then            ' if the user elects to stop the process they can.
                Progress.Close()
                Return ("process stopped by user")
            End If

            Application.DoEvents()
            Progress.BringToFront()
            Progress.Refresh()

            ' fcount is zero-based, so the last file is at FileCount - 1.
            If fcount >= FileCount - 1 Then Exit Do
            fcount += 1
        Loop

        'Save the next reference number to the database
        SaveCounterToDb(Z1)

        PutInLogFile("    ...Done with ref numbers!... " & vbCrLf)

Done3:
        ' The list is rebuilt from temp2 so that later steps work on the renamed copies, not the
        ' source files.
        wellList1.ClearWellList()

        Dim DI8 As DirectoryInfo
        DI8 = New DirectoryInfo(temp2Location)
        Dim fi8() As FileInfo = DI8.GetFiles
        Dim FI1 As FileInfo
        For Each FI1 In fi8
            ' Paths containing "skip" are left out of the new list.
            If FI1.FullName Like "*skip*" Then
                Continue For
            End If
            wellList1.AddWell(FI1.FullName)

        Next
        Progress.Close()
        Return ("ok")
    End Function


    '____________________________________________________
    ' True when a zip entry name resolves to a location inside the given folder
    '____________________________________________________
    Private Function EntryStaysInFolder(ByVal baseFolder As String, ByVal entryName As String) As Boolean
        ' An entry is accepted only if its resolved full path starts with the base folder plus a
        ' trailing separator. Names with "..\" segments or rooted names that land outside are
        ' refused, and a sibling folder such as "C:\BradeRo\Unzip2" does not count as inside
        ' "C:\BradeRo\Unzip".
        Try
            ' An empty or Nothing base folder means the current directory.
            Dim basePath As String = Path.GetFullPath(If(String.IsNullOrEmpty(baseFolder), ".", baseFolder)).TrimEnd("\"c, "/"c) & Path.DirectorySeparatorChar
            Dim target As String = Path.GetFullPath(Path.Combine(basePath, entryName))
            ' Compared without regard to case because Windows paths are case-insensitive.
            Return target.StartsWith(basePath, StringComparison.OrdinalIgnoreCase)
        Catch ex As Exception
            ' Names that GetFullPath cannot resolve, such as names with invalid characters, are
            ' treated as outside.
            Return False
        End Try
    End Function

    '____________________________________________________
    ' Get the Counter value From the Db.  This is the next reference number 
    '____________________________________________________
    Public Function GetRefNumFromDb(ByRef count As String, ByRef libName As String) As String

        ' Returns "ok" and fills count and libName by reference; any other return value is an
        ' error message. When neither archive type is set, it returns Nothing.
        If MDIForm1.isMsAccessArchive Then
            Dim dataAdapter As System.Data.OleDb.OleDbDataAdapter = Nothing

            Dim connection As New System.Data.OleDb.OleDbConnection(MDIForm1.msAccessConStr)
            Try

                ' Only the first row of tblCounter is used. An empty table throws, and the error
                ' comes back as the returned text.
                Dim selectCommand As New OleDb.OleDbCommand("SELECT counter, libraryName FROM tblCounter", connection)
                connection.Open()
                dataAdapter = New System.Data.OleDb.OleDbDataAdapter(selectCommand)
                ' The filled DataSet is kept in the module-level myDataSet because SaveCounterToDb
                ' passes it to its adapter. This function must therefore run first in the same
                ' session.
                myDataSet = New DataSet()
                dataAdapter.Fill(myDataSet, "tblCounter")

                count = myDataSet.Tables("tblCounter").Rows(0).Item("counter") ' get the counter number. the 1st number is 0 (zero) not 1
                libName = myDataSet.Tables("tblCounter").Rows(0).Item("libraryName") ' get the library name

                ' Trimmed so that padding from the column does not end up in file names.
                count = count.Trim()
                libName = libName.Trim()
                connection.Close()
                connection.Dispose()
                dataAdapter.Dispose()
                myDataSet.Dispose()

                count = count.Trim()
                libName = libName.Trim()
                Return ("ok")

            Catch ex As Exception

                connection.Dispose()
                If dataAdapter IsNot Nothing Then dataAdapter.Dispose()
                If myDataSet IsNot Nothing Then myDataSet.Dispose()
                Return ("..error.. failed to add ref number." & Err.Description)

            End Try

        ElseIf MDIForm1.isSqlArchive Then
            Dim dataAdapter As System.Data.SqlClient.SqlDataAdapter = Nothing
            Dim cn As New SqlClient.SqlConnection(MDIForm1.sqlServerConStr & MDIForm1.sqlpwd)
            Try

                Dim selectCommand As New SqlClient.SqlCommand("SELECT counter, libraryName FROM tblCounter", cn)


                cn.Open()

                dataAdapter = New System.Data.SqlClient.SqlDataAdapter(selectCommand)
                myDataSet = New DataSet()
                dataAdapter.Fill(myDataSet, "tblCounter")

                'counter Read ref number from database

                count = myDataSet.Tables("tblCounter").Rows(0).Item("counter") ' get the counter number. the 1st number is 0 (zero) not 1
                libName = myDataSet.Tables("tblCounter").Rows(0).Item("libraryName") ' get the library name


                cn.Close()
                cn.Dispose()
                dataAdapter.Dispose()

                count = count.Trim()
                libName = libName.Trim()
                Return ("ok")

            Catch ex As Exception
                cn.Dispose()
                ' The stored password is cleared after any failure here, not only after a login
                ' failure.
                MDIForm1.sqlpwd = Nothing
                Return ("..error getting ref number .." & Err.Description)
            End Try

        Else
            Return Nothing
        End If

    End Function


    '_____________________________________________________________________________________________________
    'Provides a new reference number that will be used to rename the file name.  Each of the five
    'characters runs 0-9 then A-Z; the last character is incremented and carries over to the one
    'before it when it rolls over.
    '_____________________________________________________________________________________________________
    Public Function IncrementRefNum(ByRef refNumber As String) As String
        ' Works only on a five-character counter made of 0-9 and A-Z. A shorter string makes
        ' Asc("") throw, so the Catch returns Nothing instead of "ok", and every caller treats
        ' that as a failed increment.
        Try
            Dim Num4, Num3, Num2, Num1, Num0 As Long
            Dim Obj0 As String = Mid(refNumber, 1, 1)
            Dim Obj1 As String = Mid(refNumber, 2, 1)
            Dim Obj2 As String = Mid(refNumber, 3, 1)
            Dim Obj3 As String = Mid(refNumber, 4, 1)
            Dim Obj4 As String = Mid(refNumber, 5, 1)

            'Gets the current value of the characters of reference number
            'as Long.										   
            Num4 = Asc(Obj4)
            Num3 = Asc(Obj3)
            Num2 = Asc(Obj2)
            Num1 = Asc(Obj1)
            Num0 = Asc(Obj0)

            'Incrment number
            Num4 = Num4 + 1

            'Make the updates to the reference number
            If Num4 = 58 Then Num4 = 65
            If Num4 = 91 Then
                Num4 = 48
                Num3 = Asc(Obj3) : Num3 = Num3 + 1
                If Num3 = 58 Then Num3 = 65
                If Num3 = 91 Then
                    Num3 = 48
                    Num2 = Asc(Obj2) : Num2 = Num2 + 1
                    If Num2 = 58 Then Num2 = 65
                    If Num2 = 91 Then
                        Num2 = 48
                        Num1 = Asc(Obj1) : Num1 = Num1 + 1
                        If Num1 = 58 Then Num1 = 65
                        If Num1 = 91 Then
                            Num1 = 48
                            Num0 = Asc(Obj0) : Num0 = Num0 + 1
                            If Num0 = 58 Then Num0 = 65
                            ' When all five places roll over together, the counter wraps from
                            ' "ZZZZZ" to "00000".
                            If Num0 = 91 Then
                                Num0 = 48 : Num1 = 48 : Num2 = 48 : Num3 = 48 : Num4 = 48
                            End If
                        End If
                    End If
                End If
            End If

            Obj4 = Chr(Num4)
            Obj3 = Chr(Num3)
            Obj2 = Chr(Num2)
            Obj1 = Chr(Num1)
            Obj0 = Chr(Num0)
            'convert reference number back to 5 characters Like B15A1
            refNumber = Obj0 & Obj1 & Obj2 & Obj3 & Obj4
        Catch ex As Exception
            Return Nothing

        End Try
        'all done
        Return "ok"
    End Function


    '_____________________________________________________
    'Save the Next reference number to the Table tblCounter
    '_____________________________________________________
    Public Sub SaveCounterToDb(ByVal sCounter As String)

        'Check the archive 
        If MDIForm1.isMsAccessArchive Then  'MS ACCESS

            ' Errors are not caught here; they pass to the caller.
            Dim cn As New OleDb.OleDbConnection(MDIForm1.msAccessConStr)
            ' OleDb binds parameters by position, so the single "?" takes the single value added
            ' below, whatever name it is given.
            Dim updateCommand As New System.Data.OleDb.OleDbCommand("UPDATE tblCounter SET tblCounter.counter= ? WHERE (tblCounter.ID =1)", cn)
            updateCommand.Parameters.AddWithValue("@counter", sCounter)
            cn.Open()
            Dim dataAdapter3 As New OleDb.OleDbDataAdapter(updateCommand)
            If cn.State = ConnectionState.Closed Then cn.Open()
            ' myDataSet must still hold what GetRefNumFromDb filled.
            dataAdapter3.Update(myDataSet, "tblCounter")
            myDataSet.AcceptChanges()
            ' This ExecuteNonQuery is the statement that writes the counter. Only the row with ID
            ' 1 changes, while GetRefNumFromDb reads whichever row comes first.
            updateCommand.ExecuteNonQuery()
            cn.Close()
            cn = Nothing


        ElseIf MDIForm1.isSqlArchive Then   'SQL SERVER

            Dim cn As New Data.SqlClient.SqlConnection(MDIForm1.sqlServerConStr & MDIForm1.sqlpwd)
            Dim updateCommand As New SqlClient.SqlCommand("UPDATE tblCounter SET tblCounter.counter= @counter WHERE (tblCounter.ID =1)", cn)
            updateCommand.Parameters.AddWithValue("@counter", sCounter)

            cn.Open()
            Dim dataAdapter3 As New Data.SqlClient.SqlDataAdapter(updateCommand)
            If cn.State = ConnectionState.Closed Then cn.Open()
            dataAdapter3.Update(myDataSet, "tblCounter")
            myDataSet.AcceptChanges()
            updateCommand.ExecuteNonQuery()
            cn.Close()
            cn = Nothing

        End If
    End Sub


    '_____________________________________________________
    'Read the alias table tblSubject_area_typeAlias.txt that is found in 
    'C:\BradeRo\Help and put into a two  dimensional array. 
    '_____________________________________________________
    Public Function ReadAliasTable() As String(,)
        ' Rows and columns run 0 to 50. A 52nd data line, or a 52nd word on one line, raises
        ' IndexOutOfRangeException, which is not caught here.
        Dim wAlias(50, 50) As String 'Aliases for w_subject_area_type.  Note the array is limited in size
        'Open the text file which has all the word combinations for subject_area_type
        '________________________________________________________________________________
        Dim X As Integer 'number of lines added
        Dim X1 As Integer
        Dim X0 As String
        Dim tline As String         'Variable to read text lines
        Dim tmp1 As String
        Dim Obj0 As String
        X = 0
        X1 = FreeFile()

        ' Shows a message and returns Nothing when the file is missing.
        If Not File.Exists("C:\BradeRo\Help\tblSubject_area_typeAlias.txt") Then
            MessageBox.Show("ERROR ... 'C:\BradeRo\Help\tblSubject_area_typeAlias.txt' not found")
            Return Nothing
        End If
        X0 = "C:\BradeRo\Help\tblSubject_area_typeAlias.txt"
        FileOpen(X1, X0, OpenMode.Input)
        While Not EOF(X1)
            tline = LineInput(X1)
            Obj0 = TrimLine(tline)
            ' Blank lines and lines starting with an apostrophe are skipped.
            If Obj0 = Nothing Then : Continue While : End If
            If Mid(Obj0, 1, 1) = "'" Then Continue While
            Obj0 = SuperTrim(Obj0)
            ' The first word of a line is the subject area type name; the words after it are curve
            ' mnemonics that map to it, as GetSubjectAreaType reads them.
            Dim Obj3 = Split(Obj0, " ")

            For X3 = 0 To UBound(Obj3)
                wAlias(X, X3) = Obj3(X3)
            Next
            X += 1
        End While
        FileClose(X1)
        Return wAlias

    End Function


    '________________________________________________________________________
    'Find matches for scanned subject_area_type in the alias table.  If there is
    'a match in the list then put it into the correct subject and subject area
    'slot.
    '________________________________________________________________________
    Public Function GetSubjectAreaType(ByVal wAlias As String(,), ByVal headInfo1 As HeadInfo.HeadInfo) As String()

        Dim sat, First As String
        Dim satArray(3) As String
        First = Nothing
        satArray(0) = Nothing
        satArray(1) = Nothing

        ' Curves holds comma-separated "MNEM.UNIT" entries, and only the part left of the dot is
        ' matched.
        Dim curvArray() As String = Split(headInfo1.Curves, ",")
        For X2 As Integer = 0 To headInfo1.NumCurves
            Dim Obj0 = LftOfDot(curvArray(X2))
            For X3 As Integer = 0 To UBound(wAlias)
                ' Column 0 holds the type name, so aliases are compared from column 1 on.
                For X4 = 1 To UBound(wAlias, 2)
                    If Obj0 = wAlias(X3, X4) Then
                        ' This only skips a name equal to the one just added. The pass below
                        ' removes repeats that are not adjacent.
                        If wAlias(X3, 0) <> First Then sat = sat & " " & wAlias(X3, 0)
                        First = wAlias(X3, 0)

                    End If
                Next X4
            Next X3
        Next X2

        sat = Trim(sat)  ' to remove tailing space
        sat = LasFunctions.SuperTrim(sat)
        'Now remove repeat names from 
        Dim satArray1 = Split(sat, " ")
        sat = Nothing

        For X10 As Integer = 0 To UBound(satArray1)
            For X11 As Integer = X10 + 1 To UBound(satArray1)
                ' Later duplicates are blanked, and SuperTrim below closes the gaps. Example:
                ' "Resistivity Nuclear Resistivity" becomes "Resistivity Nuclear".
                If satArray1(X10) = satArray1(X11) Then satArray1(X11) = Nothing
            Next
        Next

        For X12 As Integer = 0 To UBound(satArray1)
            sat = sat & " " & satArray1(X12)
        Next

        sat = Trim(sat)  ' to remove tailing space
        sat = SuperTrim(sat)

        satArray(1) = sat
        ' Element 0 of the result is the subject area and element 1 the subject area type. With no
        ' match the type is "Other", and w_subject_area on headInfo1 is left as it was, although
        ' the result says "log".
        If sat <> Nothing Then
            headInfo1.w_subject_area = "log"
            headInfo1.w_subject_area_type = sat
            satArray(0) = "log"
        Else
            satArray(0) = "log"
            headInfo1.w_subject_area_type = "Other"
            satArray(1) = "Other"
        End If

        ' Any type containing "ore", such as "Core", switches the area to "core".
        If sat Like "*ore*" Then
            headInfo1.w_subject_area = "core"
            satArray(0) = "core"
        End If

        Return satArray

    End Function

    '__________________________________________________________________________________
    'Get a two digit mnemonic for the subject area
    '___________________________________________________________________________________
    Public Function GetShortSubject_AreaMnem(ByVal w_subject_area_type As String) As String
        Dim w_s As String = Nothing
        ' Each pattern leaves out the first letter of its word and is written in lower case, so
        ' the input is lowercased to match.
        w_subject_area_type = LCase(w_subject_area_type)

        ' Every matching pattern appends its code, in this fixed order. Example: "resistivity
        ' nuclear" gives "ReNu". Returns Nothing when nothing matches.
        If w_subject_area_type Like "*esist*" Then w_s = w_s + "Re"
        If w_subject_area_type Like "*uclear*" Then w_s = w_s + "Nu"
        If w_subject_area_type Like "*coustic*" Then w_s = w_s + "Ac"
        If w_subject_area_type Like "*imaging*" Then w_s = w_s + "Bi"
        If w_subject_area_type Like "*ip_dir*" Then w_s = w_s + "Di"
        If w_subject_area_type Like "*amplin*" Then w_s = w_s + "Sa"
        If w_subject_area_type Like "*eolo*" Then w_s = w_s + "Ge"
        If w_subject_area_type Like "*nterp*" Then w_s = w_s + "In"
        If w_subject_area_type Like "*asing*" Then w_s = w_s + "Ca"
        If w_subject_area_type Like "*ement*" Then w_s = w_s + "Ce"
        If w_subject_area_type Like "*erf_co*" Then w_s = w_s + "Pe"
        If w_subject_area_type Like "*rod_inj*" Then w_s = w_s + "Pr"
        If w_subject_area_type Like "*echan*" Then w_s = w_s + "Me"
        If w_subject_area_type Like "*ag_re*" Or w_subject_area_type Like "*ielect*" Then w_s = w_s + "Ot"
        If w_subject_area_type Like "*ther*" Then w_s = w_s + "Ot"
        If w_subject_area_type Like "*nalysis*" Then w_s = w_s + "An"
        If w_subject_area_type Like "*hoto*" Then w_s = w_s + "Ph"
        ' "Au" is used only when no other code matched.
        If w_subject_area_type Like "*uxiliary*" And w_s = Nothing Then w_s = "Au"
        Return w_s
    End Function

    ''' <summary>
    ''' AddToAccessDb and AddToSqlServerDb1 read slots 0 to 49 and stop at the first slot whose
    ''' tempFile is Nothing. Filled slots must come first, and an array shorter than 50 needs an
    ''' empty slot before its end.
    ''' </summary>
    Public Structure BufArchive  'This structure is used to build an aray of files that are scanned but not archived until there are 50 records or until all files are scanned
        Dim newName As String                'The name of the file after the naming process iscomplete
        Dim headInfo1 As HeadInfo.HeadInfo   'Holds all header info except curve info
        Dim tempFile As String               'The temp file name
        Dim II As Integer
        Dim f_name As String
    End Structure


    '_____________________________________________________
    'Saves or uploads information of accepted files to the database
    '_____________________________________________________
    Public Function AddToAccessDb(ByVal bufArchive1() As BufArchive, ByVal fileLocation As String, ByRef nWellList As WellList, ByVal II As Integer, ByVal temp2Location As String) As String
        Dim delimitedHeader As String : delimitedHeader = Nothing
        Dim correctedHeader As String : correctedHeader = Nothing
        Dim uwi_isNew As Boolean : uwi_isNew = False
        Dim reloadDB_needed As Boolean
        Dim proceed As String
        Dim kl, kl1 As Integer
        Dim dataTable0 As DataTable = New DataTable()

        Dim row0 As DataRow
        Dim jj As Integer
        Dim kl3 As Integer
        Dim dataAdapter As OleDb.OleDbDataAdapter = Nothing
        Dim cn As OleDb.OleDbConnection = Nothing
        Dim selectCommand As OleDb.OleDbCommand
        Dim accessDataSet As New DataSet
        Dim AccessConString As String = MDIForm1.msAccessConStr
        Dim selectSql As String = "SELECT * from wellbore_10"

        Try
            cn = New OleDb.OleDbConnection(AccessConString)

            dataAdapter = New OleDb.OleDbDataAdapter(selectSql, cn)

            accessDataSet = New DataSet
            ' Fill loads every existing row of wellbore_10. Only rows added below are sent back,
            ' through the InsertCommand set by InitializeCommands.
            dataAdapter.Fill(accessDataSet, "wellbore_10")


            'Get the table that receives the new rows
            dataTable0 = accessDataSet.Tables("wellbore_10")
            InitializeCommands(dataAdapter, cn)
        Catch ex As Exception
            cn.Close()
            cn.Dispose()
            accessDataSet.Dispose()
            dataAdapter.Dispose()
            Return ("Error..Unable to connect to DB..file skipped")
        End Try

        PutInLogFile("Adding info of accepted files to database")
        reloadDB_needed = False
        Application.DoEvents()

        For kk As Integer = 0 To 49

            If bufArchive1(kk).tempFile Is Nothing Then Exit For

            ' Now() is turned into text using the current culture's date format.
            Dim timeStamp As String = Now()
            Dim uwiNotNull As String = Nothing

            'Check to see if the uwi or uwi_ks is present
            If MDIForm1.wellId = "uwi" Then
                If bufArchive1(kk).headInfo1.w_uwi = Nothing Then GoTo Error1
            End If
            If MDIForm1.wellId = "api" Then
                If bufArchive1(kk).headInfo1.w_uwi_ks = Nothing Then GoTo Error1
            End If
            'make sure that the subject is wellbore
            'second condition subject_area can not be nothing. else print to error log
            If bufArchive1(kk).headInfo1.w_subject = "wellbore_1.0" And bufArchive1(kk).headInfo1.w_subject_area <> Nothing Then

                'Gather the information for the db from the structure and the header info
                bufArchive1(kk).headInfo1.w_sort_dls = SortDls(bufArchive1(kk).headInfo1.w_uwi)
                Dim newDataRow = dataTable0.NewRow()
                dataTable0.Rows.Add(newDataRow)
                jj = dataTable0.Rows.Count
                kl3 = jj - 1

                Dim aw = dataTable0.Rows(kl3) 'the most recently create row
                aw.BeginEdit()

                Dim newRf As String : newRf = FileNameWExt(bufArchive1(kk).newName)

                Try

                    aw.Item("w_file_name") = newRf
                    aw.Item("w_subject") = bufArchive1(kk).headInfo1.w_subject
                    aw.Item("w_subject_area") = bufArchive1(kk).headInfo1.w_subject_area
                    aw.Item("w_subject_area_type") = bufArchive1(kk).headInfo1.w_subject_area_type
                    ' In "api" mode the w_uwi_ks value is stored in the w_uwi column.
                    If MDIForm1.wellId = "api" Then
                        aw.Item("w_uwi") = bufArchive1(kk).headInfo1.w_uwi_ks
                    Else
                        aw.Item("w_uwi") = bufArchive1(kk).headInfo1.w_uwi
                    End If
                    aw.Item("w_company_name") = bufArchive1(kk).headInfo1.w_company_name
                    aw.Item("w_well_name") = bufArchive1(kk).headInfo1.w_well_name
                    aw.Item("w_field") = bufArchive1(kk).headInfo1.w_field
                    aw.Item("w_licence") = bufArchive1(kk).headInfo1.w_licence
                    aw.Item("w_prov_state") = bufArchive1(kk).headInfo1.w_prov_state
                    aw.Item("w_date") = bufArchive1(kk).headInfo1.w_date
                    aw.Item("w_service_company") = bufArchive1(kk).headInfo1.w_service_company
                    aw.Item("w_service_description") = bufArchive1(kk).headInfo1.w_service_description
                    aw.Item("w_run_number") = bufArchive1(kk).headInfo1.w_run_number
                    aw.Item("w_depth_units") = bufArchive1(kk).headInfo1.w_depth_units
                    aw.Item("w_top_depth") = bufArchive1(kk).headInfo1.w_top_depth
                    aw.Item("w_bottom_depth") = bufArchive1(kk).headInfo1.w_bottom_depth
                    aw.Item("w_base_surface_casing") = bufArchive1(kk).headInfo1.w_base_surface_casing
                    aw.Item("w_td_logger") = bufArchive1(kk).headInfo1.w_td_logger
                    aw.Item("w_rmf") = bufArchive1(kk).headInfo1.w_rmf
                    aw.Item("w_rmft") = bufArchive1(kk).headInfo1.w_rmft
                    aw.Item("w_rmft_units") = bufArchive1(kk).headInfo1.w_rmft_units
                    aw.Item("w_original_file_name") = bufArchive1(kk).headInfo1.w_original_file_name
                    aw.Item("w_description") = bufArchive1(kk).headInfo1.w_description
                    aw.Item("w_elev_perm_datum") = bufArchive1(kk).headInfo1.w_elev_perm_datum
                    aw.Item("w_elev_ref") = bufArchive1(kk).headInfo1.w_elev_ref
                    aw.Item("w_file_ext") = bufArchive1(kk).headInfo1.w_file_ext
                    aw.Item("time_stamp") = timeStamp
                    aw.Item("w_sort_dls") = bufArchive1(kk).headInfo1.w_sort_dls

                Catch ex As Exception
                    ' The " file_skipped" suffix in f_name marks the entry. The temp file is
                    ' copied to the faulty-files folder under its original name, and the renamed
                    ' copy is deleted.
                    bufArchive1(kk).f_name = bufArchive1(kk).tempFile & " file_skipped"
                    PutInLogFile("..Error 5011..problem saving elements to db .. file skipped" & Err.Description)
                    AddToFaultyFileList(bufArchive1(kk).tempFile, bufArchive1(kk).headInfo1.w_original_file_name)
                    IO.File.Delete(bufArchive1(kk).newName)
                    GoTo action2
                End Try
                aw.EndEdit()

                'save the db with the new row
                dataAdapter.Update(accessDataSet, "wellbore_10")
                accessDataSet.AcceptChanges()

                'Now move the file to the appropriate folder and out of the temp2 folder
                System.IO.File.Move(bufArchive1(kk).newName, fileLocation & "\" & FileNameWExt(bufArchive1(kk).newName))
                'update the header array with the final file name
                bufArchive1(kk).f_name = fileLocation & "\" & FileNameWExt(bufArchive1(kk).newName)


            Else
Error1:
                PutInLogFile("..Error 5012..Unable to archive " & bufArchive1(kk).headInfo1.w_original_file_name & ".. file skipped")

            End If
action2:
        Next kk

        cn.Close()
        cn.Dispose()
        dataTable0.Dispose()
        PutInLogFile("    ...added to db" & vbCrLf)
        Return ("ok")

    End Function


    '_____________________________________________________
    'Insert wellbore info in the table
    'wellbore_10 SQL DB
    '_____________________________________________________
    Public Function AddToSqlServerDb1(ByVal bufArchive1() As BufArchive, ByVal fileLocation As String, ByRef nWellList As WellList, ByVal II As Integer, ByVal temp2Location As String) As String
        Dim w_f As String
        Dim delimitedHeader As String : delimitedHeader = Nothing
        Dim correctedHeader As String = Nothing
        Dim uwi_isNew As Boolean : uwi_isNew = False
        Dim reloadDB_needed As Boolean
        Dim proceed As String
        Dim kl, kl1 As Integer
        Dim jj As Integer
        Dim kl3 As Integer
        Dim dataTable0 As DataTable
        Dim row0 As DataRow
        Dim dataAdapter As SqlClient.SqlDataAdapter = Nothing
        Dim cn As SqlClient.SqlConnection = Nothing
        Dim selectCommand As SqlClient.SqlCommand
        Dim sqlDataSet As DataSet = Nothing
        Dim sqlServerConStr As String = MDIForm1.sqlServerConStr & MDIForm1.sqlpwd
        Dim selectSql As String = "SELECT * from wellbore_10"

        Try
            cn = New SqlClient.SqlConnection(sqlServerConStr)

            dataAdapter = New SqlClient.SqlDataAdapter(selectSql, cn)

            sqlDataSet = New DataSet
            dataAdapter.Fill(sqlDataSet, "wellbore_10")


            'Get the table that receives the new rows
            dataTable0 = sqlDataSet.Tables("wellbore_10")

            InitializeCommandsSql(dataAdapter, cn)

        Catch ex As Exception
            cn.Close()
            cn.Dispose()
            sqlDataSet.Dispose()
            dataAdapter.Dispose()
            Return ("Unable to connect to DB..file skipped")

        End Try

        PutInLogFile("Adding tag info to database")
        reloadDB_needed = False
        Application.DoEvents()
        For kk As Integer = 0 To 49

            If bufArchive1(kk).tempFile Is Nothing Then Exit For

            Dim timeStamp As String = Now()

            'make sure that the subject is wellbore
            'second condition subject_area can not be nothing. else print to error log
            If bufArchive1(kk).headInfo1.w_subject = "wellbore_1.0" And bufArchive1(kk).headInfo1.w_subject_area <> Nothing And bufArchive1(kk).headInfo1.w_uwi <> Nothing Then

                'Gather the information for the db from the structure and the header info
                bufArchive1(kk).headInfo1.w_sort_dls = SortDls(bufArchive1(kk).headInfo1.w_uwi)
                Dim newDataRow = dataTable0.NewRow()
                dataTable0.Rows.Add(newDataRow)
                jj = dataTable0.Rows.Count
                kl3 = jj - 1

                Dim aw = dataTable0.Rows(kl3) 'the most recently create row
                aw.BeginEdit()

                Dim newRf As String : newRf = FileNameWExt(bufArchive1(kk).newName)

                Try

                    aw.Item("w_file_name") = newRf
                    aw.Item("w_subject") = bufArchive1(kk).headInfo1.w_subject
                    aw.Item("w_subject_area") = bufArchive1(kk).headInfo1.w_subject_area
                    aw.Item("w_subject_area_type") = bufArchive1(kk).headInfo1.w_subject_area_type
                    aw.Item("w_uwi") = bufArchive1(kk).headInfo1.w_uwi ' new uwi
                    aw.Item("w_company_name") = bufArchive1(kk).headInfo1.w_company_name
                    aw.Item("w_well_name") = bufArchive1(kk).headInfo1.w_well_name
                    aw.Item("w_field") = bufArchive1(kk).headInfo1.w_field
                    aw.Item("w_licence") = bufArchive1(kk).headInfo1.w_licence
                    aw.Item("w_prov_state") = bufArchive1(kk).headInfo1.w_prov_state
                    aw.Item("w_date") = bufArchive1(kk).headInfo1.w_date
                    aw.Item("w_service_company") = bufArchive1(kk).headInfo1.w_service_company
                    aw.Item("w_service_description") = bufArchive1(kk).headInfo1.w_service_description
                    aw.Item("w_run_number") = bufArchive1(kk).headInfo1.w_run_number
                    aw.Item("w_depth_units") = bufArchive1(kk).headInfo1.w_depth_units
                    aw.Item("w_top_depth") = bufArchive1(kk).headInfo1.w_top_depth
                    aw.Item("w_bottom_depth") = bufArchive1(kk).headInfo1.w_bottom_depth
                    aw.Item("w_base_surface_casing") = bufArchive1(kk).headInfo1.w_base_surface_casing
                    aw.Item("w_td_logger") = bufArchive1(kk).headInfo1.w_td_logger
                    aw.Item("w_rmf") = bufArchive1(kk).headInfo1.w_rmf
                    aw.Item("w_rmft") = bufArchive1(kk).headInfo1.w_rmft
                    aw.Item("w_rmft_units") = bufArchive1(kk).headInfo1.w_rmft_units
                    aw.Item("w_original_file_name") = bufArchive1(kk).headInfo1.w_original_file_name
                    aw.Item("w_description") = bufArchive1(kk).headInfo1.w_description
                    aw.Item("w_elev_perm_datum") = bufArchive1(kk).headInfo1.w_elev_perm_datum
                    aw.Item("w_elev_ref") = bufArchive1(kk).headInfo1.w_elev_ref
                    aw.Item("w_file_ext") = bufArchive1(kk).headInfo1.w_file_ext
                    aw.Item("time_stamp") = timeStamp
                    aw.Item("w_sort_dls") = bufArchive1(kk).headInfo1.w_sort_dls

                Catch ex As Exception
                    bufArchive1(kk).f_name = bufArchive1(kk).tempFile & " file_skipped"
                    PutInLogFile("Error 4012..archiving to db.." & Err.Description)
                    AddToFaultyFileList(bufArchive1(kk).tempFile, bufArchive1(kk).headInfo1.w_original_file_name)

                    System.IO.File.Delete(bufArchive1(kk).newName)
                    GoTo action2

                End Try
                aw.EndEdit()
                'save the db with the new row
                dataAdapter.Update(sqlDataSet, "wellbore_10")
                sqlDataSet.AcceptChanges()

                'Now move the file to the appropriate folder and out of the temp2 folder
                System.IO.File.Move(bufArchive1(kk).newName, fileLocation & "\" & FileNameWExt(bufArchive1(kk).newName))

                'update the header array with the final file name
                bufArchive1(kk).f_name = fileLocation & "\" & FileNameWExt(bufArchive1(kk).newName)
            Else
                bufArchive1(kk).f_name = bufArchive1(kk).tempFile & " file_skipped"
                ' No exception was raised for this file, so Err.Description may be empty or may
                ' come from an earlier error.
                PutInLogFile("Error 4012..archiving to db .." & Err.Description)
                AddToFaultyFileList(bufArchive1(kk).tempFile, bufArchive1(kk).headInfo1.w_original_file_name)
                System.IO.File.Delete(bufArchive1(kk).newName)
            End If
action2:
        Next kk 'add next bufArchive1(kk).tempFile to db

        cn.Close()
        cn.Dispose()
        sqlDataSet.Dispose()
        dataAdapter.Dispose()
        w_f = "    ...added to db...end sql server " & Today() & " " & TimeOfDay() & vbCrLf
        PutInLogFile(w_f)

        Return ("ok")

    End Function

    '_____________________________________________________
    'Initialize the command object for the adapter for MS ACCESS
    '_____________________________________________________
    Private Sub InitializeCommands(ByVal dataAdapter As OleDb.OleDbDataAdapter, ByVal conn As OleDb.OleDbConnection)

        ' Create the INSERT command object and add parameters


        dataAdapter.InsertCommand = conn.CreateCommand()
        ' OleDb ignores the @ names and binds by position. The order of the columns passed to
        ' AddParams must match this VALUES list.
        dataAdapter.InsertCommand.CommandText = "INSERT INTO wellbore_10 (w_file_name, w_subject, w_subject_area, " &
        "w_subject_area_type, w_uwi, w_company_name, w_well_name, w_field, w_licence, " &
       "w_prov_state, w_date, w_service_company, w_service_description, w_run_number, " &
        "w_depth_units, w_top_depth, w_bottom_depth, w_base_surface_casing, w_td_logger, " &
        "w_rmf, w_rmft, w_rmft_units, w_original_file_name, w_description, w_elev_perm_datum, " &
        "w_elev_ref, w_file_ext, time_stamp, w_sort_dls)" &
        "VALUES(@w_file_name, @w_subject, @w_subject_area, @w_subject_area_type, @w_uwi, " &
        "@w_company_name, @w_well_name, @w_field, @w_licence, @w_prov_state, @w_date, " &
        "@w_service_company, @w_service_description, @w_run_number, @w_depth_units, " &
        "@w_top_depth, @w_bottom_depth, @w_base_surface_casing, @w_td_logger, @w_rmf, " &
       "@w_rmft, @w_rmft_units, @w_original_file_name, @w_description, @w_elev_perm_datum, " &
       "@w_elev_ref, @w_file_ext, @time_stamp, @w_sort_dls)"


        ' The AddParams method is used to add parameters to the command objects 
        ' and is defined below
        AddParams(dataAdapter.InsertCommand, "w_file_name", _
        "w_subject", "w_subject_area", "w_subject_area_type", "w_uwi", _
        "w_company_name", "w_well_name", "w_field", "w_licence", "w_prov_state", _
        "w_date", "w_service_company", "w_service_description", "w_run_number", _
        "w_depth_units", "w_top_depth", "w_bottom_depth", "w_base_surface_casing", _
       "w_td_logger", "w_rmf", "w_rmft", "w_rmft_units", "w_original_file_name", "w_description", _
         "w_elev_perm_datum", "w_elev_ref", "w_file_ext", "time_stamp", "w_sort_dls")


    End Sub

    '_____________________________________________________
    'Initialize the command object for the adapter for SQL Server
    '_____________________________________________________
    Private Sub InitializeCommandsSql(ByVal dataAdapter As SqlClient.SqlDataAdapter, ByVal conn As SqlClient.SqlConnection)

        ' Create the INSERT command object and add parameters
        dataAdapter.InsertCommand = conn.CreateCommand()
        ' SqlClient binds by name, so each @name must match a parameter added by AddParamsSql.
        dataAdapter.InsertCommand.CommandText = "INSERT INTO wellbore_10 (w_file_name, w_subject, w_subject_area, " &
        "w_subject_area_type, w_uwi, w_company_name, w_well_name, w_field, w_licence, " &
       "w_prov_state, w_date, w_service_company, w_service_description, w_run_number, " &
        "w_depth_units, w_top_depth, w_bottom_depth, w_base_surface_casing, w_td_logger, " &
        "w_rmf, w_rmft, w_rmft_units, w_original_file_name, w_description, w_elev_perm_datum, " &
        "w_elev_ref, w_file_ext, time_stamp, w_sort_dls)" &
        "VALUES(@w_file_name, @w_subject, @w_subject_area, @w_subject_area_type, @w_uwi, " &
        "@w_company_name, @w_well_name, @w_field, @w_licence, @w_prov_state, @w_date, " &
        "@w_service_company, @w_service_description, @w_run_number, @w_depth_units, " &
        "@w_top_depth, @w_bottom_depth, @w_base_surface_casing, @w_td_logger, @w_rmf, " &
       "@w_rmft, @w_rmft_units, @w_original_file_name, @w_description, @w_elev_perm_datum, " &
       "@w_elev_ref, @w_file_ext,@time_stamp, @w_sort_dls)"

        ' The AddParams method is used to add parameters to the command objects 
        ' and is defined below
        AddParamsSql(dataAdapter.InsertCommand, "w_file_name", _
        "w_subject", "w_subject_area", "w_subject_area_type", "w_uwi", _
        "w_company_name", "w_well_name", "w_field", "w_licence", "w_prov_state", _
        "w_date", "w_service_company", "w_service_description", "w_run_number", _
        "w_depth_units", "w_top_depth", "w_bottom_depth", "w_base_surface_casing", _
       "w_td_logger", "w_rmf", "w_rmft", "w_rmft_units", "w_original_file_name", "w_description", _
         "w_elev_perm_datum", "w_elev_ref", "w_file_ext", "time_stamp", "w_sort_dls")

    End Sub


    '________________________________________________________________________________ 
    ' Adds the appropriate parameters to the Command object for the dB
    '________________________________________________________________________________ 
    Private Sub AddParams(ByVal cmd As OleDb.OleDbCommand, ByVal ParamArray cols() As String)
        Dim col As String
        For Each col In cols
            ' Size 0 with the source column set makes each parameter take its value from the
            ' same-named DataRow column at Update time. Every value, including depths, is sent as
            ' Char.
            cmd.Parameters.Add("@" & col, OleDb.OleDbType.Char, 0, col)
        Next
    End Sub

    '________________________________________________________________________________ 
    ' Adds the appropriate parameters to the Command object for theSQL server
    '________________________________________________________________________________ 
    Private Sub AddParamsSql(ByVal cmd As SqlClient.SqlCommand, ByVal ParamArray cols() As String)
        Dim col As String
        For Each col In cols
            ' Same binding as AddParams, but matched by name.
            cmd.Parameters.Add("@" & col, SqlDbType.Char, 0, col)
        Next
    End Sub

    '_____________________________________________________
    'Build the w_sort_dls string from TWN RNG SEC from the w_uwi
    '_____________________________________________________
    Public Function SortDls(ByVal uwi As String) As String
        SortDls = Nothing
        If Mid(uwi, 1, 1) = "2" Then

            ' For ids starting with "2", characters are taken in the order 9-11, 12, 13-14, 8,
            ' 5-7, 4, 2-3, giving 13 characters from the first 14.
            SortDls = Mid(uwi, 9, 3) & Mid(uwi, 12, 1) & Mid(uwi, 13, 2) & Mid(uwi, 8, 1) & Mid(uwi, 5, 3) & Mid(uwi, 4, 1) & Mid(uwi, 2, 2)

        ElseIf Mid(uwi, 1, 1) = "1" Then
            ' For ids starting with "1", characters are taken in the order 1, 13-14, 8-12, 6-7,
            ' 4-5, giving 12 characters. Any other id is returned unchanged.
            SortDls = Mid(uwi, 1, 1) & Mid(uwi, 13, 2) & Mid(uwi, 8, 5) & Mid(uwi, 6, 2) & Mid(uwi, 4, 2)

        Else
            SortDls = uwi
        End If
    End Function


    Public Function GetUwi_KS(ByVal tempfile As String) As String
        Dim uwi_ks As String : uwi_ks = Nothing
        Dim headInfo1 As HeadInfo.HeadInfo
        Try
            headInfo1 = HeadInfo.GetHeadInfo2(tempfile)
            ' Example: town 12, range 3 and sec 4 give "T12R3SEC4". Missing parts are left out,
            ' and with none of them the result is Nothing.
            If headInfo1.w_town <> Nothing Then uwi_ks = "T" & headInfo1.w_town
            If headInfo1.w_range <> Nothing Then uwi_ks = uwi_ks & "R" & headInfo1.w_range
            If headInfo1.w_sec <> Nothing Then uwi_ks = uwi_ks & "SEC" & headInfo1.w_sec
        Catch ex As Exception
            ' On failure, the error text is returned in place of an id after a message box is
            ' shown.
            MessageBox.Show("ERROR...problems finding twn,rng,sec in header")
            Return (".Error..problem finding twn,rng,sec in header")
        End Try

        Return uwi_ks
    End Function

    '_____________________________________________________
    'Change null value
    '_____________________________________________________
    Public Function ChangeNullValue(ByVal tempFile As String, ByVal NewNullValue As Double) As String
        ' Returns the path of a rewritten copy, or the original path when the file's NULL already
        ' equals NewNullValue, or a message starting "...Error".
        Dim newTempFile As String = Nothing, newTempText As String = Nothing
        Dim newTempFile_chan As Integer, LogChan As Integer, lineOfText As String = Nothing
        Dim firstTime As Boolean = True : Dim tmp As String = Nothing : Dim char1 As String : Dim F1 As Integer : Dim updateNullVal As Boolean = False
        Dim nullValue_each_chan As Double = 0
        Dim F2 As Integer


        SetAttr(tempFile, vbNormal)   ' This is necessary for non read only file access
        newTempFile = CreateTempNewFile(tempFile)    ' path to a new temp file
        Try
            'open the file to be changed 
            LogChan = FreeFile()
            FileOpen(LogChan, tempFile, OpenMode.Input)

            While Not EOF(LogChan)
NextLine:
                lineOfText = LineInput(LogChan)
                tmp = TrimLine(lineOfText)
                tmp = Replace(tmp, vbTab, " ") ' replace tabs for spaces
                If tmp = Nothing Then GoTo NextLine
                F1 = 1 : char1 = Mid$(tmp, F1, 1)  'F1 is a counter keeping track of where I am in the string lineOfText
                'if in la file look for case for a ~ in the first position
                If char1 = "~" Then
' Lines before the first section header, and the bodies of sections other than ~W, are copied by
' the outer loop through OtherSection.
NextSection:
                    Do

                        F1 = F1 + 1 : char1 = Mid$(tmp, F1, 1)
                        Select Case char1
                            Case "W"
                                SaveLineC(newTempFile, newTempFile_chan, newTempText, lineOfText)
                                Do

                                    'Get current line from source file
                                    lineOfText = LineInput(LogChan)
                                    tmp = Trim(lineOfText)
                                    tmp = Replace(tmp, vbTab, " ") ' replace tabs for spaces
                                    ' F1 is left at 1 so that NextSection reads the second
                                    ' character of the new header line.
                                    F1 = 1 : char1 = Mid$(tmp, F1, 1)
                                    If char1 = "#" Then
                                        SaveLineC(newTempFile, newTempFile_chan, newTempText, lineOfText)
                                    ElseIf char1 = "~" Then
                                        GoTo NextSection
                                    Else
                                        tmp = UCase(tmp)
                                        tmp = LftOfColon(tmp).Trim
                                        ' The NULL line must be in ~W, and its value is the text
                                        ' after the unit. CDbl throws on a non-numeric value,
                                        ' which ends in the Catch.
                                        If "NULL" = LftOfDot(tmp) Then
                                            updateNullVal = True
                                            tmp = RtOfDot(tmp) : tmp = RtOfSpace(tmp) : tmp = Trim(tmp)  'tmp is now the value of the null value as found in the ~W section of the input file
                                            nullValue_each_chan = CDbl(tmp)

                                            'test to see if the null value in the ~W section of the log file is equal to the new null value.
                                            'If so end the null conversion.
                                            If nullValue_each_chan = NewNullValue Then
                                                ChangeNullValue = tempFile
                                                GoTo ending_out
                                            Else
                                                ' The NULL line is rebuilt in fixed columns: "NULL."
                                                ' padded to 15, a space and the value, all padded to
                                                ' 60, then the description.
                                                lineOfText = ("NULL.  ".PadRight(15) & " " & NewNullValue.ToString).PadRight(60) & " :Null value"
                                            End If
                                        End If
                                        'save line
                                        SaveLineC(newTempFile, newTempFile_chan, newTempText, lineOfText)
                                    End If
                                Loop
                            Case "A"
                                Exit Do
                            Case Else
                                GoTo OtherSection
                        End Select
                    Loop

                    SaveLineC(newTempFile, newTempFile_chan, newTempText, lineOfText)

                    ' A file that reaches ~A without a NULL line in ~W is rejected.
                    If updateNullVal = False Then
                        FileClose(LogChan)
                        Return "...Error: No null value line found in ~W section... file skipped."
                    End If

                    While Not EOF(LogChan)
                        'Get current line from source file
                        tmp = LineInput(LogChan)
                        lineOfText = tmp : tmp = TrimLine(tmp)
                        Dim tmp2 = Split(tmp, " ")
                        Dim newText As String = Nothing
                        For i As Integer = 0 To UBound(tmp2)
                            ' The comparison is numeric, so "-999.250" matches a null of -999.25,
                            ' and a non-numeric token throws. Each line is rebuilt with single
                            ' spaces and a leading space. Example, old null -999.25 and new -999:
                            ' "100.0  -999.25  3.2" becomes " 100.0 -999 3.2".
                            If tmp2(i) = nullValue_each_chan Then tmp2(i) = NewNullValue.ToString
                            newText = newText & " " & tmp2(i)

                        Next

                        SaveLineC(newTempFile, newTempFile_chan, newTempText, newText) 'save line
                    End While

                    SaveLine2C(newTempFile, newTempFile_chan, newTempText)   ' output remaining contents lines in buffer to file
                    ChangeNullValue = newTempFile

                    GoTo ending_out
                End If

OtherSection:
                ' The first line written creates or overwrites the temp file. Later lines go
                ' through SaveLineC with the channel reset to 0 and the buffer to Nothing.
                If firstTime Then
                    F2 = FreeFile()
                    FileOpen(F2, newTempFile, OpenMode.Output)
                    PrintLine(F2, lineOfText)
                    FileClose(F2)
                    firstTime = False
                    newTempText = Nothing : newTempFile_chan = 0
                Else
                    SaveLineC(newTempFile, newTempFile_chan, newTempText, lineOfText)
                End If
            End While
            FileClose(LogChan)
            ChangeNullValue = "...Error Failed to stop at end of file...file skipped"


ending_out:
            FileClose(LogChan)
        Catch ex As Exception
            MessageBox.Show(" Error ..." & Err.Description)
            FileClose(LogChan)
            Return ("...Error ..." & Err.Description & "..file skipped.")
        End Try

    End Function

    '_____________________________________________________
    'Convert a list of header lines to header info
    '_____________________________________________________
    Private Function ConvLstToHeadInfo(ByVal lst As List(Of String)) As HeadInfo.HeadInfo
        ' Keys match the first word case-sensitively, and only the second word is kept, so a
        ' multi-word value keeps just its first word. Lines with a single word throw inside the
        ' Try and are skipped.
        Dim headInfo1 As New HeadInfo.HeadInfo
        Dim ArrayLine() As String = Nothing
        'check for the 1st word within the list, if word matches copy the 2nd content to the 2nd word in the structure
        For Each U2 As String In lst 'Gets the header Sections in Head_Info format without ~V and ~C sections
            U2 = TrimLine(U2)
            ArrayLine = Split(U2, " ")

            'Get as much of the information exists in the header Sections of the file
            'Note: since I am Not going to look for all case combinations there is a greater 
            'chance that the variable information will not be included.
            Try

                Select Case ArrayLine(0)

                    Case "w_subject"
                        headInfo1.w_subject = ArrayLine(1)
                    Case "w_subject_area"
                        headInfo1.w_subject_area = ArrayLine(1)
                    Case "w_subject_area_type"
                        headInfo1.w_subject_area_type = ArrayLine(1)
                    Case "w_uwi"
                        headInfo1.w_uwi = ArrayLine(1)
                    Case "w_company_name"
                        headInfo1.w_company_name = ArrayLine(1)
                    Case "w_well_name"
                        headInfo1.w_well_name = ArrayLine(1)
                    Case "w_licence"
                        headInfo1.w_licence = ArrayLine(1)
                    Case "w_prov_state"
                        headInfo1.w_prov_state = ArrayLine(1)
                    Case "w_date"
                        headInfo1.w_date = ArrayLine(1)
                    Case "w_service_company"
                        headInfo1.w_service_company = ArrayLine(1)
                    Case "w_service_description"
                        headInfo1.w_service_description = ArrayLine(1)
                    Case "w_depth_units"
                        headInfo1.w_depth_units = ArrayLine(1)
                    Case "w_top_depth"
                        ' Val reads leading digits: "12.5m" gives 12.5, and plain text gives 0.
                        headInfo1.w_top_depth = Val(ArrayLine(1))
                    Case "w_bottom_depth"
                        headInfo1.w_bottom_depth = Val(ArrayLine(1))
                    Case "w_base_surface_casing"
                        headInfo1.w_base_surface_casing = Val(ArrayLine(1))
                    Case "w_td_logger"
                        headInfo1.w_td_logger = Val(ArrayLine(1))
                    Case "w_original_file_name"
                        headInfo1.w_original_file_name = ArrayLine(1)
                    Case "w_description"
                        headInfo1.w_description = ArrayLine(1)
                    Case "w_elev_perm_datum"
                        headInfo1.w_elev_perm_datum = Val(ArrayLine(1))
                    Case "w_elev_ref"
                        headInfo1.w_elev_ref = Val(ArrayLine(1))

                End Select
            Catch ex As Exception
            End Try
        Next
        Return headInfo1
    End Function

    Public Function SoftwareExpired() As Boolean

        Dim chkDate2 As New Date(2012, 12, 25)

        ' Returns True once the check date has passed, unless the MDIForm1 flag is set.
        If DateAndTime.Now > chkDate2 And MDIForm1.forLandezo = False Then
            MsgBox("this component of the sofware has expired")
            ' If the rename fails, On Error jumps to notFound, which also returns True.
            On Error GoTo notFound
            Rename("C:\BradeRo\Help\4057647.dat", "C:\BradeRo\Help\4O57647.dat")
            Return True
        Else
            Return False
        End If
notFound:
        Return True  'component not found


    End Function

    'oldFileName is used to remove the pre-pended reference number assigned to the file
    Private Function oldFileName(ByVal tempfile As String, ByVal lengthOfRefNum As Integer) As String

        ' Drops the first lengthOfRefNum characters. Example: a 20-character name with
        ' lengthOfRefNum 11 returns characters 12 to 20.
        tempfile = Mid(tempfile, (lengthOfRefNum + 1), tempfile.Length - lengthOfRefNum)
        Return tempfile
    End Function

    '________________________________________________________________
    'Get rid of variable delimitors (,or tab) in the header arrangement
    'and change then to space delimiters (added padding to the values)
    'return the path of the rearranged file if successful.
    '_______________________________________________________________
    Public Function ArrangeLasHeader(ByVal tempfile As String) As String

        ' Returns the path of the rewritten temp file, or a message starting ".file skipped" or
        ' "...error".
        Dim LogChan As Integer
        Dim lineOfText As String = Nothing
        Dim lineOfText1 As String = Nothing
        Dim tmp As String = Nothing
        Dim firstTime As Boolean = True
        Dim line_O As Boolean = False
        Dim firstOs As Boolean = True
        Dim tempfile1 As String = Nothing
        Dim tmp1 As String
        Dim c3 As Integer
        Dim c6() As String = Nothing
        Dim F2 As Integer

        Try
            Dim headInfo1 As HeadInfo.HeadInfo = HeadInfo.GetHeadInfo2(tempfile)

            If LasFunctions.IsLasFile(tempfile, True) = False Then
                Return ("...error, file skipped ..not a valid las file")
            End If

            LogChan = FreeFile()
            FileOpen(LogChan, tempfile, OpenMode.Input)
            Dim tmp2 As String

            While Not EOF(LogChan)
                'Get current line from source file
                lineOfText = LineInput(LogChan)
                tmp2 = Replace(lineOfText, "ï»¿", "")
                ' Every line up to ~A is treated as header; every line after it is data.
                If firstTime Then
                    If Mid$(tmp2, 1, 1) = "~" Then
                        If line_O Then line_O = False
                        ' The temp file is created at the first line that starts with ~ or #.
                        If firstOs Then
                            'this is necessary because once we get to the first ~o we need to print it out to the file and then save all of the data separated by one space
                            firstOs = False
                            F2 = FreeFile() : tempfile1 = CreateTempNewFile(tempfile) 'create path to temp dir for new file
                            FileOpen(F2, tempfile1, OpenMode.Output) : PrintLine(F2, lineOfText) : FileClose(F2)
                            tmp1 = Nothing : F2 = 0
                        Else
                            ' The original ~A line is not copied. "~A " is written after the
                            ' generated "#1" curve lines instead.
                            If Mid$(tmp2, 1, 2).ToUpper <> "~A" Then SaveLineC(tempfile1, F2, tmp1, lineOfText)
                        End If
                        If Mid$(tmp2, 1, 2).ToUpper = "~A" Then
                            firstTime = False
                            SaveLineC(tempfile1, F2, tmp1, "#1")
                            Dim curvArray() As String
                            curvArray = Split(headInfo1.Curves, ",")  ' this needs to have ,'s
                            Dim c4 As String : c4 = Nothing : Dim g_c As String

                            For c3 = 0 To UBound(curvArray)
                                Dim tmpMnem As String

                                ' Entries longer than 15 characters are cut to 15 before the
                                ' mnemonic is taken.
                                If curvArray(c3).Length > 15 Then curvArray(c3) = Strings.Left(curvArray(c3), 15)
                                tmpMnem = LftOfDot(curvArray(c3)).Trim
                                ' The first name is padded to 13 and later names to 16, each
                                ' followed by a space, giving slots of 14 and 17 characters.
                                If c3 = 0 Then
                                    tmpMnem = tmpMnem.PadRight(13) & " "     ' added for well spring adaptability
                                Else
                                    tmpMnem = tmpMnem.PadRight(16) & " "
                                End If

                                ' c6 is kept one slot longer than curvArray.
                                ReDim Preserve c6(c3 + 1) : c6(c3) = Trim(tmpMnem) : c4 = c4 & "" & tmpMnem

                            Next c3

                            'if wrap then put all curve names on one line
                            'if not wrap let separate the curve names by 6
                            If headInfo1.Wrap.ToUpper.Trim = "NO" Then
                                SaveLineC(tempfile1, F2, tmp1, "#1 " & c4)
                            Else
                                SaveLineC(tempfile1, F2, tmp1, "#1" & c6(0) & "  ")

                                Dim t2 As Integer = 0 ' t2 keeps track of 6 values
                                Dim t3 As Integer      't3 keeps track of the num of strings on the current line
                                Dim t1 As String : t1 = Nothing

                                t3 = 0
                                For t8 = 1 To UBound(curvArray)
                                    t1 = t1 & c6(t8).PadRight(17)
                                    t3 += 1
                                    'this snipet of code save a line in temp file and sets the counter for every 6
                                    'strings. and sets t1 to nothing so that appending doesn't happen
                                    If t3 = 6 Then
                                        SaveLineC(tempfile1, F2, tmp1, "#1" & t1)
                                        t1 = Nothing : t3 = 0
                                    End If
                                Next
                                ' for strings leftover after saveling 6 or in our case less than 6
                                SaveLineC(tempfile1, F2, tmp1, "#1" & t1)

                            End If
                            'saves the end of the ~a section to the temp file
                            SaveLineC(tempfile1, F2, tmp1, "~A ")

                        ElseIf Mid$(tmp2, 1, 2).ToUpper = "~O" Then
                            'When we get to the ~O we want to separate the values by at least one space.
                            line_O = True
                        End If
                    Else
                        ' Existing "#1" lines are dropped, so running this again on its own output
                        ' does not duplicate the generated curve lines.
                        If Mid$(tmp2, 1, 2) = "#1" Then GoTo action
                        If Mid$(tmp2, 1, 1) = "#" Then
                            If firstOs Then
                                'this is necessary because once we get to the first ~o we need to print it out to the file and then save all of the data separated by one space
                                firstOs = False
                                F2 = FreeFile() : tempfile1 = CreateTempNewFile(tempfile) 'create path to temp dir for new file
                                FileOpen(F2, tempfile1, OpenMode.Output) : PrintLine(F2, lineOfText) : FileClose(F2)
                                tmp1 = Nothing : F2 = 0
                            Else
                                SaveLineC(tempfile1, F2, tmp1, lineOfText)
                            End If
                        Else
                            If lineOfText = Nothing Then GoTo action
                            ' Lines of the ~O section are copied unchanged.
                            If line_O Then
                                SaveLineC(tempfile1, F2, tmp1, lineOfText)
                            Else

                                ' Header lines holding both a dot and a colon are rebuilt as
                                ' "MNEM.UNIT" padded to 15, then a space and the value, padded out
                                ' to column 60, then ":" and the description.
                                If lineOfText Like "*.*" And lineOfText Like "*:*" Or lineOfText Like "*.*" And lineOfText Like "*:" Then
                                    Dim t() As String = LineComponents(lineOfText)
                                    Dim t1, t2, t3, t4 As String
                                    t4 = ":" & t(3)
                                    t2 = " " & t(2)
                                    t1 = t(0) & "." & t(1)
                                    Dim newLine0 As String = ((t1.PadRight(15) & t2).PadRight(60)) & t4
                                    SaveLineC(tempfile1, F2, tmp1, newLine0)

                                Else
                                    SaveLineC(tempfile1, F2, tmp1, lineOfText)
                                End If

                            End If
                        End If
                    End If

                Else
                    ' LAS 3 files delimited by comma or tab keep their data lines unchanged. All
                    ' other data lines are re-spaced.
                    If headInfo1.w_version Like "3*" And headInfo1.w_dlm = "," Then
                        SaveLineC(tempfile1, F2, tmp1, lineOfText)
                    ElseIf headInfo1.w_version Like "3*" And headInfo1.w_dlm = "tab" Then

                        SaveLineC(tempfile1, F2, tmp1, lineOfText)
                    Else
                        lineOfText1 = Nothing
                        Dim cx = Split(SuperTrim(lineOfText), " ")
                        Dim i As Integer
                        For i = 0 To UBound(cx)
                            ' Each value is padded to 16 and followed by a space, so columns are
                            ' 17 wide. A longer value keeps its full length and shifts the rest of
                            ' the line.
                            lineOfText1 = lineOfText1 & cx(i).PadRight(16) & " "
                        Next
                        SaveLineC(tempfile1, F2, tmp1, lineOfText1)
                    End If
                End If
action:
            End While

            SaveLine2C(tempfile1, F2, tmp1)

            FileClose(LogChan)
            Return tempfile1

        Catch ex As Exception

            FileClose(LogChan)
            Return (".file skipped error at line ..." & lineOfText)

        End Try

    End Function

    ''' <summary>
    ''' Same pass as ArrangeLasHeader, with PadNum setting the width of curve names and data values.
    ''' </summary>
    Public Function ArrangeLasHeader_1(ByVal tempfile As String, ByVal PadNum As Integer) As String

        Dim LogChan As Integer
        Dim lineOfText As String = Nothing
        Dim lineOfText1 As String = Nothing
        Dim tmp As String = Nothing
        Dim firstTime As Boolean = True
        Dim line_O As Boolean = False
        Dim firstOs As Boolean = True
        Dim tempfile1 As String = Nothing
        Dim tmp1 As String
        Dim c3 As Integer
        Dim F2 As Integer

        Try
            Dim headInfo1 As HeadInfo.HeadInfo = HeadInfo.GetHeadInfo2(tempfile)

            If LasFunctions.IsLasFile(tempfile, True) = False Then
                Return ("...error, file skipped ..not a valid las file")
            End If

            LogChan = FreeFile()
            FileOpen(LogChan, tempfile, OpenMode.Input)
            Dim tmp2 As String
            Dim mLen As Integer
            Dim uLen As Integer

            While Not EOF(LogChan)
                'Get current line from source file
                uLen = 15
                mLen = 40
                lineOfText = LineInput(LogChan)
                tmp2 = lineOfText.Trim
                If firstTime Then
                    If Mid$(tmp2, 1, 1) = "~" Then
                        If line_O Then line_O = False
                        If firstOs Then
                            'this is necessary because once we get to the first ~o we need to print it out to the file and then save all of the data separated by one space
                            firstOs = False
                            F2 = FreeFile() : tempfile1 = CreateTempNewFile(tempfile) 'create path to temp dir for new file
                            FileOpen(F2, tempfile1, OpenMode.Output) : PrintLine(F2, lineOfText) : FileClose(F2)
                            tmp1 = Nothing : F2 = 0
                        Else
                            If Mid$(tmp2, 1, 2).ToUpper <> "~A" Then SaveLineC(tempfile1, F2, tmp1, lineOfText)
                        End If
                        If Mid$(tmp2, 1, 2).ToUpper = "~A" Then
                            firstTime = False
                            SaveLineC(tempfile1, F2, tmp1, "#1")
                            Dim curvArray() As String = Split(headInfo1.Curves, ",")
                            Dim c4 As String : c4 = Nothing : Dim g_c As String
                            Dim c8 As String : c8 = Nothing : Dim c9 As String : c9 = Nothing
                            For c3 = 0 To UBound(curvArray)
                                Dim tmpMnem As String
                                ' Entries longer than PadNum are cut to PadNum - 1 characters.
                                If curvArray(c3).Length > PadNum Then curvArray(c3) = Strings.Left(curvArray(c3), PadNum - 1)
                                tmpMnem = LftOfDot(curvArray(c3)).Trim
                                If c3 = 0 Then
                                    tmpMnem = tmpMnem.PadRight(PadNum - 3) & " "     ' added for well spring adaptability
                                Else
                                    tmpMnem = tmpMnem.PadRight(PadNum) & " "
                                End If
                                c4 = c4 & tmpMnem
                            Next c3

                            'if wrap then put all curve names on one line
                            'if not wrap let separate the curve names by 6
                            If headInfo1.Wrap.ToUpper.Trim = "NO" Then
                                SaveLineC(tempfile1, F2, tmp1, "#1 " & c4)
                            Else 'wrap
                                SaveLineC(tempfile1, F2, tmp1, "#1 " & Mid(c4, 1, 14))
                                ' The slicing counts six 17-character names per line (6 × 17 =
                                ' 102), which is the width PadNum 16 gives.
                                For t8 As Integer = 0 To Math.Round((c3 - 1) / 6)
                                    Dim t9 = t8 * 102
                                    SaveLineC(tempfile1, F2, tmp1, "#1" & Mid(c4, 15 + t9, 102))
                                Next
                            End If
                            'saves the end of the ~a section to the temp file
                            SaveLineC(tempfile1, F2, tmp1, "~A ")
                        ElseIf Mid$(tmp2, 1, 2).ToUpper = "~O" Then
                            line_O = True
                        End If
                    Else
                        If Mid$(tmp2, 1, 2) = "#1" Then : GoTo action : End If
                        If Mid$(tmp2, 1, 1) = "#" Then
                            If firstOs Then
                                'this is necessary because once we get to the first ~o we need to print it out to the file and then save all of the data separated by one space
                                firstOs = False
                                F2 = FreeFile() : tempfile1 = CreateTempNewFile(tempfile) 'create path to temp dir for new file
                                FileOpen(F2, tempfile1, OpenMode.Output) : PrintLine(F2, lineOfText) : FileClose(F2)
                                tmp1 = Nothing : F2 = 0
                            Else
                                SaveLineC(tempfile1, F2, tmp1, lineOfText)
                            End If
                        Else
                            If lineOfText = Nothing Then GoTo action
                            If line_O Then
                                SaveLineC(tempfile1, F2, tmp1, lineOfText)
                            Else

                                If lineOfText Like "*.*" And lineOfText Like "*:*" Or lineOfText Like "*.*" And lineOfText Like "*:" Then
                                    Dim t4 As String
                                    t4 = ":" & RtOfColon(lineOfText).Trim

                                    Dim t8 As String
                                    t8 = LftOfColon(lineOfText).Trim
                                    t8 = RtOfDot(t8) & " "
                                    Dim t2 As String : t2 = " " & RtOfSpace(t8).Trim
                                    Dim t1 As String
                                    t1 = MnemAndUnits(lineOfText).Trim
                                    If t2.Length > 50 Then mLen = t2.Length + 2
                                    If t1.Length > 25 Then uLen = t1.Length + 2
                                    t8 = t1.PadRight(uLen) & t2.PadRight(mLen) & t4

                                    SaveLineC(tempfile1, F2, tmp1, t8)

                                Else
                                    SaveLineC(tempfile1, F2, tmp1, lineOfText)

                                End If

                            End If
                        End If
                    End If

                Else
                    ' Tab files are recognised by a version starting with "3"; comma files by a
                    ' version containing "3" anywhere.
                    If headInfo1.w_version Like "3*" And headInfo1.w_dlm = "tab" Then
                        SaveLineC(tempfile1, F2, tmp1, lineOfText)

                    ElseIf headInfo1.w_version.Contains("3") And headInfo1.w_dlm = "," Then

                        SaveLineC(tempfile1, F2, tmp1, lineOfText)
                    Else
                        lineOfText1 = Nothing
                        Dim tmp9 = SuperTrim(lineOfText)
                        Dim tmp9Arr = Split(tmp9, " ")

                        Dim i As Integer
                        For i = 0 To UBound(tmp9Arr)
                            ' Values of PadNum characters or more are written at their own length
                            ' plus one space. Shorter values are padded to PadNum.
                            If tmp9Arr(i).Length > PadNum Or tmp9Arr(i).Length = PadNum Then
                                lineOfText1 = lineOfText1 & tmp9Arr(i).PadRight(tmp9Arr(i).Length) & " "

                            Else
                                lineOfText1 = lineOfText1 & tmp9Arr(i).PadRight(PadNum) & " "
                            End If
                        Next
                        SaveLineC(tempfile1, F2, tmp1, lineOfText1)
                    End If
                End If
action:
            End While

            SaveLine2C(tempfile1, F2, tmp1)

            FileClose(LogChan)
            Return tempfile1

        Catch ex As Exception

            FileClose(LogChan)
            Return (".file skipped error at line ..." & lineOfText)

        End Try

    End Function

    '__________________________________________________________________________
    'Saves a copy in (C:\BradeRo\FaultyFiles) of those files that came in as
    'accepted but did not successfully go through processing so that we can
    'determine why they were not archived as expected.
    '__________________________________________________________________________
    Public Sub AddToFaultyFileList(ByVal tempFile As String, ByVal originalFileName As String)
        Try
            ' An older copy under the same original name is replaced.
            If System.IO.File.Exists("C:\BradeRo\FaultyFiles\" & originalFileName) Then System.IO.File.Delete("C:\BradeRo\FaultyFiles\" & originalFileName)
            'Save the copy with its original name
            System.IO.File.Copy(tempFile, "C:\BradeRo\FaultyFiles\" & originalFileName)
            'Now delete the processed temp file
            If LasFunctions.PathWithOutFilrName(tempFile) = "C:\BradeRo\Temp2\" Then
                System.IO.File.Delete(tempFile)
            End If
        Catch ex As Exception
        End Try
    End Sub

    '_____________________________________________________
    'Truncate string to db schema values
    '_____________________________________________________
    Public Function TruncateX(ByRef headInfo1 As HeadInfo.HeadInfo) As String
        headInfo1.w_subject = Truncate1(headInfo1.w_subject, 15)
        headInfo1.w_subject_area = Truncate1(headInfo1.w_subject_area, 20)
        headInfo1.w_subject_area_type = Truncate1(headInfo1.w_subject_area_type, 25)
        headInfo1.w_depth_units = Truncate1(headInfo1.w_depth_units, 15)
        headInfo1.w_uwi = Truncate1(headInfo1.w_uwi, 25)
        headInfo1.w_api = Truncate1(headInfo1.w_api, 25)
        headInfo1.w_licence = Truncate1(headInfo1.w_licence, 25)
        headInfo1.w_well_name = Truncate1(headInfo1.w_well_name, 255)
        headInfo1.w_field = Truncate1(headInfo1.w_field, 25)
        headInfo1.w_service_company = Truncate1(headInfo1.w_service_company, 25)
        headInfo1.w_company_name = Truncate1(headInfo1.w_company_name, 50)
        headInfo1.w_original_file_name = Truncate1(headInfo1.w_original_file_name, 255)
        headInfo1.w_date = Truncate1(headInfo1.w_date, 25)
        headInfo1.w_run_number = Truncate1(headInfo1.w_run_number, 15)
        headInfo1.w_edition = Truncate1(headInfo1.w_edition, 25)
        headInfo1.w_description = Truncate1(headInfo1.w_description, 255)
        headInfo1.w_lat = Truncate1(headInfo1.w_lat, 50)
        headInfo1.w_long = Truncate1(headInfo1.w_long, 50)
        headInfo1.w_gdat = Truncate1(headInfo1.w_gdat, 50)
        headInfo1.w_x = Truncate1(headInfo1.w_x, 50)
        headInfo1.w_y = Truncate1(headInfo1.w_y, 50)
        headInfo1.w_hzcs = Truncate1(headInfo1.w_hzcs, 50)
        headInfo1.w_county = Truncate1(headInfo1.w_county, 50)
        headInfo1.w_country = Truncate1(headInfo1.w_country, 50)
        headInfo1.w_prov_state = Truncate1(headInfo1.w_prov_state, 25)
        headInfo1.w_service_description = Truncate1(headInfo1.w_service_description, 50)
        headInfo1.w_sort_dls = Truncate1(headInfo1.w_sort_dls, 20)
        headInfo1.w_rmf = Truncate1(headInfo1.w_rmf, 10)
        headInfo1.w_rmft = Truncate1(headInfo1.w_rmft, 10)
        headInfo1.w_file_ext = Truncate1(headInfo1.w_file_ext, 15)
        headInfo1.w_tag = Truncate1(headInfo1.w_tag, 255)

        Return "ok"
    End Function

    '_____________________________________________________
    'shorten the information to the length that can fit in the db
    '_____________________________________________________
    Public Function Truncate1(ByVal str As String, ByVal num As Integer) As String
        Try
            ' And evaluates both sides, so a Nothing str throws at Length and the Catch returns
            ' Nothing, the same value that came in. Example: ("ABCDEFG", 3) gives "ABC".
            If str <> Nothing And str.Length > num Then
                str = Mid(str, 1, num)
                Return str
            Else
                Return str
            End If
        Catch ex As Exception
            Return Nothing
        End Try
    End Function




    '_____________________________________________________
    'removes spaces from a file name
    '_____________________________________________________
    Public Function kcRemoveSpaces(ByVal tempFileName As String) As String
        Dim tempFileName1 As String = Nothing
        Dim n111 As String = " "
        Dim i As Integer = tempFileName.IndexOf(n111)
        ' A name with no space (IndexOf returns -1) comes back unchanged.
        If i > 0 Then
            tempFileName1 = Replace(tempFileName, " ", "")
            i = tempFileName1.IndexOf(n111)
        Else
            Return tempFileName
        End If
        Return tempFileName1
    End Function

    '_____________________________________________________
    ' Return Uwi from either path or curve
    '_____________________________________________________
    Public Function kcGetUwi(ByVal path As String, ByVal uwi As String, ByVal pref_forUwi As Boolean) As String
        Dim uwi_path As String = Nothing
        Dim uwi_uwi As String = Nothing
        If path <> Nothing Then uwi_path = Std1.UWI_Wizard1(path, 0)
        If uwi <> Nothing Then uwi_uwi = Std1.UWI_Wizard1(uwi, 0)

        ' The preferred source wins unless its result contains "error"; then the other result is
        ' returned, even if it is an error too. If the preferred input was Nothing, its result
        ' stays Nothing, which does not match "*error*", so Nothing is returned without trying the
        ' other source.
        If pref_forUwi Then
            If uwi_uwi Like "*error*" Then
                Return uwi_path
            Else
                Return uwi_uwi
            End If
        Else
            If uwi_path Like "*error*" Then
                Return uwi_uwi
            Else
                Return uwi_path
            End If
        End If

    End Function


    '_____________________________________________________
    'Add a zero filled curve to a las file opened in the editor
    '_____________________________________________________
    Public Function AddCurveToLasFile(ByVal tempfile As String, ByVal CurveName As String) As String
        ' Returns the temp file path, or text starting with "_" when the file is missing, when a
        ' ~V line has no colon, or on an error.
        Dim F1, F2 As Integer, LogChan As Integer, lineOfText As String = Nothing
        Dim firstTime As Boolean = True : Dim tmp As String : Dim char1 As String : Dim stopParsing As Boolean = False
        Dim newTempFile As String = Nothing, newTempText As String = Nothing
        Dim tmp1 As String
        Dim dataSection As Boolean = False
        Dim ArrayStm() As String
        Dim fileNameWstruk As String : fileNameWstruk = Nothing
        ArrayStm = Split(tempfile, "\")
        fileNameWstruk = ArrayStm(UBound(ArrayStm))

        If tempfile = Nothing Then
            newTempFile = "_file skipped"
            Return newTempFile
        End If
        If Not IO.File.Exists(tempfile) Then
            newTempFile = "_file skipped"
            Return newTempFile
        End If

        'open the file to be parsed
        SetAttr(tempfile, vbNormal)   ' This is necessary for non read only file access
        newTempFile = CreateTempNewFile(tempfile)  'path to a new temp file

        stopParsing = False
        'open the file to be changed 
        'Open the new tempfile for writing

        LogChan = FreeFile()
        FileOpen(LogChan, tempfile, OpenMode.Input)

        Dim savedFile As String = Nothing
        Dim curv As String = Nothing

        Try

            'Read the current line in the selected file
            While Not EOF(LogChan)
                lineOfText = LineInput(LogChan)             'Get the current line in the file
                tmp = lineOfText
                If stopParsing Then Continue While
                tmp = TrimLine(tmp) : tmp = Replace(tmp, vbTab, " ") ' replace tabs for spaces
                F1 = 1 : char1 = Mid$(tmp, F1, 1)  'F1 is a counter keeping track of where I am in the string . char1 = 1st char in sub string from 1 

                'check for the ~v section first.  If found save the tmp line and go find the next section
                If char1 = "~" Then
Next_V:
                    Do

                        F1 = F1 + 1 : char1 = Mid$(tmp, F1, 1) 'F1 is a counter keeping track os where in the line I am. char1 = 1st char of substring from 1
                        Select Case char1
                            Case "V"
                                If firstTime Then
                                    F2 = FreeFile()
                                    FileOpen(F2, newTempFile, OpenMode.Output)
                                    PrintLine(F2, lineOfText)
                                    FileClose(F2)
                                    firstTime = False
                                    tmp1 = Nothing : F2 = 0
                                Else : SaveLineC(newTempFile, F2, tmp1, lineOfText)
                                End If

                                Do
                                    'read till end of V section
                                    lineOfText = LineInput(LogChan)
                                    newTempText = lineOfText
                                    tmp = Trim(lineOfText)
                                    tmp = Replace(tmp, vbTab, " ") ' replace tabs for spaces
                                    F1 = 1 : char1 = Mid$(tmp, F1, 1)
                                    'NOT AT END YET
                                    If char1 = "#" Then 'this if for when you go from ~v to the next section. DLIS has a comment after the ~v
                                        SaveLineC(newTempFile, F2, tmp1, lineOfText)
                                    ElseIf char1 = "~" Then
                                        GoTo Next_V
                                    Else
                                        'Check for a : in the data

                                        If tmp.Contains(":") Then 'not end of ~v section
                                            'Then just save the line
                                            SaveLineC(newTempFile, F2, tmp1, lineOfText)
                                        Else
                                            ' A non-comment ~V line without a colon rejects the
                                            ' file.
                                            FileClose(LogChan)
                                            Return ("_ skip file")
                                        End If


                                    End If
                                Loop
                            Case "C"          'Changed to C so that the initial information gets added at the end of the curve source information rather than after the ~V section ends
                                SaveLineC(newTempFile, F2, tmp1, lineOfText) ' save ~c line

                                Do
                                    'read till end of C section
                                    lineOfText = LineInput(LogChan)
                                    newTempText = lineOfText
                                    tmp = Trim(lineOfText)
                                    tmp = Replace(tmp, vbTab, " ") ' replace tabs for spaces
                                    F1 = 1 : char1 = Mid$(tmp, F1, 1)
                                    If char1 = "#" Then 'this if for when you go from ~v to the next section. DLIS has a comment after the ~v
                                        SaveLineC(newTempFile, F2, tmp1, lineOfText)
                                    ElseIf char1 = "~" Then
                                        ' The new curve line goes at the end of ~C, just before
                                        ' the next section header.
                                        newTempText = CurveName & "      :          "
                                        SaveLineC(newTempFile, F2, tmp1, newTempText)
                                        GoTo Next_V
                                    Else
                                        SaveLineC(newTempFile, F2, tmp1, lineOfText)
                                    End If

                                Loop
                            Case "A"
                                'add the new curve to the file
                                SaveLineC(newTempFile, F2, tmp1, lineOfText) ' save ~a line
                                ' Data lines are copied with a zero value appended; blank lines
                                ' and lines starting with # are left out.
                                While Not EOF(LogChan)
                                    lineOfText = LineInput(LogChan)      'Get the current line in the file
                                    newTempText = lineOfText
                                    lineOfText = TrimLine(lineOfText)
                                    If newTempText = Nothing Then GoTo next1 'an empty line is not a value
                                    char1 = Mid$(lineOfText, 1, 1)
                                    If char1 = "#" Then Continue While
                                    SaveLineC(newTempFile, F2, tmp1, newTempText & " 0")  'save the rest
next1:
                                End While

                                SaveLine2C(newTempFile, F2, tmp1)
                                FileClose(LogChan)
                                Return (newTempFile)
                            Case Else
                                SaveLineC(newTempFile, F2, tmp1, lineOfText) ' save ~something line

                                Do
                                    'read till end of section
                                    lineOfText = LineInput(LogChan)
                                    newTempText = lineOfText
                                    tmp = Trim(lineOfText)
                                    tmp = Replace(tmp, vbTab, " ") ' replace tabs for spaces
                                    F1 = 1 : char1 = Mid$(tmp, F1, 1)
                                    If char1 = "#" Then 'this if for when you go from ~v to the next section. DLIS has a comment after the ~v
                                        SaveLineC(newTempFile, F2, tmp1, lineOfText)
                                    ElseIf char1 = "~" Then
                                        GoTo Next_V
                                    Else
                                        SaveLineC(newTempFile, F2, tmp1, lineOfText)
                                    End If

                                Loop
                        End Select
                    Loop
                End If

                If firstTime Then
                    F2 = FreeFile()
                    FileOpen(F2, newTempFile, OpenMode.Output)
                    PrintLine(F2, lineOfText)
                    FileClose(F2)
                    firstTime = False
                    tmp1 = Nothing : F2 = 0
                Else
                    SaveLineC(newTempFile, F2, tmp1, lineOfText)
                End If
            End While

            SaveLine2C(newTempFile, F2, tmp1)
            FileClose(LogChan)
            Return (newTempFile)

        Catch ex As Exception
            PutInLogFile("...ERROR!..Unexpected error2 near line: " & lineOfText & ".." & Err.Description & "   file skipped")
            FileClose(LogChan)
            Return ("_file skipped")
        End Try
    End Function

    '____________________________________________________________________________________
    'Add an index curve to a las file opened in the editor (keeps the original index in
    'place when curves have been reindexed).
    '____________________________________________________________________________________
    Public Function AddIndexCurveToLasFile(ByVal tempfile As String, ByVal CurveName As String, ByVal NewIndex As Integer, ByVal newIndexOldName As String) As String

        Dim F1, F2 As Integer, LogChan As Integer, lineOfText As String = Nothing
        Dim firstTime As Boolean = True : Dim tmp As String : Dim char0 As String : Dim char1 As String : Dim stopParsing As Boolean = False
        Dim newTempFile As String = Nothing, newTempText As String = Nothing, newTempText11 As String = Nothing
        Dim tmp1 As String
        Dim dataSection As Boolean = False
        Dim ArrayStm() As String
        Dim fileNameWstruk As String : fileNameWstruk = Nothing
        Dim aCurve As Boolean = False
        Dim tmp2() As String
        Dim CurveName1 As String = BradeRo.SupportObj.LasFunctions.RtOfDot(CurveName)

        ArrayStm = Split(tempfile, "\")
        fileNameWstruk = ArrayStm(UBound(ArrayStm))

        If tempfile = Nothing Then
            newTempFile = "_file skipped"
            Return newTempFile
        End If
        If Not IO.File.Exists(tempfile) Then
            newTempFile = "_file skipped"
            Return newTempFile
        End If

        SetAttr(tempfile, vbNormal)   ' This is necessary for non read only file access
        newTempFile = CreateTempNewFile(tempfile)  'path to a new temp file

        stopParsing = False
        'open the file to be changed 
        'Open the new tempfile for writing

        're-insert the index curve and delete the original one.

        LogChan = FreeFile()
        FileOpen(LogChan, tempfile, OpenMode.Input)
        Dim savedFile As String = Nothing
        Dim curv As String = Nothing
        Dim STEP1 As String = Nothing
        ' This first pass reads to the end only to get the last data line. Its value in column
        ' NewIndex decides whether the new index runs up or down.
        While Not EOF(LogChan)
            lineOfText = LineInput(LogChan)
            If lineOfText <> Nothing Then STEP1 = lineOfText
        End While
        FileClose(LogChan)
        If lineOfText = Nothing Then lineOfText = STEP1
        lineOfText = TrimLine(lineOfText) : tmp2 = Split(lineOfText, " ")
        ' NewIndex is a zero-based token position. This conversion sits outside the Try, so a
        ' non-numeric value throws to the caller.
        Dim newIndexFirstPt As Double = CDbl(tmp2(NewIndex))

        LogChan = FreeFile()
        FileOpen(LogChan, tempfile, OpenMode.Input)
        Dim firstStep As Boolean = True
        Dim firstCurve As Double
        Dim curveValue, lastCurveVal As Double
        Dim IncDecr As String = Nothing
        Dim sign As Single = 3
        Dim nag As Integer = 0
        Dim value1 As String : value1 = Nothing
        Dim startTime As Integer
        Dim flip As Boolean = False
        Dim makeValid3012 As Boolean = False
        Dim positiveCurve As Boolean = False
        Dim NI6pf0 As Boolean = False : Dim NI6pf1 As Boolean = False
        Dim firstLine As Boolean = True
        Dim ii4 As Integer = 0
        Dim index4 As Boolean = False
        Dim removeCurv1 As Boolean = False    'this is a flag.  Once we get to the section where we are removing the index curve this becomes a positive value
        Dim firstPtVal As Double : Dim firstPtReceived As Boolean = False
        Dim dataLine As String : dataLine = Nothing

        Try

            'Read the current line in the selected file
            While Not EOF(LogChan)    'Get the current line in the file
                lineOfText = LineInput(LogChan) : STEP1 = lineOfText
                If stopParsing Then : Continue While : End If
                lineOfText = TrimLine(lineOfText) : lineOfText = Replace(lineOfText, vbTab, " ") ' replace tabs for spaces
                F1 = 1 : char0 = Mid$(lineOfText, F1, 1)  'F1 is a counter keeping track of where I am in the string lineOfText  char0 = first char in the string
                If char0 = "~" Then  'this is a section header and needs to be processed
SecondSection:
                    Do
                        F1 = F1 + 1 : char1 = Mid$(lineOfText, F1, 1) 'char1 is the 2nd character plus F1 counts my place in the string
                        Select Case char1
                            Case "V"
                                If firstTime Then
                                    F2 = FreeFile()
                                    FileOpen(F2, newTempFile, OpenMode.Output)
                                    PrintLine(F2, STEP1)
                                    FileClose(F2)
                                    firstTime = False
                                    tmp1 = Nothing : F2 = 0
                                Else : SaveLineC(newTempFile, F2, tmp1, STEP1)
                                End If

                                Do
                                    'read till end of V section
                                    lineOfText = LineInput(LogChan) : STEP1 = lineOfText
                                    lineOfText = Trim(lineOfText) : lineOfText = Replace(lineOfText, vbTab, " ") ' replace tabs for spaces
                                    F1 = 1 : char1 = Mid$(lineOfText, F1, 1)
                                    If char1 = "#" Then 'this if for when you go from ~v to the next section. DLIS has a comment after the ~v
                                        SaveLineC(newTempFile, F2, tmp1, STEP1)
                                    ElseIf char1 = "~" Then
                                        GoTo SecondSection
                                    Else
                                        'Check for a : in the data 
                                        If lineOfText.Contains(":") Then
                                            SaveLineC(newTempFile, F2, tmp1, STEP1)
                                        Else
                                            FileClose(LogChan)
                                            Return ("_ skip file")
                                        End If

                                    End If
                                Loop
                            Case "W"
                                SaveLineC(newTempFile, F2, tmp1, STEP1) 'save the ~W line
                                'read in and add the data
                                Do
                                    lineOfText = LineInput(LogChan)   'Get the current line in the file
                                    STEP1 = lineOfText : lineOfText = Trim(lineOfText) : lineOfText = Replace(lineOfText, vbTab, " ") ' replace tabs for spaces
                                    F1 = 1 : char1 = Mid$(lineOfText, F1, 1)
                                    If char1 = "#" Then 'this if for when you go from ~v to the next section. DLIS has a comment after the ~v
                                        SaveLineC(newTempFile, F2, tmp1, STEP1)
                                    ElseIf char1 = "~" Then
GoTo SecondSection
                                    Else
                                        newTempText = UCase(lineOfText)

                                        If LftOfDot(newTempText) = "STRT" Then
                                            ' CurveName1, the text after the dot in CurveName,
                                            ' becomes the unit.
                                            STEP1 = (("STRT." & CurveName1).PadRight(15)) & " " & 111111  'placeholder, the value is replaced below
                                            STEP1 = STEP1.PadRight(60) & " :Start value"
                                        ElseIf LftOfDot(newTempText) = "STOP" Then
                                            STEP1 = (("STOP." & CurveName1).PadRight(15)) & " " & 999999
                                            STEP1 = STEP1.PadRight(60) & " :Stop value"
                                        ElseIf LftOfDot(newTempText) = "STEP" Then
                                            ' STEP is set to 0 because the kept index values need
                                            ' not be evenly spaced.
                                            STEP1 = (("STEP." & CurveName1).PadRight(15)) & " " & "0"
                                            STEP1 = STEP1.PadRight(60) & " :Step value"
                                        End If

                                        'save line
                                        SaveLineC(newTempFile, F2, tmp1, STEP1)
                                    End If
                                Loop

                            Case "C"
                                SaveLineC(newTempFile, F2, tmp1, STEP1) 'save the ~C line
                                removeCurv1 = True  'used to remove the original index curve in the following select statement
                                'read in and add the data
                                Do
                                    lineOfText = LineInput(LogChan) : STEP1 = lineOfText   'Get the current line in the file
                                    lineOfText = Trim(lineOfText) : lineOfText = Replace(lineOfText, vbTab, " ") ' replace tabs for spaces
                                    If removeCurv1 Then
                                        F1 = 1 : char1 = Mid$(lineOfText, F1, 1)
                                        If char1 = "#" Then 'this if for when you go from ~v to the next section. DLIS has a comment after the ~v
                                            SaveLineC(newTempFile, F2, tmp1, STEP1)
                                        Else
                                            ' The new index curve line goes before the first
                                            ' non-comment line of ~C, so it becomes the first
                                            ' curve; all the original curve lines follow it.
                                            newTempText = CurveName.PadRight(60) & " :Original curve name was '" & newIndexOldName & "'"
                                            SaveLineC(newTempFile, F2, tmp1, newTempText)  'add the curve name
                                            removeCurv1 = False
                                            SaveLineC(newTempFile, F2, tmp1, STEP1)
                                        End If
                                    Else
                                        F1 = 1 : char1 = Mid$(lineOfText, F1, 1)
                                        If char1 = "#" Then 'this if for when you go from ~v to the next section. DLIS has a comment after the ~v
                                            SaveLineC(newTempFile, F2, tmp1, STEP1)
                                        ElseIf char1 = "~" Then

GoTo SecondSection
                                        Else
                                            SaveLineC(newTempFile, F2, tmp1, STEP1)
                                        End If
                                    End If
                                Loop

                            Case "A" ' The index values now need to be added in the appropriate places
                                SaveLineC(newTempFile, F2, tmp1, STEP1) 'save the ~A line
                                While Not EOF(LogChan)
                                    lineOfText = LineInput(LogChan)      'Get the current line in the file
                                    lineOfText = TrimLine(lineOfText)
                                    If lineOfText = Nothing Then GoTo next1   ' if line empty
                                    char1 = Mid$(lineOfText, 1, 1) ' this is first letter on line if it is # go to next line 
                                    If char1 = "#" Then Continue While ' skip processing line
                                    tmp2 = Split(SuperTrim(lineOfText), " ")
                                    tmp2(NewIndex) = Trim(tmp2(NewIndex))   'new index value read from line

                                    'Check to see if an a new index curve has a value between -oo and +oo
                                    If firstStep Then
                                        firstCurve = CDbl(tmp2(NewIndex))
                                        firstStep = False
                                        ' If the first value is below the last line's value, the
                                        ' index is treated as increasing (sign 1); otherwise as
                                        ' decreasing (sign 0).
                                        If firstCurve < newIndexFirstPt Then
                                            sign = 1
                                        Else
                                            sign = 0
                                        End If
                                        lastCurveVal = firstCurve
                                        ' The index value goes in front of the line, separated by
                                        ' two spaces.
                                        lineOfText = tmp2(NewIndex) & "  " & lineOfText 'add the index to the current line
                                        SaveLineC(newTempFile, F2, tmp1, lineOfText)
                                    Else
                                        ' Rows that repeat the last kept value, or step against
                                        ' the direction, are dropped so the index stays strictly
                                        ' monotonic. Example: increasing values 10, 12, 11, 12, 15
                                        ' keep 10, 12 and 15.
                                        If CDbl(tmp2(NewIndex)) = lastCurveVal Then Continue While
                                        Select Case sign
                                            Case 1
                                                If CDbl(tmp2(NewIndex)) > lastCurveVal Then
                                                    lastCurveVal = CDbl(tmp2(NewIndex))
                                                    lineOfText = tmp2(NewIndex) & "  " & lineOfText
                                                    SaveLineC(newTempFile, F2, tmp1, lineOfText)
                                                Else
                                                    Continue While
                                                End If

                                            Case 0
                                                If CDbl(tmp2(NewIndex)) < lastCurveVal Then
                                                    lastCurveVal = CDbl(tmp2(NewIndex))
                                                    lineOfText = tmp2(NewIndex) & "  " & lineOfText
                                                    SaveLineC(newTempFile, F2, tmp1, lineOfText)
                                                Else
                                                    Continue While
                                                End If
                                        End Select

                                    End If
next1:

                                End While
                                SaveLine2C(newTempFile, F2, tmp1)
                                FileClose(LogChan)

                                'with new index - put the first and last index values in the STRT and STOP lines of the ~W section
                                tempfile = newTempFile
                                ' The placeholders become the first value kept and the last value
                                ' kept.
                                newTempFile = Std1.FindReplace(tempfile, "~W", "STRT", "111111", firstCurve.ToString)
                                tempfile = newTempFile
                                newTempFile = Std1.FindReplace(tempfile, "~W", "STOP", "999999", lastCurveVal.ToString)
                                ' ArrangeLasHeader re-lays the header and builds the "#1" curve
                                ' lines again from the new file.
                                newTempFile = ArrangeLasHeader(newTempFile)

                                Return newTempFile

                            Case Else
                                SaveLineC(newTempFile, F2, tmp1, STEP1) 'save the ~ line
                                Do
                                    lineOfText = LineInput(LogChan) : STEP1 = lineOfText   'Get the current line in the file
                                    lineOfText = Trim(lineOfText) : lineOfText = Replace(lineOfText, vbTab, " ") ' replace tabs for spaces
                                    F1 = 1 : char1 = Mid$(lineOfText, F1, 1)
                                    If char1 = "#" Then 'this if for when you go from ~v to the next section. DLIS has a comment after the ~v
                                        SaveLineC(newTempFile, F2, tmp1, STEP1)
                                    ElseIf char1 = "~" Then
GoTo SecondSection
                                    Else
                                        SaveLineC(newTempFile, F2, tmp1, STEP1)
                                    End If

                                Loop

                        End Select
                    Loop
                End If
                If firstTime Then

                    F2 = FreeFile()
                    FileOpen(F2, newTempFile, OpenMode.Output)
                    PrintLine(F2, STEP1)
                    FileClose(F2)
                    firstTime = False
                    tmp1 = Nothing : F2 = 0
                Else
                    SaveLineC(newTempFile, F2, tmp1, STEP1)
                End If

            End While

            SaveLine2C(newTempFile, F2, tmp1)
            FileClose(LogChan)
            Return (newTempFile)

        Catch ex As Exception

            PutInLogFile("...ERROR!..Unexpected error2 near line: " & lineOfText & ".." & Err.Description & "   file skipped")
            FileClose(LogChan)
            Return ("_file skipped")
        End Try

    End Function
    Public Function AddIndexCurveToLasFile1(ByVal tempfile As String, ByVal CurveName As String, ByVal NewIndex As Integer _
                                           , ByVal newIndexOldName As String, ByVal AddNewIndex As Boolean) As String

        Dim F1, F2 As Integer, LogChan As Integer, lineOfText As String = Nothing
        Dim firstTime As Boolean = True : Dim tmp As String : Dim char0 As String : Dim char1 As String : Dim stopParsing As Boolean = False
        Dim newTempFile As String = Nothing, newTempText As String = Nothing, newTempText11 As String = Nothing
        Dim tmp1 As String
        Dim dataSection As Boolean = False
        Dim ArrayStm() As String
        Dim fileNameWstruk As String : fileNameWstruk = Nothing
        Dim aCurve As Boolean = False
        Dim tmp2() As String
        Dim CurveName1 As String = BradeRo.SupportObj.LasFunctions.RtOfDot(CurveName)

        'Get Header information as a Structure (modHeader)
        Dim headInfo1 As HeadInfo.HeadInfo = HeadInfo.GetHeadInfo2(tempfile)

        Dim i4 As Integer
        ' Any "3" in the version string counts as LAS 3.
        If headInfo1.w_version.Contains("3") Then
            i4 = 3
        Else
            i4 = 2
        End If

        ArrayStm = Split(tempfile, "\")
        fileNameWstruk = ArrayStm(UBound(ArrayStm))

        If tempfile = Nothing Then
            newTempFile = "_file skipped"
            Return newTempFile
        End If
        If Not IO.File.Exists(tempfile) Then
            newTempFile = "_file skipped"
            Return newTempFile
        End If

        SetAttr(tempfile, vbNormal)   ' This is necessary for non read only file access
        newTempFile = CreateTempNewFile(tempfile)  'path to a new temp file

        stopParsing = False
        ' A new counting index gets unit "na", STEP 1 and the curve line "INDEX.NA".
        If AddNewIndex Then CurveName1 = "na"
        'open the file to be changed 
        'Open the new tempfile for writing

        're-insert the curve and delete the original one.

        LogChan = FreeFile()
        FileOpen(LogChan, tempfile, OpenMode.Input)
        Dim savedFile As String = Nothing
        Dim curv As String = Nothing
        Dim STEP1 As String = Nothing
        While Not EOF(LogChan)
            lineOfText = LineInput(LogChan) : STEP1 = lineOfText
        End While
        FileClose(LogChan)
        If lineOfText = Nothing Then lineOfText = STEP1
        lineOfText = Trim(lineOfText)
        If headInfo1.w_dlm = "tab" Then
            tmp2 = Split(lineOfText, vbTab)
        Else
            tmp2 = Split(lineOfText, headInfo1.w_dlm)
        End If
        Dim newIndexFirstPt As Double
        If AddNewIndex Then
            ' 99 makes the counter's first value, 0, compare as lower, so the direction is
            ' increasing.
            newIndexFirstPt = 99
        Else
            newIndexFirstPt = CDbl(tmp2(NewIndex))
        End If

        LogChan = FreeFile()
        FileOpen(LogChan, tempfile, OpenMode.Input)
        Dim firstStep As Boolean = True : Dim firstCurve As Double : Dim curveValue, lastCurveVal As Double : Dim IncDecr As String = Nothing
        Dim sign As Single = 3 : Dim nag As Integer = 0 : Dim value1 As String : value1 = Nothing : Dim startTime As Integer : Dim flip As Boolean = False
        Dim makeValid3012 As Boolean = False : Dim positiveCurve As Boolean = False : Dim NI6pf0 As Boolean = False : Dim NI6pf1 As Boolean = False
        Dim firstLine As Boolean = True : Dim ii4 As Integer = 0
        Dim index4 As Boolean = False : Dim removeCurv1 As Boolean = False    'this is a flag.  Once we get to the section where we are removing the index curve this becomes a positive value
        Dim firstPtVal As Double : Dim firstPtReceived As Boolean = False : Dim dataLine As String : dataLine = Nothing
        Dim newIndex5 As Integer = 0
        Dim sLine As String() = Nothing

        Dim num1 As Integer = 0

        Dim flag3 As Boolean = False
        Try

            'Read the current line in the selected file
            While Not EOF(LogChan)    'Get the current line in the file
                lineOfText = LineInput(LogChan) : STEP1 = lineOfText
                If stopParsing Then : Continue While : End If
                lineOfText = TrimLine(lineOfText) : lineOfText = Replace(lineOfText, vbTab, " ") ' replace tabs for spaces
                F1 = 1 : char0 = Mid$(lineOfText, F1, 1)  'F1 is a counter keeping track of where I am in the string lineOfText  char0 = first char in the string
                If char0 = "~" Then  'this is a section header and needs to be processed
SecondSection:
                    Do
                        F1 = F1 + 1 : char1 = Mid$(lineOfText, F1, 1) 'char1 is the 2nd character plus F1 counts my place in the string
                        Select Case char1
                            Case "V"
                                If firstTime Then
                                    F2 = FreeFile()
                                    FileOpen(F2, newTempFile, OpenMode.Output)
                                    PrintLine(F2, STEP1)
                                    FileClose(F2)
                                    firstTime = False
                                    tmp1 = Nothing : F2 = 0
                                Else : SaveLineC(newTempFile, F2, tmp1, STEP1)
                                End If

                                Do
                                    'read till end of V section
                                    lineOfText = LineInput(LogChan) : STEP1 = lineOfText
                                    lineOfText = Trim(lineOfText) : lineOfText = Replace(lineOfText, vbTab, " ") ' replace tabs for spaces
                                    F1 = 1 : char1 = Mid$(lineOfText, F1, 1)
                                    If char1 = "#" Then 'this if for when you go from ~v to the next section. DLIS has a comment after the ~v
                                        SaveLineC(newTempFile, F2, tmp1, STEP1)
                                    ElseIf char1 = "~" Then
GoTo SecondSection
                                    Else
                                        'Check for a : in the data 
                                        If lineOfText.Contains(":") Then

                                            SaveLineC(newTempFile, F2, tmp1, STEP1)
                                        Else
                                            FileClose(LogChan)
                                            Return ("_ skip file")
                                        End If

                                    End If
                                Loop
                            Case "W"
                                SaveLineC(newTempFile, F2, tmp1, STEP1) 'save the ~W line
                                'read in and add the data
                                Do
                                    lineOfText = LineInput(LogChan)   'Get the current line in the file
                                    STEP1 = lineOfText : lineOfText = Trim(lineOfText) : lineOfText = Replace(lineOfText, vbTab, " ") ' replace tabs for spaces
                                    F1 = 1 : char1 = Mid$(lineOfText, F1, 1)
                                    If char1 = "#" Then 'this if for when you go from ~v to the next section. DLIS has a comment after the ~v
                                        SaveLineC(newTempFile, F2, tmp1, STEP1)
                                    ElseIf char1 = "~" Then
GoTo SecondSection
                                    Else
                                        newTempText = UCase(lineOfText)

                                        If LftOfDot(newTempText) = "STRT" Then
                                            STEP1 = (("STRT." & CurveName1).PadRight(15)) & " " & 111111  'placeholder, the value is replaced below
                                            STEP1 = STEP1.PadRight(60) & " :Start value"
                                        ElseIf LftOfDot(newTempText) = "STOP" Then
                                            STEP1 = (("STOP." & CurveName1).PadRight(15)) & " " & 999999
                                            STEP1 = STEP1.PadRight(60) & " :Stop value"
                                        ElseIf LftOfDot(newTempText) = "STEP" Then
                                            If AddNewIndex Then
                                                STEP1 = (("STEP." & CurveName1).PadRight(15)) & " " & "1"
                                            Else
                                                STEP1 = (("STEP." & CurveName1).PadRight(15)) & " " & "0"
                                            End If
                                            STEP1 = STEP1.PadRight(60) & " :Step value"
                                        End If

                                        'save line
                                        SaveLineC(newTempFile, F2, tmp1, STEP1)
                                    End If


                                Loop

                            Case "C"
                                SaveLineC(newTempFile, F2, tmp1, STEP1) 'save the ~C line
                                removeCurv1 = True  'used to remove the original index curve in the following select statement
                                'read in and add the data
                                Do
                                    lineOfText = LineInput(LogChan) : STEP1 = lineOfText   'Get the current line in the file
                                    lineOfText = Trim(lineOfText)
                                    If removeCurv1 Then
                                        F1 = 1 : char1 = Mid$(lineOfText, F1, 1)
                                        If char1 = "#" Then 'this if for when you go from ~v to the next section. DLIS has a comment after the ~v
                                            SaveLineC(newTempFile, F2, tmp1, STEP1)
                                        Else
                                            If AddNewIndex Then
                                                newTempText = "INDEX.NA".PadRight(60) & " :Index"
                                            Else
                                                newTempText = CurveName.PadRight(60) & " :Original curve name was '" & newIndexOldName & "'"
                                            End If

                                            SaveLineC(newTempFile, F2, tmp1, newTempText)  'add the curve name
                                            removeCurv1 = False
                                            SaveLineC(newTempFile, F2, tmp1, STEP1)
                                        End If
                                    Else
                                        F1 = 1 : char1 = Mid$(lineOfText, F1, 1)
                                        If char1 = "#" Then 'this if for when you go from ~v to the next section. DLIS has a comment after the ~v
                                            SaveLineC(newTempFile, F2, tmp1, STEP1)
                                        ElseIf char1 = "~" Then
GoTo SecondSection
                                        Else
                                            SaveLineC(newTempFile, F2, tmp1, STEP1)
                                        End If
                                    End If
                                Loop

                            Case "A" ' The index values now need to be added in the appropriate places
                                SaveLineC(newTempFile, F2, tmp1, STEP1) 'save the ~A line
                                While Not EOF(LogChan)
                                    lineOfText = LineInput(LogChan)      'Get the current line in the file
                                    lineOfText = Trim(lineOfText)
                                    If lineOfText = Nothing Then
                                        ' Once data has started, a blank line ends the data pass.
                                        ' Blank lines before the first row are skipped.
                                        If flag3 Then
                                            Exit While
                                        Else
                                            Continue While
                                        End If


                                    End If
                                    char1 = Mid$(lineOfText, 1, 1) ' this is first letter on line if it is # go to next line 
                                    If char1 = "#" Then Continue While ' skip processing line

                                    If headInfo1.w_dlm = "tab" Then
                                        tmp2 = Split(lineOfText, vbTab)
                                    Else
                                        tmp2 = Split(SuperTrim(lineOfText), headInfo1.w_dlm)
                                    End If
                                    For i3 As Integer = 0 To UBound(tmp2)
                                        ' Spaces inside a value become underscores so it stays one
                                        ' token. Example: "a  b" becomes "a_b".
                                        tmp2(i3) = SuperTrim(tmp2(i3)) : tmp2(i3) = Replace(tmp2(i3), " ", "_")
                                    Next

                                    If AddNewIndex Then
                                        ' The counter index runs 0, 1, 2 and so on over the data
                                        ' lines.
                                        dataLine = CStr(num1)
                                        num1 = num1 + 1
                                    Else
                                        dataLine = Trim(tmp2(NewIndex))   'new index value read from line
                                    End If


                                    lineOfText = Nothing
                                    For i5 As Integer = 0 To UBound(tmp2)
                                        ' LAS 3 tab files are rejoined with tabs; every other file
                                        ' is rejoined with single spaces.
                                        If i4 = 3 Then
                                            If headInfo1.w_dlm = "tab" Then
                                                lineOfText = lineOfText & tmp2(i5) & vbTab
                                            Else
                                                lineOfText = lineOfText & tmp2(i5) & " "
                                            End If
                                        Else
                                            lineOfText = lineOfText & tmp2(i5) & " "
                                        End If
                                    Next
                                    lineOfText = lineOfText.Trim

                                    'Check to see if a new index curve has a value between -oo and +oo
                                    If firstStep Then
                                        firstCurve = CDbl(dataLine)
                                        firstStep = False : flag3 = True

                                        If firstCurve < newIndexFirstPt Then
                                            sign = 1
                                        Else
                                            sign = 0
                                        End If
                                        lastCurveVal = firstCurve
                                        If i4 = 3 And headInfo1.w_dlm = "tab" Then
                                            lineOfText = dataLine & vbTab & lineOfText
                                        Else
                                            lineOfText = dataLine & "  " & lineOfText 'add the index to the current line

                                        End If
                                        SaveLineC(newTempFile, F2, tmp1, lineOfText)
                                    Else
                                        If CDbl(dataLine) = lastCurveVal Then Continue While
                                        Select Case sign
                                            Case 1
                                                ' A counting index only rises, so every row is kept.
                                                If AddNewIndex Then

                                                    lastCurveVal = CDbl(dataLine)
                                                    If i4 = 3 And headInfo1.w_dlm = "tab" Then
                                                        lineOfText = dataLine & vbTab & lineOfText
                                                    Else
                                                        lineOfText = dataLine & "  " & lineOfText
                                                    End If

                                                    SaveLineC(newTempFile, F2, tmp1, lineOfText)
                                                Else
                                                    If CDbl(dataLine) > lastCurveVal Then
                                                        lastCurveVal = CDbl(dataLine)

                                                        If i4 = 3 And headInfo1.w_dlm = "tab" Then
                                                            lineOfText = dataLine & vbTab & lineOfText
                                                        Else
                                                            lineOfText = dataLine & "  " & lineOfText
                                                        End If
                                                        SaveLineC(newTempFile, F2, tmp1, lineOfText)
                                                    Else
                                                        Continue While
                                                    End If
                                                End If

                                            Case 0
                                                If CDbl(dataLine) < lastCurveVal Then
                                                    lastCurveVal = CDbl(dataLine)

                                                    If i4 = 3 And headInfo1.w_dlm = "tab" Then
                                                        lineOfText = dataLine & vbTab & lineOfText
                                                    Else
                                                        lineOfText = dataLine & "  " & lineOfText
                                                    End If
                                                    SaveLineC(newTempFile, F2, tmp1, lineOfText)
                                                Else
                                                    Continue While
                                                End If
                                        End Select

                                    End If

                                End While
                                SaveLine2C(newTempFile, F2, tmp1)
                                FileClose(LogChan)

                                'with new index - put the first and last index values in the STRT and STOP lines of the ~W section
                                tempfile = newTempFile
                                newTempFile = Std1.FindReplace(tempfile, "~W", "STRT", "111111", firstCurve.ToString)
                                tempfile = newTempFile
                                newTempFile = Std1.FindReplace(tempfile, "~W", "STOP", "999999", lastCurveVal.ToString)
                                newTempFile = ArrangeLasHeader(newTempFile)

                                Return newTempFile

                            Case Else

                                SaveLineC(newTempFile, F2, tmp1, STEP1) 'save the ~ line
                                Do
                                    lineOfText = LineInput(LogChan) : STEP1 = lineOfText   'Get the current line in the file
                                    lineOfText = Trim(lineOfText) : lineOfText = Replace(lineOfText, vbTab, " ") ' replace tabs for spaces
                                    F1 = 1 : char1 = Mid$(lineOfText, F1, 1)
                                    If char1 = "#" Then 'this if for when you go from ~v to the next section. DLIS has a comment after the ~v
                                        SaveLineC(newTempFile, F2, tmp1, STEP1)
                                    ElseIf char1 = "~" Then
GoTo SecondSection
                                    Else
                                        SaveLineC(newTempFile, F2, tmp1, STEP1)
                                    End If

                                Loop

                        End Select

                    Loop
                End If
                If firstTime Then

                    F2 = FreeFile()
                    FileOpen(F2, newTempFile, OpenMode.Output)
                    PrintLine(F2, STEP1)
                    FileClose(F2)
                    firstTime = False
                    tmp1 = Nothing : F2 = 0
                Else
                    SaveLineC(newTempFile, F2, tmp1, STEP1)
                End If
            End While

            SaveLine2C(newTempFile, F2, tmp1)
            FileClose(LogChan)

            Return (newTempFile)

        Catch ex As Exception

            PutInLogFile("...ERROR!..Unexpected error2 near line: " & lineOfText & ".." & Err.Description & "   file skipped")
            FileClose(LogChan)
            Return ("_file skipped")
        End Try

    End Function

    '_________________________________________________________________________________
    'Makes a new curve that is the composite of 2 other source curves
    '___________________________________________________________________________________
    Public Function SpliceCurveInLasFile(ByVal tempfile As String _
                                          , ByVal TopCrv As Integer _
                                          , ByVal BaseOfTopCrv As Double _
                                          , ByVal BotCrv As Integer _
                                          , ByVal TopOfBotCrv As Double _
                                          , ByVal SplicedCrvName As String) As String

        ' TopCrv and BotCrv are zero-based token positions that count the index column as position
        ' 0.
        Dim F1, F2 As Integer, LogChan As Integer, lineOfText As String = Nothing
        Dim firstTime As Boolean = True : Dim tmp As String : Dim char0 As String : Dim char1 As String : Dim stopParsing As Boolean = False
        Dim newTempFile As String = Nothing, newTempText As String = Nothing, newTempText11 As String = Nothing
        Dim tmp1 As String
        Dim dataSection As Boolean = False
        Dim ArrayStm() As String
        Dim fileNameWstruk As String : fileNameWstruk = Nothing
        Dim aCurve As Boolean = False
        Dim tmp2() As String
        Dim Polarity As Boolean = False
        Dim headInfo1 As New HeadInfo.HeadInfo
        Dim IdxN As Integer = 0
        Dim X As Integer = 0

        'Get Header information as a Structure (modHeader)
        headInfo1 = HeadInfo.GetHeadInfo2(tempfile)

        ArrayStm = Split(tempfile, "\")
        fileNameWstruk = ArrayStm(UBound(ArrayStm))

        If tempfile = Nothing Then
            newTempFile = "_file skipped"
            Return newTempFile
        End If
        If Not IO.File.Exists(tempfile) Then
            newTempFile = "_file skipped"
            Return newTempFile
        End If

        SetAttr(tempfile, vbNormal)   ' This is necessary for non read only file access
        newTempFile = CreateTempNewFile(tempfile)  'path to a new temp file

        stopParsing = False
        'open the file to be changed 
        'Open the new tempfile for writing

        LogChan = FreeFile()
        FileOpen(LogChan, tempfile, OpenMode.Input)

        Try

            'Read the current line in the selected file
            While Not EOF(LogChan)
                lineOfText = LineInput(LogChan)      'Get the current line in the file
                newTempText = lineOfText
                If stopParsing Then Continue While
                newTempText = TrimLine(newTempText) : newTempText = Replace(newTempText, vbTab, " ") ' replace tabs for spaces
                F1 = 1 : char0 = Mid$(newTempText, F1, 1)  'F1 is a counter keeping track of where I am in the string lineOfText

                'if in la file look for case for a ~ in the first position
                If char0 = "~" Then
Next_V:
                    Do

                        F1 = F1 + 1 : char1 = Mid$(newTempText, F1, 1)
                        Select Case char1
                            Case "V"
                                If firstTime Then
                                    F2 = FreeFile()
                                    FileOpen(F2, newTempFile, OpenMode.Output)
                                    PrintLine(F2, lineOfText)
                                    FileClose(F2)
                                    firstTime = False
                                    tmp1 = Nothing : F2 = 0
                                Else : SaveLineC(newTempFile, F2, tmp1, lineOfText)
                                End If

                                Do
                                    'read till end of V section
                                    lineOfText = LineInput(LogChan)
                                    newTempText = Trim(lineOfText)
                                    newTempText = Replace(newTempText, vbTab, " ") ' replace tabs for spaces
                                    F1 = 1 : char1 = Mid$(newTempText, F1, 1)
                                    If char1 = "#" Then 'this if for when you go from ~v to the next section. DLIS has a comment after the ~v
                                        SaveLineC(newTempFile, F2, tmp1, lineOfText)
                                    ElseIf char1 = "~" Then
                                        GoTo Next_V
                                    Else
                                        'Check for a : in the data
                                        If newTempText.Contains(":") Then
                                            SaveLineC(newTempFile, F2, tmp1, lineOfText)
                                        Else
                                            FileClose(LogChan)
                                            Return ("_ skip file")
                                        End If
                                    End If
                                Loop

                            Case "C"
                                SaveLineC(newTempFile, F2, tmp1, lineOfText) ' save ~c line
                                Do
                                    'this is the c section that gets the new curve name at its end
                                    lineOfText = LineInput(LogChan)
                                    newTempText = Trim(lineOfText)
                                    newTempText = Replace(newTempText, vbTab, " ") ' replace tabs for spaces
                                    F1 = 1 : char1 = Mid$(newTempText, F1, 1)
                                    'if the first character is a # add the header line or if at the line after the c section end add the new curve name
                                    If char1 = "#" Then
                                        SaveLineC(newTempFile, F2, tmp1, lineOfText)

                                    ElseIf char1 = "~" Then
                                        ' The spliced curve line goes at the end of ~C, just
                                        ' before the next section header.
                                        tmp = SplicedCrvName & "      :          "
                                        SaveLineC(newTempFile, F2, tmp1, tmp)
                                        GoTo Next_V
                                    Else

                                        SaveLineC(newTempFile, F2, tmp1, lineOfText)
                                    End If

                                Loop

                            Case "A"


                                SaveLineC(newTempFile, F2, tmp1, lineOfText) ' save ~a line
                                While Not EOF(LogChan)
                                    'Read in data and determine which source curve value to add to the line.
                                    lineOfText = LineInput(LogChan)      'Get the current line in the file
                                    newTempText = lineOfText
                                    newTempText = TrimLine(newTempText)
                                    If lineOfText = Nothing Then GoTo next1 'if the line is empty it is not a value
                                    char1 = Mid$(newTempText, 1, 1)
                                    If char1 = "#" Then Continue While
                                    ' Data lines are rewritten with single spaces before the new
                                    ' value is appended.
                                    newTempText = SuperTrim(newTempText)
                                    tmp2 = Split(newTempText, " ")

                                    ' Rows whose index is at or below BaseOfTopCrv take the TopCrv
                                    ' value, rows past TopOfBotCrv take BotCrv, and rows in
                                    ' between get the header null value. Example, 1000 and 1010:
                                    ' 995 takes the top curve, 1005 gets null, 1015 takes the
                                    ' bottom curve. If TopOfBotCrv is below BaseOfTopCrv, the
                                    ' overlap takes the top curve because that test comes first.
                                    If CDbl(tmp2(0)) <= BaseOfTopCrv Then
                                        newTempText = newTempText & " " & tmp2(TopCrv) 'adds the value of the top curve
                                    ElseIf CDbl(tmp2(0)) > TopOfBotCrv Then
                                        newTempText = newTempText & " " & tmp2(BotCrv)
                                    Else
                                        newTempText = newTempText & " " & headInfo1.NullValue
                                    End If

                                    lineOfText = newTempText
                                    SaveLineC(newTempFile, F2, tmp1, lineOfText)  'save the rest
next1:
                                End While

                                SaveLine2C(newTempFile, F2, tmp1)
                                FileClose(LogChan)
                                Return (newTempFile)
                            Case Else
                                SaveLineC(newTempFile, F2, tmp1, lineOfText) ' save ~something line

                                Do
                                    'read till end of section
                                    lineOfText = LineInput(LogChan)
                                    newTempText = lineOfText
                                    newTempText = Trim(newTempText)
                                    newTempText = Replace(newTempText, vbTab, " ") ' replace tabs for spaces
                                    F1 = 1 : char1 = Mid$(newTempText, F1, 1)
                                    If char1 = "#" Then 'this if for when you go from ~v to the next section. DLIS has a comment after the ~v
                                        SaveLineC(newTempFile, F2, tmp1, lineOfText)
                                    ElseIf char1 = "~" Then
                                        GoTo Next_V
                                    Else

                                        SaveLineC(newTempFile, F2, tmp1, lineOfText)
                                    End If

                                Loop
                        End Select
                    Loop
                End If
                If firstTime Then

                    F2 = FreeFile()
                    FileOpen(F2, newTempFile, OpenMode.Output)
                    PrintLine(F2, lineOfText)
                    FileClose(F2)
                    firstTime = False
                    tmp1 = Nothing : F2 = 0
                Else
                    SaveLineC(newTempFile, F2, tmp1, lineOfText)
                End If


            End While

            SaveLine2C(newTempFile, F2, tmp1)
            FileClose(LogChan)

            Return (newTempFile)

        Catch ex As Exception

            PutInLogFile("...ERROR!..Unexpected error2 near line: " & lineOfText & ".." & Err.Description & "   file skipped")
            FileClose(LogChan)
            Return ("_file skipped")
        End Try

    End Function

    '____________________________________________________________________________
    'break a string into it's components
    'mnem.unit  value  : desc  there have two dots.
    'mnem-unit  value  : desc  here there is one dot anf a -
    'mnem value desc here there is no .
    '_____________________________________________________________________________
    Public Function LineComponents(ByVal wholeLine As String) As String()

        ' Slot 0 holds the mnemonic, 1 the unit, 2 the value and 3 the text after the colon; slot
        ' 4 stays Nothing. Returns Nothing on any error.
        Dim tempStr As String = Nothing
        Dim lineComp(4) As String

        Try
            wholeLine = BradeRo.SupportObj.LasFunctions.TabToSpace(wholeLine).Trim
            lineComp(3) = BradeRo.SupportObj.LasFunctions.RtOfColon(wholeLine)
            tempStr = BradeRo.SupportObj.LasFunctions.LftOfColon(wholeLine)
            ' The appended space means the part after the dot always contains a space, even on a
            ' line with no value.
            tempStr = tempStr.Trim & " "
            lineComp(0) = BradeRo.SupportObj.LasFunctions.LftOfDot(tempStr).Trim
            tempStr = BradeRo.SupportObj.LasFunctions.RtOfDot(tempStr)
            lineComp(1) = BradeRo.SupportObj.LasFunctions.LftOfSpace(tempStr)
            lineComp(2) = BradeRo.SupportObj.LasFunctions.RtOfSpace(tempStr).Trim
        Catch ex As Exception
            Return (Nothing)
        End Try

        Return lineComp

    End Function


    '_________________________________________________________________________________
    'Save a copy of the file with a different delimitor
    '____________________________________________________________________________________
    Public Function Change2Space(ByVal tempfile As String, ByVal tmpstr As String) As String
        Dim Mytext As String
        Dim Mytext1 As String
        Dim splitLine() As String
        Dim F1, F2, F3 As Integer, splitFile As String = Nothing

        Dim c3 As Boolean = True
        Dim FF4 As Integer, lineOfText As String : lineOfText = Nothing : Dim tmp As String

        Try

            F3 = FreeFile() : splitFile = BradeRo.SupportObj.LasFunctions.CreateTempNewFile(tempfile)
            Dim colfile As New FileInfo(tempfile)
            Using reader As StreamReader = colfile.OpenText()
                While Not reader.EndOfStream
                    Mytext = reader.ReadLine

                    ' Splits on every comma, including commas inside quoted text, and applies to
                    ' header and data lines alike.
                    splitLine = Split(Mytext, ",")   ' splits on comma

                    For X3 = 0 To UBound(splitLine)
                        splitLine(X3) = LasFunctions.SuperTrim(splitLine(X3))   'get rid of all multiple spaces
                        splitLine(X3) = Replace(splitLine(X3), " ", "_")    ' change spaces to underscores
                    Next

                    Mytext1 = Nothing
                    For i = 0 To UBound(splitLine) 'append all split lines to save to temp file
                        ' Example: "1.0,A  B,3" becomes "1.0 A_B 3 " with a trailing space.
                        Mytext1 = Mytext1 & splitLine(i) & " "
                    Next

                    If c3 Then
                        'save first line
                        F3 = FreeFile()
                        FileOpen(F3, splitFile, OpenMode.Output)
                        PrintLine(F3, Mytext1)
                        FileClose(F3)
                        c3 = False : lineOfText = Nothing : FF4 = 0
                    Else
                        BradeRo.SupportObj.LasFunctions.SaveLineC(splitFile, FF4, lineOfText, Mytext1)
                    End If

                End While 'end of writing to temp file

                FileClose(F3)
                BradeRo.SupportObj.LasFunctions.SaveLine2C(splitFile, FF4, lineOfText)

            End Using

        Catch ex As Exception
            Return ("...error converting csv  to space.. file skipped")
        End Try
        Return splitFile

    End Function

    '_____________________________________________________
    'Change the dlm in a las3 file from tab to space
    '_____________________________________________________
    Public Function ConvertLas3TabToLas3Space(ByVal tempFile As String) As String
        ' Returns the original path unchanged when DLM is already SPACE or COMMA. Otherwise
        ' returns a rewritten copy or a message starting "...Error".
        Dim F1, F2 As Integer, LogChan As Integer, lineOfText As String = Nothing
        Dim firstTime As Boolean = True : Dim tmp As String : Dim char1 As String : Dim stopParsing As Boolean = False
        Dim newTempFile As String = Nothing, newTempText As String = Nothing
        Dim tmp1 As String
        Dim dataSection As Boolean = False
        Dim DlmFound As Boolean = False
        Dim tempStuff As String = Nothing
        Dim kl3 As String

        stopParsing = True
        SetAttr(tempFile, vbNormal)   ' This is necessary for non read only file access
        newTempFile = BradeRo.SupportObj.LasFunctions.CreateTempNewFile(tempFile)  'path to a new temp file

        Try

            'open tempFile as input
            LogChan = FreeFile()
            FileOpen(LogChan, tempFile, OpenMode.Input)

            'Read the current line in the selected file
            While Not EOF(LogChan)
NextLine:
                lineOfText = LineInput(LogChan)      'Get the current line in the file
                tmp = TrimLine(lineOfText)
                tmp = Replace(tmp, vbTab, " ") ' replace tabs for spaces
                ' Blank lines are dropped from the output.
                If tmp = Nothing Then GoTo NextLine
                F1 = 1 : char1 = Mid$(tmp, F1, 1)  'F1 is a counter keeping track of where I am in the string lineOfText
                'if in la file look for case for a ~ in the first position
                If char1 = "~" Then
Next_V:
                    Do
                        F1 = F1 + 1 : char1 = Mid$(tmp, F1, 1)

                        Select Case char1
                            Case "V"
                                'change the dlm value
                                tmp = Replace(tmp, vbTab, " ") ' replace tabs for spaces
                                If firstTime Then
                                    F2 = FreeFile()
                                    FileOpen(F2, newTempFile, OpenMode.Output)
                                    PrintLine(F2, tmp)
                                    FileClose(F2)
                                    firstTime = False
                                    tmp1 = Nothing : F2 = 0
                                Else : SaveLineC(newTempFile, F2, tmp1, tmp)
                                End If

                                Do
                                    'read till end of V section
                                    lineOfText = LineInput(LogChan)
                                    tmp = Trim(lineOfText)
                                    tmp = Replace(tmp, vbTab, " ") ' replace tabs for spaces
                                    F1 = 1 : char1 = Mid$(tmp, F1, 1)
                                    'NOT AT END YET
                                    If char1 = "#" Then 'this if for when you go from ~v to the next section. DLIS has a comment after the ~v
                                        SaveLineC(newTempFile, F2, tmp1, tmp)
                                    ElseIf char1 = "~" Then
                                        GoTo Next_V
                                    Else
                                        tempStuff = UCase(tmp)
                                        tempStuff = LftOfColon(tempStuff).Trim

                                        If LftOfDot(tempStuff) = "DLM" Then
                                            DlmFound = True : tempStuff = RtOfDot(tempStuff) : tempStuff = RtOfSpace(tempStuff) : tempStuff = Trim(tempStuff)
                                            kl3 = tempStuff.ToUpper

                                            If kl3 = "SPACE" Or kl3 = "COMMA" Then
                                                FileClose(LogChan)
                                                Return (tempFile)
                                            ElseIf kl3 = "TAB" Then
                                                ' Only TAB is rewritten. Any other DLM value is kept
                                                ' as it is, while tabs are still replaced in every
                                                ' line.
                                                tmp = ("DLM.  ".PadRight(15) & " " & "SPACE").PadRight(60) & " :Delimitor"

                                            End If
                                        End If

                                        'save line
                                        SaveLineC(newTempFile, F2, tmp1, tmp)
                                    End If
                                Loop
                            Case "A"
                                Exit Do
                            Case Else
                                GoTo Other_Section
                        End Select
                    Loop

                    tmp = Replace(tmp, vbTab, " ") ' replace tabs for spaces
                    SaveLineC(newTempFile, F2, tmp1, tmp)

                    ' DLM must appear in ~V before ~A.
                    If DlmFound = False Then
                        FileClose(LogChan)
                        Return "...Error: No DLM line found in ~V section... file skipped."
                    End If

                    While Not EOF(LogChan)
                        'Get current line from source file
                        lineOfText = LineInput(LogChan)
                        ' Data lines go through TabToSpace; header lines already had their tabs
                        ' replaced above.
                        Dim test3 = LasFunctions.TabToSpace(lineOfText)
                        SaveLineC(newTempFile, F2, tmp1, test3) 'save line
                    End While

                    SaveLine2C(newTempFile, F2, tmp1)   ' output remaining contents lines in buffer to file

                    FileClose(LogChan)
                    Return (newTempFile)

Other_Section:
                    'All done with v section
                    tmp = Replace(tmp, vbTab, " ") ' replace tabs for spaces
                    If firstTime Then
                        F2 = FreeFile()
                        FileOpen(F2, newTempFile, OpenMode.Output)
                        PrintLine(F2, tmp)
                        FileClose(F2)
                        firstTime = False
                        tmp1 = Nothing : F2 = 0
                    End If
                End If

                If firstTime Then
                    F2 = FreeFile()
                    FileOpen(F2, newTempFile, OpenMode.Output)
                    PrintLine(F2, lineOfText)
                    FileClose(F2)
                    firstTime = False
                    tmp1 = Nothing : F2 = 0
                Else : SaveLineC(newTempFile, F2, tmp1, tmp)
                End If
            End While

            FileClose(LogChan)
            Return ("...Error Failed to stop at end of file...file skipped")

        Catch ex As Exception
            MessageBox.Show(" Error ..." & Err.Description)
            FileClose(LogChan)
            Return ("...Error ..." & Err.Description & "..file skipped.")
        End Try
    End Function

    ''' <summary>
    ''' Ends a batch job of the tools: the files marked skipped leave the active list, the events
    ''' log says done, and the user is told to save the results.
    ''' </summary>
    Public Sub EndOfBatch(ByVal anyErrors As Boolean)
        If Not LasFunctions.UpdateWellList() Then
            MessageBox.Show("...ERROR!..Problems updating file list")
        End If
        LasFunctions.PutInLogFile("...done!")
        If anyErrors = False Then
            MessageBox.Show("Done...See 'View/Events log' for details. REMEMBER to save the results if you are done.")
        Else
            MessageBox.Show("Done...Errors were encountered...See 'View/Events log' for details. REMEMBER to save the results if you are done.")
        End If
    End Sub

End Module
