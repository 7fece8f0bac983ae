' Provides three shared entry points that build a distribution form and show it as a child of the
' main MDI window. The parameterless overload refocuses an already open distribution form, or
' opens a blank one dated today. The integer overload loads an existing distribution in edit mode.
' The array overload starts a new distribution whose body rows come from the given invoices. Each
' overload calls Show before LoadFormSetting, and on an exception it reports the error and
' disposes the form.
Partial Public Class DistributionForm
    Inherits DevExpress.XtraEditors.XtraForm

#Region "New"
    Public Shared Sub CustomShow()
        Dim MyMDIS As DistributionForm = Nothing
        Try
            If AppVar.MainMIDIForm.ActiveMdiChild IsNot Nothing Then
                If TypeOf AppVar.MainMIDIForm.ActiveMdiChild Is DistributionForm Then
                    Dim ThisDistribution As DistributionForm = DirectCast(AppVar.MainMIDIForm.ActiveMdiChild, DistributionForm)
                    ' When the active child's distribution serial is zero, the search below is
                    ' skipped and another new form opens instead of refocusing an existing one.
                    If ThisDistribution.Distribution.DistributionSerial = 0 Then
                        GoTo ShowNewForm
                    End If
                End If
            End If
            ' Otherwise the first open distribution form found gets focus, whatever its mode, and
            ' nothing new is created.
            For Each frm As Form In My.Application.OpenForms
                If TypeOf frm Is DistributionForm Then
                    frm.Focus()
                    Exit Sub
                End If
            Next
ShowNewForm:
            MyMDIS = New DistributionForm
            MyMDIS.DateBox.ShamsiDate = AppVar.TodayDate
            MyMDIS.Distribution = New DistributionCls
            MyMDIS.MdiParent = AppVar.MainMIDIForm
            MyMDIS.Show()
            MyMDIS.LoadFormSetting()
            MyMDIS.Focus()
        Catch ex As Exception
            ' The error is reported with an email-ready message, then any partly built form is
            ' disposed so it never stays half shown.
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
            If MyMDIS IsNot Nothing Then MyMDIS.Dispose()
        End Try
    End Sub

    Public Shared Sub CustomShow(SysCode As Integer)
        Dim MyMDIS As DistributionForm = Nothing
        Try
            MyMDIS = New DistributionForm
            MyMDIS.Distribution = New DistributionCls(SysCode)
            MyMDIS.EditMode = True
            MyMDIS.MdiParent = AppVar.MainMIDIForm
            MyMDIS.Show()
            MyMDIS.LoadFormSetting()
            MyMDIS.ActiveNewRow("")
            MyMDIS.Focus()
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
            If MyMDIS IsNot Nothing Then MyMDIS.Dispose()
        Finally
        End Try
    End Sub

    Public Shared Sub CustomShow(InvoiceSerial As Integer())
        ' Here the form is created before Try, so a constructor failure is not caught by this
        ' handler.
        Dim MyMDIS As New DistributionForm
        Try
            MyMDIS.Distribution = New DistributionCls
            Dim RowNo As Integer = 1
            For Each Invoice As Integer In InvoiceSerial
                Dim InvoiceInfo As New InvoiceCls(Invoice, 0)
                ' Invoices that already have a distribution, are not Sell2, or have no positive
                ' document code are skipped, and RowNo counts only added rows; for serials {5,7,9}
                ' with 7 skipped, rows are numbered 1 and 2.
                If InvoiceInfo.DistributionSerial = 0 And InvoiceInfo.Type = InvoiceCls.InvoiveTypeCST.Sell2 And InvoiceInfo.FK_DocsysCode > 0 Then
                    Dim NewRow As DataRow = MyMDIS.Distribution.DistributionBody.NewRow
                    NewRow("CustomerName") = InvoiceInfo.CustomerName
                    NewRow("PaymentDate") = InvoiceInfo.PaymentDate
                    ' InvoiceDate takes the payment date, and both serial columns take the invoice
                    ' serial.
                    NewRow("InvoiceDate") = InvoiceInfo.PaymentDate
                    NewRow("TotalAmount") = InvoiceInfo.TotalAmount
                    NewRow("InvoiceWieght") = InvoiceInfo.TotalWeight()
                    NewRow("GoodCount") = InvoiceInfo.TotalItems()
                    NewRow("InvoiceSerialCode") = InvoiceInfo.InvoiceSerial
                    NewRow("InvoiceCode") = InvoiceInfo.InvoiceSerial
                    ' A failed visitor lookup is swallowed, leaving that column unset while the
                    ' row is still added.
                    Try
                        NewRow("Visitor1") = IIf(InvoiceInfo.VisitorInfo Is Nothing, "", InvoiceInfo.VisitorInfo.Title)
                    Catch ex As Exception
                    End Try
                    Try
                        NewRow("Visitor2") = IIf(InvoiceInfo.Visitor2Info Is Nothing, "", InvoiceInfo.Visitor2Info.Title)
                    Catch ex As Exception
                    End Try
                    NewRow("InvoiceNo") = InvoiceInfo.InvoiceNo
                    NewRow("InvoiceComment") = InvoiceInfo.Comment
                    NewRow("RowNo") = RowNo
                    MyMDIS.Distribution.DistributionBody.Rows.Add(NewRow)
                    RowNo += 1
                End If
            Next
            ' Accepting changes marks the new rows as unchanged rather than pending additions
            ' before they are bound to the grid.
            MyMDIS.Distribution.DistributionBody.AcceptChanges()
            MyMDIS.MainGrid.DataSource = MyMDIS.Distribution.DistributionBody
            MyMDIS.MdiParent = AppVar.MainMIDIForm
            MyMDIS.Show()
            MyMDIS.LoadFormSetting()
            MyMDIS.Focus()
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
            If MyMDIS IsNot Nothing Then MyMDIS.Dispose()
        Finally
        End Try
    End Sub
#End Region

End Class
