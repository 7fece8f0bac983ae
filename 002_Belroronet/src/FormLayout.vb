Imports PelvaVel.MySqlServer

''' <summary>
''' Each user's arrangement of a form's layout control, kept in FormLayoutTBL by user, language
''' and form name: restored when the form opens, saved when it closes.
''' </summary>
Public Module FormLayout

    ''' <summary>Puts the user's saved arrangement of the form on Layout; with none saved, the designer's stays.</summary>
    Public Sub RestoreFormLayoutFromDataBase(Layout As Object, FormName As String)
        Dim Key As String = Cache.FormLayout & AppVar.CurrentUser.UID & "." & FormName
        Dim Bytes As Byte() = Cache.GetByte(Key)
        If Bytes Is Nothing Then
            Dim Cmd As New CustomCommand("Select Layout from FormLayoutTBL where FK_UID=@FK_UID and LanguageId=@LanguageId and FormName=@FormName", Nothing, CommandType.Text)
            Try
                Cmd.Parameters("@FK_UID", AppVar.CurrentUser.UID, "@LanguageId", AppVar.LangInfFile, "@FormName", FormName)
                Dim Value = Cmd.ExecuteScalar
                If Value Is Nothing OrElse IsDBNull(Value) Then Exit Sub
                Bytes = Value
                Cache.SetByte(Key, Bytes)
            Finally
                Cmd.Dispose()
            End Try
        End If
        Layout.RestoreLayoutFromStream(New IO.MemoryStream(Bytes))
    End Sub

    ''' <summary>Saves Layout's present arrangement as the user's own for the form.</summary>
    Public Sub AddFormLayoutToDataBase(Layout As Object, FormName As String)
        Dim Stream As New IO.MemoryStream
        Layout.SaveLayoutToStream(Stream)
        Dim Bytes As Byte() = Stream.ToArray
        Dim Cmd As New CustomCommand("Delete FormLayoutTBL where FK_UID=@FK_UID and LanguageId=@LanguageId and FormName=@FormName;" &
                                     "Insert into FormLayoutTBL (FK_UID, LanguageId, FormName, Layout) values (@FK_UID, @LanguageId, @FormName, @Layout)", Nothing, CommandType.Text)
        Try
            Cmd.Parameters("@FK_UID", AppVar.CurrentUser.UID, "@LanguageId", AppVar.LangInfFile, "@FormName", FormName, "@Layout", Bytes)
            Cmd.Execute(False)
            Cache.SetByte(Cache.FormLayout & AppVar.CurrentUser.UID & "." & FormName, Bytes)
        Finally
            Cmd.Dispose()
        End Try
    End Sub

    ''' <summary>Gives user ToUID the form arrangements of user FromUID in place of their own.</summary>
    Public Sub CopyFormLayoutFromUserToOtherUser(FromUID As Integer, ToUID As Integer)
        Dim Cmd As New CustomCommand("Delete FormLayoutTBL where FK_UID=@ToUID;" &
                                     "Insert into FormLayoutTBL (FK_UID, LanguageId, FormName, Layout) select @ToUID, LanguageId, FormName, Layout from FormLayoutTBL where FK_UID=@FromUID", Nothing, CommandType.Text)
        Try
            Cmd.Parameters("@ToUID", ToUID, "@FromUID", FromUID)
            Cmd.Execute(False)
        Finally
            Cmd.Dispose()
        End Try
    End Sub
End Module
