''' <summary>
''' Splash form that fills its info label with the running assembly's version and fixed notice text
''' on load, and asks the MDI form to reveal its extra items when the checkbox is ticked.
''' </summary>
Public Class SplashScreen1

    Private Sub SplashScreen1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Label5.Text = "LAS Applications     " & "Version: " & My.Application.Info.Version.ToString & vbCrLf & _
            "Las Applications is copyrighted 2009-2018 by " & vbCrLf & _
            "Northwind Logging       http://bradero.example/  " & vbCrLf & _
            "Anytown, XX, A1A 1A1, Canada. All rights reserved." & vbCrLf & vbCrLf & _
            "Please report bugs to: bugs@support.example"
    End Sub

    Private Sub uxShowProOptions_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles uxShowProOptions.CheckedChanged
        ' Unticking does nothing, so items already revealed stay visible.
        If uxShowProOptions.Checked = True Then
            MDIForm1.UnhideForProItems()
        End If
    End Sub
End Class
