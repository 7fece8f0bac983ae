' Keeps a phone book of contacts and their numbers in the database through stored-procedure
' commands. TelTypeCLS looks up a number type's label on demand, and TelNosCLS holds one number
' entry. ContactCLS loads its data from the database on the first read of most properties. It
' saves or removes itself either inside its own transaction or inside one owned by a
' caller-supplied command. TelBook and ContactCLS's shared methods show the contact form and
' return lookup lists, which links the user interface to these database calls.
Option Compare Text

Imports PelvaVel
Imports PelvaVel.myTools

''' <summary>
''' Type is resolved lazily from Code, so Code must be set before Type is first read. Otherwise the
''' lookup runs with Code 0. Assigning Type marks it loaded and skips the query.
''' </summary>
Public Class TelTypeCLS
    Private T As String
    Private C As Integer
    Private IsLoaded As Boolean = False

    Public Property Type() As String
        Get

            ' IsLoaded is set only after LoadTelType returns, so a lookup that throws is retried
            ' on the next read.
            If Not IsLoaded Then
                T = LoadTelType()
                IsLoaded = True
            End If

            Return T
        End Get
        Set(value As String)
            T = value
            IsLoaded = True
        End Set
    End Property

    Public Property Code As Integer
        Get
            Return C
        End Get
        Set(value As Integer)
            C = value
        End Set
    End Property

    ''' <summary>
    ''' Runs GetTelType with the current Code and returns the TelTypes column of the first row, or
    ''' "" when no row comes back.
    ''' </summary>
    Private Function LoadTelType() As String
        Dim Res As String = ""

        Dim CMD As New MySqlServer.CustomCommand("GetTelType")
        CMD.Parameters("@Code", Me.Code)
        If CMD.Read Then
            Res = CMD.Field("TelTypes", "")
        End If

        CMD.Dispose()

        Return Res
    End Function

    ''' <summary>
    ''' Returns every TelTypes row, ordered by fk, as a DataTable rather than as TelTypeCLS objects.
    ''' </summary>
    Public Shared Function TelTypeList() As DataTable
        Dim CMD As New MySqlServer.CustomCommand("select * from TelTypes order by fk", Nothing, CommandType.Text)

        Dim DTB = CMD.Fill

        CMD.Dispose()
        Return DTB

    End Function

    Public Enum TelTypeEnum
        Tel = 1
        Fax = 3
        Mobile = 2
        Email = 4

        ZipCode = 101
        SabtNo = 102
        MeliCode = 103
        EghtesadCode = 104

        ShenasehMeli = 105
        HesabNo = 106
        Name = 107
        Family = 108
        FatherName = 109
    End Enum


End Class

''' <summary>
''' One number entry of a contact: Item is the number text, Title its label, KindCode its type.
''' </summary>
Public Class TelNosCLS
    Private _Item As String
    Property Item As String
        Get
            Return _Item
        End Get
        Set(value As String)
            _Item = value
        End Set
    End Property

    Private _Title As String
    Property Title As String
        Get
            Return _Title
        End Get
        Set(value As String)
            _Title = value
        End Set
    End Property

    Private _KindCode As TelTypeCLS.TelTypeEnum
    Property KindCode As TelTypeCLS.TelTypeEnum
        Get
            Return _KindCode
        End Get
        Set(value As TelTypeCLS.TelTypeEnum)
            _KindCode = value
        End Set
    End Property


End Class

