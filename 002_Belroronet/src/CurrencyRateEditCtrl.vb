' A compact currency-rate editor: a 41-pixel square button that, when the multi-currency feature
' is licensed, expands into a 252 by 123 panel with three rows, each pairing a base rate with a
' second-part rate for one foreign currency. The constructor checks the feature at run time and
' then loads the three rows from system settings. Clicking the button opens the panel, and leaving
' the control closes it. On load the control decides whether the panel should grow leftward,
' shifting its location when it opens and shifting back when it closes. The rate properties read
' and write the editors directly and report 0 while the feature is off.
Option Compare Text

Imports PelvaVel

Public Class CurrencyRateEditCtrl
    ''' <summary>
    ''' The feature flag stays False in the designer. The popup side is fixed once, by the Load
    ''' handler.
    ''' </summary>
    Private MultiCurFeaturIsActive As Boolean, LeftSidePopup As Boolean

#Region "Functions"
    Private Sub LoadCurrencyRates()

        ' Every row's left label shows the main currency sign followed by "=". Each row's second
        ' label holds that row's own sign, so a row reads as main currency equals base rate
        ' against part-two rate of the foreign currency.
        Rate1LBL1.Text = $"{MySetting.SqlGetSetting("Style.MainCurrencySign", "", MySetting.SettingType.System, "CurrencyUnit")}="
        Rate2LBL1.Text = Rate1LBL1.Text
        Rate3LBL1.Text = Rate1LBL1.Text


        ' Base rates go through the property setters, which ignore 0, so a stored 0 leaves the
        ' editor's current value in place. Missing settings default to 1.
        CurrencyBaseRate1 = MySetting.SqlGetSetting("Style.CurrencyBaseRate1", 1, MySetting.SettingType.System, Nothing)
        FirstCurrencyRateBox.EditValue = MySetting.SqlGetSetting("Style.CurrencyPart2Rate1", 1, MySetting.SettingType.System, Nothing)
        Rate1LBL2.Text = MySetting.SqlGetSetting("Style.CurrencySign1", "", MySetting.SettingType.System, Nothing)

        CurrencyBaseRate2 = MySetting.SqlGetSetting("Style.CurrencyBaseRate2", 1, MySetting.SettingType.System, Nothing)
        SndCurrencyRateBox.EditValue = MySetting.SqlGetSetting("Style.CurrencyPart2Rate2", 1, MySetting.SettingType.System, Nothing)
        Rate2LBL2.Text = MySetting.SqlGetSetting("Style.CurrencySign2", "", MySetting.SettingType.System, Nothing)

        CurrencyBaseRate3 = MySetting.SqlGetSetting("Style.CurrencyBaseRate3", 1, MySetting.SettingType.System, Nothing)
        ThdCurrencyRateBox.EditValue = MySetting.SqlGetSetting("Style.CurrencyPart2Rate3", 1, MySetting.SettingType.System, Nothing)
        Rate3LBL2.Text = MySetting.SqlGetSetting("Style.CurrencySign3", "", MySetting.SettingType.System, Nothing)
    End Sub
#End Region

#Region "Properties"
    Private _Editable As Boolean = True

    ''' <summary>
    ''' Toggles ReadOnly on all six rate editors together. It starts as True, so the editors are
    ''' writable until a caller says otherwise.
    ''' </summary>
    Public Property Editable As Boolean
        Get
            Return _Editable
        End Get
        Set(value As Boolean)
            _Editable = value
            BaseRate1Box.Properties.ReadOnly = Not _Editable
            FirstCurrencyRateBox.Properties.ReadOnly = Not _Editable
            BaseRate2Box.Properties.ReadOnly = Not _Editable
            SndCurrencyRateBox.Properties.ReadOnly = Not _Editable
            BaseRate3Box.Properties.ReadOnly = Not _Editable
            ThdCurrencyRateBox.Properties.ReadOnly = Not _Editable
        End Set
    End Property

    Private _DocRow As DocRowCls

    ''' <summary>
    ''' The getter returns 0 whenever the feature is inactive, whatever the editor shows. The setter
    ''' skips 0, so passing 0 keeps the current rate rather than clearing it.
    ''' </summary>
    Public Property CurrencyPart2Rate1 As Decimal
        Get
            If MultiCurFeaturIsActive Then
                Return CDec(FirstCurrencyRateBox.EditValue)
            Else
                Return 0
            End If
        End Get
        Set(value As Decimal)
            Try
                If value <> 0 Then FirstCurrencyRateBox.EditValue = value
            Catch ex As Exception

            End Try
        End Set
    End Property

    Public Property CurrencyPart2Rate2 As Decimal

        Get
            If MultiCurFeaturIsActive Then
                Return CDec(SndCurrencyRateBox.EditValue)
            Else
                Return 0
            End If
        End Get
        Set(value As Decimal)
            Try
                If value <> 0 Then SndCurrencyRateBox.EditValue = value
            Catch ex As Exception

            End Try
        End Set
    End Property

    Public Property CurrencyPart2Rate3 As Decimal

        Get
            If MultiCurFeaturIsActive Then
                Return CDec(ThdCurrencyRateBox.EditValue)
            Else
                Return 0
            End If
        End Get
        Set(value As Decimal)
            Try
                If value <> 0 Then ThdCurrencyRateBox.EditValue = value
            Catch ex As Exception

            End Try
        End Set
    End Property

    ''' <summary>
    ''' If reading or converting the editor's value throws, the exception is swallowed and the Get
    ''' ends without a Return, so the property yields Decimal's default of 0.
    ''' </summary>
    Public Property CurrencyBaseRate1 As Decimal

        Get
            Try
                If MultiCurFeaturIsActive Then
                    Return CDec(BaseRate1Box.EditValue)
                Else
                    Return 0
                End If
            Catch ex As Exception

            End Try
        End Get
        Set(value As Decimal)
            Try
                If value <> 0 Then BaseRate1Box.EditValue = value
            Catch ex As Exception

            End Try
        End Set
    End Property

    Public Property CurrencyBaseRate2 As Decimal

        Get
            Try
                If MultiCurFeaturIsActive Then
                    Return CDec(BaseRate2Box.EditValue)
                Else
                    Return 0
                End If
            Catch ex As Exception

            End Try
        End Get
        Set(value As Decimal)
            Try
                If value <> 0 Then BaseRate2Box.EditValue = value
            Catch ex As Exception

            End Try
        End Set
    End Property

    Public Property CurrencyBaseRate3 As Decimal

        Get
            Try
                If MultiCurFeaturIsActive Then
                    Return CDec(BaseRate3Box.EditValue)
                Else
                    Return 0
                End If
            Catch ex As Exception

            End Try
        End Get
        Set(value As Decimal)
            Try
                If value <> 0 Then BaseRate3Box.EditValue = value
            Catch ex As Exception

            End Try
        End Set
    End Property

