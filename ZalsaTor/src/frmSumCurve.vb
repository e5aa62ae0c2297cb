Imports System.Data
Imports System.IO


Public Class frmSumCurve

    Public Sub New()
        InitializeComponent()
        AddHandler uxContinue.Click, AddressOf uxContinue_Click
    End Sub

    Private Sub frmSumCurve_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Label9.Text = "This routine calculates the running sum of a curve or " _
                    & "the running sum of a curve mulitplied by the depth step," & vbCrLf & _
                    " This process is useful to generate values such as porosity-feet, or hydrocarbon metres." & vbCrLf & _
                    " or time when used with on a interval travel time curve." & vbCrLf & _
                    " The sum curves are included in the resulting LAS files." & vbCrLf & _
                    " The final values of the sum curves are also posted in a text file at 'C:\BradeRo\Output'."


        'Add items like '<','>','=' etc to Dropdown box.
        Call uxCrv1Option.Items.Add(" = ")
        Call uxCrv1Option.Items.Add(" > ")
        Call uxCrv1Option.Items.Add(" < ")
        uxCrv1Option.Text = " = "

        Call uxCrv2Option.Items.Add(" = ")
        Call uxCrv2Option.Items.Add(" > ")
        Call uxCrv2Option.Items.Add(" < ")
        uxCrv2Option.Text = " = "

        If uxRadSum.Checked = True Then
            uxCrv1SumName.Text = "SUM_" & uxCrv1ToSum.Text
        Else
            uxCrv1SumName.Text = "SUM_" & uxCrv1ToSum.Text & "xStep"
        End If
        uxContinue.Select()


    End Sub

    ''' <summary>
    ''' A single handler covers both radio buttons, because checking either one changes the Checked
    ''' state of this one.
    ''' </summary>
    Private Sub uxRadSumxStep_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxRadSumxStep.CheckedChanged

        If uxRadSum.Checked = True Then
            uxCrv1SumName.Text = "SUM_" & uxCrv1ToSum.Text
            uxCrv2SumName.Text = "SUM_" & uxCrv2ToSum.Text
        Else
            uxCrv1SumName.Text = "SUM_" & uxCrv1ToSum.Text & "xStep"
            uxCrv2SumName.Text = "SUM_" & uxCrv2ToSum.Text & "xStep"
        End If
    End Sub

    Private Sub uxCrv1ToSum_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxCrv1ToSum.TextChanged
        If uxRadSum.Checked = True Then
            uxCrv1SumName.Text = "SUM_" & uxCrv1ToSum.Text
        Else
            uxCrv1SumName.Text = "SUM_" & uxCrv1ToSum.Text & "xStep"
        End If
    End Sub

    Private Sub uxCrv2ToSum_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxCrv2ToSum.TextChanged
        If uxRadSum.Checked = True Then
            uxCrv2SumName.Text = "SUM_" & uxCrv2ToSum.Text
        Else
            ' In xStep mode, emptying the second curve keeps the previous sum name.
            If uxCrv2ToSum.Text = Nothing Then
            Else
                uxCrv2SumName.Text = "SUM_" & uxCrv2ToSum.Text & "xStep"
            End If
        End If
    End Sub

 
    Private Function replaceUnknowns(ByVal eqRt As String, ByVal crvMn() As String, ByVal A1() As String, _
                               ByVal paraMnem() As String, ByVal paraVal() As Double, ByVal nullValue As String) As String

        'Purpose:  To replace all unknows in the equation with corresponding values.
        '          This could be a log mnemonic, parameter, or variable  (Meabe check the array sizes first)
        'Accepts:  eqRt(0) - Equation
        '          crvMn() - Curve mnemonic array
        '          A1() - Curve value array
        '          paraMnem() - Parameter mnemonic array
        '          paraVal() - Parameter value array
        'Returns:  A equation str().
        'Limtation: Will not work for recursive equations.
        Dim tmp() As String
        Dim eqTmp As String
        Dim eqAl As String
        Dim indx As Integer   'arrya index
        Dim indx_p As Integer   'parameter index
        Dim strSplGrp As Eval3.opCode 'used for calculating alphanumeric strings within the equation. ie 13.676-GR
        Dim tmpEqRt As String
        Dim vL As Double
        Const enUS As String = "en-US"
        Dim cInfo As Globalization.CultureInfo = Globalization.CultureInfo.CreateSpecificCulture(enUS)
        ' This sets the culture of the calling thread and leaves it set after return, so '.' is
        ' the decimal separator for the parser and for later formatting on this thread.
        Threading.Thread.CurrentThread.CurrentCulture = cInfo
        Dim prsr As New Eval3.Evaluator(Eval3.eParserSyntax.Vb, False)
        prsr.AddEnvironmentFunctions(New EvalFunctions)
        '18.655 / GR  code sample for using strSplGrp


        Try  'avoid any silly syntax errors
            tmpEqRt = eqRt
