''' <summary>
''' Holds a warehouse counting record as a document row, booking a positive amount as an incoming
''' transfer and any other amount as an outgoing one. Assigning the record through Instance sets the
''' account codes and amount and marks it for saving. After the row is created or edited, the record
''' is linked to this row's DetailCode on the in or out side and saved on the same command. Deleting
''' the row always throws, and a rolled-back new row clears both links.
''' </summary>
Public Class WarehouseCountingDocRow
    Inherits DocRowCls
    Private WarehouseCountingMustSave As Boolean
    Private _Instance As WarehouseCountingCls
    Public Property Instance As WarehouseCountingCls
        Get
            If _Instance Is Nothing Then
                ' When no record was assigned, one is built from DetailCode; reading it this way
                ' does not mark it for saving.
                _Instance = New WarehouseCountingCls(0 , DetailCode)
            End If
            Return _Instance
        End Get
        Set(value As WarehouseCountingCls)

            _Instance = value
            WarehouseCountingMustSave = True
            ' Zero falls into the outgoing branch with AmountOut 0; an amount of -5 gives
            ' AmountOut 5.
            If value.Amount > 0 Then
                AccountCode = AppVar.TransferInAccount()
                MoeinAccountCode = AppVar.TransferInMoeinCode
                AmountIn = value.Amount
            Else
                AccountCode = AppVar.TransferOutAccount()
                MoeinAccountCode = AppVar.TransferOutMoeinCode
                AmountOut = value.Amount * -1

            End If

        End Set
    End Property
    Public Sub New(WarehouseCountingVar As WarehouseCountingCls)
        MyBase.New
        MoreType = DocRowCls.MoreTypeCst.WarehouseCounting
        ' Assigns through the property so the setter picks the accounts and flags the record for
        ' saving; the DetailCode constructor does neither.
        Instance = WarehouseCountingVar
    End Sub
    Public Sub New(DetailCode As Integer)
        MyBase.New(DetailCode)
    End Sub

    Private Sub WarehouseCountingDocRow_AfterCreate(CurrentCMD As PelvaVel.MySqlServer.CustomCommand) Handles Me.AfterCreate
        ' Only a record assigned through the setter is written; a loaded row skips this.
        If Not WarehouseCountingMustSave Then Exit Sub
        If Instance.Amount > 0 Then
            Instance.DocSysCodeIn = DetailCode
            ' Clears the opposite code so the record points to this row on one side only.
            Instance.DocSysCodeOut = 0
        Else
            Instance.DocSysCodeOut = DetailCode
            Instance.DocSysCodeIn = 0
        End If
        Instance.Save(CurrentCMD)
    End Sub

    Private Sub InvoiceDocRow_AfterEdit(CurrentCMD As PelvaVel.MySqlServer.CustomCommand) Handles Me.AfterEdit
        If Not WarehouseCountingMustSave Then Exit Sub
        If Instance.Amount > 0 Then
            Instance.DocSysCodeIn = DetailCode
            Instance.DocSysCodeOut = 0
        Else
            Instance.DocSysCodeOut = DetailCode
            Instance.DocSysCodeIn = 0
        End If
        Instance.Save(CurrentCMD)
    End Sub

    Private Sub InvoiceDocRow_BeforeDelete(CurrentCMD As PelvaVel.MySqlServer.CustomCommand) Handles Me.BeforeDelete
        Throw New Exception(My.Resources.WarehouseCountingDeletewithDocMsg)
    End Sub

    Public Overrides ReadOnly Property CanUseForUserDefine As Boolean
        Get
            Return False

        End Get
    End Property

    Private Sub WarehousCountingDocRow_SaveCompleted(Sender As DocRowCls) Handles Me.SaveCompleted
    End Sub

    Private Sub WarehouseCountingDocRow_SaveRollBacked(Sender As DocRowCls) Handles Me.SaveRollBacked
        ' Undoes the links set in AfterCreate for a new row whose save was rolled back.
        If Me.RecentAdd Then
            Instance.DocSysCodeIn = 0
            Instance.DocSysCodeOut = 0
        End If

    End Sub
    Public Overrides Function AutoComment() As String
        Return ToString()
    End Function
    Public Overrides Function ToString() As String
        ' The first slot shows the short Miladi date when that setting is on, otherwise the Shamsi
        ' date; the second slot always shows the Shamsi date.
        Return String.Format(My.Resources.WarehouseCounting_Tostring,
                             IIf(PelvaVel.LocalSets.MYDate.MiladiDate ,Instance.MiladiDate.ToString("d"), Instance.ShamsiDate),
                             Instance.ShamsiDate)
    End Function
End Class
