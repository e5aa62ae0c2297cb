Imports BradeRo.SupportObj

''' <summary>Merge LAS 2.0 files and Pason csv time based files to LAS.</summary>
Public Class MergeAndCsvTests

    ''' <summary>
    ''' Three rows ten seconds apart. The empty WOB value in the second row is written as the null
    ''' -999.25.
    ''' </summary>
    Private Const Csv As String = "DateTime,DEPTH,WOB Avg" & vbCrLf & "yyyy-mm-dd hh:mm:ss,m,klb" & vbCrLf &
        "2020-01-01 10:00:00,1000.2,50" & vbCrLf & "2020-01-01 10:00:10,1000.4," & vbCrLf & "2020-01-01 10:00:20,1000.6,52" & vbCrLf

    ''' <summary>A LAS 2.0 file with null -9999, a depth curve in unit and one more curve.</summary>
    Private Shared Function Las(ByVal unit As String, ByVal curve As String, ByVal ParamArray rows() As String) As String
        ' Every pipe becomes CR LF. STRT, STOP and STEP are all 0, so any range in the output has
        ' to come from the data rows.
        Return ("~V|VERS. 2.0 :|WRAP. NO :|~W|STRT." & unit & " 0 :|STOP." & unit & " 0 :|STEP." & unit & " 0 :|NULL. -9999 :|~C|DEPT." & unit & " :|" &
            curve & " : c|~A|" & String.Join("|", rows) & "|").Replace("|", vbCrLf)
    End Function

    ''' <summary>The lines of the one file of the active list, trimmed, and its data lines.</summary>
    Private Shared Function Lines() As String()
        ' Lines go through LasFunctions.TrimLine, so the expected strings in these tests are
        ' written in its output form.
        Return File.ReadAllLines(Wells().Single()).Select(AddressOf LasFunctions.TrimLine).ToArray()
    End Function

    Private Shared Function Data() As String()
        ' Data starts after the first ~A or ~Log_Data line, so the same helper reads both LAS 2.0
        ' and LAS 3.0 output.
        Return Lines().SkipWhile(Function(l) Not (l.StartsWith("~A") Or l.StartsWith("~Log_Data"))).Skip(1).ToArray()
    End Function

    Private Shared Sub Merge(ByVal multi As Boolean)
        Ui(Sub()
               Main.MergeLASFilesToolStripMenuItem.PerformClick()
               Last(Of ZalsaTor.frmMergeLasFiles)().uxMultiFile.Checked = multi
               Last(Of ZalsaTor.frmMergeLasFiles)().uxContinue.PerformClick()
           End Sub)
    End Sub

    Private Shared Sub Convert(ByVal las30 As Boolean)
        Ui(Sub()
               Main.ConvertPasonCsvTimeBasedFilesToLAS20LAS30ToolStripMenuItem.PerformClick()
               Last(Of ZalsaTor.frmToolsCsvTime2LAS)().uxLas30.Checked = las30
               Last(Of ZalsaTor.frmToolsCsvTime2LAS)().uxContinue.PerformClick()
           End Sub)
    End Sub

    <Fact>
    Public Sub MergeTheFirstTwoFilesOnTheUnionOfTheirDepths()
        ' multi is False, so only the first two files are merged. The SP file is left out, and the
        ' curves end at NPHI.
        SelectNew(L20, Las("M", "NPHI.V/V", "1001.0 0.2", "1001.5 -9999", "1003.0 0.3"), Las("M", "SP.MV", "1000.0 7"))
        Merge(False)
        Assert.Equal("C:\BradeRo\Merge2", Path.GetDirectoryName(Wells()(0)))
        Assert.Equal({"DEPT.M : Depth", "GR .GAPI : Gamma ray", "RHOB.K/M3 : Bulk density: corrected", "NPHI.V/V : c", "~PARAMETER INFORMATION"},
                     Lines().SkipWhile(Function(l) l <> "~CURVE INFORMATION").Skip(1).Take(5).ToArray())
        ' The merged depths jump from 1002.0 to 1003.0, which gives STEP 0. The evenly spaced
        ' merge below gets 0.5.
        Assert.Equal({"STRT.M 1000.0 : Start depth", "STOP.M 1003.0 : Stop depth", "STEP.M 0 : Step"}, Lines().Skip(4).Take(3).ToArray())
        ' The depths are the union of both files. A depth found in only one file gets -999.25 in
        ' the other file's columns, and NPHI's -9999 at 1001.5 is also written as -999.25.
        Assert.Equal({"1000.0 50.0 2500 -999.25", "1000.5 -999.25 2510 -999.25", "1001.0 60.0 2520 0.2", "1001.5 65.0 2530 -999.25",
                      "1002.0 70.0 2540 -999.25", "1003.0 -999.25 -999.25 0.3"}, Data())
    End Sub

    <Fact>
    Public Sub MergeAllFilesWithMultiFile()
        SelectNew(L20, Las("M", "NPHI.V/V", "1001.0 0.2"), Las("M", "SP.MV", "999.5 -9999", "1000.0 7"))
        Merge(True)
        Assert.Contains("STEP.M 0.5 : Step", Lines())
        ' SP's 999.5 row moves the start earlier, and its -9999 becomes -999.25. SP's 7 lands at
        ' 1000.0 in the last column.
        Assert.Equal({"999.5 -999.25 -999.25 -999.25 -999.25", "1000.0 50.0 2500 -999.25 7", "1000.5 -999.25 2510 -999.25 -999.25",
                      "1001.0 60.0 2520 0.2 -999.25"}, Data().Take(4).ToArray())
    End Sub

    <Fact>
    Public Sub MergeRefusesAnEmptyListAndFilesOfTheWrongKind()
        Messages.Clear()
        ' The list is emptied first, so the merge meets the empty-list refusal.
        Ui(Sub() Call New WellList().ClearWellList())
        Merge(True)
        Assert.Contains("No files in active file list!", Messages)
        Dim feet As String = Las("FT", "NPHI.V/V", "3280.0 0.2")
        ' Only the L20 file merges. Three files are logged as not unwrapped LAS 2.0, and the feet
        ' file is moved unchanged to the faulty folder because its depth unit differs.
        SelectNew(L30, L20W, NotLas, L20, feet)
        Merge(True)
        Assert.Equal({"1000.0 50.0 2500", "1002.0 70.0 2540"}, {Data()(0), Data()(4)})
        Assert.Equal(feet, File.ReadAllText(Path.Combine(P(LasFunctions.FaultyFolder), "f4.las")))
        Dim log As String = File.ReadAllText(P(LasFunctions.LogFile))
        ' Only the log after the last merge heading is read, so entries from earlier runs are not
        ' counted.
        log = log.Substring(log.LastIndexOf("Merge LAS 2.0 files"))
        Assert.Equal(3, Split(log, "not an unwrapped LAS 2.0 file").Length - 1)
        Assert.Contains("depth units differ", log)
    End Sub

    <Fact>
    Public Sub CsvToLas20GivesSecondsFromTheFirstTimeStamp()
        SelectNew(Csv)
        Convert(False)
        ' The index is seconds from the first time stamp: 10:00:00, 10:00:10 and 10:00:20 give 0,
        ' 10 and 20, hence STRT 0, STOP 20 and STEP 10.
        Assert.Equal({"STRT.S 0 :Start time", "STOP.S 20 :Stop time", "STEP.S 10 :Step"}, Lines().Skip(4).Take(3).ToArray())
        Assert.Contains("TIME.S :Seconds from 2020-01-01 10:00:00", Lines())
        ' The space in the column name becomes an underscore in the mnemonic, while the
        ' description keeps the original name.
        Assert.Contains("WOB_Avg.klb :WOB Avg", Lines())
        Assert.Equal({"0 1000.2 50", "10 1000.4 -999.25", "20 1000.6 52"}, Data())
        Dim h As HeadInfo.HeadInfo = HeadInfo.GetHeadInfo2(Wells()(0))
        Assert.False(h.c_SkipFileFlag)
        Assert.True(h.Time)
    End Sub

    <Fact>
    Public Sub CsvToLas30KeepsTheTimeStamps()
        SelectNew(Csv)
        Convert(True)
        Assert.Contains("DLM . COMMA :Delimiting character between data columns", Lines())
        ' LAS 3.0 keeps the raw stamps as a string index with comma delimiters, so strStop is the
        ' last stamp itself.
        Assert.Equal({"2020-01-01 10:00:00,1000.2,50", "2020-01-01 10:00:10,1000.4,-999.25", "2020-01-01 10:00:20,1000.6,52"}, Data())
        Dim h As HeadInfo.HeadInfo = HeadInfo.GetHeadInfo2(Wells()(0))
        Assert.False(h.c_SkipFileFlag)
        Assert.True(h.w_indexIsString)
        Assert.Equal("2020-01-01 10:00:20", h.strStop)
    End Sub

    <Fact>
    Public Sub CsvTimeStampsAcrossMidnightAndFilesOfTheWrongKind()
        Messages.Clear()
        Ui(Sub() Call New WellList().ClearWellList())
        Convert(False)
        Assert.Contains("No files in active file list!", Messages)
        ' 23:59:50 to 00:00:00.5 across midnight is 10.5 s, and 00:01:00 is 70 s from the start.
        ' The uneven steps give STEP 0.
        Dim uneven As String = Csv.Replace("2020-01-01 10:00:00", "2019-12-31 23:59:50").Replace("10:00:10", "00:00:00.5").Replace("10:00:20", "00:01:00")
        SelectNew(uneven, L20, Csv.Replace("10:00:10", "ten past"))
        Convert(False)
        Assert.Contains("STEP.S 0 :Step", Lines())
        Assert.Equal({"0", "10.5", "70"}, Data().Select(Function(l) l.Split(" "c)(0)).ToArray())
        Assert.Contains("line 4 is not a time stamp", File.ReadAllText(P(LasFunctions.LogFile)))
        Assert.Contains(Messages, Function(m) m.StartsWith("Done...Errors were encountered"))
    End Sub

End Class
