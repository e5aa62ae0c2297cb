Imports BradeRo.RoutineObj
Imports BradeRo.SupportObj.HeadInfo

''' <summary>The rules of BradeRo.RoutineObj that the jobs rest on.</summary>
Public Class RoutineTests

    ''' <summary>
    ''' Creates the routine folder under App.Folder when it is missing and overwrites any earlier
    ''' file of the same name, so each test starts from exactly the given text and gets its full
    ''' path back.
    ''' </summary>
    Private Shared Function Write(ByVal name As String, ByVal text As String) As String
        Dim f As String = Path.Combine(Directory.CreateDirectory(Path.Combine(App.Folder, "routine")).FullName, name)
        File.WriteAllText(f, text)
        Return f
    End Function

    ''' <summary>The data lines of a file, each with single spaces.</summary>
    Private Shared Function Data(ByVal file As String) As String()
        ' Only lines after the first ~A line are compared, so header changes never fail a data
        ' assertion. Trim removes outer whitespace only, so inner spacing must already match. A
        ' file with no ~A line gives an empty array.
        Return IO.File.ReadAllLines(file).SkipWhile(Function(l) Not l.StartsWith("~A")).Skip(1).Select(Function(l) l.Trim).ToArray()
    End Function

    <Fact>
    Public Sub UnwrapAndWrapGiveBackTheData()
        Dim wrapped As String = Write("w.las", L20W)
        Dim message As String = Nothing
        ' The result is the path of the new file, or text containing "file skipped" on failure;
        ' message stays Nothing unless something is wrong.
        Dim unwrapped As String = Std.UnwrapFile(wrapped, GetHeadInfo2(wrapped), message)
        Assert.Equal(Data(Write("u.las", L20)), Data(unwrapped))
        Assert.Equal("NO", GetHeadInfo2(unwrapped).Wrap)
        Dim again As String = Std.WrapFile(unwrapped, GetHeadInfo2(unwrapped), message)
        Assert.Equal(Data(wrapped), Data(again))
        Assert.Equal("YES", GetHeadInfo2(again).Wrap)
        Assert.Null(message)
        ' A depth short of values is refused.
        Dim broken As String = Write("b.las", L20W.Replace(" 70.0 2540", " 70.0"))
        Assert.Contains("file skipped", Std.UnwrapFile(broken, GetHeadInfo2(broken), message))
        Assert.Contains("the last depth 1002.0 has fewer than 3 values", message)
    End Sub

    <Fact>
    Public Sub DepthStartStepMendsTheHeaderAndSetsANewStep()
        Dim wrong As String = Write("d.las", L20.Replace("1002.0 : Stop", "1003.0 : Stop").Replace("0.5 : Step", "0.25 : Step"))
        Dim message As String = Nothing
        ' The header claims stop 1003.0 and step 0.25, but the data run from 1000.0 to 1002.0 by
        ' 0.5; the header is rebuilt from the data and each change is logged in message.
        Dim mended As String = Std1.DepthStartStep(wrong, GetHeadInfo2(wrong), message, True, False, "0.25", False, 1, 5)
        Dim h As HeadInfo = GetHeadInfo2(mended)
        Assert.Equal({1000.0, 1002.0, 0.5}, {h.DepthStart, h.DepthStop, h.DepthStep})
        Assert.Equal(" STOP 1003.0 set to 1002.0; STEP 0.25 set to 0.5;", message)
        ' Moving 1001.5 to 1001.6 makes gaps of 0.6 and 0.4, so no single step fits and the step
        ' read back is 0.0.
        Dim irregular As String = Write("i.las", L20.Replace("1001.5 65.0", "1001.6 65.0"))
        Assert.Equal(0.0, GetHeadInfo2(Std1.DepthStartStep(irregular, GetHeadInfo2(irregular), message, True, False, "0.5", False, 1, 5)).DepthStep)
        ' Step 0.25: halfway values, null where a side is null; then text for a step is refused.
        Dim finer As String = Std1.DepthStartStep(mended, h, message, False, True, "0.25", False, 5, 5)
        ' GR at 1001.25 is (60 + 65) / 2 = 62.5 and RHOB at 1000.25 is (2500 + 2510) / 2 = 2505.
        ' Depths 1000.25 and 1000.75 border the null GR at 1000.5, so they stay null. New lines
        ' drop the trailing ".0".
        Assert.Equal({"1000 50 2500", "1000.25 -999.25 2505", "1000.5 -999.25 2510", "1000.75 -999.25 2515", "1001 60 2520", "1001.25 62.5 2525"}, Data(finer).Take(6).ToArray())
        Assert.Equal(0.25, GetHeadInfo2(finer).DepthStep)
        Assert.Contains("file skipped", Std1.DepthStartStep(mended, h, message, False, True, "x", False, 5, 5))
    End Sub

    <Fact>
    Public Sub ExtractLasInterval1KeepsTheBoundsAndRefusesOtherIntervals()
        Dim f As String = Write("x.las", L20)
        Dim h As HeadInfo = GetHeadInfo2(f)
        ' Both bounds are inclusive, and kept lines keep their original text, unlike the resampled
        ' lines above.
        Dim cut As String = Std1.ExtractLasInterval1(f, "1000.5", "1001", h)
        Assert.Equal({"1000.5 -999.25 2510", "1001.0 60.0 2520"}, Data(cut))
        Assert.Equal({1000.5, 1001.0}, {GetHeadInfo2(cut).DepthStart, GetHeadInfo2(cut).DepthStop})
        Assert.Contains("the stop depth is above the start depth", Std1.ExtractLasInterval1(f, "1001", "1000.5", h))
        Assert.StartsWith("no common interval", Std1.ExtractLasInterval1(f, "900", "950", h))
        Assert.Contains("not a number", Std1.ExtractLasInterval1(f, "top", "1001", h))
    End Sub

    <Fact>
    Public Sub WellIdentifiersAreFoundInTheFormsTheCallersMeet()
        Assert.Equal("100010200304W500", Std1.UWI_Wizard1("100/01-02-003-04W5/00"))
        ' With 0 as the second argument, the identifier is found inside a path with underscores
        ' and a lowercase w, and the same sixteen characters come back.
        Assert.Equal("100010200304W500", Std1.UWI_Wizard1("C:\logs\100_01-02-003-04w5_00_gr.las", 0))
        Assert.Equal("200D096H094A1600", Std1.UWI_Wizard1("200/D-096-H/094-A-16/00", 0))
        ' 17 is where the second identifier starts: sixteen characters plus the underscore.
        Assert.Equal("102160200304W500", Std1.UWI_Wizard1("100010200304W500_102160200304W500", 17))
        Assert.Contains("error", Std1.UWI_Wizard1("well 7", 0))
        Assert.Equal("42501201300300", Std1.GetAPIFromFileName("42-501-20130-03-00"))
        Assert.Equal("42501201300000", Std1.GetAPIFromFileName("4250120130"))
        Assert.Contains("Err", Std1.GetAPIFromFileName("no number 12345"))
    End Sub

    <Fact>
    Public Sub Las3ToLas2SplitsTheDataAtTheDelimiterAndLeavesOutOtherSections()
        Dim f As String = Write("3.las", L30)
        Dim message As String = Nothing, desc As String = Nothing
        Dim las2 As String = Std1.Las3ToLas2(f, GetHeadInfo2(f), message, desc)
        Dim h As HeadInfo = GetHeadInfo2(las2)
        ' The LAS 2 result has version 2.0, no wrap and a space delimiter; desc names the sections
        ' that were left out.
        Assert.Equal({"2.0", "NO", " ", "DEPT.M,GR.GAPI"}, {h.w_version, h.Wrap, h.w_dlm, h.Curves})
        Assert.Equal({"1000.0 50.0", "1000.5 -999.25", "1001.0 60.0"}, Data(las2))
        Assert.Equal("~TOPS_DEFINITION,~TOPS_DATA | TOPS_DEFINITION", desc.ToUpper)
        Assert.Contains("not a LAS 3.0 file", Std1.Las3ToLas2(las2, h, message, desc))
    End Sub

End Class
