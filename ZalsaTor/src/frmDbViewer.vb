Imports System.Data.OleDb
Imports System.Data.SqlClient

Public Class frmDbViewer

    Dim dataTable As DataTable
    Dim currRec As Integer = 0
    Dim totalRec As Integer = 0
    Dim ds As DataSet

    Private Sub uxClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxClose.Click
        Me.Close()

    End Sub

    Private Sub frmDbViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim LogIn As New LogIn
        Try
            ' Access is checked first, so it wins when both flags are set. With neither set, the
            ' grid stays empty.
            If MDIForm1.isMsAccessArchive Then
                Dim conStr As String = MDIForm1.msAccessConStr
                Dim DataAdapter As OleDbDataAdapter

                Dim strSQL As String = "SELECT * from wellbore_10"
                Label1.Text = "MS Access database"

                Dim con As OleDbConnection = New OleDbConnection(conStr)
                ' Fill opens the connection itself and closes it again afterwards.
                DataAdapter = New OleDbDataAdapter(strSQL, con)

                'create a DataSet object
                ds = New DataSet()

                ' fill ds (data set), Name the underlying table as wellbore_10.
                DataAdapter.Fill(ds, "wellbore_10")

                ' Assign the table to the new remote records
                dataTable = ds.Tables("wellbore_10")

                ' Load the Data into the DataGridView1
                DataGridView1.DataSource = dataTable

            ElseIf MDIForm1.isSqlArchive Then
                If MDIForm1.sqlpwd Is Nothing Then
                    ' ShowDialog blocks until the login window closes, so the password is read
                    ' afterwards.
                    LogIn.ShowDialog()
                End If

                ' The password is appended to the end of the server connection string.
                Dim conStr As String = MDIForm1.sqlServerConStr + MDIForm1.sqlpwd
                Dim DataAdapter As SqlDataAdapter

                Dim strSQL As String = "SELECT * from wellbore_10"
                Label1.Text = "SQL Server database"

                Dim con As SqlConnection = New SqlConnection(conStr)
                DataAdapter = New SqlDataAdapter(strSQL, con)

                'create a DataSet object
                ds = New DataSet()

                ' fill ds (data set), Name the underlying table as wellbore_10.
                DataAdapter.Fill(ds, "wellbore_10")

                ' Assign the table to the new remote records
                dataTable = ds.Tables("wellbore_10")

                ' Load the Data into the DataGridView1
                DataGridView1.DataSource = dataTable
            End If
        Catch ex As Exception
            ' Clearing the password on any failure makes the next load ask for it again, since the
            ' SQL branch only shows the login when it is Nothing.
            MDIForm1.sqlpwd = Nothing
            MessageBox.Show("..Error.." & Err.Description)
        End Try

    End Sub

End Class
