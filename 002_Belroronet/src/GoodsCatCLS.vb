' Loads, saves and deletes one goods category row in GoodsCategoryTBL through
' MySqlServer.CustomCommand, keeping the values in private backing fields. Constructing with an id
' reads that row at once. Save inserts through a stored procedure when the id is 0 and updates
' otherwise, and the insert writes the new id back so a later Save updates the same row.
' Categories link to a parent through PID, and Delete refuses a row that stock rows or child
' categories still reference. Shared functions list all categories and fetch a category's level
' from a stored procedure.
Imports CommonTools
Imports PelvaVel

Public Class GoodsCatCLS
	Private _id As Integer = 0
       Public Property ID() As Integer
           Get
               Return _id
           End Get
           Set(ByVal Value As Integer)
               _id = Value
           End Set
       End Property
       Private _title As String = ""
       Public Property Title() As String
           Get
               Return _title
           End Get
           Set(ByVal Value As String)
               _title = Value
           End Set
	End Property
	''' <summary>
	''' Parent category id; CanDelete counts rows whose PID equals this ID as children of this
	''' category.
	''' </summary>
	Private _pId As Integer = 0
	Public Property PID() As Integer
		Get
			Return _pId
		End Get
		Set(ByVal Value As Integer)
			_pId = Value
		End Set
       End Property
       Private _img As System.Drawing.Image = Nothing
       Private _imageByte As Byte() = Nothing
       Public Property ImageByte() As Byte()
           Get
               Return _imageByte
           End Get
           Set(ByVal Value As Byte())
               _imageByte = Value
           End Set
       End Property
       Public Property Img() As System.Drawing.Image
           Get
               ' A null array and a zero-length array both read back as Nothing, so an image set
               ' to Nothing through Img also reads back as Nothing.
               If _imageByte IsNot Nothing Then
                   If _imageByte.Length > 0 Then
                       ' Each Get decodes a new Image from a new stream over the stored bytes, so
                       ' every read returns a separate object.
                       Dim MS As New System.IO.MemoryStream(_imageByte)
                       Return System.Drawing.Image.FromStream(MS)
                   Else
                       Return Nothing
                   End If
               Else
                   Return Nothing
               End If
           End Get
           Set(ByVal value As Image)
               Dim ic As New System.Drawing.ImageConverter
               ' Only the byte array is kept, so the image read back is rebuilt from these bytes.
               ' No image is an empty array, as the converter gives on Windows (Mono's throws).
               _imageByte = If(value Is Nothing, New Byte() {}, ic.ConvertTo(value, GetType(Byte())))
           End Set
       End Property
       Private _ImageURL As String = ""
       Public Property ImageURL() As String
           Get
               Return _ImageURL
           End Get
           Set(ByVal Value As String)
               _ImageURL = Value
           End Set
       End Property

       ''' <summary>
       ''' _id must be set before GetInfo because the query filters on it.
       ''' </summary>
       Public Sub New(ByVal id As Integer)
           _id = id
		GetInfo()
	End Sub
	''' <summary>
	''' Leaves _id at 0, so the first Save goes to create.
	''' </summary>
	Public Sub New()

	End Sub
	Private Sub GetInfo()
		Dim CMD As New MySqlServer.CustomCommand(String.Format("Select ID,Title,PID,CatImage,CatImageURL From GoodsCategoryTBL Where ID={0}", _id), Nothing, CommandType.Text, Nothing, False, False, 0)
		Try
               ' Only the first row is read; when no row matches, the fields keep their defaults
               ' ("" and 0).
               If CMD.Read Then
                   Title = CMD.Field("Title", Nothing)
                   PID = CMD.Field("PID", Nothing)
                   ' The fallback passed to Field is Nothing, which Img reads as no image.
                   ImageByte = CMD.Field("CatImage", Nothing)
                   ImageURL = CMD.Field("CatImageURL", "")
               End If
           Catch ex As Exception
               ' Errors are shown in a message box rather than thrown, so the constructor still
               ' returns, with default fields.
               PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
		Finally
			CMD.Dispose()
		End Try
	End Sub
	Private Sub create()
           Dim CMD As New MySqlServer.CustomCommand("[STPCreateGoodsCategory]", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
           Try
               CMD.Parameters("@Title", _title, "@PID", _pId, "@CatImageURL", _ImageURL)
               ' A null or empty array is sent as DBNull.
               CMD.Parameter("@CatImage", IIf(_imageByte IsNot Nothing AndAlso _imageByte.Length > 0, _imageByte, DBNull.Value), SqlDbType.Image)
               ' The procedure's return value becomes _id, so a second Save on this object runs
               ' Edit instead of inserting again.
               CMD.Parameter("ID", 0, ParameterDirection.ReturnValue)
               CMD.Execute(True)
               _id = CMD.Parameter("ID")
           Catch ex As Exception
               ' Rethrown so that Save's handler reports it.
               Throw

           Finally
               CMD.Dispose()
           End Try
       End Sub
       Private Sub Edit()
           ' Every update sets CatImageURL to an empty string whatever _ImageURL holds;
           ' UpdateImageURL is the method here that writes that column.
           Dim CMD As New MySqlServer.CustomCommand("Update  GoodsCategoryTBL Set Title=@Title,PID=@PID,CatImage=@CatImage,CatImageURL='' Where ID=@ID", Nothing, CommandType.Text, Nothing, False, False, 0)
		Try
               CMD.Parameters("@ID", _id,
                              "@Title", _title,
                              "@PID", _pId)
               ' Only Nothing becomes DBNull here. An empty array, which the Img setter stores for
               ' Nothing, is written as a zero-length value.
               CMD.Parameter("@CatImage", IIf(_imageByte IsNot Nothing, _imageByte, DBNull.Value), SqlDbType.Image)
               CMD.Execute(False)
           Catch ex As Exception
               Throw

           Finally
               CMD.Dispose()
           End Try
       End Sub
       Public Sub Delete()
           ' CanDelete also returns False when its queries fail, so any error there blocks the
           ' delete.
           If CanDelete() = False Then
               Call MyMsg.MyMsgBox(My.Resources.RowIsUsedAndCantDelete, MsgBoxStyle.Exclamation, "", Nothing, "")
               Exit Sub
           End If
           Dim CMD As New MySqlServer.CustomCommand("Delete GoodsCategoryTBL  Where ID=@ID", Nothing, CommandType.Text, Nothing, False, False, 0)
           Try
               CMD.Parameters("@ID", _id)
               CMD.Execute(False)
           Catch ex As Exception
               PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))

           Finally
               CMD.Dispose()
           End Try
       End Sub
       Private Function CanDelete() As Boolean
           ' The first count is the number of stock rows that use this category.
           Dim CMD As New MySqlServer.CustomCommand(String.Format("Select isnull(Count(*),0) as Row From StockTBL  Where CategoryID={0}", Me.ID), Nothing, CommandType.Text, Nothing, False, False, 0)
           Try
               Dim i As Integer = 0
               If CMD.Read Then
                   i = CMD.Field("Row", 0)
               End If
               CMD.Dispose()
               ' The second count is added to the first. For example, 0 stock rows and 2 child
               ' categories give 2, so the delete is refused.
               CMD = New MySqlServer.CustomCommand(String.Format("Select isnull(Count(*),0) as Row From GoodsCategoryTBL  Where PID={0}", Me.ID), Nothing, CommandType.Text, Nothing, False, False, 0)
               If CMD.Read Then
                   i += CMD.Field("Row", 0)
               End If
               If i = 0 Then
                   Return True
               Else
                   Return False
               End If
           Catch ex As Exception
               ' A failed query counts as not deletable.
               Return False
           Finally
               CMD.Dispose()
           End Try
       End Function
       Public Sub Save()
		Try
			' An id of 0 marks an object that has not been stored yet.
			If _id = 0 Then
				create()
			Else
				Edit()
			End If
		Catch ex As Exception
			PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
		End Try
	End Sub
	''' <summary>
	''' Returns Nothing on any error, so callers must check the result before they use the table.
	''' </summary>
	Public Shared Function CategoryList() As DataTable
		Dim CMD As New MySqlServer.CustomCommand("Select ID,Title,PID From GoodsCategoryTBL", Nothing, CommandType.Text, Nothing, False, False, 0)
		Try
			Return CMD.Fill()
		Catch ex As Exception
			Return Nothing
		Finally
			CMD.Dispose()
		End Try
	End Function
       ''' <summary>
       ''' Writes only the URL column. It can therefore follow a Save whose Edit cleared that
       ''' column.
       ''' </summary>
       Public Sub UpdateImageURL()
           Dim CMD As New MySqlServer.CustomCommand("Update GoodsCategoryTBL set CatImageURL=@CatImageURL where ID=@ID", Nothing, CommandType.Text, Nothing, False, False, 0)
           Try
               CMD.Parameters("@CatImageURL", _ImageURL, "@ID", _id)
               CMD.Execute(False)
           Catch ex As Exception
               PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))

           Finally
               CMD.Dispose()
           End Try
       End Sub
	''' <summary>
	''' Returns 0 both when no row comes back and when the call fails, because the empty Catch falls
	''' through to the final Return 0.
	''' </summary>
	Public Shared Function GetLevel(ByVal ID As Integer) As Integer
		Dim CMD As New MySqlServer.CustomCommand("[STPGetLevelGoodsCategory]", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
		Try
			CMD.Parameters("ID", ID)
			If CMD.Read Then
				' Returns the Level column of the first returned row.
				Return CMD.Field("Level", Nothing)
			Else
				Return 0
			End If
		Catch ex As Exception

		Finally
			CMD.Dispose()
		End Try
		Return 0
	End Function
End Class
