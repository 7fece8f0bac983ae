' Stores, reloads and removes a chart's saved layout in a database, and passes a refresh request
' on to whoever listens. Saving writes the focused chart as a byte array through a stored
' procedure. The row is keyed by chart name, current user UID and the fixed language "fa".
' Restoring reads those bytes back through another procedure, and deleting removes the row with
' the same three-part key. Every database path catches its own exceptions and reports them through
' MyErrorMsgBox instead of rethrowing.
Imports DevExpress.XtraCharts
Imports System.IO
Imports DevExpress.XtraCharts.Designer
Imports DevExpress.XtraBars
Imports DevExpress.XtraCharts.UI
Imports PelvaVel
Imports PelvaVel.MySqlServer
Imports System.Reflection
Imports DevExpress.XtraEditors
Imports DevExpress.XtraSplashScreen

Public Class ChartDemoModule

    ''' <summary>
    ''' Chart that save and delete act on, so it must be set before those buttons are clicked. Its
    ''' Titles(0) is read for the confirmation text, so a chart with no titles raises an error that
    ''' the handler's catch reports.
    ''' </summary>
    Public BasefocusedChart As ChartControl
    Public BackstageView As DevExpress.XtraBars.Ribbon.BackstageViewClientControl
    Public Event RefreshData()

    ''' <summary>
    ''' Returns Nothing at this level; a derived module can override it to expose its own chart.
    ''' </summary>
    Friend Overridable ReadOnly Property ChartControl() As ChartControl
        Get
            Return Nothing
        End Get
    End Property


    ''' <summary>
    ''' Any failure to show the overlay is swallowed, so the returned handle may be Nothing.
    ''' CloseProgressPanel likewise ignores failures, so pairing the two calls never throws.
    ''' </summary>
    Public Function ShowProgressPanel() As IOverlaySplashScreenHandle
        Dim handle As IOverlaySplashScreenHandle = Nothing
        Try
            handle = SplashScreenManager.ShowOverlayForm(BackstageView, OverlayWindowOptions.Default)

        Catch
        End Try
        Return handle
    End Function
    Public Sub CloseProgressPanel(ByVal handle As IOverlaySplashScreenHandle)
        Try

            SplashScreenManager.CloseOverlayForm(handle)

        Catch
        End Try
    End Sub

    Private Sub SaveToDbBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles SaveToDbBTN.ItemClick
        Try
            If MyMsgBox(My.Resources.ChartLayoutChangeToNewLayoutIdMsg & vbCrLf & "<<" & BasefocusedChart.Titles(0).Text & ">>", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo + MsgBoxStyle.Question, "", Nothing, "") = MsgBoxResult.Yes Then

                Dim l_stream As New MemoryStream
                BasefocusedChart.SaveToStream(l_stream)
                l_stream.Seek(0, SeekOrigin.Begin)
                Dim p As Byte() = l_stream.ToArray()

                Dim cmd As CustomCommand = New CustomCommand("[STPAddChartLayout]", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
                Try
                    ' The same name, UID and "fa" triple is used by restore and delete, so a saved
                    ' row is found only when all three match.
                    cmd.Parameters("@ChartName", BasefocusedChart.Name, "@Xmldata", p, "@FK_UID", CurrentUser.UID, "@Lang", "fa")
                    cmd.Execute(False)
                Finally
                    cmd.Dispose()
                End Try
                MyMsgBox(My.Resources.SuccecfulAction, MsgBoxStyle.OkOnly, "", Nothing, "")
            End If

        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub
    ''' <summary>
    ''' Shared so any chart can load its layout without a module instance. When the scalar comes
    ''' back Nothing, the chart keeps its current layout.
    ''' </summary>
    Public Shared Sub RestoreChartLayoutFromDataBase(ByRef Chart As ChartControl)
        Try


            Dim l_block As Byte()
            Dim cmd As CustomCommand = Nothing

            cmd = New CustomCommand("[STPGetChartLayout]", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
            Try
                cmd.Parameters("@ChartName", Chart.Name, "@FK_UID", CurrentUser.UID, "@Lang", "fa")
                ' Assigning the scalar to Byte() relies on implicit conversion. A value of another
                ' type throws, and the outer catch reports it.
                l_block = cmd.ExecuteScalar
            Finally
                cmd.Dispose()
            End Try

            If l_block IsNot Nothing Then
                Dim l_MemStream = New MemoryStream(l_block)
                Chart.LoadFromStream(l_MemStream)
            End If

        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub
    Private Sub DeleteFromDbBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles DeleteFromDbBTN.ItemClick
        Try


            Dim cmd As CustomCommand = Nothing
            If MyMsgBox(My.Resources.DeleteChartLayoutAsk & vbCrLf & "<<" & BasefocusedChart.Titles(0).Text & ">>", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo + MsgBoxStyle.Question, "", Nothing, "") = MsgBoxResult.Yes Then

                ' Plain SQL using the same key as the save procedure, so it removes only the
                ' current user's "fa" layout for this chart.
                cmd = New CustomCommand("delete ChartLayoutTBL where ChartName=@ChartName and FK_UID=@FK_UID and Lang=@Lang", Nothing, CommandType.Text, Nothing, False, False, 0)
                Try
                    cmd.Parameters("@ChartName", BasefocusedChart.Name, "@FK_UID", CurrentUser.UID, "@Lang", "fa")
                    cmd.Execute(False)
                Finally
                    cmd.Dispose()
                End Try
                MyMsgBox(My.Resources.SuccecfulAction, MsgBoxStyle.OkOnly, "", Nothing, "")
            End If

        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub
    Private Sub RefreshBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles RefreshBTN.ItemClick
        ' Listeners do the actual reload; this module fetches no data itself.
        RaiseEvent RefreshData()
    End Sub


End Class