''' <summary>
''' Most getters call LoadContact while IsLoaded is False; setters never do and never set IsLoaded.
''' A value set on a not-yet-loaded contact is therefore overwritten when a lazy getter triggers the
''' load.
''' </summary>
Public Class ContactCLS

    Private _Name As String = ""
    Private _Address As String = ""
    Private _Comment As String = ""

    ''' <summary>
    ''' Nothing until LoadContact finds at least one number or NoItems is assigned.
    ''' </summary>
    Private Nos() As TelNosCLS
    Private OwnerUID As Integer
    Private Id As Integer
    Private IsLoaded As Boolean = False

    ''' <summary>
    ''' Runs STPListOstan; CityList below runs STPListCity for the Ostan ID it is given.
    ''' </summary>
    Public Shared Function OstanList()
        Dim CMD As New MySqlServer.CustomCommand("[STPListOstan]")
        Dim DTB = CMD.Fill

        CMD.Dispose()
        Return DTB
    End Function


    Public Shared Function CityList(ID As Integer)
        Dim CMD As New MySqlServer.CustomCommand("[STPListCity]")
        CMD.Parameters("OstanID", ID)
        Dim DTB = CMD.Fill
        CMD.Dispose()
        Return DTB
    End Function

    Public Shared Function ZoneList()
        Dim CMD As New MySqlServer.CustomCommand("[STPListZone]")
        Dim DTB = CMD.Fill

        CMD.Dispose()
        Return DTB
    End Function

    Public Property ContactID() As Integer
        Get
            Return Id
        End Get
        Set(value As Integer)
            Id = value
        End Set

    End Property

    Public Property Name() As String
        Get

            If Not IsLoaded Then LoadContact()

            Return _Name
        End Get
        Set(value As String)
            _Name = value

        End Set
    End Property

    Private _Ostan As Integer
    Public Property Ostan() As Integer
        Get
            If Not IsLoaded Then LoadContact()
            Return _Ostan
        End Get
        Set(value As Integer)
            _Ostan = value
        End Set
    End Property

    Private _City As Integer
    Public Property City() As Integer
        Get
            If Not IsLoaded Then LoadContact()
            Return _City
        End Get
        Set(value As Integer)
            _City = value
        End Set
    End Property


    ''' <summary>
    ''' Longitude, Latitude, Company, TelegramID, TelegramMobile and Image never trigger
    ''' LoadContact. On an auto-loading contact they read as default until some lazy getter has run
    ''' the load.
    ''' </summary>
    Private _Longitude As Decimal
    Public Property Longitude() As Decimal
        Get
            Return _Longitude
        End Get
        Set(value As Decimal)
            If value <> 0 Then
                _Longitude = value
            Else
                _Longitude = 0
            End If

        End Set
    End Property

    Private _Latitude As Decimal
    Public Property Latitude() As Decimal
        Get
            Return _Latitude
        End Get
        Set(value As Decimal)
            If value <> 0 Then
                _Latitude = value
            Else
                _Latitude = 0
            End If

        End Set
    End Property


    Private _Zone As Integer
    Public Property Zone() As Integer
        Get
            If Not IsLoaded Then LoadContact()

            Return _Zone
        End Get
        Set(value As Integer)
            _Zone = value
        End Set
    End Property


    Private _OstanName As String
    Public Property OstanName() As String
        Get
            If Not IsLoaded Then LoadContact()

            Return _OstanName
        End Get
        Set(value As String)
            _OstanName = value
        End Set
    End Property

    Private _CityName As String
    Public Property CityName() As String
        Get
            If Not IsLoaded Then LoadContact()
            Return _CityName
        End Get
        Set(value As String)
            _CityName = value
        End Set
    End Property


    Private _ZoneName As String
    Public Property ZoneName() As String
        Get
            If Not IsLoaded Then LoadContact()
            Return _ZoneName
        End Get
        Set(value As String)
            _ZoneName = value
        End Set
    End Property


    Public Property Address() As String

        Get
            If Not IsLoaded Then LoadContact()

            Return _Address
        End Get
        Set(value As String)
            _Address = value
        End Set
    End Property

    Public Property Comment() As String
        Get
            If Not IsLoaded Then LoadContact()

            Return _Comment
        End Get
        Set(value As String)
            _Comment = value
        End Set
    End Property

    Private _Company As String
    Public Property Company() As String
        Get

            Return _Company
        End Get
        Set(value As String)
            _Company = value
        End Set
    End Property

    Private _TelegramID As String
    Public Property TelegramID() As String
        Get
            Return _TelegramID
        End Get
        Set(value As String)
            _TelegramID = value
        End Set
    End Property

    Private _TelegramMobile As String
    Public Property TelegramMobile() As String
        Get
            Return _TelegramMobile
        End Get
        Set(value As String)
            _TelegramMobile = value
        End Set
    End Property

    ''' <summary>
    ''' LoadContact never fills Image. In EditContact, a Nothing image deletes the contact's stored
    ''' images, so it must be set before editing if the image should be kept.
    ''' </summary>
    Private _Image() As Byte
    Public Property Image() As Byte()
        Get
            Return _Image
        End Get
        Set(value As Byte())
            _Image = value
        End Set
    End Property

    ''' <summary>
    ''' ReDim Preserve on this property in LoadContact reads and writes it through this getter and
    ''' setter.
    ''' </summary>
    Public Property NoItems As TelNosCLS()
        Get
            If Not IsLoaded Then LoadContact()
            Return Nos
        End Get
        Set(value As TelNosCLS())
            Nos = value
        End Set
    End Property

    Public Property OwnerUserID As Integer
        Get
            If Not IsLoaded Then LoadContact()
            Return OwnerUID
        End Get
        Set(value As Integer)
            OwnerUID = value
        End Set
    End Property


    ''' <summary>
    ''' Creates a command with empty text only to own a transaction. It commits when the insert
    ''' succeeds; otherwise it rolls back, disposes and rethrows.
    ''' </summary>
    Public Sub AddContact()
        Dim CCMD As New MySqlServer.CustomCommand("")
        CCMD.BeginTrans()
        Try
            AddContact(CCMD)
            CCMD.Commit()
        Catch ex As Exception
            CCMD.RollBack()
            CCMD.Dispose()
            Throw ex
        End Try
        CCMD.Dispose()
    End Sub

    ''' <summary>
    ''' Inserts the contact row, then its image, then each number. Every child command is created
    ''' with CCMD as its parent, so the caller's Commit or RollBack covers them all.
    ''' </summary>
    Public Sub AddContact(CCMD As MySqlServer.CustomCommand)

        Dim CID As Integer
        Dim CMD As New MySqlServer.CustomCommand("dbo.AddContact", CCMD)
        With CMD
            ' Name, Address, Comment and OwnerUserID go through their getters and can trigger
            ' LoadContact. Ostan, City and Zone are read from their fields and bypass it.
            .Parameters("@Name", Name, "@Address", Address, "@Ostan", _Ostan, "@City", _City, "@Zone", _Zone, "@Comment", Comment,
                        "OwnerUserID", OwnerUserID, "Company", Company, "TelegramID", TelegramID,
                        "TelegramMobile", TelegramMobile, "Latitude", Latitude, "Longitude", Longitude)

            ' The new row's ID comes back in this output parameter. It is the key for the image
            ' and number rows and ends up in ContactID.
            .Parameter("@ID", 0, ParameterDirection.Output)

            .Execute(True)

            CID = .Parameter("@ID")
        End With
        CMD.Dispose()


        ' The image is stored with its own name set to the ID text, so contact 42 gets ImageName
        ' "42".
        If Image IsNot Nothing Then
            CMD = New MySqlServer.CustomCommand("STPCreateContactImages", CCMD)
            CMD.Parameters("ImageName", CID.ToString, "FK_TelBookID", CID)
            CMD.Parameter("Images", Image, SqlDbType.Image)
            CMD.Execute(True)
            CMD.Dispose()
        End If




        ' Reading NoItems can trigger LoadContact, just as the getters above can.
        If NoItems IsNot Nothing Then
            For X As Integer = 0 To NoItems.Length - 1

                CMD = New MySqlServer.CustomCommand("dbo.AddTelNumber", CCMD)
                CMD.Parameters("@TelBookID", CID, "@TelNo", NoItems(X).Item, "@TelNoType", NoItems(X).KindCode, "@Title", NoItems(X).Title)
                CMD.Execute(True)
                CMD.Dispose()

            Next
        End If


        ' ContactID changes only after every insert has succeeded; on an exception it keeps its
        ' previous value.
        Me.ContactID = CID

    End Sub

    ''' <summary>
    ''' Same transaction pattern as AddContact(), except the command is disposed inside the Try
    ''' right after Commit.
    ''' </summary>
    Public Sub EditContact()
        Dim CCMD As New MySqlServer.CustomCommand("")
        CCMD.BeginTrans()
        Try
            EditContact(CCMD)
            CCMD.Commit()
            CCMD.Dispose()
        Catch ex As Exception
            CCMD.RollBack()
            CCMD.Dispose()
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Updates the contact row and then replaces all its numbers and its image. An empty or Nothing
    ''' NoItems leaves the contact with no numbers.
    ''' </summary>
    Public Sub EditContact(CCMD As MySqlServer.CustomCommand)


        Dim CMD As New MySqlServer.CustomCommand("dbo.EditContact", CCMD)
        With CMD
            ' NullFilter supplies "" or 0 for the values that may be empty. Name, Latitude and
            ' Longitude are passed as they are.
            .Parameters("@Name", Name, "@Address", DataTools.NullFilter(Address, ""), "@Ostan", DataTools.NullFilter(_Ostan, 0),
                        "@City", DataTools.NullFilter(_City, 0), "@Zone", DataTools.NullFilter(_Zone, 0),
                        "@Comment", DataTools.NullFilter(Comment, ""),
                        "OwnerUserID", DataTools.NullFilter(OwnerUserID, 0), "@ID", ContactID, "Company", DataTools.NullFilter(Company, ""),
                        "TelegramID", DataTools.NullFilter(TelegramID, ""),
                        "TelegramMobile", DataTools.NullFilter(TelegramMobile, ""),
                        "Latitude", Latitude, "Longitude", Longitude
              )

            ' A zero result from Execute is taken to mean no contact has this ID, and the whole
            ' edit is aborted with ErrCodeNotFound.
            If .Execute = 0 Then
                Dim E As New MyObjects.CustomException(My.Resources.ErrCodeNotFound)
                Throw E
            End If
        End With
        CMD.Dispose()

        ' Every existing number is removed first so that the loop below re-inserts the full
        ' current list without duplicates.
        CMD = New MySqlServer.CustomCommand("dbo.RemoveTelNumbers", CCMD)
        CMD.Parameters("@ContactID", ContactID)
        CMD.Execute()
        CMD.Dispose()

        If Image IsNot Nothing Then

            CMD = New MySqlServer.CustomCommand("STPCreateContactImages", CCMD)
            CMD.Parameters("ImageName", ContactID.ToString, "FK_TelBookID", ContactID)
            CMD.Parameter("Images", Image, SqlDbType.Image)
            CMD.Execute(True)
            CMD.Dispose()
        Else
            ' Without an image, the contact's existing rows in ContactImagesTBL are deleted,
            ' inside the same transaction.
            CMD = New MySqlServer.CustomCommand($"Delete ContactImagesTBL Where FK_TelBookID={ContactID}", Nothing, CommandType.Text, CCMD)

            CMD.Execute()
            CMD.Dispose()
        End If


        If NoItems IsNot Nothing Then
            For X As Integer = 0 To NoItems.Length - 1
                CMD = New MySqlServer.CustomCommand("dbo.AddTelNumber", CCMD)
                CMD.Parameters("@TelBookID", ContactID, "@TelNo", NoItems(X).Item, "@TelNoType", NoItems(X).KindCode, "@Title", NoItems(X).Title)
                CMD.Execute(True)
                CMD.Dispose()
            Next
        End If


    End Sub

    ''' <summary>
    ''' Deletes by ContactID and throws ErrCodeNotFound when Execute returns 0. On success ContactID
    ''' becomes 0, which is Nothing for Integer, while IsLoaded keeps its value.
    ''' </summary>
    Public Sub RemoveContact(CCMD As MySqlServer.CustomCommand)

        Dim CMD As New MySqlServer.CustomCommand("dbo.RemoveContact", CCMD)
        With CMD
            .Parameters("@ContactID", ContactID)
            If .Execute = 0 Then
                Dim E As New MyObjects.CustomException(My.Resources.ErrCodeNotFound)
                Throw E
            End If

            ContactID = Nothing
        End With
        CMD.Dispose()

    End Sub

    ''' <summary>
    ''' Same transaction wrapper as AddContact().
    ''' </summary>
    Public Sub RemoveContact()
        Dim CCMD As New MySqlServer.CustomCommand("")
        CCMD.BeginTrans()
        Try
            RemoveContact(CCMD)
            CCMD.Commit()
        Catch ex As Exception
            CCMD.RollBack()
            CCMD.Dispose()
            Throw ex
        End Try
        CCMD.Dispose()
    End Sub

    ''' <summary>
    ''' IsLoaded is set first because the NoItems getter used below would otherwise call LoadContact
    ''' again. With ContactID 0 or less nothing is read, and the contact counts as loaded with
    ''' default values.
    ''' </summary>
    Public Sub LoadContact()
        IsLoaded = True

        If ContactID > 0 Then
            Dim CMD As New MySqlServer.CustomCommand("getContact")
            ' The current user's UID is passed along with the ID.
            CMD.Parameters("@ContactID", ContactID, "@OwnerUserID", AppVar.CurrentUser.UID)

            ' With no row, IsLoaded goes back to False so the next read retries, and the not-found
            ' exception carries the ID.
            If CMD.Read Then
                Name = CMD.Field("Name")
                Ostan = CMD.Field("FK_IDOstan", 0)
                City = CMD.Field("FK_IDCity", 0)
                Zone = CMD.Field("FK_Zone", 0)
                OstanName = CMD.Field("OstanName", 0)
                CityName = CMD.Field("CityName", 0)
                ZoneName = CMD.Field("ZoneName", 0)

                Address = CMD.Field("Address")
                Comment = CMD.Field("Comment")
                OwnerUserID = CMD.Field("OwnerUserID")
                Company = CMD.Field("Company")
                TelegramID = CMD.Field("TelegramID")
                TelegramMobile = CMD.Field("TelegramMobileNo")
                Latitude = CMD.Field("Latitude")
                Longitude = CMD.Field("Longitude")


                ' Contact fields come from the first row. Each row, including that first one, may
                ' carry one number, and rows with an empty TelNo are skipped. Rows "111", "",
                ' "222" give NoItems two entries at 0 and 1. If no row has a number, any NoItems
                ' assigned earlier stays unchanged.
                Dim X As Integer = 0
                Do
                    If Not CMD.Field("TelNo", "") = "" Then
                        ReDim Preserve NoItems(X)

                        NoItems(X) = New TelNosCLS
                        NoItems(X).Item = CMD.Field("TelNo")
                        NoItems(X).KindCode = CMD.Field("TelNoType")
                        NoItems(X).Title = CMD.Field("Title")

                        X += 1
                    End If
                Loop While CMD.Read

            Else
                IsLoaded = False
                CMD.Dispose()
                Throw New EXPContactNotFoundException(ContactID)
            End If
            CMD.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Opens AddContactForm modally, in add mode when C is Nothing and in edit mode otherwise. It
    ''' returns the form's Contact on OK and the passed C on cancel, which is Nothing in add mode.
    ''' Nothing is saved here.
    ''' </summary>
    Public Shared Function GetContact(Optional C As ContactCLS = Nothing) As ContactCLS

        Dim F As New AddContactForm

        If C Is Nothing Then
            F.FormMode = AddContactForm.Mode.AddMode
        Else
            F.FormMode = AddContactForm.Mode.EditMode
            F.Contact = C

        End If
        F.FormStartUpSetting()
        F.ShowDialog()
        If F.DialogResult = DialogResult.OK Then
            C = F.Contact
        End If
        F.Dispose()
        Return C
    End Function

    ''' <summary>
    ''' Shows the contact read-only as a modeless MDI child of Parent, so the form is not disposed
    ''' here. Errors go to MyErrorMsgBox instead of propagating.
    ''' </summary>
    Public Sub ShowContact(Parent As Form)
        Try

            Dim F As New AddContactForm

            F.FormMode = AddContactForm.Mode.ReadMode
            F.Contact = Me
            F.FormStartUpSetting()
            F.MdiParent = Parent

            F.Show()

        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod()))
        End Try


    End Sub

    ''' <summary>
    ''' AutoLoad True leaves IsLoaded False so the first lazy getter loads the contact. AutoLoad
    ''' False makes getters return only what has been set.
    ''' </summary>
    Public Sub New(CId As Integer, Optional AutoLoad As Boolean = True)
        ContactID = CId
        IsLoaded = Not AutoLoad
    End Sub


    ''' <summary>
    ''' Carries the missing contact's ID in Data under "ContactCode".
    ''' </summary>
    Public Class EXPContactNotFoundException
        Inherits MyObjects.CustomException
        Public Sub New(CID As Integer)
            MyBase.New(My.Resources.ErrContactNotFound)
            Me.Data.Add("ContactCode", CID)
        End Sub
    End Class


