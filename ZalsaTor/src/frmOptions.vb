''' <summary>
''' Options dialog. It reads its starting state from MDIForm1 fields, and Save pushes the choices
''' back to MDIForm1 and to C:\BradeRo\Help\Preferences.txt.
''' </summary>
Public Class frmOptions
    Private Sub uxClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxClose.Click
        Me.Close()
    End Sub

    Private Sub uxOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxOK.Click
        ' s starts as Nothing, which VB concatenates as an empty string, so the text begins with a
        ' line break and the first line written to the file is blank.
        Dim s As String = Nothing
        ' The overview, temp-reduction and faulty-file choices write a line only when checked, so
        ' a missing line stands for off. The activate-pro choice writes a line either way.
        If uxShowOverview.Checked = True Then
            s = s & vbCrLf & "show overview"
            MDIForm1.flgShowOverviewFrm = True
        Else
            MDIForm1.flgShowOverviewFrm = False

        End If
        If uxShowActivateProMsg.Checked = True Then
            s = s & vbCrLf & "show activate pro msg"
            MDIForm1.flgShowActivateProFrm = True

        Else
            s = s & vbCrLf & "do not show activate pro message"
            MDIForm1.flgShowActivateProFrm = False
        End If
        ' If neither well-identifier radio is checked, MDIForm1.wellId and the button caption stay
        ' as they were and no wellIdentifier line is written.
        If uxIsUwi.Checked = True Then
            s = s & vbCrLf & "wellIdentifier uwi"
            MDIForm1.wellId = "uwi"
            MDIForm1.UxWellIdButton.Text = "UWI"
        ElseIf uxIsApi.Checked = True Then
            s = s & vbCrLf & "wellIdentifier api"
            MDIForm1.wellId = "api"
            MDIForm1.UxWellIdButton.Text = "API"
        End If
        If uxReduceTempDirectory.Checked = True Then
            s = s & vbCrLf & "reduce tempdirectory"
            MDIForm1.flgReduceTemp = True
        Else
            MDIForm1.flgReduceTemp = False

        End If
        If uxClearFaultyFiles.Checked = True Then
            s = s & vbCrLf & "clear C:\BradeRo\FaultyFiles"
            MDIForm1.flgClearFaulty = True
        Else
            MDIForm1.flgClearFaulty = False

        End If
        
        ' selectedpath2 is not edited in this dialog; its current MDIForm1 value is written back
        ' unchanged.
        s = s & vbCrLf & "dir " & MDIForm1.selectedpath2

        'New Directories

        If Trim(uxArchiveLocation.Text) <> Nothing Then
            ' Reached only when the box holds non-blank text. VB compares a string with Nothing as
            ' if with an empty string, so whitespace-only input takes the default branch.
            uxArchiveLocation.Text = Trim(uxArchiveLocation.Text)
            uxArchiveLocation.Text = Replace(uxArchiveLocation.Text, "/", "\")
            MDIForm1.archiveLocation = uxArchiveLocation.Text
            ' Only one trailing backslash is removed. For example, " C:/BradeRo/Archive/ " becomes
            ' "C:\BradeRo\Archive".
            If Mid(uxArchiveLocation.Text, uxArchiveLocation.Text.Length, 1) = "\" Then
                uxArchiveLocation.Text = Mid(uxArchiveLocation.Text, 1, uxArchiveLocation.Text.Length - 1)
                uxArchiveLocation.Refresh()
                MDIForm1.archiveLocation = Trim(uxArchiveLocation.Text)
            End If
        Else
            MDIForm1.archiveLocation = "C:\BradeRo\Archive"
            uxArchiveLocation.Text = "C:\BradeRo\Archive"
        End If
        s = s & vbCrLf & "archiveLocation " & uxArchiveLocation.Text

        If Trim(uxTemp2Location.Text) <> Nothing Then
            uxTemp2Location.Text = Trim(uxTemp2Location.Text)
            uxTemp2Location.Text = Replace(uxTemp2Location.Text, "/", "\")
            MDIForm1.temp2Location = uxTemp2Location.Text
            ' Same cleanup as the archive path: "D:/Work/Temp2/" is stored as "D:\Work\Temp2",
            ' with only one trailing backslash removed.
            If Mid(uxTemp2Location.Text, uxTemp2Location.Text.Length, 1) = "\" Then
                uxTemp2Location.Text = Mid(uxTemp2Location.Text, 1, uxTemp2Location.Text.Length - 1)
                uxTemp2Location.Refresh()
                MDIForm1.temp2Location = uxTemp2Location.Text
            End If
        Else
            MDIForm1.temp2Location = "C:\BradeRo\Temp2"
            uxTemp2Location.Text = "C:\BradeRo\Temp2"
        End If
        s = s & vbCrLf & "temp2Location " & uxTemp2Location.Text

        ' The SQL block runs after this one, so when the SQL radio is checked its block clears
        ' isMsAccessArchive last. With neither radio checked, both flags end up False.
        If uxRadAccess.Checked = True Then
            s = s & vbCrLf & "archiveToMsAccess "
            MDIForm1.isMsAccessArchive = True
            MDIForm1.isSqlArchive = False

        Else
            MDIForm1.isMsAccessArchive = False
        End If
        ' Both connection strings are saved whichever archive type is chosen. A blank box leaves
        ' the MDIForm1 value unchanged and writes no line.
        If Trim(uxMsAccessConnectStr.Text) <> Nothing Then
            s = s & vbCrLf & "AccessConStr " & Trim(uxMsAccessConnectStr.Text)
            MDIForm1.msAccessConStr = Trim(uxMsAccessConnectStr.Text)

        End If

        If uxRadSql.Checked = True Then
            s = s & vbCrLf & "archiveToSqlServer "
            MDIForm1.isSqlArchive = True
            MDIForm1.isMsAccessArchive = False
        Else
            MDIForm1.isSqlArchive = False
        End If
        If Trim(uxSqlServerConnectStr.Text) <> Nothing Then
            s = s & vbCrLf & "SqlServerConStr " & Trim(uxSqlServerConnectStr.Text)
            MDIForm1.sqlServerConStr = Trim(uxSqlServerConnectStr.Text)
        End If

        ' OpenMode.Output creates or truncates the file, so every save replaces the whole
        ' preferences file with s. If the folder is missing, FileOpen raises an exception after
        ' the MDIForm1 fields above have already been changed.
        Dim F As Integer = FreeFile()
        FileOpen(F, "C:\BradeRo\Help\Preferences.txt", OpenMode.Output)
        PrintLine(F, s)
        FileClose(F)
        ' This closes the instance held in MDIForm1.Optionfrm rather than Me. The dialog only
        ' closes itself when it was shown through that field.
        MDIForm1.Optionfrm.Close()
    End Sub

    ''' <summary>
    ''' Only these five controls are reset. Nothing reaches MDIForm1 or the file until OK is
    ''' clicked, and the other options keep their current state.
    ''' </summary>
    Private Sub uxDefaults_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxDefaults.Click
        uxClearFaultyFiles.Checked = True
        uxReduceTempDirectory.Checked = True
        uxShowOverview.Checked = False
        uxArchiveLocation.Text = "C:\BradeRo\Archive"
        uxTemp2Location.Text = "C:\BradeRo\Temp2"
    End Sub

    Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If MDIForm1.flgShowOverviewFrm = True Then
            uxShowOverview.Checked = True
        Else
            uxShowOverview.Checked = False
        End If
        uxMsAccessConnectStr.Items.Add("provider = Microsoft.Jet.OLEDB.4.0;  data source = c:\BradeRo\Archive1.mdb")
        uxMsAccessConnectStr.Items.Add("provider = Microsoft.Jet.OLEDB.4.0;  data source = c:\BradeRo\ArchiveAPI_1.mdb")
        If MDIForm1.wellId = "uwi" Then
            uxMsAccessConnectStr.Text = "provider = Microsoft.Jet.OLEDB.4.0;  data source = c:\BradeRo\Archive1.mdb"
        Else
            uxMsAccessConnectStr.Text = "provider = Microsoft.Jet.OLEDB.4.0;  data source = c:\BradeRo\ArchiveAPI_1.mdb"
        End If

        ' This, forPro, forOther and limitListCount only ever check their boxes. When a flag is
        ' False, the box keeps whatever state it had.
        If MDIForm1.flgShowActivateProFrm = True Then
            uxShowActivateProMsg.Checked = True
        End If

        If MDIForm1.wellId.ToLower = "uwi" Then
            uxIsUwi.Checked = True
        Else
            uxIsApi.Checked = True
        End If
        ' forArchive is tested after forCwls, so when both are True the group boxes end up
        ' visible.
        If MDIForm1.forCwls = True Then
            GroupBox1.Visible = False
            GroupBox2.Visible = False
        End If

        If MDIForm1.forPro = True Then
            uxForPro.Checked = True
        End If

        If MDIForm1.forOther = True Then
            uxOther.Checked = True
        End If
        If MDIForm1.forArchive = True Then
            GroupBox1.Visible = True
            GroupBox2.Visible = True
            uxArchive.Checked = True
        End If
        If MDIForm1.limitListCount = True Then
            uxLimitInputList.Checked = True
        End If

        ' The Access test is repeated after the SQL one, so if both flags are True the Access
        ' radio is the last one set.
        If MDIForm1.isMsAccessArchive = True Then
            uxRadAccess.Checked = True
        End If
        If MDIForm1.isSqlArchive = True Then
            uxRadSql.Checked = True
        End If
        If MDIForm1.isMsAccessArchive = True Then
            uxRadAccess.Checked = True
        End If
        If MDIForm1.flgReduceTemp = True Then
            uxReduceTempDirectory.Checked = True
        Else
            uxReduceTempDirectory.Checked = False
        End If

        If MDIForm1.flgClearFaulty = True Then
            uxClearFaultyFiles.Checked = True
        Else
            uxClearFaultyFiles.Checked = False
        End If

        If MDIForm1.msAccessConStr <> Nothing Then
            uxMsAccessConnectStr.Text = MDIForm1.msAccessConStr
        End If
        If MDIForm1.sqlServerConStr <> Nothing Then
            uxSqlServerConnectStr.Text = MDIForm1.sqlServerConStr
        End If

        ' Opening the dialog alone writes the default paths into MDIForm1 when they are empty,
        ' even if the user then closes without saving.
        If MDIForm1.archiveLocation <> Nothing Then
            uxArchiveLocation.Text = MDIForm1.archiveLocation
        Else
            uxArchiveLocation.Text = "C:\BradeRo\Archive"
            MDIForm1.archiveLocation = "C:\BradeRo\Archive"
        End If

        If MDIForm1.temp2Location <> Nothing Then
            uxTemp2Location.Text = MDIForm1.temp2Location
        Else
            uxTemp2Location.Text = "C:\BradeRo\Temp2"
            MDIForm1.temp2Location = "C:\BradeRo\Temp2"
        End If

        'Getting rid of the highlighting /selection
        Me.Location = New System.Drawing.Point(5, 5)
        ' Moving focus to OK keeps the first text box from opening with its text selected.
        uxOK.Select()
        Me.Refresh()

    End Sub

    Private Sub uxMoreInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxMoreInfo.Click
        ' The variable is local and starts as Nothing, so the test below is always true and each
        ' click opens a new help window.
        Dim frmDisplayList As frmHelp = Nothing
        If frmDisplayList Is Nothing OrElse frmDisplayList.IsDisposed Then
            frmDisplayList = New frmHelp()
        End If
        frmDisplayList.Show()
        frmDisplayList.ListBox1.Visible = False
        frmDisplayList.TextBox1.Visible = True
        frmDisplayList.Text = "Preferences Information"
        ' The visibility, caption and file path are all set on the shown window before redo is
        ' called last.
        frmDisplayList.strFile = "C:\BradeRo\Help\PreferencesInfo.txt"
        frmDisplayList.BringToFront()
        frmDisplayList.redo()

    End Sub

End Class
