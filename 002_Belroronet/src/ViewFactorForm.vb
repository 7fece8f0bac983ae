' Shows one saved invoice, read-only, in an MDI child window. The shared CustomShow loads an
' InvoiceCls and copies its header values into the text boxes. It then picks a grid layout and
' caption by invoice type, binds the invoice body and cost tables to two grids, and formats the
' totals in either the default or the invoice's own currency. Show raises Load, which reads
' _Invoice to restore layouts and to set the edit menu item from the user's policy. That is why
' CustomShow stores _Invoice before calling Show. Saved bounds and layouts are keyed by the form
' name plus the invoice type.
Imports System.Globalization
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports PelvaVel
Imports PelvaVel.MyObjects
Imports PelvaVel.LocalSets

Public Class ViewFactorForm

  Public ChildFormProperties As New FormTools.ChildFormProperties(Me, FormTools.FormTypeEnum.MdiSizeable, Nothing)
  Private FactorSysCode As Integer
  ''' <summary>
  ''' The invoice being shown. It stays Nothing until CustomShow assigns it, so the form only works
  ''' when opened through CustomShow.
  ''' </summary>
  Private _Invoice As InvoiceCls

  ''' <summary>
  ''' Builds, fills and shows a new viewer for the invoice given by serial and detail code. Any
  ''' failure goes to the error message box, except a UserCanceledException, which is dropped
  ''' silently.
  ''' </summary>
  Public Shared Sub CustomShow(ByVal FactorSerialNo As Integer, ByVal DetailCode As Integer)
    Try
      Dim NewFactor As New ViewFactorForm
      Dim TmpGridInfo As GridInfosManager = Nothing

      Dim Invoice As New InvoiceCls(FactorSerialNo, DetailCode)
      NewFactor.FactorSysCode = Invoice.InvoiceSerial

      NewFactor.NameBox.Text = Invoice.CustomerName
      NewFactor.DateBox.Text = IIf(MYDate.MiladiDate, MYDate.CCDate(Invoice.InvoiceDate).ToString("d"), Invoice.InvoiceDate)
      NewFactor.UserBox.Text = Invoice.UserName
      NewFactor.InvoiceNoBox.Text = Invoice.InvoiceNo
      NewFactor.SerialBox.Text = Invoice.InvoiceSerial

      NewFactor.ProjectBox.Text = Invoice.ProjectName


      ' "hh" with "tt" gives a 12-hour clock, so 14:05:09 shows as 02:05:09 with the culture's PM
      ' designator.
      NewFactor.TimeBox.Text = Format(Invoice.SysDate, "hh:mm:ss tt")
      NewFactor.SystemDateBox.Text = IIf(MYDate.MiladiDate, Invoice.SysDate.ToString("d"), MYDate.DateString(Invoice.SysDate, MYDate.DateStringType.Sort))

      NewFactor.CommentBox.Text = Invoice.Comment
      ' The "p" format multiplies by 100, so a VisitorPer of 0.05 shows as about 5.00 % in the
      ' current culture. The second visitor's percent appears only when that visitor's code is
      ' positive.
      If Invoice.VisitorInfo IsNot Nothing Then NewFactor.VisitorPerBox.Text = Invoice.VisitorInfo.VisitorPer.ToString("p")

      If Invoice.VisitorSyScode2 > 0 Then NewFactor.VisitorPerBox2.Text = Invoice.Visitor2per.ToString("p")

      ' Each known invoice type chooses a named grid layout and a caption. Any other type leaves
      ' TmpGridInfo as Nothing, so the layout assignment below throws and the outer Catch reports
      ' it.
      Select Case Invoice.Type
        Case InvoiceCls.InvoiveTypeCST.Sell2
          TmpGridInfo = New GridInfosManager("InvoiceSellView", Nothing)
          NewFactor.Text = My.Resources.InvoiceViewerFormCaptionSell

        Case InvoiceCls.InvoiveTypeCST.Buy
          TmpGridInfo = New GridInfosManager("InvoiceBuyView", Nothing)
          NewFactor.Text = My.Resources.InvoiceViewerFormCaptionBuy

        Case InvoiceCls.InvoiveTypeCST.FromBuy
          TmpGridInfo = New GridInfosManager("InvoiceFromBuyView", Nothing)
          NewFactor.Text = My.Resources.InvoiceViewerFormCaptionFromBuy

        Case InvoiceCls.InvoiveTypeCST.FromSell
          TmpGridInfo = New GridInfosManager("InvoiceFromSellView", Nothing)
          NewFactor.Text = My.Resources.InvoiceViewerFormCaptionFromSell

        Case InvoiceCls.InvoiveTypeCST.TransferIn
          TmpGridInfo = New GridInfosManager("InvoiceTransferInView", Nothing)
          NewFactor.Text = My.Resources.InvoiceTransferInTxt

        Case InvoiceCls.InvoiveTypeCST.TransferOut
          TmpGridInfo = New GridInfosManager("InvoiceTransferOutView", Nothing)
          NewFactor.Text = My.Resources.InvoiceTransferOutTxt

      End Select

      ' The cost grid uses a single layout whatever the invoice type.
      Dim GridInfoManagerCost As New GridInfosManager("InvoiceCost", Nothing)
      NewFactor.MainGridLayoutManagerCTRL.GridInfoObject = TmpGridInfo.DefaultGridInfo
      NewFactor.OtherGridLayoutManagerCTRL.GridInfoObject = GridInfoManagerCost.DefaultGridInfo

      PublicTools.CustomizeGridApearence(NewFactor.MainGrid)
      PublicTools.CustomizeGridApearence(NewFactor.OtherGrid)


      NewFactor.MainGrid.DataSource = Invoice.InvoiceBody
      NewFactor.OtherGrid.DataSource = Invoice.InvoiceCost

      NewFactor.MainGridLayoutManagerCTRL.PrintMode = GridLayoutManagerCTRL.PrintModeEnum.ReportFileMode

      ' Each person lookup has its own Try. If one throws, only that box stays empty and the rest
      ' of the form still loads.
      Try
        Dim VisitorAcc As New PersonAccount(Invoice.VisitorSyscode, 0L, False)
        NewFactor.VisitorBox.Text = VisitorAcc.Title
      Catch ex As Exception
      End Try

      Try
        Dim VisitorAcc2 As New PersonAccount(Invoice.VisitorSyScode2, 0L, False)
        NewFactor.VisitorBox2.Text = VisitorAcc2.Title
      Catch ex As Exception

      End Try

      Try
        Dim DriverAccount As New PersonAccount(Invoice.DriversSysCode, 0L, False)
        NewFactor.DriverBox.Text = DriverAccount.Title
      Catch ex As Exception
      End Try

      Try
        Dim DistributorAccount As New PersonAccount(Invoice.DistributorSysCode, 0L, False)
        NewFactor.DistributorBox.Text = DistributorAccount.Title
      Catch ex As Exception

      End Try

      NewFactor.SettlementTypeBox.Text = Invoice.SettlementType()

      ' With no linked document and not Amani, only the temporary indicator shows. With Amani set,
      ' only the Amani indicator shows. The document menu item is usable only when a document code
      ' above zero is linked.
      NewFactor.AmaniIndicator.Visible = Invoice.Amani
      NewFactor.TempIndicator.Visible = (Invoice.FK_DocsysCode = 0) And (Invoice.Amani = False)
      NewFactor.مشاهدهسندToolStripMenuItem.Enabled = (Invoice.FK_DocsysCode > 0)


      ' A CurrencyID of 0 formats totals with the current culture's currency. Any other ID uses
      ' that currency's custom format info and also switches the Fee and TotalFee columns. The tax
      ' box shows the Maliat and Avarez amounts added together.
      If Invoice.CurrencyID = 0 Then
        NewFactor.KalaTotalBox.EditValue = Format(Invoice.InvoiceAmount, "C")
        NewFactor.OtherTotalBox.EditValue = Format(Invoice.CostAmount, "C")
        NewFactor.FactorTotalBox.EditValue = Format(Invoice.TotalAmount, "C")
        NewFactor.MaliatAmountBox.EditValue = Format(Invoice.InvoiceAmountMaliat + Invoice.InvoiceAmountAvarez, "C")
      Else
        Dim TmpCurrency As String = Currency.CurrencySignName(Invoice.CurrencyID)
        Dim NewCultureCur As New CultureInfo(TmpCurrency)

        NewFactor.KalaTotalBox.EditValue = Invoice.InvoiceAmount.ToString("C", Currency.CustomCurrencyInfo(Invoice.CurrencyID))
        NewFactor.OtherTotalBox.EditValue = Invoice.CostAmount.ToString("C", Currency.CustomCurrencyInfo(Invoice.CurrencyID))
        NewFactor.FactorTotalBox.EditValue = Invoice.TotalAmount.ToString("C", Currency.CustomCurrencyInfo(Invoice.CurrencyID))
        NewFactor.MaliatAmountBox.EditValue = (Invoice.InvoiceAmountMaliat + Invoice.InvoiceAmountAvarez).ToString("C", Currency.CustomCurrencyInfo(Invoice.CurrencyID))

        Currency.ChangeColOfGridCur(NewFactor.GridView1, Invoice.CurrencyID, "Fee")
        Currency.ChangeColOfGridCur(NewFactor.GridView1, Invoice.CurrencyID, "TotalFee")

      End If

      ' The print control gets the layout and print object built for this particular invoice.
      NewFactor.PrintGridLayoutManagerCTRL.GridInfoObject = PrintFactorSystem.InvoiceGim(Invoice)
      NewFactor.PrintGridLayoutManagerCTRL.RP._PrintReportGuid = New PrintFactorSystem(Invoice, Nothing)

      NewFactor.MdiParent = AppVar.MainMIDIForm
      ' The "#,###" format turns 0 into an empty string and 1234 into "1,234". For weight, 1234.5
      ' becomes "1,234.50".
      NewFactor.TotalItemsBox.Text = Invoice.TotalItems.ToString("#,###")
      NewFactor.TotalWeightBox.Text = Invoice.TotalWeight.ToString("#,###.#0")
      ' This must come before Show, because Show raises Load, and Load reads _Invoice.Type.
      NewFactor._Invoice = Invoice
      NewFactor.Show()
      ' These calls run after Show, once the form is loaded. GridSetting needs the
      ' PromotionGoodSysCode column to exist.
      NewFactor.LoadFormSetting()
      NewFactor.GridSetting()
      NewFactor.Focus()

    Catch ex As Exception
      If TypeOf ex Is UserCanceledException = False Then
        MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
      End If
    End Try

  End Sub

  ''' <summary>
  ''' Cancelling every data-source change raised by the main and print layout controls keeps the
  ''' invoice body bound in CustomShow as the grid's data.
  ''' </summary>
  Private Sub MainGridLayoutManagerCTRL_DataSourceChange(Cmd As MySqlServer.CustomCommand, ByRef Cancel As Boolean) Handles MainGridLayoutManagerCTRL.DataSourceChange, PrintGridLayoutManagerCTRL.DataSourceChange
    Cancel = True
  End Sub

  ''' <summary>
  ''' Shades whole rows light pink when PromotionGoodSysCode is not 0. A row holding 17 turns pink,
  ''' while a row holding 0 keeps its normal colour.
  ''' </summary>
  Private Sub GridSetting()
    Dim PromotionGoodsCellCSF = New StyleFormatCondition()
    PromotionGoodsCellCSF.Condition = FormatConditionEnum.NotEqual
    PromotionGoodsCellCSF.Column = GridView1.Columns("PromotionGoodSysCode")
    PromotionGoodsCellCSF.Value1 = 0
    PromotionGoodsCellCSF.Value2 = 0
    PromotionGoodsCellCSF.ApplyToRow = True
    PromotionGoodsCellCSF.Appearance.Options.UseBackColor = True
    PromotionGoodsCellCSF.Appearance.BackColor = Color.LightPink

    GridView1.FormatConditions.Add(PromotionGoodsCellCSF)
  End Sub

  ''' <summary>
  ''' The cost grid likewise keeps the invoice cost table that CustomShow bound to it.
  ''' </summary>
  Private Sub OtherGridLayoutManagerCTRL_DataSourceChange(Cmd As MySqlServer.CustomCommand, ByRef Cancel As Boolean) Handles OtherGridLayoutManagerCTRL.DataSourceChange
    Cancel = True
  End Sub

  ''' <summary>
  ''' Restores the default grid layouts and makes the edit item visible only if the user holds the
  ''' edit policy for this invoice type. For types not listed, the item keeps its designed
  ''' visibility.
  ''' </summary>
  Private Sub ViewFactorForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    MainGridLayoutManagerCTRL.RestoreDefaultLayout()

    OtherGridLayoutManagerCTRL.RestoreDefaultLayout()

    MainGridLayoutManagerCTRL.RestoreDataSource()
    OtherGridLayoutManagerCTRL.RestoreDefaultLayout()

    Select Case _Invoice.Type
      Case InvoiceCls.InvoiveTypeCST.Buy
        تغییرToolStripMenuItem1.Visible = PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_Buy_Edit, True)

      Case InvoiceCls.InvoiveTypeCST.FromBuy
        تغییرToolStripMenuItem1.Visible = PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_FromBuy_Edit, True)

      Case InvoiceCls.InvoiveTypeCST.FromSell
        تغییرToolStripMenuItem1.Visible = PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_FromSell_Edit, True)

      Case InvoiceCls.InvoiveTypeCST.Sell2
        تغییرToolStripMenuItem1.Visible = PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_Sell_Edit, True)

      Case InvoiceCls.InvoiveTypeCST.TransferIn
        تغییرToolStripMenuItem1.Visible = PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_TransferIn_Edit, True)
      Case InvoiceCls.InvoiveTypeCST.TransferOut
        تغییرToolStripMenuItem1.Visible = PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_TransferOut_Edit, True)

    End Select

  End Sub

  ''' <summary>
  ''' Uses the form name plus the enum name of the type as the key, for example "ViewFactorForm"
  ''' &amp; "Buy". It restores the bounds, menu and layout control arrangement under that key.
  ''' Errors are swallowed so that a missing setting cannot stop the form from opening.
  ''' </summary>
  Private Sub LoadFormSetting()
    Try
      Dim IdentingString As String = Name & _Invoice.Type.ToString()
      Call PublicTools.SetFormBounds(Me, IdentingString)

      Dim GridWidth As String = MySetting.SqlGetSetting("Interface." + IdentingString + "Spliter", "", MySetting.SettingType.User, IdentingString + "Spliter")
      Menu1.Active()

      FormLayout.RestoreFormLayoutFromDataBase(InvoiceViewLC, Name & _Invoice.Type.ToString())

    Catch ex As Exception
    End Try
  End Sub

  ''' <summary>
  ''' Saves bounds only while the window is Normal, so a maximized or minimized size never
  ''' overwrites them. The layout is saved in every state, under the same key that LoadFormSetting
  ''' reads.
  ''' </summary>
  Private Sub SaveFormSetting()
    Try
      Dim IdentingString As String = Name & _Invoice.Type.ToString()

      If Me.WindowState = FormWindowState.Normal Then
        MySetting.SqlSaveSetting("Interface." & IdentingString & "Bound", MySetting.ConvertBoundToSrting(Me.Bounds), MySetting.SettingType.User)


      End If
      FormLayout.AddFormLayoutToDataBase(InvoiceViewLC, Name & _Invoice.Type.ToString())

    Catch ex As Exception
    End Try
  End Sub

  Private Sub FactorForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
    ' Settings are saved only when the program-wide SaveFormOnExit option is on.
    If ProgramSetting.Program.SaveFormOnExit = True Then SaveFormSetting()

  End Sub

  Private Sub چاپToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles چاپToolStripMenuItem.Click
    ' Prints the current invoice through the shared invoice print routine.
    PrintFactorSystem.PrintFactor(_Invoice, False, Nothing)
  End Sub

  Private Sub SelectPrintLayoutM_Click(sender As Object, e As EventArgs) Handles SelectPrintLayoutM.Click
    ' Opens the print layout settings for the layout chosen by the invoice type, the Amani flag
    ' and the Movaghat flag.
    PrintingLayoutSettingFrm.CustomShow(PrintFactorSystem.InvoiceGim(_Invoice.Type, _Invoice.Amani, _Invoice.Movaghat).Id)
  End Sub

  Private Sub تغییرToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles تغییرToolStripMenuItem1.Click
    ' Opens the editing form for the same invoice serial with detail code 0. This viewer stays
    ' open.
    FactorForm.CustomShow(_Invoice.InvoiceSerial, 0)
  End Sub

  Private Sub مشاهدهسندToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles مشاهدهسندToolStripMenuItem.Click
    ' Opens the accounting document linked to the invoice. The item is enabled only when that link
    ' is positive.
    DocShowForm.CustomShow(0, _Invoice.FK_DocsysCode)

  End Sub


End Class