End Class


''' <summary>
''' Shared entry points that combine the contact form and the lists with the current user.
''' </summary>
Public Class TelBook


    ''' <summary>
    ''' Returns True only when the form was confirmed and the insert succeeded. On cancel, or after
    ''' an error is shown, it falls through and returns the default False.
    ''' </summary>
    Public Shared Function AddContact() As Boolean
        Try
            Dim TC As New TelBook

            Dim C = ContactCLS.GetContact()
            If C IsNot Nothing Then
                C.AddContact()
                Return True

            End If
        Catch ex As Exception


            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod()))
        End Try

    End Function

    ''' <summary>
    ''' Builds TelTypeCLS objects from ListTelTypes, growing the array by one per row. Assigning
    ''' Type marks each item loaded, so no per-item GetTelType query runs. With no rows the result
    ''' is Nothing, not an empty array.
    ''' </summary>
    Public Shared Function TelTypesList() As TelTypeCLS()
        Dim CMD As New MySqlServer.CustomCommand("ListTelTypes")

        Dim TTC As TelTypeCLS
        Dim Res() As TelTypeCLS = Nothing
        Dim X As Integer = 0
        Do While CMD.Read
            TTC = New TelTypeCLS
            ReDim Preserve Res(X)
            TTC.Type = CMD.Field("TelTypes")
            TTC.Code = CMD.Field("FK")
            Res(X) = TTC
            X += 1
        Loop
        CMD.Dispose()

        Return Res

    End Function

    ''' <summary>
    ''' Returns the ListContacts rows for the current user's UID.
    ''' </summary>
    Public Shared Function ContactsList() As DataTable

        Dim CMD As New MySqlServer.CustomCommand("ListContacts")

        CMD.Parameters("@UserID", AppVar.CurrentUser.UID)
        Dim DTB = CMD.Fill
        CMD.Dispose()

        Return DTB
    End Function

End Class
