' Adds count rows that bring negative stock back to zero, and gives the ribbon page to show when
' this form is merged into its parent. A button click reads stock remains for the chosen date and
' year, looks up each affected good, and appends one row per negative remain to Instance.Body.
' Option Compare Text makes string comparisons such as the serial checks case-insensitive.
Option Compare Text

Imports DevExpress.XtraBars
Imports DevExpress.XtraSplashScreen
Imports PelvaVel
Imports PelvaVel.BelroroDss.Ws

Partial Public Class WarehouseCountingFrm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm
    Implements IMDIChildWithDefaultRibbonPageWhenMerged

    ''' <summary>
    ''' Counting document whose Body table receives the generated rows; it must be set before the
    ''' button is used.
    ''' </summary>
    Public Property Instance As WarehouseCountingCls

    Public Delegate Sub GoodChangedEventHandler()
    Public Delegate Sub GoodChangedNotNullEventHandler()

    Private Sub SetZeroRemainBtn_ItemClick(sender As Object, e As ItemClickEventArgs) Handles SetZeroRemainBtn.ItemClick

        ' The loading indicator is closed in Finally, so it goes away even when an error is
        ' caught.
        Dim loadingClass As Object = Loading.Show(Me)
        Try
            Dim ins As New FiscalYearCls(DateBox.ShamsiDate, AppVar.YearId, -1)

            ' Only entries whose remain is below zero are kept.
            Dim goodDtlRemainList As List(Of GoodDetailRemain) = ins.GoodDetailRemainList.Where(Function(x) x.remain < 0).ToList

            Dim goodList As List(Of GoodModel) = Nothing

            ' The goods are fetched in one call, and only when at least one negative remain
            ' exists.
            If (goodDtlRemainList.Any) Then goodList = GoodService.GetGoodListByIds(goodDtlRemainList.Select(Function(x) x.goodSysCode).ToArray)

            If (goodDtlRemainList.Any) Then

                For Each item As GoodDetailRemain In goodDtlRemainList

                    Dim bRow As DataRow = Instance.Body.NewRow

                    Dim g = goodList.FirstOrDefault(Function(x) x.goodSysCode = item.goodSysCode)

                    bRow("Unit") = g.firstUnit
                    bRow("UnitRate") = 1
                    bRow("RealQty") = 0
                    bRow("SerialNo") = IIf(item.serialNo = "", DBNull.Value, item.serialNo)
                    bRow("DateExpire") = IIf(item.dateExpire = "", DBNull.Value, item.dateExpire)
                    bRow("Code") = ""
                    bRow("BarCode") = ""
                    bRow("Fee") = item.fee
                    bRow("RemainQty") = item.remain
                    ' This offsets the shortfall: a remain of -5 gives a Quantity of 5, while
                    ' RealQty stays 0.
                    bRow("Quantity") = 0 - item.remain
                    bRow("GoodSysCode") = item.goodSysCode
                    bRow("GoodCode") = item.goodSysCode

                    ' A zero color, size or warehouse is stored as DBNull.
                    bRow("Color") = IIf(item.color = 0, DBNull.Value, item.color)
                    ' The name comes from the editor's default value, not from item.color.
                    bRow("ColorName") = ColorCmbEditor.DefaultValue.EditValue
                    bRow("Size") = IIf(item.size = 0, DBNull.Value, item.size)
                    bRow("SizeName") = SizeCmbEditor.DefaultValue.EditValue
                    bRow("WareHouse") = IIf(item.wareHouse = 0, DBNull.Value, item.wareHouse)
                    bRow("WareHouseName") = IIf(item.wareHouse > 0, DefaultWareHouseCMB.Properties.GetDisplayText(DefaultWareHouseCMB.EditValue), DBNull.Value)

                    bRow("RemainInvQty") = 0
                    bRow("InvQuantity") = 0
                    Instance.Body.Rows.Add(bRow)
                    ' Accepting after each add marks the row unchanged, so change tracking does
                    ' not report it as added.
                    Instance.Body.AcceptChanges()

                Next

            Else
                MyMsg.Dev_Info(String.Format(My.Resources.WarehouseCounting_NotFoundGoodByZeroRemainUnitlDateMsg, DateBox.ShamsiDate), "")
            End If


        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        Finally
            Loading.Close(loadingClass)
        End Try
    End Sub

    ''' <summary>
    ''' Returns InventoryRP, titled with this form's caption.
    ''' </summary>
    Public Function DefaultRibbonPage() As DevExpress.XtraBars.Ribbon.RibbonPage Implements IMDIChildWithDefaultRibbonPageWhenMerged.DefaultRibbonPage
        InventoryRP.Text = Me.Text
        Return InventoryRP
    End Function

End Class
