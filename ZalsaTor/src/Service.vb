' Exposes one SOAP web method that records an application installation as a row in an Access
' database through the Jet OLE DB provider. The caller's six strings are bound as positional
' parameters to a single INSERT. The method returns True on success. Any exception while building
' the command, opening the connection or executing the insert returns False instead of a SOAP
' fault.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Web
Imports System.Data.OleDb
Imports System.Text

<System.Web.Services.WebService(Namespace:="http://registration.example/RegistrationService")>  _
<System.Web.Services.WebServiceBinding(ConformsTo:=WsiProfiles.BasicProfile1_1)>  _
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class Service
    Inherits System.Web.Services.WebService

    <WebMethod()>
    Public Function RegisterInstallation(ByVal strDomainAndUser As String, ByVal strComputerName As String, ByVal strApplication As String, ByVal strVersion As String, ByVal strAppID As String, ByVal strInstallDate As String) As Boolean
        Dim myConnection As OleDbConnection

        myConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" & "Data Source=c:\inetpub\wwwroot\RegistrationSvc\Registration.mdb;" & "User ID=;Password=;")
        Try
            'The data from the web service call will be processed and written to the database.

            Dim InsertCmd As New StringBuilder

            InsertCmd.Append("INSERT INTO AppInstallers ")
            InsertCmd.Append("(DomainAndUser, ComputerName, Application, Version, AppID, InstallDate) VALUES(")
            ' OLE DB ignores parameter names and binds each ? by position, so the six AddWithValue
            ' calls below must stay in the same order as the column list.
            InsertCmd.Append("?, ")
            InsertCmd.Append("?, ")
            InsertCmd.Append("?, ")
            InsertCmd.Append("?, ")
            InsertCmd.Append("?, ")
            InsertCmd.Append("?)")

            Dim mySQL As String = InsertCmd.ToString
            Dim myCommand As OleDbCommand = New OleDbCommand(mySQL, myConnection)
            ' A Nothing argument is replaced by an empty string before binding, so strVersion =
            ' Nothing stores "" in Version.
            myCommand.Parameters.AddWithValue("DomainAndUser", If(strDomainAndUser, ""))
            myCommand.Parameters.AddWithValue("ComputerName", If(strComputerName, ""))
            myCommand.Parameters.AddWithValue("Application", If(strApplication, ""))
            myCommand.Parameters.AddWithValue("Version", If(strVersion, ""))
            myCommand.Parameters.AddWithValue("AppID", If(strAppID, ""))
            myCommand.Parameters.AddWithValue("InstallDate", If(strInstallDate, ""))

            Try
                'Open the connection
                myConnection.Open()
                'INSERT data
                myCommand.ExecuteNonQuery()
                'Close the connection
                myConnection.Close()
            Catch ex As Exception
                ' Closing an unopened or already-closed OleDbConnection does not throw, so every
                ' exit path can call Close unconditionally.
                myConnection.Close()
                Return False
            End Try
        Catch ex As Exception
            myConnection.Close()
            Return False
        End Try

        myConnection.Close()
        Return True

    End Function

End Class
