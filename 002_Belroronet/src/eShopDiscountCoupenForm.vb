''' <summary>
''' The online shop's discount coupons: the list the shop holds, edited in place. Save sends each
''' new row as a new coupon and each changed row as a change.
''' </summary>
Public Class eShopDiscountCoupenForm
    Inherits DevExpress.XtraEditors.XtraForm

    Private ReadOnly Service As New eShopDiscountCoupenService
    Private ReadOnly Coupens As New System.ComponentModel.BindingList(Of DiscountCoupenViewModel)
    ''' <summary>
    ''' Rows edited since the last load or successful save. A row edited in several cells is held
    ''' once, and it leaves the set only when its save returns True.
    ''' </summary>
    Private ReadOnly Changed As New HashSet(Of DiscountCoupenViewModel)
    Private ReadOnly CoupenGrid As New DataGridView With {.Dock = DockStyle.Fill, .AutoGenerateColumns = True}
    Private WithEvents SaveBTN As New Button With {.Text = "Save", .Dock = DockStyle.Bottom}

    Public Sub New()
        Text = "eShop discount coupons"
        Size = New Size(640, 420)
        Controls.Add(CoupenGrid)
        Controls.Add(SaveBTN)
        Coupens.AllowNew = True
        CoupenGrid.DataSource = Coupens
        ' The index check skips the header (-1) and the grid's new-row line (index equal to
        ' Count), which have no row in Coupens.
        AddHandler CoupenGrid.CellValueChanged, Sub(s, e) If e.RowIndex >= 0 AndAlso e.RowIndex < Coupens.Count Then Changed.Add(Coupens(e.RowIndex))
    End Sub

    Public Shared Sub CustomeShow()
        Dim frm As New eShopDiscountCoupenForm
        frm.MdiParent = AppVar.MainMIDIForm
        frm.Show()
    End Sub

    Private Async Sub eShopDiscountCoupenForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' A Nothing result from GetList is treated as an empty list.
            Dim Loaded = If(Await Service.GetList(), New List(Of DiscountCoupenViewModel))
            ' Filled unbound: Mono's grid fails on rows added under its new-row line.
            CoupenGrid.DataSource = Nothing
            For Each c In Loaded
                Coupens.Add(c)
            Next
            CoupenGrid.DataSource = Coupens
            ' Cleared after filling, so Save starts with no pending rows after a load.
            Changed.Clear()
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        End Try
    End Sub

    Private Async Sub SaveBTN_Click(sender As Object, e As EventArgs) Handles SaveBTN.Click
        Try
            ' EndEdit commits the cell still being edited, so its change reaches Changed before
            ' the loop reads it.
            CoupenGrid.EndEdit()
            ' ToList iterates over a copy, because saved rows are removed from Changed inside the
            ' loop.
            For Each c In Changed.ToList
                ' An Id above 0 is sent as a change; a new row with Id 0 is added as a new coupon.
                Dim saved = If(c.Id > 0, Await Service.UpdateDiscountCoupen(c), Await Service.AddDiscountCoupen(c))
                If saved Then Changed.Remove(c)
            Next
            ' The success message appears only when every pending row saved. Failed rows stay in
            ' Changed and are retried on the next Save.
            If Changed.Count = 0 Then MyMsg.MyMsgBox(My.Resources.SuccecfulAction, MsgBoxStyle.OkOnly, "", Nothing, "")
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        End Try
    End Sub
End Class
