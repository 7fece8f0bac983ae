' Provides a modal dialog for viewing, adding and removing the goods of one temporary group.
' CustomShow sets the group and service before showing, since the Load handler reads both to fill
' the name box, the goods lookup and the grid. Adding and deleting each call the service and then
' reload the grid through GetList, which also refreshes the goodList used for duplicate checks.
' With Option Compare Text, string comparisons here, such as the "delete" caption match, ignore
' case.
Option Compare Text

Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports PelvaVel.MyMsg
Imports DevExpress.XtraSplashScreen
Imports System.Reflection.MethodBase
Imports Belroro.net.PublicTools

Public Class AddGoodToTempGroupForm
    Private tempGroup As TemporaryGroupViewModel
    Private eShopTempGroupService As eShopTemporaryGroupService
    Private goodList As List(Of GoodOfTempGroupViewModel)

    Public Shared Sub CustomShow(tempGroup As TemporaryGroupViewModel)
        ' Using disposes the form once the modal dialog returns, so each call builds a fresh form.
        Using frm = New AddGoodToTempGroupForm()
            frm.tempGroup = tempGroup
            frm.eShopTempGroupService = New eShopTemporaryGroupService()
            frm.ShowDialog()
        End Using
    End Sub

    Private Sub AddGoodToTempGroupForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtTempGroupName.EditValue = tempGroup.Title

        gleGoolist.Properties.DataSource = GoodCls.StockList
        gleGoolist.Properties.DisplayMember = "Title"
        gleGoolist.Properties.ValueMember = "GoodSyscode"

        GetList()
        GridSetting(GoodView)
    End Sub

    Private Sub GridSetting(gridview As DevExpress.XtraGrid.Views.Grid.GridView)
        For Each gridcol As GridColumn In gridview.Columns
            Select Case LCase(gridcol.FieldName)
                Case "operation"
                    ' Removing before adding keeps at most one ButtonClick subscription on the
                    ' shared repository button if GridSetting runs again.
                    RemoveHandler btnOperation.ButtonClick, New ButtonPressedEventHandler(AddressOf ButtonClick)
                    btnOperation.TextEditStyle = TextEditStyles.HideTextEditor
                    AddHandler btnOperation.ButtonClick, New ButtonPressedEventHandler(AddressOf ButtonClick)
                    gridcol.ColumnEdit = btnOperation
            End Select
        Next
    End Sub

    Private Sub ButtonClick(sender As Object, e As ButtonPressedEventArgs)
        Dim btnCaption = e.Button.Caption
        Select Case (btnCaption)
            Case "delete"
                DeleteButton(sender, e)
        End Select
    End Sub

    Private Async Sub GetList()
        Try
            goodList = Await eShopTempGroupService.GetGoodsOfTempGroupList(tempGroup.Id)

            For Each item As GoodOfTempGroupViewModel In goodList
                ' Copying the id into operation makes it the button editor's value, which
                ' DeleteButton reads back as sender.EditValue.
                item.operation = item.id
            Next

            GoodGrid.DataSource = goodList
        Catch ex As Exception
            MyErrorMsgBox(ex, email:=EmailErrMsg(ex, GetCurrentMethod))
        End Try
    End Sub

    Private Async Sub DeleteButton(sender As Object, e As ButtonPressedEventArgs)
        Dim ovs As Object = Loading.Show(Me)
        Try
            Dim calculateId As String = sender.EditValue
            ' An empty value means the row carries no id, so nothing is deleted or reloaded.
            If calculateId <> "" Then
                Await eShopTempGroupService.DeleteGood(calculateId, tempGroup.Id)
                ' GetList is not awaited, so the loading indicator closes before the grid refresh
                ' finishes.
                GetList()
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, email:=EmailErrMsg(ex, GetCurrentMethod))
        Finally
            Loading.Close(ovs)
        End Try
    End Sub

    Private Async Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Dim ovs As Object = Loading.Show(Me)
        Try
            Dim goodsyscode As String = gleGoolist.EditValue
            ' AndAlso skips the numeric comparison for an empty string, which could not convert to
            ' a number.
            If goodsyscode <> "" AndAlso goodsyscode > 0 Then
                If goodList.Where(Function(x) x.accountingId = goodsyscode).Any Then
                    ' Exit Sub still runs the Finally block, so the loading indicator closes.
                    MyErrorMsgBox(My.Resources.eShop_TemporaryGroup_AddDuplicateGoodError, Nothing, "")
                    Exit Sub
                End If
                ' The discount is entered as a percentage, so 15 is sent as 0.15.
                Await eShopTempGroupService.AddGood(goodsyscode, tempGroup.Id, txtDiscountPer.EditValue / 100)
                GetList()
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, email:=EmailErrMsg(ex, GetCurrentMethod))
        Finally
            Loading.Close(ovs)
        End Try
    End Sub

End Class
