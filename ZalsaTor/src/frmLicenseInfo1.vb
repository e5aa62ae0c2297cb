''' <summary>
''' Shows a form that asks for a free-trial request. On load it fills in the explanatory text.
''' Continue checks the email and name fields, builds a request message and passes it to OpenEmail,
''' which opens the default mail program through a mailto link. The form closes only when Cancel is
''' pressed or the link launches; if the launch fails, it stays open and shows a message.
''' </summary>
Public Class frmLicenseInfo1
    Private Sub frmLicenseInfo1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Label1.Text = "For a 30 day free trial of BradeRo-Pro, the expanded version of this software, please fill in the items below. In most cases the activation code will be emailed to you by the next business day. When activated, the processes presently greyed out will become available.  " & vbCrLf _
        & "NOTE: The free trial period requires an Internet connection." & vbCrLf & "For support information, please contact us at trial.requests@mail.example"

    End Sub

    Private Sub uxCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxCancel.Click

        Me.Close()
    End Sub

    Private Sub uxContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxContinue.Click

        '-- verify that it is a legitimate email
        If (uxEmail.Text.Trim Like "*@*") And (uxEmail.Text.Trim Like "*.*") Then
            '-- OK 
        Else
            MessageBox.Show("Error ... Email address is not valid.")
            Exit Sub
        End If

        ' A trimmed empty string equals Nothing in VB, so a blank or whitespace-only name is
        ' rejected.
        If uxName.Text.Trim = Nothing Then
            MessageBox.Show("Error ... The name box was not filled in.")
            Exit Sub
        End If

        ' The parts are joined with spaces and no line breaks, so the body is a single line.
        Dim sbMessage As New System.Text.StringBuilder
        sbMessage.Append("Please send a 30 day free trial of BradeRo Pro to: ")
        sbMessage.Append("  ...name: " & Me.uxName.Text)
        sbMessage.Append("  ...email: " & Me.uxEmail.Text)
        sbMessage.Append("  ...comments: " & uxComments.Text)


        ' True means only that the mail program was handed the link, not that anything was sent.
        If OpenEmail("trial.requests@mail.example", "Request for 30 day trail", sbMessage.ToString) Then
            MessageBox.Show("message is ready to be sent")

            '-- close the form
            Me.Close()
        Else
            MessageBox.Show("Failed to open default email account. Please contact trial.requests@mail.example to request your free trial.")
        End If

    End Sub

    ''' <summary>
    ''' With address "a", subject "Hi" and body "Yo" it builds "mailto:a?subject=Hi&amp;body=Yo".
    ''' With no subject, the body starts with "?" instead of "&amp;".
    ''' </summary>
    Function OpenEmail(ByVal EmailAddress As String, Optional ByVal Subject As String = "", Optional ByVal Body As String = "") As Boolean

        OpenEmail = True  ' Set return Value to True

        Dim HrefLink As String = EmailAddress

        Const mailto As String = "mailto:"
        ' The first seven characters are lowercased before comparing, so an address already
        ' starting with "MAILTO:" is not prefixed twice.
        If LCase(Strings.Left(HrefLink$, 7)) = mailto Then
            'Do Nothing
        Else
            HrefLink$ = mailto$ & HrefLink$
        End If

        If Subject <> "" Then HrefLink$ = HrefLink$ & "?subject=" & Subject
        If Body <> "" Then
            If Subject = "" Then
                HrefLink$ = HrefLink$ & "?body=" & Body
            Else
                HrefLink$ = HrefLink$ & "&body=" & Body
            End If
        End If

        Try
            ' Any exception from starting the link is caught and turned into a False result.
            Process.Start(HrefLink$)
        Catch
            OpenEmail = False  ' Set return value to False
        End Try

    End Function
End Class