#End Region

#Region "S U B s"

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Height = 41
        Me.Width = 41
        PNL1.Visible = False
        ' In the designer the license check is skipped, so the flag stays False and
        ' LoadDefaultSettings below only turns TabStop off.
        If Not System.ComponentModel.LicenseManager.UsageMode = System.ComponentModel.LicenseUsageMode.Designtime Then
            MultiCurFeaturIsActive = AppVar.LockInfo.CheckFeature(LockCls.Feature.MultiCurrency)
        End If
        LoadDefaultSettings()
    End Sub

    Private Sub CurrencyRateEditCtrl_Leave(sender As Object, e As EventArgs) Handles Me.Leave
        ClosePopupPnl()
    End Sub

    Private Sub ClosePopupPnl()
        ' The shift back only happens if the panel is actually open, so repeated Leave events
        ' never move the control twice. Example: X=389 becomes 389+211=600.
        If LeftSidePopup AndAlso PNL1.Visible Then
            Me.Location = New Point(Me.Location.X + 252 - 41, Me.Location.Y)
        End If
        Me.Height = 41
        Me.Width = 41
        PNL1.Visible = False
    End Sub

    Private Sub ShowPopUpPnl()
        If Not MultiCurFeaturIsActive Then
            MyMsgBox(My.Resources.MultiCurNotActiveMSG, MsgBoxStyle.Information, "", Nothing, "")
            Exit Sub
        End If
        ' Opening leftward keeps the right edge fixed. With X=600 the right edge is 641, and the
        ' new X of 600-252+41=389 also gives 389+252=641.
        Me.Height = 123
        Me.Width = 252
        If LeftSidePopup AndAlso Not PNL1.Visible Then
            Me.Location = New Point(Me.Location.X - 252 + 41, Me.Location.Y)
        End If
        PNL1.Visible = True
        BaseRate1Box.Focus()

    End Sub

    Private Sub CheckPopUpSide()
        ' Example: with a parent form 800 wide and X=600, the gap is 200, which is at most 252, so
        ' the panel grows leftward. Anchoring the button to the right keeps it at the fixed right
        ' edge while the control widens.
        LeftSidePopup = (Me.ParentForm.Width - Me.Location.X) <= 252
        If LeftSidePopup Then PopupBTN.Anchor = AnchorStyles.Top + AnchorStyles.Right
    End Sub
#End Region

#Region "E V E N T S"
    Private Sub PopupBTN_Click(sender As Object, e As EventArgs) Handles PopupBTN.Click
        ShowPopUpPnl()

    End Sub
#End Region

    Private Sub LoadDefaultSettings()
        Try
            If MultiCurFeaturIsActive Then
                LoadCurrencyRates()
                ' The tab stop comes from a per-user setting that defaults to 0, so the control is
                ' skipped by Tab unless the user enabled it.
                TabStop = CBool(MySetting.SqlGetSetting("Style.DocRateSelectTabStop", 0, MySetting.SettingType.User, Nothing))
            Else
                TabStop = False
            End If
        Catch ex As Exception

        End Try
    End Sub


    Private Sub FirstCurrencyRateBox_Leave(sender As Object, e As EventArgs) Handles FirstCurrencyRateBox.Leave
        ' A zero or negative part-two rate is replaced by 1 when focus leaves, so the row never
        ' keeps a non-positive rate.
        If FirstCurrencyRateBox.EditValue <= 0 Then FirstCurrencyRateBox.EditValue = 1
    End Sub
    Private Sub SndCurrencyRateBox_Leave(sender As Object, e As EventArgs) Handles SndCurrencyRateBox.Leave
        If SndCurrencyRateBox.EditValue <= 0 Then SndCurrencyRateBox.EditValue = 1
    End Sub
    Private Sub ThdCurrencyRateBox_Leave(sender As Object, e As EventArgs) Handles ThdCurrencyRateBox.Leave
        If ThdCurrencyRateBox.EditValue <= 0 Then ThdCurrencyRateBox.EditValue = 1

    End Sub

    Private Sub CurrencyRateEditCtrl_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' This runs once, at load, so moving the control later does not re-evaluate which way the
        ' panel opens. ParentForm must already be set at this point.
        CheckPopUpSide()
    End Sub
End Class
