Imports BradeRo.SupportObj

''' <summary>
''' The jobs from their menu items: Certify, Filter, Null value, Collect mnemonics,
''' the active list and the faulty files.
''' </summary>
Public Class CheckAndFilterJobTests

    ''' <summary>
    ''' Maps a file name to its place in the program's faulty-files folder inside the working
    ''' folder, where the certify test looks for the copy of a rejected file.
    ''' </summary>
    Private Shared Function Faulty(ByVal name As String) As String
        Return Path.Combine(P(LasFunctions.FaultyFolder), name)
    End Function

    <Fact>
    Public Sub CertifyLogsTheErrorsAndRemovesTheFilesThatHaveThem()
        ' Six inputs, f0 to f5: wrapped and unwrapped LAS 2.0, a LAS 3.0 file with no COMP line,
        ' LAS 2.0 with LF endings, plain text, and LAS 2.0 with a second VERS line; each of the
        ' last four trips one of the logged errors.
        Dim names As String() = SelectNew(L20, L20W, L30, L20.Replace(vbCrLf, vbLf), NotLas, L20.Replace("WRAP.", "VERS. 2.0 :" & vbCrLf & "WRAP."))
        ' Cleared so the closing check sees only the boxes this job shows.
        Messages.Clear()
        Ui(Sub()
               Main.CertifyToolStripMenuItem.PerformClick()
               Dim f As ZalsaTor.FrmCertify = Last(Of ZalsaTor.FrmCertify)()
               ' With this box checked, the files that fail leave the active list, which is why
               ' only f0 and f1 remain.
               f.uxRemoveFilesWthErrsFromInputList.Checked = True
               f.UxExecute.PerformClick()
           End Sub)
        Dim log As String = File.ReadAllText(P(LasFunctions.LogFile))
        Assert.Contains("COMP line not found", log)
        Assert.Contains("Unix/Linux line endings", log)
        Assert.Contains("Not an LAS file", log)
        Assert.Contains("more than one VERS line", log)
        Assert.Equal({names(0), names(1)}, Wells())
        ' The plain-text input, f4, is copied unchanged into the faulty folder.
        Assert.Equal(NotLas, File.ReadAllText(Faulty("f4.las")))
        Assert.Contains(Messages, Function(m) m.StartsWith("Done...Errors were encountered"))
    End Sub

    <Fact>
    Public Sub FilterKeepsExactlyTheFilesOfTheChosenKind()
        Dim kinds As String() = {L20W, L20, L30, L12, L20.Replace(vbCrLf, vbLf), LTime, NotLas}
        ' kept(k) is what RadioButton k+1 leaves: 1 the wrapped file, 2 every unwrapped file, 3
        ' the LAS 3.0 file, 4 the four LAS 2.0 files, 5 the LAS 1.2 file, 6 the time-indexed file,
        ' 7 the file with LF endings; the plain text f6 is never kept.
        Dim kept As String()() = {({"f0"}), ({"f1", "f2", "f3", "f4", "f5"}), ({"f2"}), ({"f0", "f1", "f4", "f5"}), ({"f3"}), ({"f5"}), ({"f4"})}
        For k As Integer = 0 To 6
            ' A run narrows the active list, so each pass selects all seven files again.
            SelectNew(kinds)
            Ui(Sub()
                   Main.FilterLASFilesByTypewrapUnToolStripMenuItem.PerformClick()
                   Dim f As ZalsaTor.frmFilterLAS = Last(Of ZalsaTor.frmFilterLAS)()
                   ' Find with True searches nested containers too; Single fails the test if the
                   ' name matches no radio button or several.
                   f.Controls.Find("RadioButton" & (k + 1), True).OfType(Of RadioButton).Single().Checked = True
                   f.Button1.PerformClick()
               End Sub)
            Assert.Equal(kept(k), Stems())
        Next
    End Sub

    <Fact>
    Public Sub ChangeNullValueRewritesNullLineAndDataAndRefusesNonNumbers()
        Dim names As String() = SelectNew(L20)
        Messages.Clear()
        Dim form As ZalsaTor.frmChangeNullValue = Nothing
        Ui(Sub()
               Main.ChangeTheNullValueToolStripMenuItem.PerformClick()
               form = Last(Of ZalsaTor.frmChangeNullValue)()
               ' The empty and the non-numeric values are each refused with a box, in that order,
               ' before -9999 is accepted.
               For Each v As String In {"", "abc", "-9999"}
                   form.uxNewNullValue.Text = v
                   form.uxContinue.PerformClick()
               Next
           End Sub)
        Assert.Equal({"ERROR ... No null value provided. Please enter the desired new null value.", "ERROR ... The new null value entered is not a number."}, Messages.Take(2).ToArray())
        Dim text As String = Result()
        ' Both the NULL line and the null in the data row at 1000.5 now read -9999, and -999.25 is
        ' gone from the whole file.
        Assert.Matches("NULL\.\s+-9999\s+:", text)
        Assert.Matches("1000.5\s+-9999\s+2510", text)
        Assert.DoesNotContain("-999.25", text)
        ' The input file is closed again, so a later job can open it.
        File.Open(names(0), FileMode.Open, FileAccess.ReadWrite, FileShare.None).Dispose()
        ' The result is saved under the name of its input.
        Dim dest As String = Directory.CreateDirectory(Path.Combine(App.Folder, "savedNull")).FullName
        Ui(Sub()
               Main.selectedpath2 = dest
               Main.MFileSaveAs.PerformClick()
               Last(Of ZalsaTor.frmHelp)().UxSaveFiles.PerformClick()
           End Sub)
        Assert.Equal(text, File.ReadAllText(Path.Combine(dest, "f0.las")))
    End Sub

    <Fact>
    Public Sub CollectMnemonicsAppendsTheCurveAndParameterLines()
        SelectNew(L20)
        Ui(Sub()
               Main.CollectMnemonicsFromLASFilesToolStripMenuItem.PerformClick()
               Last(Of ZalsaTor.frmCollectCrvMnm)().UxContinue.PerformClick()
           End Sub)
        ' Checked with Contains, since only the lines of this input matter; each description keeps
        ' its own colon after the separators.
        Dim lines As String() = File.ReadAllLines(P("C:\BradeRo\CollectedMnemonics.txt"))
        Assert.Contains("Curve;  ;RHOB.K/M3 ; Bulk density: corrected", lines)
        Assert.Contains("Param;  ;RM.OHMM ; Mud resistivity", lines)
    End Sub

    <Fact>
    Public Sub RemovedFilesLeaveTheListAndFaultyFilesCanBeSaved()
        Dim names As String() = SelectNew(L20, L20W)
        Ui(Sub()
               Main.MViewWellList.PerformClick()
               Dim help As ZalsaTor.frmHelp = Last(Of ZalsaTor.frmHelp)()
               ' Selecting index 0 and removing takes f0 off the list.
               help.ListBox1.SetSelected(0, True)
               help.UxRemove.PerformClick()
           End Sub)
        Assert.Equal({names(1)}, Wells())
        ' A copy of the wrapped file named bad.las is passed straight to SaveFaultyFile, so the
        ' faulty list shows it and saving writes the L20W text to dest.
        File.Copy(names(1), Path.Combine(Path.GetDirectoryName(names(1)), "bad.las"))
        LasFunctions.SaveFaultyFile(Path.Combine(Path.GetDirectoryName(names(1)), "bad.las"))
        Dim dest As String = Directory.CreateDirectory(Path.Combine(App.Folder, "savedFaulty")).FullName
        Ui(Sub()
               Main.ListOfFaultyFilesToolStripMenuItem.PerformClick()
               Dim help As ZalsaTor.frmHelp = Last(Of ZalsaTor.frmHelp)()
               Assert.Contains("bad.las", help.TextBox1.Text)
               Main.selectedpath2 = dest
               help.UxSaveFiles.PerformClick()
           End Sub)
        Assert.Equal(L20W, File.ReadAllText(Path.Combine(dest, "bad.las")))
    End Sub

End Class
