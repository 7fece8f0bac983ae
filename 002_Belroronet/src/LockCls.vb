' Reads licence data either from a hardware key through BelroroUniKey or from a SoftwareLockCls
' record, and exposes it as one LockCls object that other code queries for features and connection
' status. FillFromLock or FillFromDataBase fill the fields and set ConnectionStatus;
' CheckLockSimple and CheckFeature then read that state. Feature flags are kept as a Boolean array
' indexed by the Feature enum and mirrored as a hex bit-mask string. WriteDataToLock and
' WriteDataToLockFromWebService push the fields back to the key. Shared fields such as
' SoftwareLockInfo and IsSoftwareLock are process-wide, and setting LockDate also changes AppVar's
' current date.
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports PelvaVel
Imports PelvaVel.LocalSets
Imports PelvaVel.MyObjects
Public Class LockCls
    Public Enum LockDateStatus
        Limited = 0
        Unlimited = 1
    End Enum
    ''' <summary>
    ''' Each member's value is both its index in FeaturesArray and its bit position in FeaturesStr,
    ''' so inserting or reordering members shifts every stored flag after it. For example, Kala_Code
    ''' is 2 and maps to bit value 4.
    ''' </summary>
    Public Enum Feature
        Hazine_Daramad_Factor = 0
        Multi_Factor
        Kala_Code
        Kala_Barcode
        Kala_Serial
        Kala_Rang_Size
        Kala_MultiVahed
        Shortcuts_Menus
        Multi_WareHouse
        Kala_Discount_Percent
        Kala_Weight
        Kala_Condition
        Visitors
        Kala_MultiFi
        Person_Code
        CheckPrint
        DocPrint
        AutoPrint_PrintLayoutSelect
        MultiUser
        FactorMovaghat_Amani
        DefineSarfasl
        BarcodePrint
        MultiCurrency
        SMS
        Tarazoo
        Android
        Project
        Distribution
        Inventory
        ManagerDashbord
        Map
        Pricing
        Movadian
        eShop
    End Enum
    Public Enum SpecialIDs
        Normal = 1
        MrTorvavik = 2
    End Enum


    Public Enum LockStatus
        UnActive = 0
        FullActive = -1
        FullActiveUniqueID = 3
    End Enum

    Public Enum LockConnectionStatus
        NotFound = 0
        ExpiredDate = 1
        ExpiredCounter = 2
        Successfull = 3
        IsSuspend
    End Enum
    Public Shared SoftwareLockInfo As New SoftwareInfoLockViewModel
    Public Shared MainExpireDate As Date = #11/21/2030#
    Public Shared FreeDocNo As Integer = 3
    ''' <summary>
    ''' Arrays declared with this upper bound hold MaxFeatureNo + 1 entries, which is 51 here.
    ''' </summary>
    Public Shared MaxFeatureNo As Integer = 50
    Public Shared IsSoftwareLock As Boolean = False
    Public ID As Integer

    Public HID As Integer

    Private _ValidDate As Date
    ''' <summary>
    ''' The setter keeps ValidDateShamsi in step, so assign through the property rather than the
    ''' backing field.
    ''' </summary>
    Public Property ValidDate() As Date
        Get
            Return _ValidDate
        End Get
        Set(ByVal value As Date)
            _ValidDate = value
            _ValidDateShamsi = MYDate.DateString(_ValidDate, 0)
        End Set
    End Property
    Private _ValidDateShamsi As String
    Public ReadOnly Property ValidDateShamsi() As String
        Get
            Return _ValidDateShamsi
        End Get
    End Property
    Public ServerDate As Date
    Public DateStatus As LockDateStatus
    Private _LockDate As Date
    ''' <summary>
    ''' Every assignment also overwrites AppVar.TodayMiladiDate and AppVar.TodayDate, so filling a
    ''' lock changes the date the rest of the application treats as today.
    ''' </summary>
    Public Property LockDate() As Date
        Get
            Return _LockDate
        End Get
        Set(ByVal value As Date)
            _LockDate = value
            _LockDateShamsi = MYDate.DateString(_LockDate, 0)
            AppVar.TodayMiladiDate = _LockDate
            AppVar.TodayDate = _LockDateShamsi
        End Set
    End Property
    Private _LockDateShamsi As String
    Public ReadOnly Property LockDateShamsi() As String
        Get
            Return _LockDateShamsi
        End Get
    End Property
    Public NetUserCount As Short
    Private _NetworkLock As Boolean
    ''' <summary>
    ''' Turning the lock off forces NetUserCount to 0. Callers must therefore set NetUserCount
    ''' before NetworkLock, as both Fill methods do.
    ''' </summary>
    Public Property NetworkLock() As Boolean
        Get
            Return _NetworkLock
        End Get
        Set(ByVal value As Boolean)
            _NetworkLock = value
            If _NetworkLock = False Then NetUserCount = 0
        End Set
    End Property
    Public Status As LockStatus
    Public SpecialID As Integer
    Public ExpCounter As Integer

    Private _OwnerName As String
    Public Property OwnerName() As String
        Get
            Return _OwnerName
        End Get
        Set(ByVal value As String)
            ' The length limits in these setters throw before the field changes. Inside
            ' FillFromLock such a throw is caught and the object falls back to defaults.
            If value.Length > 32 Then Throw New Exception("OwnerName should be 32char")
            _OwnerName = value
        End Set
    End Property
    Private _InvoiceDate As String
    Public Property InvoiceDate() As String
        Get
            Return _InvoiceDate
        End Get
        Set(ByVal value As String)
            If value.Length > 10 Then Throw New Exception("Invoice Date should be 8char like '89/10/21'")
            _InvoiceDate = value
        End Set
    End Property
    Private _InvoiceNo As String
    Public Property InvoiceNo() As String
        Get
            Return _InvoiceNo
        End Get
        Set(ByVal value As String)
            If value.Length > 8 Then Throw New Exception("Invoice Number should be 8char")
            _InvoiceNo = value
        End Set
    End Property
    Private _LockComent As String
    Public Property LockComent() As String
        Get
            Return _LockComent
        End Get
        Set(ByVal value As String)
            If value.Length > 32 Then Throw New Exception("Lock Comment should be 32char")
            _LockComent = value
        End Set
    End Property
    Public ConnectionStatus As LockConnectionStatus


    Private _FeaturesStr As String
    Public ReadOnly Property FeaturesStr() As String
        Get
            Return _FeaturesStr
        End Get
    End Property
    Private _FeaturesArray() As Boolean
    ''' <summary>
    ''' FeaturesStr is recomputed only when a whole array is assigned. Changing single elements in
    ''' place leaves the string stale.
    ''' </summary>
    Public Property FeaturesArray() As Boolean()
        Get
            Return _FeaturesArray
        End Get
        Set(ByVal value As Boolean())
            _FeaturesArray = value
            _FeaturesStr = ConvertFeatureArrayToStr(FeaturesArray)
        End Set
    End Property

    Public Sub New()
        SetDefaultProperties()
    End Sub
    ''' <summary>
    ''' Reading the key and every setter run inside one Try. Any failure resets to demo defaults
    ''' without rethrowing, and ConnectionStatus keeps whatever value it had when the failure
    ''' happened. FillAll also reads the owner, invoice and comment text fields.
    ''' </summary>
    Public Sub FillFromLock(Optional FillAll As Boolean = False, Optional DecreaseExpCounter As Boolean = False)
        Try

            ' SoftwareLockInfo is shared, so this replaces the record any earlier FillFromDataBase
            ' stored.
            SoftwareLockInfo = New SoftwareInfoLockViewModel
            HID = BelroroUniKey.HID
            DateStatus = BelroroUniKey.GetLockDateStatus()
            Status = BelroroUniKey.GetLockStatus()
            LockDate = BelroroUniKey.GetDateTime()
            ' Key type 101 stores a duration added to the key's own date, while other key types
            ' store an absolute valid date.
            If BelroroUniKey.GetUnikeyType() = 101 Then
                ValidDate = LockDate.AddDays(BelroroUniKey.GetAppValidDuration())
            Else
                ValidDate = BelroroUniKey.GetValidDateUnikey_Pro()
            End If
            If FillAll Then
                OwnerName = BelroroUniKey.GetOwnerName
                InvoiceDate = BelroroUniKey.GetInvoiceDate
                InvoiceNo = BelroroUniKey.GetInvoiceNo()
                LockComent = BelroroUniKey.GetComment()
            End If
            NetUserCount = BelroroUniKey.GetNetUsers()
            NetworkLock = BelroroUniKey.GetNetworkLockState()
            SpecialID = BelroroUniKey.GetSpecialID()
            FeaturesArray = BelroroUniKey.GetFeatureModules(0, MaxFeatureNo)
            ' Unlimited locks skip the date check entirely. Otherwise the key's own validity check
            ' decides between Successfull and ExpiredDate.
            If DateStatus <> LockDateStatus.Unlimited Then
                If BelroroUniKey.CheckAppValidDate Then
                    ConnectionStatus = LockConnectionStatus.Successfull
                Else
                    ConnectionStatus = LockConnectionStatus.ExpiredDate
                End If
            Else
                ConnectionStatus = LockConnectionStatus.Successfull
            End If
            ' The counter is consumed only for inactive locks when the caller asks. For example, a
            ' counter of 1 is decremented and the status is kept, while a counter of 0 overrides
            ' the date result with ExpiredCounter.
            If Status = LockStatus.UnActive And DecreaseExpCounter Then
                ExpCounter = BelroroUniKey.CheckLockExpairCounter
                If ExpCounter > 0 Then
                    BelroroUniKey.ExpCounterDecrease()
                Else
                    ConnectionStatus = LockConnectionStatus.ExpiredCounter
                End If
            End If

        Catch ex As Exception
            SetDefaultProperties()
        End Try
    End Sub
    ''' <summary>
    ''' Mirrors FillFromLock but takes the data from a software lock record. The date used is
    ''' today's local date. Unlike FillFromLock, this resets to defaults and then rethrows, so
    ''' callers see the failure.
    ''' </summary>
    Public Sub FillFromDataBase(softwareLock As SoftwareLockCls, Optional FillAll As Boolean = False, Optional DecreaseExpCounter As Boolean = False)
        Try
            HID = softwareLock.Info.Id
            ' Setting the shared flag makes later CheckLockSimple calls return without probing any
            ' key.
            IsSoftwareLock = True
            SoftwareLockInfo = softwareLock.Info
            DateStatus = softwareLock.Info.dateStatus
            Status = softwareLock.Info.status
            LockDate = Date.Today
            ValidDate = softwareLock.Info.validDate
            If FillAll Then
                OwnerName = softwareLock.Info.owner
                InvoiceDate = softwareLock.Info.invoiceDate
                InvoiceNo = softwareLock.Info.invoiceNo
                LockComent = softwareLock.Info.lockComment
            End If
            NetUserCount = softwareLock.Info.netUserCount
            NetworkLock = softwareLock.Info.networkLock
            SpecialID = softwareLock.Info.specialId
            FeaturesArray = ConvertFeatureStrToArray(softwareLock.Info.featuresStr)
            ' A suspended lock records IsSuspend and then throws. The catch resets the other
            ' properties but leaves this status in place.
            If softwareLock.Info.IsSuspend Then
                ConnectionStatus = LockConnectionStatus.IsSuspend
                Throw New Exception(My.Resources.Lock_SoftWareLockIsSuspendErr)
            End If
            If DateStatus <> LockDateStatus.Unlimited Then
                If softwareLock.CheckAppValidDate() Then
                    ConnectionStatus = LockConnectionStatus.Successfull
                Else
                    ConnectionStatus = LockConnectionStatus.ExpiredDate
                End If
            Else
                ConnectionStatus = LockConnectionStatus.Successfull
            End If
            If Status = LockStatus.UnActive And DecreaseExpCounter Then
                ExpCounter = softwareLock.Info.expCounter
                If ExpCounter > 0 Then
                    softwareLock.ExpCounterDecrease()
                Else
                    ConnectionStatus = LockConnectionStatus.ExpiredCounter
                End If
            End If

        Catch ex As Exception
            SetDefaultProperties()
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Demo features, an unlimited date status and an inactive status. LockDate becomes Now, which
    ''' also resets AppVar's dates. ConnectionStatus is not touched.
    ''' </summary>
    Private Sub SetDefaultProperties()
        FeaturesArray = GetDemoFeatures()
        LockDate = Now()
        DateStatus = LockDateStatus.Unlimited
        Status = LockStatus.UnActive
    End Sub


    ''' <summary>
    ''' Parses a hex bit mask and sets each entry i when bit 2^i is present. For example, "5" gives
    ''' 5, so entries 0 and 2 are True and the rest of the 51 entries are False. A non-hex string
    ''' throws from Int64.Parse.
    ''' </summary>
    Public Shared Function ConvertFeatureStrToArray(FeatureStr As String) As Boolean()
        Dim fSum As Long
        fSum = Int64.Parse(FeatureStr, Globalization.NumberStyles.HexNumber)
        Dim Array(MaxFeatureNo) As Boolean
        For i = 0 To Array.Length - 1
            Array(i) = ((2 ^ i) And fSum) <> 0
        Next
        Return Array
    End Function
    ''' <summary>
    ''' Inverse of ConvertFeatureStrToArray. Entries 0 and 2 give 5, which becomes Hex "5" and is
    ''' padded to "00000005". Eight digits is only a minimum, so flags above bit 31 lengthen the
    ''' string.
    ''' </summary>
    Public Shared Function ConvertFeatureArrayToStr(Values As Boolean()) As String
        Dim SumValue As Int64 = 0
        For i As UInt16 = 0 To Values.Length - 1
            If Values(i) Then SumValue = SumValue Or CLng(2 ^ i)
        Next
        Return Hex(SumValue).PadLeft(8, "0")
    End Function


    ''' <summary>
    ''' Each CheckEdit's Tag must be an index into Values. In add mode a box stays checked if its
    ''' back colour is GreenYellow, even when the flag is off. Outside add mode, checked boxes are
    ''' coloured Orange. Every box is left editable.
    ''' </summary>
    Public Shared Sub FillAddonCheckBoxs(Values As Boolean(), AddonGrid As TableLayoutPanel, Optional AddMode As Boolean = False)
        Dim FI As UInt16
        For Each ctrl As Control In AddonGrid.Controls
            If TypeOf (ctrl) Is CheckEdit Then
                DirectCast(ctrl, CheckEdit).Checked = Values(ctrl.Tag) Or (AddMode And DirectCast(ctrl, CheckEdit).BackColor = System.Drawing.Color.GreenYellow)
                If Not AddMode Then
                    If DirectCast(ctrl, CheckEdit).Checked Then DirectCast(ctrl, CheckEdit).BackColor = System.Drawing.Color.Orange
                End If
                DirectCast(ctrl, CheckEdit).Properties.ReadOnly = False
                FI += 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' Writing needs an admin session. The key's HID must match this object's HID, otherwise the
    ''' session is closed and the method throws with the key's HID. Afterwards the normal login is
    ''' restored so later reads work.
    ''' </summary>
    Public Sub WriteDataToLock()
        BelroroUniKey.LogOut()
        BelroroUniKey.AdminLogIn()
        If BelroroUniKey.HID <> HID Then
            BelroroUniKey.LogOut() : Throw New Exception("Lock Error. lock HID=" & BelroroUniKey.HID)
        End If
        BelroroUniKey.SetLockDateStatus(DateStatus)


        BelroroUniKey.SetLockStatus(Status)
        BelroroUniKey.SetNetworkLock(NetworkLock)
        BelroroUniKey.SetNetUsers(NetUserCount)
        BelroroUniKey.SetLockDateStatus(DateStatus)
        BelroroUniKey.SetAppValidDate(ValidDate)
        BelroroUniKey.SetSpecialID(SpecialID)
        BelroroUniKey.WriteModules(FeaturesArray)
        BelroroUniKey.LogOut()
        BelroroUniKey.LogIn()
    End Sub

    ''' <summary>
    ''' Writes the same fields as WriteDataToLock, plus the server date, the text fields and
    ''' SpecialID as the soft ID.
    ''' </summary>
    Public Sub WriteDataToLockFromWebService()
        BelroroUniKey.LogOut()
        BelroroUniKey.AdminLogIn()
        If BelroroUniKey.HID <> HID Then
            BelroroUniKey.LogOut() : Throw New Exception("Lock Error. lock HID=" & BelroroUniKey.HID)
        End If

        BelroroUniKey.SetLockDateStatus(DateStatus)
        BelroroUniKey.SetLockStatus(Status)
        BelroroUniKey.SetNetworkLock(NetworkLock)
        BelroroUniKey.SetNetUsers(NetUserCount)
        BelroroUniKey.SetLockDateStatus(DateStatus)
        BelroroUniKey.SetAppValidDate(ValidDate)
        BelroroUniKey.SetSpecialID(SpecialID)
        BelroroUniKey.WriteModules(FeaturesArray)
        BelroroUniKey.SetLockDate(Me.ServerDate)
        BelroroUniKey.SetSoftID(SpecialID)
        ' This overrides the earlier SetNetUsers. A non-network lock gets 1 user written, not the
        ' 0 the NetworkLock setter leaves in NetUserCount.
        BelroroUniKey.SetNetUsers(IIf(Me.NetworkLock, Me.NetUserCount, 1))
        BelroroUniKey.SetComment(LockComent)
        BelroroUniKey.SetInvoiceDate((InvoiceDate))
        BelroroUniKey.SetInvoiceNo(InvoiceNo)
        BelroroUniKey.SetOwnerName(OwnerName)
        BelroroUniKey.LogOut()
        BelroroUniKey.LogIn()
    End Sub

    ''' <summary>
    ''' Indexes FeaturesArray by the enum value, so the array must be filled before any call.
    ''' </summary>
    Public Function CheckFeature(F As Feature) As Boolean
        Return FeaturesArray(F)
    End Function
    ''' <summary>
    ''' Only the three features set below are enabled, and every other entry is False.
    ''' </summary>
    Public Shared Function GetDemoFeatures() As Boolean()
        Dim FA(MaxFeatureNo) As Boolean
        FA(Feature.Hazine_Daramad_Factor) = True
        FA(Feature.Multi_Factor) = True
        FA(Feature.Shortcuts_Menus) = True
        Return FA
    End Function

    ''' <summary>
    ''' Runs only while the status is already Successfull, the app is not a client and no software
    ''' lock is in use. The status is first set to NotFound, so it passes only if the chosen branch
    ''' succeeds.
    ''' </summary>
    Public Sub CheckLockSimple()
        If Me.ConnectionStatus <> LockConnectionStatus.Successfull Then Exit Sub
        If AppVar.ISClient Then Exit Sub
        If IsSoftwareLock Then Exit Sub
        Me.ConnectionStatus = LockConnectionStatus.NotFound
        Try
            Randomize()
            ' Rnd returns a value in [0, 1), so Int(3 * Rnd() + 1) yields 1, 2 or 3. Branch 1
            ' passes without touching the key, while 2 and 3 each run one key check.
            Select Case CInt(Int(3 * Rnd() + 1))
                Case 1 : Me.ConnectionStatus = LockConnectionStatus.Successfull
                Case 2 : If BelroroUniKey.CheckCal3 Then Me.ConnectionStatus = LockConnectionStatus.Successfull
                Case 3 : If BelroroUniKey.CheckAppID Then Me.ConnectionStatus = LockConnectionStatus.Successfull
            End Select
        Catch ex As Exception
            ' After an exception the defaults are reset and ConnectionStatus stays NotFound.
            SetDefaultProperties()
        End Try
    End Sub
End Class

''' <summary>
''' An exception whose message comes from the ExpireMsg resource.
''' </summary>
Public Class EXPExpireException
    Inherits CustomException
    Public Sub New()
        MyBase.New(My.Resources.ExpireMsg)
    End Sub

End Class
