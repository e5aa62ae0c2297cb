Imports BradeRo.SupportObj
Imports BradeRo.SupportObj.HeadInfo

''' <summary>The rules of BradeRo.SupportObj that the jobs rest on.</summary>
Public Class SupportTests

    <Fact>
    Public Sub LineSplittersTakeRealHeaderLinesApart()
        ' Units with dots, a colon in the description, a time value, missing unit, value or colon.
        Dim lines As String() = {"CALI.0.1IN   8.5 : Caliper", "RHOB .K/M3  : Bulk density: corrected",
                                 "TIME.HH:MM 12:30 : Time logged", "NULL. -999.25", "STRT.M 1000:", "VERS.   1.2: CWLS"}
        ' Each line goes through the same chain. LftOfColon cuts off the description and LftOfDot
        ' gives the mnemonic. The text right of the dot is then split at its first space into unit
        ' and value.
        Dim parts = lines.Select(Function(l) {LasFunctions.LftOfDot(LasFunctions.LftOfColon(l)),
                                              LasFunctions.LftOfSpace(LasFunctions.RtOfDot(LasFunctions.LftOfColon(l))),
                                              LasFunctions.RtOfSpace(LasFunctions.RtOfDot(LasFunctions.LftOfColon(l))).Trim,
                                              LasFunctions.RtOfColon(l).Trim}).ToArray()
        ' Only the first dot separates, so the unit 0.1IN keeps its own dot.
        Assert.Equal({"CALI", "0.1IN", "8.5", "Caliper"}, parts(0))
        Assert.Equal({"RHOB", "K/M3", "", "Bulk density: corrected"}, parts(1))
        ' The colons in HH:MM and 12:30 do not cut the line there.
        Assert.Equal({"TIME", "HH:MM", "12:30", "Time logged"}, parts(2))
        ' With no colon the description is empty, and with a space right after the dot the unit is
        ' empty.
        Assert.Equal({"NULL", "", "-999.25", ""}, parts(3))
        Assert.Equal({"STRT", "M", "1000", ""}, parts(4))
        Assert.Equal({"VERS", "", "1.2", "CWLS"}, parts(5))
        ' Spaces around the dot are dropped and the description is left out.
        Assert.Equal("GR.GAPI", LasFunctions.MnemAndUnits("GR  .GAPI  : Gamma"))
        ' Runs of spaces and the trailing tab collapse to single separators.
        Assert.Equal("1000.0 50.0 -999.25", LasFunctions.TrimLine(" 1000.0   50.0  -999.25" & vbTab))
    End Sub

    <Fact>
    Public Sub GetHeadInfo2ReadsEachKindOfLasFile()
        Dim dir As String = Directory.CreateDirectory(Path.Combine(App.Folder, "head")).FullName
        Dim read = Function(text As String)
                       File.WriteAllText(Path.Combine(dir, "h.las"), text)
                       Return GetHeadInfo2(Path.Combine(dir, "h.las"))
                   End Function
        Dim h As HeadInfo = read(L20)
        Assert.Equal({"2.0", "NO", "DEPT.M,GR.GAPI,RHOB.K/M3", "m", "-999.25", "100010200304W500", "42-501-20130-03-00", "ACME OIL"},
                     {h.w_version, h.Wrap, h.Curves, h.w_depth_units, h.NullValue, h.w_uwi, h.w_api, h.w_company_name})
        ' NumCurves is 2 while Curves names three, so the count leaves out the depth curve.
        Assert.Equal({1000.0, 1002.0, 0.5, 1000.0, 2.0}, {h.DepthStart, h.DepthStop, h.DepthStep, h.DataStart, CDbl(h.NumCurves)})
        Assert.False(h.c_SkipFileFlag)
        h = read(L20W)
        Assert.Equal({"YES", "1000"}, {h.Wrap, CStr(h.DataStart)})
        h = read(L12)
        Assert.Equal({"1.2", "ANY OIL COMPANY INC.", "100123401234W500"}, {h.w_version, h.w_company_name, h.w_uwi})
        h = read(L30)
        Assert.Equal({"3.0", ",", "DEPT.M,GR.GAPI"}, {h.w_version, h.w_dlm, h.Curves})
        Assert.False(h.c_SkipFileFlag)
        h = read(LTime)
        Assert.True(h.Time)
        ' Broken: text, no ~A, a start that is not a number, no file.
        Assert.True(read(NotLas).c_SkipFileFlag)
        Assert.True(read(L20.Substring(0, L20.IndexOf("~A"))).c_SkipFileFlag)
        Assert.True(read(L20.Replace("1000.0 : Start", "x : Start")).c_SkipFileFlag)
        Assert.True(GetHeadInfo2(Path.Combine(dir, "none.las")).c_SkipFileFlag)
    End Sub

    <Fact>
    Public Sub SaveLineCAppendsInStepsAndSaveLine2CFlushesTheRest()
        Dim f As String = Path.Combine(App.Folder, "buffered.txt")
        File.WriteAllText(f, "first" & vbCrLf)
        Dim count As Integer = 0, buffer As String = Nothing
        ' After 150 calls on a one-line file, 101 lines are read back: 100 were written and the
        ' other 50 are still held in buffer and count.
        For i As Integer = 1 To 150
            LasFunctions.SaveLineC(f, count, buffer, "line " & i)
        Next
        Assert.Equal(101, File.ReadAllLines(f).Length)
        ' SaveLine2C writes what is held and resets count to 0 and buffer to Nothing, so the pair
        ' can be used again.
        LasFunctions.SaveLine2C(f, count, buffer)
        ' Indexes 1 and 150 show that lines are appended in call order after the existing first
        ' line.
        Assert.Equal({"first", "line 1", "line 150"}, File.ReadAllLines(f).Where(Function(l, i) i = 0 OrElse i = 1 OrElse i = 150).ToArray())
        Assert.Equal(0, count)
        Assert.Null(buffer)
    End Sub

    <Fact>
    Public Sub UpdateWellListDropsTheEntriesMarkedSkipped()
        Dim list As New WellList
        list.ClearWellList()
        ' Three skip marks are tried: the suffixes _file_skipped and file_skipped, and the "file
        ' skipped" text that an error entry carries.
        For Each w As String In {"a.las", "b.las_file_skipped", "c.lasfile_skipped", "...Error: no ~A section...file skipped", "d.las"}
            list.AddWell(w)
        Next
        Assert.True(LasFunctions.UpdateWellList(list))
        Assert.Equal({"a.las", "d.las"}, Wells())
    End Sub

End Class
