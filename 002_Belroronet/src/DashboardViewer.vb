' Opens a stored dashboard, by ID, in a child window of MainMIDIForm, and can point its MS SQL
' data sources at the application's default connection. CustomShow shows the window, loads the
' dashboard record, then loads its stream. The ConfigureDataConnection handler reads the
' DashboardCLS field, so that field is assigned before the stream is loaded.
Imports DevExpress.DashboardCommon
Imports DevExpress.DataAccess.ConnectionParameters
Imports PelvaVel.MyMsg
Imports PelvaVel.MySqlServer.MyConnection

Public Class DashboardViewer
    ''' <summary>
    ''' Holds the loaded dashboard record that the connection handler checks for UseCurrentDatabase.
    ''' </summary>
    Public DashboardCLS As DashboardDesignerCLS
    Public Shared Sub CustomShow(ID As Integer)
        Dim Child As DashboardViewer = Nothing
        Try
            Child = New DashboardViewer
            Child.MdiParent = MainMIDIForm
            Child.Show()
            Dim DashboardCLS As New DashboardDesignerCLS(ID)
            Child.Text = DashboardCLS.Title
            Child.DashboardCLS = DashboardCLS
            Child.DashboardViewer1.LoadDashboard(DashboardCLS.StreamFile)
        Catch ex As Exception
            ' If the failure comes after Show, the window stays open with no dashboard loaded.
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        Finally
        End Try
    End Sub

    Private Sub dashboardViewer1_ConfigureDataConnection(sender As Object, e As DashboardConfigureDataConnectionEventArgs) Handles DashboardViewer1.ConfigureDataConnection

        ' A source that is not MS SQL, such as an extract, keeps its own connection.
        If DashboardCLS.UseCurrentDatabase = True AndAlso TypeOf e.ConnectionParameters Is DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters Then
            Dim extractParams = TryCast(e.ConnectionParameters, ExtractDataSourceConnectionParameters)
            Dim cp = DirectCast(e.ConnectionParameters, DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters)
            cp.DatabaseName = DefaultConnection.DatabaseName
            ' The computer and instance are joined with a backslash, so "PC1" and "SQLEXPRESS"
            ' give "PC1\SQLEXPRESS".
            cp.ServerName = DefaultConnection.ComputerName & "\" & DefaultConnection.ServerName
            cp.UserName = R_ConnectionUserName
            cp.Password = R_ConnectionUserPass
            ' Uses SQL Server authentication because a user name and password are supplied above.
            cp.AuthorizationType = DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.SqlServer
            e.ConnectionParameters = cp

        End If
    End Sub
End Class