WhileTry:
            Do While True
                ' Names to substitute are wrapped in single quotes. Only the first quote splits,
                ' so tmp(0) is literal text and tmp(1) starts with a name. For "18.655 / 'GR'",
                ' tmp(0) is "18.655 / " and tmp(1) is "GR'".
                tmp = Split(eqRt, "'", 2)
                ' eqTmp starts as Nothing, which concatenates as an empty string, so the
                ' substituted text builds up from the left.
                eqTmp = eqTmp & tmp(0)

                If UBound(tmp) > 0 Then
                    eqRt = tmp(1)
                Else
                    eqTmp = prsr.Parse(eqTmp).value.ToString
                    ' A result in exponent form is rewritten as fixed point with five decimals.
                    ' "N5" also inserts group separators, so 1.2345E+3 becomes "1,234.50000".
                    If eqTmp Like "*E*" Then
                        If Double.TryParse(eqTmp, Globalization.NumberStyles.Float, New Globalization.CultureInfo(enUS), vL) Then
                            eqTmp = Math.Round(Double.Parse(eqTmp, Globalization.NumberStyles.Float), 5).ToString("N5")
                        Else
                            ' An exponent-form result that cannot be read as a number gives
                            ' Nothing.
                            eqTmp = Nothing
                        End If

                    End If
                    replaceUnknowns = eqTmp
                    Exit Function


                End If

                'eqRt needs to be split in this section.
                'at this point eqrt = " GR) + NPHI * 3"  providing splitting occured!
                tmp = Split(eqRt, "'", 2)
                eqAl = tmp(0)
                eqAl = eqAl.ToLower
                eqRt = tmp(1)

                For indx = 0 To UBound(crvMn)

                    ' This lowercases the caller's mnemonic array in place, and resetValues relies
                    ' on comparing against the lowercased names.
                    crvMn(indx) = crvMn(indx).ToLower

                    If eqAl = crvMn(indx) Then
                        'on getting the index of the log array then
                        'take a look to see if it is what u really want, make sure the value is not null

                        If A1(indx) = nullValue OrElse Val(Replace(A1(indx), ",", "")) = Val(nullValue) Then
                            replaceUnknowns = nullValue  '-999.25
                            Exit Function
                        Else
                            ' Group separators from "N5" values would break the parser, so
                            ' "1,234.50000" is passed on as "1234.50000".
                            A1(indx) = Replace(A1(indx), ",", "")
                            eqTmp = eqTmp & A1(indx)
                            ' The name was the last token, so the equation is complete and gets
                            ' evaluated now.
                            If tmp(1) = vbNullString Then
                                eqTmp = prsr.Parse(eqTmp).value.ToString
                                replaceUnknowns = eqTmp
                                Exit Function
                            Else
                                ' Restarts the loop with the rest of the equation, after the
                                ' closing quote.
                                GoTo WhileTry
                            End If
                        End If

                    End If

                Next indx

                For indx_p = 0 To UBound(paraMnem)
                    If eqAl = paraMnem(indx_p).ToLower Then
                        'on getting the index of the log array then
                        'take a look to see if it is what u really want, make sure the value is not null
                        If paraVal(indx_p) = Val(nullValue) Then
                            replaceUnknowns = nullValue  '-999.25
                            Exit Function
                        Else
                            eqTmp = eqTmp & CStr(paraVal(indx_p))
                            If tmp(1) = vbNullString Then
                                eqTmp = prsr.Parse(eqTmp).value.ToString
                                replaceUnknowns = eqTmp
                                Exit Function
                            Else
                                GoTo WhileTry
                            End If


                        End If
                    End If
                Next indx_p
                ' A quoted name matching no curve and no parameter ends the loop and falls through
                ' to the error string, which reports the unmatched name.
                Exit Do
            Loop


            'if the file doesn't contain the unkown value then show dialogue to user
            'so far returns nothing--- means error so replace does
            'returns equationRt as it is unchanged...


        Catch excpt As Exception
            replaceUnknowns = "ERROR..math function not recognized.." & tmpEqRt & _
            "..or no value found for ...'" & eqAl & "'.." & Err.Description
            Exit Function
        End Try
        replaceUnknowns = "ERROR..math function not recognized.." & tmpEqRt & _
            "..or no value found for ...'" & eqAl & "'.." & Err.Description
        Exit Function
    End Function

    Private Sub resetValues(ByVal mnem As String, ByVal eqRt As String, ByVal crvMn() As String, ByRef A1() As String)


        Dim I As Integer
        Dim vL As Double = 0


        ' Val reads only the leading number and ignores culture. An "ERROR.." result gives 0, and
        ' "12.3456789" is stored as "12.34568".
        vL = Math.Round(Val(eqRt), 5)

        For I = 0 To UBound(crvMn)
            ' mnem is trimmed but not lowercased, so it must already be lowercase to match.
            If mnem.Trim = crvMn(I).ToLower Then
                A1(I) = vL.ToString("N5")
                Exit For
            End If
        Next

    End Sub
    Private Sub uxCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxCancel.Click
        Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim vidStr As String
        vidStr = "https://www.youtube.com/watch?v=NvGP-gD5zFU"
        Process.Start(vidStr)

    End Sub
End Class
