Imports BradeRo.SupportObj
Imports BradeRo.SupportObj.HeadInfo

''' <summary>
''' The jobs from their menu items: text to LAS, curves, intervals, steps, index,
''' renaming and Rm/Rmf.
''' </summary>
Public Class CurveJobTests

    ''' <summary>The header the program read back from the one result.</summary>
    Private Shared Function Head() As HeadInfo
        ' Single fails the test unless exactly one file is on the list; GetHeadInfo2 parses that
        ' file's header.
        Return GetHeadInfo2(Wells().Single())
    End Function

    <Fact>
    Public Sub TextToLasTakesTheHeaderFromTheFileNameOrADonorFile()
        ' The first line holds start, stop and step, then come mnemonics, units and the rows; Crlf
        ' gives the literal Windows line endings, and 6.0E+03 checks that exponent notation is
        ' read.
        Dim text As String = Crlf("1000 1001 0.5
DEPT GR RHOB
M GAPI K/M3
1000 50 2500
1000.5 55 2510
1001 6.0E+03 2520
")
        ' The donor is an L20 file; its path is kept for the second pass, where its well header is
        ' applied.
        Dim donor As String = SelectNew(L20)(0)
        ' Without a donor the company is na and the UWI is the file stem f0; with one, both come
        ' from L20: ACME OIL and 100010200304W500.
        For Each useDonor As Boolean In {False, True}
            SelectNew(text)
            Messages.Clear()
            Ui(Sub()
                   Main.ConvertTextToLAS20FilesToolStripMenuItem.PerformClick()
                   Dim f As ZalsaTor.frmToolsASCII2LAS = Last(Of ZalsaTor.frmToolsASCII2LAS)()
                   f.uxRadApplyToAll.Checked = useDonor
                   If useDonor Then f.uxHeaderSource.Text = donor
                   f.cmdContinue.PerformClick()
                   ' The conversion runs on the program's thread; showing lbl1 is its last step.
                   Assert.True(f.lbl1.Visible)
               End Sub)
            Assert.Equal({"Done"}, Messages)
            Assert.Equal("f0.las", LasFunctions.FileNameWExt(Wells().Single()))
            Dim h As HeadInfo = Head()
            ' Curves pairs each mnemonic with its unit from the second and third lines, and start,
            ' stop and step come from the first.
            Assert.Equal({"DEPT.M,GR.GAPI,RHOB.K/M3", "1000", "1001", "0.5"}, {h.Curves, h.strStart, h.strStop, CStr(h.DepthStep)})
            Assert.Equal(If(useDonor, "ACME OIL", "na"), h.w_company_name)
            Assert.Equal(If(useDonor, "100010200304W500", "f0"), h.w_uwi)
            Assert.Matches("1000\.5\s+55\s+2510", Result())
            ' 6.0E+03 is written back as 6000.
            Assert.Matches("1001\s+6000\s+2520", Result())
        Next
    End Sub

    <Fact>
    Public Sub ExtractCurvesByTableOnSeveralFilesAndDirectlyOnOne()
        SelectNew(L20, L20W)
        Ui(Sub()
               Main.ExtractCurvesFromAnLASFileToolStripMenuItem.PerformClick()
               Dim f As ZalsaTor.frmChangeLasCurveMnm = Last(Of ZalsaTor.frmChangeLasCurveMnm)()
               ' A table of RHOB alone keeps the depth and RHOB in both files.
               f.uxScript.Text = "RHOB"
               f.Button1.PerformClick()
           End Sub)
        For Each w As String In Wells()
            Dim h As HeadInfo = GetHeadInfo2(w)
            Assert.Equal("DEPT.M,RHOB.K/M3", h.Curves)
            ' In the wrapped file each continuation line starts with a space, so turning
            ' CRLF-space into a space lets one pattern match depth 1000.5 and its RHOB 2510 in
            ' both files.
            Assert.Matches("1000.5\s+2510", File.ReadAllText(w).Replace(vbCrLf & " ", " "))
        Next
        ' The second file was the wrapped input and stays wrapped.
        Assert.Equal("YES", GetHeadInfo2(Wells()(1)).Wrap)
        SelectNew(L20)
        Ui(Sub()
               Main.ExtractCurvesFromAnLASFileToolStripMenuItem.PerformClick()
               Last(Of ZalsaTor.frmChangeLasCurveMnm)().uxDirect.PerformClick()
               Dim f As ZalsaTor.frmExtractCurves = Last(Of ZalsaTor.frmExtractCurves)()
               ' The first possible curve is GR, as the result shows; selecting it and continuing
               ' keeps DEPT and GR.
               f.lstPossibleCrvs.SetSelected(0, True)
               f.cmdSelect.PerformClick()
               f.uxContinue.PerformClick()
           End Sub)
        Assert.Equal("DEPT.M,GR.GAPI", Head().Curves)
        ' The null at 1000.5 stays -999.25 and RHOB is gone from each row.
        Assert.Matches("1000.5\s+-999.25\s*\r\n1001.0\s+60.0", Result())
    End Sub

    <Fact>
    Public Sub RemoveCurvesFromAWrappedFileKeepsItWrappedAndCleansTheTempFolder()
        SelectNew(L20W)
        ' The count before the job is the base for the check at the end, since the temp folder is
        ' shared with the other tests.
        Dim before As Integer = Directory.GetFiles(P(LasFunctions.TempFolder), "*", SearchOption.AllDirectories).Length
        Try
            Ui(Sub()
                   ' flgReduceTemp is turned off again in Finally, so a failure here cannot leave
                   ' it set for later tests.
                   Main.flgReduceTemp = True
                   Main.RemoveCurvesFromAnLASFileToolStripMenuItem.PerformClick()
                   Dim f As ZalsaTor.frmChangeLasCurveMnm = Last(Of ZalsaTor.frmChangeLasCurveMnm)()
                   ' The entry rho? removes RHOB, as the curve check below shows.
                   f.uxTablePath.Text = "rho?, NONE"
                   f.Button1.PerformClick()
               End Sub)
        Finally
            Ui(Sub() Main.flgReduceTemp = False)
        End Try
        Dim h As HeadInfo = Head()
        Assert.Equal({"DEPT.M,GR.GAPI", "YES"}, {h.Curves, h.Wrap})
        ' Wrapped output puts each depth on its own line and the GR value, here the null, on the
        ' next.
        Assert.Matches("1000.5\s*\r\n\s*-999.25\s*\r\n1001.0", Result())
        ' Unwrapped, stripped and wrapped copies were made on the way; only the result is left.
        Assert.Equal(before + 1, Directory.GetFiles(P(LasFunctions.TempFolder), "*", SearchOption.AllDirectories).Length)
    End Sub

    <Fact>
    Public Sub ChangeCurveMnemonicsWithALookUpTable()
        SelectNew(L20)
        Ui(Sub()
               Main.ChangeCurveMnemonicsToolStripMenuItem.PerformClick()
               Dim f As ZalsaTor.frmChangeLasCurveMnm = Last(Of ZalsaTor.frmChangeLasCurveMnm)()
               ' Each table line gives the new name first, then the old names it replaces: GR
               ' becomes GAMMA and RHOB becomes DEN, with their units kept.
               f.uxScript.Text = "GAMMA GR GRC" & vbCrLf & "DEN RHOB"
               f.Button1.PerformClick()
           End Sub)
        Assert.Equal("DEPT.M,GAMMA.GAPI,DEN.K/M3", Head().Curves)
    End Sub

    <Fact>
    Public Sub ExtractAnIntervalFromEachFileAndRefuseAStopAboveTheStart()
        ' Each case is start, stop and the number of files expected to remain: 1000.5 to 1001.5
        ' keeps both, a stop shallower than the start keeps none, and 3000 to 3001, past the data,
        ' keeps none.
        For Each c As String() In {({"1000.5", "1001.5", "2"}), ({"1001.5", "1000.5", "0"}), ({"3000", "3001", "0"})}
            SelectNew(L20, L20W)
            Ui(Sub()
                   Main.ExtractADepthIntervalFromLASFileToolStripMenuItem.PerformClick()
                   Dim f As ZalsaTor.frmExtractLasInterval = Last(Of ZalsaTor.frmExtractLasInterval)()
                   f.uxStart.Text = c(0)
                   f.uxStop.Text = c(1)
                   f.uxDoAll.Checked = True
                   f.uxContinue.PerformClick()
               End Sub)
            ' Files whose interval is refused or empty leave the list, so the loop below runs only
            ' in the first case.
            Assert.Equal(CInt(c(2)), Wells().Length)
            For Each w As String In Wells()
                Dim h As HeadInfo = GetHeadInfo2(w)
                Assert.Equal({1000.5, 1001.5}, {h.DepthStart, h.DepthStop})
                ' After ~A only rows start with 10, and wrapped continuation lines start with a
                ' space, so each file counts the three depths 1000.5, 1001.0 and 1001.5.
                Assert.Equal(3, File.ReadAllLines(w).SkipWhile(Function(l) Not l.StartsWith("~A")).Count(Function(l) l.StartsWith("10")))
            Next
        Next
        SelectNew(L20)
        Ui(Sub()
               Main.ExtractADepthIntervalFromLASFileToolStripMenuItem.PerformClick()
               Dim f As ZalsaTor.frmExtractLasInterval = Last(Of ZalsaTor.frmExtractLasInterval)()
               ' With only a stop given and uxDoAll left clear, the one file keeps its start,
               ' 1000.0, and ends at 1001.
               f.uxStop.Text = "1001"
               f.uxContinue.PerformClick()
           End Sub)
        Assert.Equal({1000.0, 1001.0}, {Head().DepthStart, Head().DepthStop})
        ' With both boxes empty, each file keeps its own depths.
        SelectNew(L12, L20)
        Ui(Sub()
               Main.ExtractADepthIntervalFromLASFileToolStripMenuItem.PerformClick()
               Dim f As ZalsaTor.frmExtractLasInterval = Last(Of ZalsaTor.frmExtractLasInterval)()
               f.uxDoAll.Checked = True
               f.uxContinue.PerformClick()
           End Sub)
        ' L12 keeps its stop of 1000.5 and L20 its 1002.0.
        Assert.Equal({1000.5, 1002.0}, Wells().Select(Function(w) GetHeadInfo2(w).DepthStop))
    End Sub

    <Fact>
    Public Sub DownsampleToANewStep()
        ' A blank line ends the data section. A header step of 0 (irregular sampling) is resampled too.
        For Each input As String In {L20 & vbCrLf, L20.Replace("STEP.M   0.5", "STEP.M   0")}
            SelectNew(input)
            Ui(Sub()
                   Main.ResampleLAS30FilesToolStripMenuItem.PerformClick()
                   Dim f As ZalsaTor.frmMiberixFilters = Last(Of ZalsaTor.frmMiberixFilters)()
                   f.txtDeptStep.Text = "1"
                   f.uxExecute.PerformClick()
               End Sub)
            ' The first output depth is one step past the start; each value is the mean of the rows
            ' the new step covers, or, with no header step, the value at the new depth.
            Assert.Equal({1001.0, 1002.0, 1.0}, {Head().DepthStart, Head().DepthStop, Head().DepthStep})
            ' With step 0.5 the last row averages 1001.5 and 1002.0: GR (65 + 70) / 2 = 67.5 and
            ' RHOB (2530 + 2540) / 2 = 2535; with step 0 it takes the values at 1002, 70 and 2540.
            ' The $ anchor shows nothing follows that row.
            Assert.Matches(If(input.Contains("STEP.M   0.5"), "\r\n1002\s+67.50*\s+2535.0*\s*\r\n$", "\r\n1002\s+70.0*\s+2540.0*\s*\r\n$"), Result())
        Next
    End Sub

    <Fact>
    Public Sub IndexCurveIsAddedOrAnotherCurveTakenAsIndexWithANewStep()
        SelectNew(LTime)
        Ui(Sub()
               Main.IndexCurveToolStripMenuItem.PerformClick()
               Dim f As ZalsaTor.frmChangeIndexCurve = Last(Of ZalsaTor.frmChangeIndexCurve)()
               ' Adding an index puts INDEX.NA before the other curves; the row at time 2 gets
               ' index 2.
               f.RdBtnAddIndex.Checked = True
               f.UxExecute.PerformClick()
           End Sub)
        Assert.Equal("INDEX.NA,TIME.S,DEPT.M,GR.GAPI", Head().Curves)
        Assert.Matches("\r\n2\s+2\s+1001.7\s+60", Result())
        ' The first form is closed before the second run opens its own.
        Ui(Sub() Last(Of ZalsaTor.frmChangeIndexCurve)().UxClose.PerformClick())
        ' A blank line ends the data section.
        SelectNew(LTime & vbCrLf)
        Ui(Sub()
               Main.IndexCurveToolStripMenuItem.PerformClick()
               Dim f As ZalsaTor.frmChangeIndexCurve = Last(Of ZalsaTor.frmChangeIndexCurve)()
               f.RdBtnSelectIndex.Checked = True
               ' Index 1 of the possible curves is DEPT, as the new DEPTH.M curve shows.
               f.UxPossibleCrvs.SelectedIndex = 1
               f.UxNewStep.Text = "0.5"
               f.UxExecute.PerformClick()
           End Sub)
        Dim h As HeadInfo = Head()
        ' The depths run from 1000.2 to 1001.7, and the step 0.5 gives the whole steps inside that
        ' range: 1000.5, 1001.0 and 1001.5.
        Assert.Equal({"DEPTH.M,TIME.S,DEPT.M,GR.GAPI", "1000.5", "1001.5", "0.5"}, {h.Curves, h.strStart, h.strStop, CStr(h.DepthStep)})
    End Sub

    <Fact>
    Public Sub RenameFilesToTheirUwiOrApi()
        For Each id As String In {"UWI", "API"}
            ' Names that no earlier test gave, so both results get one temp folder, as after a start.
            Dim names As String() = SelectNew(L20, L20W)
            ' f0.las becomes f0UWI.las and so on; the files are moved on disk and then put on the
            ' list through frmFileOpen.
            Dim fresh As String() = names.Select(Function(n) n.Replace(".las", id & ".las")).ToArray()
            For i As Integer = 0 To 1 : File.Move(names(i), fresh(i)) : Next
            Ui(Sub()
                   Last(Of ZalsaTor.frmFileOpen)().SelectFiles(fresh)
                   Main.UxWellIdButton.SelectedItem = id
                   Main.RenameLASFilesToUWIAPIToolStripMenuItem.PerformClick()
                   Last(Of ZalsaTor.frmCollectCrvMnm)().UxContinue.PerformClick()
                   ' The identifier goes back to UWI so later tests find it there again.
                   Main.UxWellIdButton.SelectedItem = "UWI"
               End Sub)
            ' Both inputs carry the same UWI and API, so the second file gets the suffix _1.
            Dim name As String = If(id = "UWI", "100010200304W500", "42-501-20130-03-00")
            Assert.Equal({name & ".las", name & "_1.las"}, Wells().Select(Function(w) LasFunctions.FileNameWExt(w)).ToArray())
        Next
    End Sub

    <Fact>
    Public Sub CollectRmAndRmfToTheTextFileAndAsCurves()
        Dim collected As String = P("C:\BradeRo\CollectedRmfData.txt")
        ' Counts only this exact line, or 0 when the file is missing; the file keeps lines from
        ' earlier runs, so the check compares against the count taken before.
        Dim count = Function() If(File.Exists(collected), File.ReadAllLines(collected).Count(Function(l) l = "100010200304W500 RMF=0.5 RM=1.2"), 0)
        Dim before As Integer = count()
        ' The second file is not LAS: it is skipped and adds no line.
        SelectNew(L20, NotLas)
        Ui(Sub()
               Main.CollectRmfDataFromLASFilesToolStripMenuItem.PerformClick()
               Last(Of ZalsaTor.frmCollectCrvMnm)().UxContinue.PerformClick()
           End Sub)
        Assert.Equal(before + 1, count())
        ' A file with the Rmf value alone gets that one curve.
        For Each input As String In {L20, L20.Replace("RM  .OHMM  1.2 : Mud resistivity" & vbCrLf, "")}
            SelectNew(input)
            Ui(Sub()
                   Main.CollectRmfDataFromLASFilesToolStripMenuItem.PerformClick()
                   Dim f As ZalsaTor.frmCollectCrvMnm = Last(Of ZalsaTor.frmCollectCrvMnm)()
                   ' With Radio2 the values become curves: L20 gets RMF 0.5 and RM 1.2 on its last
                   ' row, and the copy without its RM line gets RMF alone.
                   f.Radio2.Checked = True
                   f.UxContinue.PerformClick()
               End Sub)
            Assert.Equal(If(input = L20, "DEPT.M,RMF.OHMM,RM.OHMM", "DEPT.M,RMF.OHMM"), Head().Curves)
            Assert.Matches(If(input = L20, "1002.0\s+0.5\s+1.2", "1002.0\s+0.5\s*\r\n"), Result())
        Next
    End Sub

End Class
