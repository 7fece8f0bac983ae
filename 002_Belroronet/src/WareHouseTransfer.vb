' Models a goods transfer between two warehouses as an invoice whose body holds pairs of rows: a
' negative quantity at the source and a positive one at the destination. TransBody is the
' one-sided view of those pairs. GetInfo builds it from a loaded invoice, and MakeInvoiceBody
' expands it back into pairs. Create then saves the result inside a transaction, and
' IsTransferValidate drops lines that have no good.
Option Compare Text
Imports PelvaVel

Public Class WareHouseTransfer
    Inherits InvoiceCls
    ''' <summary>
    ''' WareHouse1 is the source, found from negative-quantity rows; WareHouse2 is the destination,
    ''' found from positive ones.
    ''' </summary>
    Public WareHouse1, WareHouse2 As Integer
    ''' <summary>
    ''' Clone copies only the schema, so TransBody starts empty with InvoiceBody's columns.
    ''' </summary>
    Public TransBody As DataTable = InvoiceBody.Clone
    Public Sub New(ByVal SysCode As Integer)
        MyBase.New(SysCode, 0)
        GetInfo()
    End Sub
    Public Sub New()
        MyBase.New(InvoiveTypeCST.TransferOut)
        CustomerName = ""
    End Sub
    Private Sub GetInfo()
        Dim MyR As DataRow = Nothing
        Dim MyR2 As DataRow = Nothing
        For Each MyR In InvoiceBody.Rows
            ' When several rows match, the last one read sets the warehouse.
            If MyR("Quantity") < 0 Then WareHouse1 = MyR("WareHouse")
            If MyR("Quantity") > 0 Then WareHouse2 = MyR("WareHouse")
        Next
        ' With no negative rows, the warehouses of the first two body rows are used instead.
        If WareHouse1 = 0 Then
            If InvoiceBody.Rows.Count Then
                WareHouse1 = InvoiceBody.Rows(0)("WareHouse")
                WareHouse2 = InvoiceBody.Rows(1)("WareHouse")
            End If
        End If

        ' Only source-side rows are copied, and their quantities are made positive; for example,
        ' -5 becomes 5.
        For Each NewR As DataRow In InvoiceBody.Rows
            If NewR("WareHouse") = WareHouse1 Then
                MyR = TransBody.NewRow
                For i As Integer = 0 To TransBody.Columns.Count - 1
                    MyR(i) = NewR(i)
                Next
                If MyR("Quantity") < 0 Then MyR("Quantity") = -MyR("Quantity")
                TransBody.Rows.Add(MyR)
            End If
        Next
        TransBody.AcceptChanges()

    End Sub
    Public Function Create() As Boolean
        ' The body is rebuilt and saved inside one transaction; on error it is rolled back, a
        ' message is shown, and the function returns its default False.
        Dim CMD As New PelvaVel.MySqlServer.CustomCommand("", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
        CMD.BeginTrans()
        Try
            MakeInvoiceBody()
            Me.Save(CMD)
            CMD.Commit()
            CMD.Dispose()
            Return True
        Catch ex As Exception
            CMD.RollBack()
            CMD.Dispose()
            MyMsg.MyErrorMsgBox(ex, , , PublicTools.EmailErrMsg(ex, Reflection.MethodInfo.GetCurrentMethod))
        End Try
    End Function
    ''' <summary>
    ''' Each TransBody line becomes two rows; a quantity of 5 gives -5 at WareHouse1 and +5 at
    ''' WareHouse2.
    ''' </summary>
    Private Sub MakeInvoiceBody()
        InvoiceBody.Rows.Clear()
        Dim TR1 As DataRow = Nothing
        Dim TR2 As DataRow = Nothing
        For Each Newr As DataRow In TransBody.Rows
            Newr("WareHouse") = WareHouse1
            TR1 = InvoiceBody.NewRow
            TR2 = InvoiceBody.NewRow

            For i As Integer = 0 To TransBody.Columns.Count - 1
                TR1(i) = Newr(i)
                TR2(i) = Newr(i)
            Next
            TR2("WareHouse") = WareHouse2

            TR1("Quantity") = -TR1("Quantity")

            InvoiceBody.Rows.Add(TR1)
            InvoiceBody.Rows.Add(TR2)
        Next
        TransBody.AcceptChanges()
        InvoiceBody.AcceptChanges()
    End Sub
    Public Function IsTransferValidate(Optional ByVal Silent As Boolean = False) As Boolean
        Try
            ' Select() returns an array snapshot, so rows can be deleted during the loop, and
            ' AcceptChanges then removes them.
            For Each newr As DataRow In TransBody.Select()
                If newr("GoodSysCode") Is System.DBNull.Value OrElse newr("GoodSysCode") = 0 Then newr.Delete()
            Next
            TransBody.AcceptChanges()
            Return True
        Catch ex As Exception
            If Not Silent Then MyMsg.MyErrorMsgBox(ex, , , PublicTools.EmailErrMsg(ex, Reflection.MethodInfo.GetCurrentMethod))
        End Try
    End Function
End Class
