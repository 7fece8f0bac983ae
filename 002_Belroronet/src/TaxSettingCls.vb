Imports PelvaVel.MySqlServer

''' <summary>
''' One tax-system (Moadian) setting, a row of TaxSetting: the seller's memory id, private key and
''' the tax-authority server address, and the seller's details the tax invoices carry.
''' </summary>
Public Class TaxSettingCls
    Public Id As Integer
    Public Title As String = ""
    Public Memory_Id As String = ""
    Public Private_Key As String = ""
    Public BaseUrl As String = ""
    Public Title_FilaName As String = ""
    Public Seller_MeliCode As String = ""
    Public Seller_EconomicCode As String = ""
    Public Seller_ZipCode As String = ""

    ''' <summary>
    ''' A new setting, saved as a new row.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Loads the setting with this Id, or, when Id is 0, the one with this memory id. A missing
    ''' row raises an exception.
    ''' </summary>
    Public Sub New(ByVal Id As Integer, ByVal MemoryId As String)
        Dim Cmd As New CustomCommand("SELECT Id,Title,Memory_Id,Private_Key,BaseUrl,Title_FilaName,Seller_MeliCode,Seller_EconomicCode,Seller_ZipCode FROM TaxSetting WHERE (@Id<>0 AND Id=@Id) OR (@Id=0 AND Memory_Id=@MemoryId)", Nothing, CommandType.Text, Nothing, False, False, 0)
        Try
            Cmd.Parameters("@Id", Id, "@MemoryId", MemoryId)
            If Not Cmd.Read() Then Throw New Exception(My.Resources.Tax_MemoryNotSelectedErr)
            Me.Id = Cmd.Field("Id", 0)
            Title = Cmd.Field("Title", "")
            Memory_Id = Cmd.Field("Memory_Id", "")
            Private_Key = Cmd.Field("Private_Key", "")
            BaseUrl = Cmd.Field("BaseUrl", "")
            Title_FilaName = Cmd.Field("Title_FilaName", "")
            Seller_MeliCode = Cmd.Field("Seller_MeliCode", "")
            Seller_EconomicCode = Cmd.Field("Seller_EconomicCode", "")
            Seller_ZipCode = Cmd.Field("Seller_ZipCode", "")
        Finally
            Cmd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Writes the setting: a new row when Id is 0, else the row with this Id.
    ''' </summary>
    Public Sub Save()
        Dim Sql As String
        If Id = 0 Then
            Sql = "INSERT INTO TaxSetting (Title,Memory_Id,Private_Key,BaseUrl,Title_FilaName,Seller_MeliCode,Seller_EconomicCode,Seller_ZipCode) VALUES (@Title,@Memory_Id,@Private_Key,@BaseUrl,@Title_FilaName,@Seller_MeliCode,@Seller_EconomicCode,@Seller_ZipCode)"
        Else
            Sql = "UPDATE TaxSetting SET Title=@Title,Memory_Id=@Memory_Id,Private_Key=@Private_Key,BaseUrl=@BaseUrl,Title_FilaName=@Title_FilaName,Seller_MeliCode=@Seller_MeliCode,Seller_EconomicCode=@Seller_EconomicCode,Seller_ZipCode=@Seller_ZipCode WHERE Id=@Id"
        End If
        Dim Cmd As New CustomCommand(Sql, Nothing, CommandType.Text, Nothing, False, False, 0)
        Try
            Cmd.Parameters("@Id", Id, "@Title", Title, "@Memory_Id", Memory_Id, "@Private_Key", Private_Key, "@BaseUrl", BaseUrl,
                           "@Title_FilaName", Title_FilaName, "@Seller_MeliCode", Seller_MeliCode, "@Seller_EconomicCode", Seller_EconomicCode, "@Seller_ZipCode", Seller_ZipCode)
            Cmd.Execute()
        Finally
            Cmd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Id and Title of every setting, for the setting lookups.
    ''' </summary>
    Public Shared Function ComboList() As DataTable
        Dim Cmd As New CustomCommand("SELECT Id,Title FROM TaxSetting ORDER BY Id", Nothing, CommandType.Text, Nothing, False, False, 0)
        Try
            Return Cmd.Fill()
        Finally
            Cmd.Dispose()
        End Try
    End Function
End Class
