Imports System.Reflection

''' <summary>
''' Formulas as Sum curves and Math for LAS files evaluate them: frmSumCurve's replaceUnknowns puts
''' the curve and parameter values in and hands the text to Eval3 with EvalFunctions.
''' </summary>
Public Class EvalTests

    ''' <summary>replaceUnknowns on curves GR = 45.2 and NPHI = -0.05, parameter RW = 0.1.</summary>
    Private Function Eval(ByVal equation As String) As String
        ' Builds a throwaway frmSumCurve on the program's thread and calls its private
        ' replaceUnknowns by reflection; Using disposes the form after the call.
        Return Ui(Function()
                      Using form As New ZalsaTor.frmSumCurve
                          Return CStr(GetType(ZalsaTor.frmSumCurve).GetMethod("replaceUnknowns", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form,
                              New Object() {equation, New String() {"GR", "NPHI"}, New String() {"45.2", "-0.05"}, New String() {"RW"}, New Double() {0.1}, "-999.25"}))
                      End Using
                  End Function)
    End Function

    <Fact>
    Public Sub ArithmeticFollowsVisualBasicPrecedence()
        Assert.Equal("0.412721238938053", Eval("18.655 / 'GR'"))
        Assert.Equal("14", Eval("2 + 3 * 4"))
        Assert.Equal("20", Eval("(2 + 3) * 4"))
        ' Exponent binds tighter than negation, so -2 ^ 2 is -(4), and ^ goes left to right: (2 ^
        ' 3) ^ 2 = 64.
        Assert.Equal("-4", Eval("-2 ^ 2"))
        Assert.Equal("64", Eval("2 ^ 3 ^ 2"))
        Assert.Equal("0.25", Eval("2 ^ -2"))
        Assert.Equal("1.5", Eval("7 - 2 - 3.5"))
        Assert.Equal("2", Eval("8 / 2 / 2"))
        ' 1500 * 2 - (-0.05) * 20 = 3000 + 1.
        Assert.Equal("3001", Eval("1.5E+3 * 2 - 'NPHI' * 20"))
    End Sub

    <Fact>
    Public Sub ComparisonsAndLogicGiveTrueOrFalse()
        Assert.Equal("True", Eval("'GR' > 40"))
        Assert.Equal("False", Eval("'GR' = 40"))
        Assert.Equal("True", Eval("'GR' <> 40 And 'NPHI' <= 0"))
        Assert.Equal("False", Eval("True And False"))
        ' not applies to 1 + 1 >= 3, which is False, so the And with 'RW' < 1 is True and the
        ' whole is True.
        Assert.Equal("True", Eval("not 1 + 1 >= 3 and 'RW' < 1 or false"))
    End Sub

    <Fact>
    Public Sub FunctionsAreCalledAndAFaultIsReported()
        ' 2 * 2 + 0.1 - 0.1 * 10 + 1 = 4.1.
        Assert.Equal("4.1", Eval("log10(100) * Sqrt(Abs(-4)) + Min(Max('RW', 0), 1) - 'RW' * Exp(Ln(10)) + 1"))
        Assert.StartsWith("ERROR..math function not recognized..Foo('GR')", Eval("Foo('GR')"))
        Assert.StartsWith("ERROR..", Eval("2 * (3 + "))
    End Sub

End Class
