Imports System.IO
Imports BradeRo.SupportObj
Imports BradeRo.RoutineObj

''' <summary>
''' Gives one mnemonic of one header section a new value in every file of the active file list.
''' </summary>
Public Class frmModifyLasHeader

    Private Sub uxContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxContinue.Click
        Dim wllist As New WellList
        Dim section As String = Trim(uxSection.Text)
        Dim mnem As String = Trim(uxMnemonic.Text)
        Dim result As String
        Dim anyErrors As Boolean = False

        If wllist.GetWellList().Count = 0 Then MessageBox.Show("No files in active file list!") : Exit Sub
        If section = Nothing Or mnem = Nothing Or Trim(uxNewValue.Text) = Nothing Then
            MessageBox.Show("ERROR ... Please enter the section, the mnemonic and the new value.")
            Exit Sub
        End If
        LasFunctions.PutInLogFile(vbCrLf & TimeOfDay & "***************************************************Modify LAS heading information: " & section & " " & mnem & " " & Trim(uxNewValue.Text))
        Me.Cursor = Cursors.WaitCursor
        For j As Integer = 0 To wllist.GetWellList().Count - 1
            LasFunctions.PutInLogFile(wllist.GetWellList()(j))
            ' The part of the line left of the description is replaced, so an empty value gets one
            ' too; LAS 1.x keeps a ~W text item right of the colon (as GetHeadInfo2 reads it).
            Dim line As String = HeaderLine(wllist.GetWellList()(j), section, mnem)
            Dim left As String = LasFunctions.LftOfColon(line)
            If left = Nothing Then
                result = "...Error: no " & mnem & " line in " & section & "..file skipped"
            ElseIf section.ToUpper = "~W" AndAlso HeadInfo.TextItemAfterColon(HeadInfo.GetHeadInfo2(wllist.GetWellList()(j)).w_version, mnem) Then
                result = Std1.FindReplace(wllist.GetWellList()(j), section, mnem, line, left & ": " & Trim(uxNewValue.Text))
            Else
                result = Std1.FindReplace(wllist.GetWellList()(j), section, mnem, left, LasFunctions.LftOfDot(left) & "." & LasFunctions.LftOfSpace(LasFunctions.RtOfDot(left)) & "  " & Trim(uxNewValue.Text) & " ")
            End If
            If result Like "*skip*" Then
                LasFunctions.PutInLogFile(result)
                LasFunctions.SaveFaultyFile(wllist.GetWellList()(j))
                wllist.ReplaceWell(j, wllist.GetWellList()(j) & "_file_skipped")
                anyErrors = True
            Else
                wllist.ReplaceWell(j, result)
            End If
        Next
        Me.Cursor = Cursors.Default
        EndOfBatch(anyErrors)
    End Sub

    ''' <summary>
    ''' The mnemonic's line in the section, or Nothing when there is none.
    ''' </summary>
    Private Function HeaderLine(ByVal tempFile As String, ByVal section As String, ByVal mnem As String) As String
        Dim inSection As Boolean = False
        For Each line As String In File.ReadLines(tempFile)
            Dim tmp As String = LasFunctions.TrimLine(line)
            If tmp.StartsWith("~") Then
                inSection = tmp.ToUpper.StartsWith(section.ToUpper)
            ElseIf inSection And LasFunctions.LftOfDot(tmp).Trim.ToUpper = mnem.ToUpper Then
                Return line
            End If
        Next
        Return Nothing
    End Function

    Private Sub uxClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxClose.Click
        Me.Close()
    End Sub

End Class
