' Reads rows from the database through the imported CustomCommand and hands them back as
' DataTables, and writes back flags recording which rows have already been handed over. Every
' reading function builds one command, fills a table, returns Nothing instead of throwing when
' anything inside its Try fails, and disposes the command in Finally. Most confirm subs take a
' table the caller got from a matching reading function, join one key column into a comma list and
' run an UPDATE with an IN list that flips IsUpdate or a deleted-on-server flag, so a read must
' come before its confirm for the same rows. The SetAsUpdate subs go the other way and flag every
' row again, and the confirm subs catch and drop any exception raised inside their Try.
Imports PelvaVel.MySqlServer

''' <summary>
''' Holds only constants and Shared methods, so nothing is kept between calls. Each method creates
''' and disposes its own CustomCommand.
''' </summary>
Public Class DataProvider

    ' Names of the tables sent to the visitors' service (the sender sets them as each table's TableName).
    Public Const CodeMNGDWN As String = "CodeMNGDWN"
    Public Const DeletedCodeMNGDWN As String = "DeletedCodeMNGDWN"
    Public Const Person As String = "Person"
    Public Const Zone As String = "Zone"
    Public Const Stock As String = "Stock"
    Public Const StockRemain As String = "StockRemain"
    Public Const StockDelete As String = "StockDelete"
    Public Const StockGroup3 As String = "StockGroup3"
    Public Const GoodColod As String = "GoodColod"
    Public Const GoodSize As String = "GoodSize"
    Public Const WareHouse As String = "WareHouse"
    Public Const GoodsPromotion As String = "GoodsPromotion"
    Public Const ShopWareHouse As String = "ShopWareHouse"

    ''' <summary>
    ''' Returns only accounts whose IsUpdate is 1. These are the rows CodeMNGDWN_UpdateConfirm later
    ''' resets to 0, and the six columns match what CodeMNGDWN_OneAccount returns.
    ''' </summary>
    Public Shared Function CodeMNGDWN_GetAll() As DataTable
        Dim cmnd As New CustomCommand("SELECT FK_AccountSysCode0,AccountSysCode,Title,CreditLimit,SecurLevel,BedehkarOnly FROM CodeMNGDWNTbl where IsUpdate=1")
        Dim DT As New DataTable
        Try
            ' Fill's table replaces the empty one created above, so on failure the caller gets
            ' Nothing rather than an empty table and must check for both.
            DT = cmnd.Fill
            Return DT
        Catch ex As Exception
            Return Nothing
        Finally
            cmnd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' اطلاعات فروشگاه تأیید می شود
    ''' </summary>
    Public Shared Sub CodeMNGDWN_UpdateConfirm(ByVal DT As DataTable)
        ' Builds a comma list of AccountSysCode values from the rows the caller received. For rows
        ' holding 12, 15 and 20 the list becomes "12,15,20" and the update targets in(12,15,20).
        Dim ObjectInsert As String = ""
        ' i marks the first row, which is written without a leading comma; every later value is
        ' appended after one.
        Dim i As Boolean = True
        ' The loop sits outside the Try, so a Nothing table or a missing AccountSysCode column
        ' raises to the caller instead of being caught.
        For Each Row As DataRow In DT.Rows
            If i = True Then
                ' The cell value is turned into its string form on assignment, which relies on
                ' implicit conversion from Object being allowed.
                ObjectInsert = Row("AccountSysCode")
                i = False
            Else
                ObjectInsert = ObjectInsert & "," & Row("AccountSysCode")
            End If
        Next

        ' The values go into the IN list unquoted, as they were read. If DT has no rows,
        ' ObjectList stays empty and the IN clause holds no values.
        Dim cmnd As New CustomCommand(String.Format("Update CodeMNGDWNTbl set IsUpdate=0  where AccountSysCode in({0})", ObjectInsert))
        Try
            ' Any exception here is caught and dropped, so if the update does not run, IsUpdate
            ' stays 1 and the same accounts come back from CodeMNGDWN_GetAll on the next read.
            cmnd.Execute(False)

        Catch ex As Exception

        Finally
            cmnd.Dispose()
        End Try

    End Sub
    '*************************************************************************************
    '*************************************************************************************
    '*************************************************************************************
    Public Shared Function CodeMNGDWN_Deleted() As DataTable
        ' Lists AccountSysCode values in DeletedCodeMNGDWNTbl still flagged DeleteOnServer=0. Only
        ' the key column is returned, which is all CodeMNGDWN_DeletedConfirm reads.
        Dim cmnd As New CustomCommand("SELECT AccountSysCode FROM DeletedCodeMNGDWNTbl where DeleteOnServer=0")
        Dim DT As New DataTable
        Try
            DT = cmnd.Fill
            Return DT
        Catch ex As Exception
            Return Nothing
        Finally
            cmnd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' اطلاعات حذف شده تأیید می شود
    ''' </summary>
    Public Shared Sub CodeMNGDWN_DeletedConfirm(ByVal DT As DataTable)
        ' Builds the comma list the same way as CodeMNGDWN_UpdateConfirm, over the rows
        ' CodeMNGDWN_Deleted returned. Once their DeleteOnServer is 1, those rows drop out of that
        ' query.
        Dim ObjectList As String = ""
        Dim i As Boolean = True
        ' As in the other confirm subs, the loop is outside the Try, so a Nothing table raises to
        ' the caller.
        For Each Row As DataRow In DT.Rows
            If i = True Then
                ObjectList = Row("AccountSysCode")
                i = False
            Else
                ObjectList = ObjectList & "," & Row("AccountSysCode")
            End If
        Next

        Dim cmnd As New CustomCommand(String.Format("Update DeletedCodeMNGDWNTbl set DeleteOnServer=1  where AccountSysCode in({0})", ObjectList))
        Try
            cmnd.Execute(False)

        Catch ex As Exception

        Finally
            cmnd.Dispose()
        End Try

    End Sub


    '*************************************************************************************
    '*************************************************************************************
    '*************************************************************************************
    ''' <summary>
    ''' وقتی ویزیتور ثبت نام می کند فروشگاه وارد شده در این جدول به صورت آپدیت شده وارد می گردد
    ''' </summary>
    Public Shared Function CodeMNGDWN_OneAccount(ByVal AccountSysCode As Integer) As DataTable
        ' AccountSysCode is an Integer, so the formatted text is digits only. No IsUpdate filter
        ' is applied, so the account is returned whatever its flag.
        Dim cmnd As New CustomCommand(String.Format("SELECT FK_AccountSysCode0,AccountSysCode,Title,CreditLimit,SecurLevel,BedehkarOnly FROM CodeMNGDWNTbl where AccountSysCode ={0}", AccountSysCode))
        Dim DT As New DataTable
        Try
            DT = cmnd.Fill
            Return DT
        Catch ex As Exception
            Return Nothing
        Finally
            cmnd.Dispose()
        End Try
    End Function
    '*************************************************************************************
    '*************************************************************************************
    '*************************************************************************************
    Public Shared Function CodeMNGUP_GetAll() As DataTable
        ' SELECT * returns every column CodeMNGUPTbl has when the query runs, so the shape follows
        ' the table definition.
        Dim cmnd As New CustomCommand("SELECT * FROM CodeMNGUPTbl")
        Dim DT As New DataTable
        Try
            DT = cmnd.Fill
            Return DT
        Catch ex As Exception
            Return Nothing
        Finally
            cmnd.Dispose()
        End Try
    End Function

    Public Shared Function Policys_GetAll() As DataTable
        ' Reads the whole Policys table with no filter. Nothing is flagged afterwards, so every
        ' call returns every row.
        Dim cmnd As New CustomCommand("SELECT * FROM Policys")
        Dim DT As New DataTable
        Try
            DT = cmnd.Fill
            Return DT
        Catch ex As Exception
            Return Nothing
        Finally
            cmnd.Dispose()
        End Try
    End Function

    Public Shared Function GroupPolicys_GetAll() As DataTable
        ' Reads the whole GroupPolicys table with no filter, in the same way as Policys_GetAll.
        Dim cmnd As New CustomCommand("SELECT * FROM GroupPolicys")
        Dim DT As New DataTable
        Try
            DT = cmnd.Fill
            Return DT
        Catch ex As Exception
            Return Nothing
        Finally
            cmnd.Dispose()
        End Try
    End Function

    Public Shared Function TypeOfSettlement() As DataTable
        ' Returns every row of TypeOfSettlementTBL with no filter or flag.
        Dim cmnd As New CustomCommand("SELECT * FROM TypeOfSettlementTBL")
        Dim DT As New DataTable
        Try
            DT = cmnd.Fill
            Return DT
        Catch ex As Exception
            Return Nothing
        Finally
            cmnd.Dispose()
        End Try
    End Function

    Public Shared Function GoodsQuota() As DataTable
        ' Passes Nothing for the parameters and CommandType.StoredProcedure, so the first argument
        ' is a procedure name and no parameters are sent.
        Dim cmnd As New CustomCommand("STPListGoodsQuotaForAndroid", Nothing, CommandType.StoredProcedure)
        Dim DT As New DataTable
        Try
            DT = cmnd.Fill
            Return DT
        Catch ex As Exception
            Return Nothing
        Finally
            cmnd.Dispose()
        End Try
    End Function

    Public Shared Function GoodGroup1Person() As DataTable
        ' Each row pairs an AccountSysCode with a GoodGroup1Code under its own SysCode key, so one
        ' account can appear once per linked group.
        Dim cmnd As New CustomCommand("SELECT SysCode, AccountSysCode,GoodGroup1Code FROM GoodsGroup1PersonAccountTBL")
        Dim DT As New DataTable
        Try
            DT = cmnd.Fill
            Return DT
        Catch ex As Exception
            Return Nothing
        Finally
            cmnd.Dispose()
        End Try
    End Function
    Public Shared Function GoodGroup2Person() As DataTable
        ' Same shape as GoodGroup1Person, but with GoodGroup2Code read from the second link table.
        Dim cmnd As New CustomCommand("SELECT SysCode, AccountSysCode,GoodGroup2Code FROM GoodsGroup2PersonAccountTBL")
        Dim DT As New DataTable
        Try
            DT = cmnd.Fill
            Return DT
        Catch ex As Exception
            Return Nothing
        Finally
            cmnd.Dispose()
        End Try
    End Function

    '*************************************************************************************
    '*************************************************************************************
    '*************************************************************************************
    ''' <summary>
    ''' استانها را برای ویزیتور می فرستد
    ''' </summary>
    Public Shared Function Zone_GetAll() As DataTable
        ' Only ID and Zone are selected, so any other ZoneTBL columns are not sent.
        Dim cmnd As New CustomCommand("SELECT ID,Zone FROM ZoneTBL")
        Dim DT As New DataTable
        Try
            DT = cmnd.Fill
            Return DT
        Catch ex As Exception
            Return Nothing
        Finally
            cmnd.Dispose()
        End Try
    End Function
    '*************************************************************************************
    '*************************************************************************************
    '*************************************************************************************
    Public Shared Function VisitScadule_GetAll() As DataTable
        ' Returns every column and row of VisitScaduleTBL with no filter.
        Dim cmnd As New CustomCommand("SELECT * FROM VisitScaduleTBL")
        Dim DT As New DataTable
        Try
            DT = cmnd.Fill
            Return DT
        Catch ex As Exception
            Return Nothing
        Finally
            cmnd.Dispose()
        End Try
    End Function

    Public Shared Function VisitCategory_GetAll() As DataTable
        ' Selects CategoryId, Title and VisitType only, so other VisitsCategory columns are not
        ' sent.
        Dim cmnd As New CustomCommand("select CategoryId  , Title,VisitType from VisitsCategory")
        Dim DT As New DataTable
        Try
            DT = cmnd.Fill
            Return DT
        Catch ex As Exception
            Return Nothing
        Finally
            cmnd.Dispose()
        End Try
    End Function
    '*************************************************************************************
    '*************************************************************************************
    '*************************************************************************************
    ''' <summary>
    ''' کاربران سیستم
    ''' </summary>
    Public Shared Function Users_GetAll() As DataTable
        ' SELECT * returns every Users column that exists when the query runs.
        Dim cmnd As New CustomCommand("SELECT * FROM Users")
        Dim DT As New DataTable
        Try
            DT = cmnd.Fill
            Return DT
        Catch ex As Exception
            Return Nothing
        Finally
            cmnd.Dispose()
        End Try
    End Function
    '*************************************************************************************
    '*************************************************************************************
    '*************************************************************************************
    ''' <summary>
    ''' گروه بندی کالاس
    ''' </summary>
    Public Shared Function stockGroup1_GetAll() As DataTable
        ' Returns all rows and columns of stockGroup1Tbl.
        Dim cmnd As New CustomCommand("SELECT * FROM stockGroup1Tbl")
        Dim DT As New DataTable
        Try
            DT = cmnd.Fill
            Return DT
        Catch ex As Exception
            Return Nothing
        Finally
            cmnd.Dispose()
        End Try
    End Function

    '*************************************************************************************
    '*************************************************************************************
    '*************************************************************************************
    ''' <summary>
    ''' دسته بندی کالاس
    ''' </summary>
    Public Shared Function stockGroup2_GetAll() As DataTable
        ' Returns all rows and columns of stockGroup2Tbl.
        Dim cmnd As New CustomCommand("SELECT * FROM stockGroup2Tbl")
        Dim DT As New DataTable
        Try
            DT = cmnd.Fill
            Return DT
        Catch ex As Exception
            Return Nothing
        Finally
            cmnd.Dispose()
        End Try
    End Function
    '*************************************************************************************
    '*************************************************************************************
    '*************************************************************************************
    ''' <summary>
    ''' نام تجاری کالاس
    ''' </summary>
    Public Shared Function stockGroup3_GetAll() As DataTable
        ' top(4) caps the result at four groups. VisitPercent is a constant 0 added by the query
        ' itself and is not read from the table.
        Dim cmnd As New CustomCommand("SELECT top(4) GroupId,GroupName,0 as VisitPercent FROM stockGroup3Tbl")
        Dim DT As New DataTable
        Try
            DT = cmnd.Fill
            Return DT
        Catch ex As Exception
            Return Nothing
        Finally
            cmnd.Dispose()
        End Try
    End Function
    '*************************************************************************************
    '*************************************************************************************
    '*************************************************************************************
    ''' <summary>
    ''' درختواره گروهبندی کالاس را به ویزیتور می فرستد
    ''' </summary>
    Public Shared Function GoodsCategory_GetAll() As DataTable
        ' Each row carries PID alongside ID, so the receiver can rebuild the category tree by
        ' linking each row to the row whose ID equals its PID.
        Dim cmnd As New CustomCommand("SELECT ID,Title,PID,CatImageURL FROM GoodsCategoryTBL")
        Dim DT As New DataTable
        Try
            DT = cmnd.Fill
            Return DT
        Catch ex As Exception
            Return Nothing
        Finally
            cmnd.Dispose()
        End Try
    End Function

    '*************************************************************************************
    '*************************************************************************************
    '*************************************************************************************
    ''' <summary>
    ''' رنگ کالاس
    ''' </summary>
    Public Shared Function GoodsColor_GetAll() As DataTable
        ' Returns every row of GoodColorTbl unfiltered.
        Dim cmnd As New CustomCommand("SELECT * FROM GoodColorTbl")
        Dim DT As New DataTable
        Try
            DT = cmnd.Fill
            Return DT
        Catch ex As Exception
            Return Nothing
        Finally
            cmnd.Dispose()
        End Try
    End Function

    '*************************************************************************************
    '*************************************************************************************
    '*************************************************************************************
    ''' <summary>
    ''' سایز کالاس 
    ''' </summary>
    Public Shared Function GoodsSize_GetAll() As DataTable
        ' Returns every row of GoodSizeTbl unfiltered.
        Dim cmnd As New CustomCommand("SELECT * FROM GoodSizeTbl")
        Dim DT As New DataTable
        Try
            DT = cmnd.Fill
            Return DT
        Catch ex As Exception
            Return Nothing
        Finally
            cmnd.Dispose()
        End Try
    End Function
    '*************************************************************************************
    '*************************************************************************************
    '*************************************************************************************
    ''' <summary>
    ''' موجودی کالاها برای فروش
    ''' </summary>
    Public Shared Function Stock_GetAll() As DataTable
        ' Calls the stock procedure with @GoodSysCode set to 0. Stock_OneRow calls the same
        ' procedure with a real code, so how 0 is handled is decided inside the procedure.
        Dim cmnd As New CustomCommand("[STPListStockForAndroidVer]", Nothing, CommandType.StoredProcedure)
        cmnd.Parameters("@GoodSysCode", 0)
        Dim DT As New DataTable
        Try
            DT = cmnd.Fill
            Return DT
        Catch ex As Exception
            Return Nothing
        Finally
            cmnd.Dispose()
        End Try
    End Function


    '*************************************************************************************
    '*************************************************************************************
    '*************************************************************************************
    ''' <summary>
    ''' اسامی کالاهای حذفی در این لیست قرار می گیرند
    ''' </summary>
    Public Shared Function Stock_Deleted() As DataTable
        ' UNION joins two sources and drops duplicate codes. It takes StockDeletedTbl entries
        ' still at DeletedOnServer=0, plus StockTbl rows whose Type is 3 or whose SendToServer is
        ' 0; either condition alone selects a StockTbl row.
        Dim cmnd As New CustomCommand("select GoodSysCode From StockDeletedTbl where DeletedOnServer=0" _
                                    & " union " _
                                    & "Select GoodSysCode From StockTbl where StockTbl.Type = 3 Or SendToServer=0")
        cmnd.Parameters("@GoodSysCode", 0)
        Dim DT As New DataTable
        Try
            DT = cmnd.Fill
            Return DT
        Catch ex As Exception
            Return Nothing
        Finally
            cmnd.Dispose()
        End Try
    End Function

    Public Shared Sub Stock_DeletedConfirm(ByVal DT As DataTable)
        ' Joins the GoodSysCode values into a comma list as the other confirm subs do. Only
        ' StockDeletedTbl is updated, so codes that came from the StockTbl half of Stock_Deleted's
        ' union are not changed by this confirm.
        Dim ObjectList As String = ""
        Dim i As Boolean = True
        For Each Row As DataRow In DT.Rows
            If i = True Then
                ObjectList = Row("GoodSysCode")
                i = False
            Else
                ObjectList = ObjectList & "," & Row("GoodSysCode")
            End If
        Next

        Dim cmnd As New CustomCommand(String.Format("update StockDeletedTbl  set DeletedOnServer = 1  where GoodSysCode in({0})", ObjectList))

        Try
            cmnd.Execute(False)

        Catch ex As Exception

        Finally
            cmnd.Dispose()
        End Try

    End Sub

    '*************************************************************************************
    '*************************************************************************************
    '*************************************************************************************
    ''' <summary>
    ''' موجودی کالاها برای فروش
    ''' </summary>
    Public Shared Function Stock_GetRemain() As DataTable
        ' ISNULL turns a missing remain into 0, so every row has a numeric Remains. The key column
        ' is named GoodSyscode, the name Stock_UpdateConfirm reads.
        Dim cmnd As New CustomCommand("SELECT GoodSyscode, ISNULL(VWGoodSimpleRemain.Remain, 0) AS Remains FROM VWGoodSimpleRemain")
        Dim DT As New DataTable
        Try
            DT = cmnd.Fill
            Return DT
        Catch ex As Exception
            Return Nothing
        Finally
            cmnd.Dispose()
        End Try

    End Function

    '*************************************************************************************
    '*************************************************************************************
    '*************************************************************************************

    ''' <summary>
    ''' اطلاعات کالاهای آپدیت شده از این لیست حذف می شود
    ''' </summary>
    Public Shared Sub Stock_UpdateConfirm(ByVal DT As DataTable)
        ' Reads GoodSyscode from each row. DataTable column lookup falls back to a
        ' case-insensitive match, so a column spelled GoodSysCode also resolves.
        Dim ObjectList As String = ""
        Dim i As Boolean = True
        For Each Row As DataRow In DT.Rows
            If i = True Then
                ObjectList = Row("GoodSyscode")
                i = False
            Else
                ObjectList = ObjectList & "," & Row("GoodSyscode")
            End If
        Next

        ' Clears IsUpdate only on the StockTbl rows whose codes were in the table passed in; all
        ' other rows keep their flag.
        Dim cmnd As New CustomCommand(String.Format("Update StockTbl set IsUpdate=0  where GoodSyscode in({0})", ObjectList))
        Try
            cmnd.Execute(False)
        Catch ex As Exception

        Finally
            cmnd.Dispose()
        End Try
    End Sub

    Public Shared Sub Stock_SetAsUpdateAllGoods()
        ' No WHERE clause, so every StockTbl row gets IsUpdate=1, the flag Stock_UpdateConfirm
        ' clears row by row. A failure is caught and dropped, like in the confirms.
        Dim cmnd As New CustomCommand("Update StockTbl set IsUpdate=1")
        Try
            cmnd.Execute(False)
        Catch ex As Exception

        Finally
            cmnd.Dispose()
        End Try
    End Sub
    '*************************************************************************************
    '*************************************************************************************
    '*************************************************************************************
    ''' <summary>
    ''' وقتی ویزیتور ثبت نام می کند کالاهای موجود براساس سطح آن ارسال می شود 
    ''' </summary>
    Public Shared Function Stock_OneRow(ByVal GoodSysCode As Integer) As DataTable
        ' Uses the same procedure as Stock_GetAll, but for one code. The parameter is set before
        ' the Try, so an exception raised there propagates instead of returning Nothing.
        Dim cmnd As New CustomCommand("[STPListStockForAndroidVer]", Nothing, CommandType.StoredProcedure)
        cmnd.Parameters("@GoodSysCode", GoodSysCode)
        Dim DT As New DataTable
        Try
            DT = cmnd.Fill
            Return DT
        Catch ex As Exception
            Return Nothing
        Finally
            cmnd.Dispose()
        End Try
    End Function
    '*************************************************************************************
    '*************************************************************************************
    '*************************************************************************************
    Public Shared Function WareHouse_GetAll() As DataTable
        ' Returns every column of WareHouseTbl. ShopWareHouse_GetAll reads the same table but
        ' keeps only its key.
        Dim cmnd As New CustomCommand("SELECT * FROM WareHouseTbl")
        Dim DT As New DataTable
        Try
            DT = cmnd.Fill
            Return DT
        Catch ex As Exception
            Return Nothing
        Finally
            cmnd.Dispose()
        End Try
    End Function

    Public Shared Function ShopWareHouse_GetAll() As DataTable
        ' Reads the same rows as WareHouse_GetAll but returns only SysCode, renamed WareHouseId.
        Dim cmnd As New CustomCommand("SELECT SysCode as WareHouseId FROM WareHouseTbl")
        Dim DT As New DataTable
        Try
            DT = cmnd.Fill
            Return DT
        Catch ex As Exception
            Return Nothing
        Finally
            cmnd.Dispose()
        End Try
    End Function


    '*************************************************************************************
    '*************************************************************************************
    '*************************************************************************************
    ''' <summary>
    ''' مانده کالا در انبارها
    ''' </summary>
    Public Shared Function StockDetailRemain_GetAll() As DataTable
        ' Returns every column of the remain-per-warehouse view with no filter.
        Dim cmnd As New CustomCommand("SELECT * FROM VW_CompleteRemain_Anbar_Transfer")
        Dim DT As New DataTable
        Try
            DT = cmnd.Fill
            Return DT
        Catch ex As Exception
            Return Nothing
        Finally
            cmnd.Dispose()
        End Try
    End Function
    '*************************************************************************************
    '*************************************************************************************
    '*************************************************************************************
    ''' <summary>
    ''' گروهبندی اشخاص اول
    ''' </summary>
    Public Shared Function PersonGroup1_GetAll() As DataTable
        ' Returns all rows of PersonGroup1Tbl.
        Dim cmnd As New CustomCommand("SELECT * FROM PersonGroup1Tbl")
        Dim DT As New DataTable
        Try
            DT = cmnd.Fill
            Return DT
        Catch ex As Exception
            Return Nothing
        Finally
            cmnd.Dispose()
        End Try
    End Function

    '*************************************************************************************
    '*************************************************************************************
    '*************************************************************************************
    ''' <summary>
    ''' گروهبندی اشخاص دوم
    ''' </summary>
    Public Shared Function PersonGroup2_GetAll() As DataTable
        ' Returns all rows of PersonGroup2Tbl.
        Dim cmnd As New CustomCommand("SELECT * FROM PersonGroup2Tbl")
        Dim DT As New DataTable
        Try
            DT = cmnd.Fill
            Return DT
        Catch ex As Exception
            Return Nothing
        Finally
            cmnd.Dispose()
        End Try
    End Function
    '*************************************************************************************
    '*************************************************************************************
    '*************************************************************************************
    Public Shared Function GoodsPromotion_GetAll() As DataTable
        ' Returns all rows of PromotionTBL with no filter.
        Dim cmnd As New CustomCommand("SELECT * FROM PromotionTBL")
        Dim DT As New DataTable
        Try
            DT = cmnd.Fill
            Return DT
        Catch ex As Exception
            Return Nothing
        Finally
            cmnd.Dispose()
        End Try
    End Function

    '*************************************************************************************
    '*************************************************************************************
    '*************************************************************************************
    Public Shared Function Person_GetAll() As DataTable
        ' Runs the person-list procedure with @AccountSysCode 0. Person_OnePerson runs the same
        ' procedure with a real account.
        Dim cmnd As New CustomCommand("[STPAndroidPersonList]", Nothing, CommandType.StoredProcedure)
        Dim DT As New DataTable
        Try
            ' Unlike Person_OnePerson, the parameter is set inside the Try, so a failure here also
            ' ends in Nothing.
            cmnd.Parameters("@AccountSysCode", 0)
            DT = cmnd.Fill
            Return DT
        Catch ex As Exception
            Return Nothing
        Finally
            cmnd.Dispose()
        End Try
    End Function

    '*************************************************************************************
    '*************************************************************************************
    '*************************************************************************************
    ''' <summary>
    ''' گروهبندی و شخص که مانده حساب برای بدهکاران ارسال می شود
    ''' </summary>
    Public Shared Function Person_GetRemainCheckRemain() As DataTable
        ' Returns Remain and CheckRemain per AccountSysCode from the view. Nothing is filtered or
        ' flagged, so every call returns the full set.
        Dim cmnd As New CustomCommand("SELECT AccountSysCode,Remain,CheckRemain FROM [dbo].[VW_Person_Remain_CheckRemain]")
        Dim DT As New DataTable
        Try
            DT = cmnd.Fill
            Return DT
        Catch ex As Exception
            Return Nothing
        Finally
            cmnd.Dispose()
        End Try
    End Function

    '*************************************************************************************
    '*************************************************************************************
    '*************************************************************************************
    ''' <summary>
    ''' اطلاعات اشخاص آپدیت شده از این لیست حذف می شود
    ''' </summary>
    Public Shared Sub Person_UpdateConfirm(ByVal DT As DataTable)
        ' Keys on FK_AccountSysCode, so the table passed in must carry that column. The list is
        ' built the same way as in the other confirm subs.
        Dim ObjectList As String = ""
        Dim i As Boolean = True
        For Each Row As DataRow In DT.Rows
            If i = True Then
                ObjectList = Row("FK_AccountSysCode")
                i = False
            Else
                ObjectList = ObjectList & "," & Row("FK_AccountSysCode")
            End If
        Next

        ' Clears IsUpdate on the PersonTbl rows with those keys only.
        Dim cmnd As New CustomCommand(String.Format("Update PersonTbl set IsUpdate=0  where FK_AccountSysCode in({0})", ObjectList))
        Try
            cmnd.Execute(False)
        Catch ex As Exception

        Finally
            cmnd.Dispose()
        End Try
    End Sub

    '*************************************************************************************
    '*************************************************************************************
    '*************************************************************************************
    Public Shared Sub Person_SetAsUpdateAllPerson()
        ' Flags every PersonTbl row with IsUpdate=1, since there is no WHERE. Person_UpdateConfirm
        ' clears that flag per account, and failures are caught and dropped.
        Dim cmnd As New CustomCommand("Update PersonTbl set IsUpdate=1")
        Try
            cmnd.Execute(False)
        Catch ex As Exception

        Finally
            cmnd.Dispose()
        End Try
    End Sub

    '*************************************************************************************
    '*************************************************************************************
    '*************************************************************************************
    ''' <summary>
    ''' اطلاعات اشخاص
    ''' </summary>
    Public Shared Function Person_OnePerson(ByVal AccountSysCode As Integer) As DataTable
        ' The parameter is set outside the Try, so an exception while setting it reaches the
        ' caller instead of returning Nothing.
        Dim cmnd As New CustomCommand("[STPAndroidPersonList]", Nothing, CommandType.StoredProcedure)
        cmnd.Parameters("@AccountSysCode", AccountSysCode)
        Dim DT As New DataTable
        Try
            DT = cmnd.Fill
            Return DT
        Catch ex As Exception
            Return Nothing
        Finally
            cmnd.Dispose()
        End Try
    End Function
    '*************************************************************************************
    '*************************************************************************************
    '*************************************************************************************

    Public Shared Function PersonComercial() As DataTable
        ' Returns ID, Title, Color and HexaColor for each commercial type, so the receiver gets
        ' both colour columns side by side.
        Dim cmnd As New CustomCommand("SELECT ID,Title,Color,HexaColor FROM PersonCommercialTBL")
        Dim DT As New DataTable
        Try
            DT = cmnd.Fill
            Return DT
        Catch ex As Exception
            Return Nothing
        Finally
            cmnd.Dispose()
        End Try
    End Function

    Public Shared Function Invoice_GetAll() As DataTable
        ' Runs a procedure with no parameters. InvoiceHistory_UpdateConfirm later expects an Int32
        ' InvoiceSerialNo column in the table it is given.
        Dim cmnd As New CustomCommand("[AndroidSTPGetInvoiceListWithDetail]", Nothing, CommandType.StoredProcedure)
        Dim DT As New DataTable
        Try
            cmnd.Execute(False)

            DT = cmnd.Fill
            Return DT
        Catch ex As Exception
            Return Nothing
        Finally
            cmnd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' اطلاعات فاکتور آپدیت شده از این لیست حذف می شود
    ''' </summary>
    Public Shared Sub InvoiceHistory_UpdateConfirm(ByVal DT As DataTable)
        Dim ObjectList As String = ""
        Dim i As Boolean = True
        ' A detail table repeats an invoice's serial once per row, so Distinct collapses them:
        ' serials 7, 7 and 9 give the list "7,9". Field(Of Int32) throws on a DBNull or non-Int32
        ' cell, and ToList runs the query here, outside the Try.
        Dim UniquePersons = (From row In DT Select row.Field(Of Int32)("InvoiceSerialNo")).Distinct().ToList()
        For Each Row As Integer In UniquePersons
            If i = True Then
                ObjectList = Row.ToString()
                i = False
            Else
                ObjectList = ObjectList & "," & Row.ToString()
            End If
        Next

        ' Uses an interpolated string, which builds the same UPDATE text that String.Format builds
        ' in the other subs.
        Dim cmnd As New CustomCommand($"Update InvoiceTbl set IsUpdate=0  where InvoiceSerialNo in({ObjectList})")
        Try
            cmnd.Execute(False)
            ' DT is passed ByVal, so assigning Fill's result changes only this local reference and
            ' leaves the caller's table untouched.
            DT = cmnd.Fill()


        Catch ex As Exception

        Finally
            cmnd.Dispose()
        End Try
    End Sub

    '*************************************************************************************
    '*************************************************************************************
    '*************************************************************************************
    ''' <summary>
    ''' حذف شدگان فاکتور در این لیست قرار می گیرند
    ''' </summary>
    Public Shared Function InvoiceHistory_Deleted() As DataTable
        ' Selects serials from change rows of Type 1 or 3 that are neither updated nor deleted on
        ' server. A serial can appear more than once, which InvoiceHistory_DeleteConfirm collapses
        ' with Distinct.
        Dim cmnd As New CustomCommand("select InvoiceSerialNo from ChangeInvoiceTbl where IsUpDated=0 and IsDeleteOnServer=0 and Type in (1,3) ")
        Dim DT As New DataTable
        Try
            DT = cmnd.Fill
            Return DT
        Catch ex As Exception
            Return Nothing
        Finally
            cmnd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' وقتی از فاکتور انصراف دادند
    ''' </summary>
    Public Shared Sub InvoiceHistory_DeleteConfirm(ByVal DT As DataTable)
        Dim ObjectList As String = ""
        Dim i As Boolean = True
        ' Builds the distinct serial list as InvoiceHistory_UpdateConfirm does, and throws outside
        ' the Try on a null or non-Int32 serial.
        Dim UniquePersons = (From row In DT Select row.Field(Of Int32)("InvoiceSerialNo")).Distinct().ToList()
        For Each Row As Integer In UniquePersons
            If i = True Then
                ObjectList = Row.ToString()
                i = False
            Else
                ObjectList = ObjectList & "," & Row.ToString()
            End If
        Next

        ' The WHERE tests only the serial, so every ChangeInvoiceTbl row with that serial gets
        ' IsDeleteOnServer=1, including rows of other Types or with IsUpDated=1.
        Dim cmnd As New CustomCommand(String.Format("Update ChangeInvoiceTbl set IsDeleteOnServer=1  where InvoiceSerialNo in({0})", ObjectList))
        Try
            cmnd.Execute(False)

        Catch ex As Exception

        Finally
            cmnd.Dispose()
        End Try
    End Sub




    ''' <summary>
    ''' فاکتور های فروش
    ''' </summary>
    Public Shared Function PersonSaleHistory_GetAll() As DataTable
        ' Runs a parameterless procedure and returns its rows. PersonHistory_UpdateConfirm expects
        ' them to carry the columns it removes plus SysCode.
        Dim cmnd As New CustomCommand("[StpPersonDocDetailLast10Row]", Nothing, CommandType.StoredProcedure)
        Dim DT As New DataTable
        Try
            cmnd.Execute(False)
            DT = cmnd.Fill
            Return DT
        Catch ex As Exception
            Return Nothing
        Finally
            cmnd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' فاکتور جدید تأیید می شود
    ''' </summary>
    Public Shared Sub PersonHistory_UpdateConfirm(ByVal DT As DataTable)
        ' Remove throws ArgumentException for a column name the table lacks, and these lines are
        ' outside the Try. Because DataTable is a reference type, the caller's own table loses
        ' these columns too.
        DT.Columns.Remove("DocDate")
        DT.Columns.Remove("Comment")
        DT.Columns.Remove("AmmountIN")
        DT.Columns.Remove("AmmountOUT")
        DT.Columns.Remove("Fk_AccountSyscode")
        DT.Columns.Remove("SndFk_AccountSyscode")
        DT.Columns.Remove("SndAccountTitle")

        ' After the removals and this rename, what remains is the table shape passed whole as
        ' @Input.
        DT.Columns("SysCode").ColumnName = "Id"

        Dim cmnd As New CustomCommand("[STPUpdatePersonDocRowIsupdate]", Nothing, CommandType.StoredProcedure)
        Try
            ' The trimmed table goes to the procedure as one parameter, instead of being turned
            ' into an IN list like the other confirms.
            cmnd.Parameters("@Input", DT)
            cmnd.Execute(False)
        Catch ex As Exception

        Finally
            cmnd.Dispose()
        End Try
    End Sub

    '*************************************************************************************
    '*************************************************************************************
    '*************************************************************************************
    ''' <summary>
    ''' حذف شدگان
    ''' </summary>
    Public Shared Function PersonSaleHistory_Delete() As DataTable
        ' Joins change rows to CodeMNGDWNTbl by account, keeping only accounts whose
        ' FK_AccountSysCode0 is 1 and changes not yet updated or confirmed deleted. Syscode is
        ' aliased SysCode, the name PersonSaleHistory_DeleteConfirm reads.
        Dim cmnd As New CustomCommand("SELECT ChangeDocDetailTbl.Syscode AS SysCode, ChangeDocDetailTbl.Fk_AccountSyscode
                                        FROM     ChangeDocDetailTbl INNER JOIN
                                         CodeMNGDWNTbl ON ChangeDocDetailTbl.Fk_AccountSyscode = CodeMNGDWNTbl.AccountSysCode
                                        WHERE  (ChangeDocDetailTbl.IsUpDated = 0) AND (ChangeDocDetailTbl.isDeleteOnServer = 0) and FK_AccountSysCode0=1")
        Dim DT As New DataTable
        Try
            DT = cmnd.Fill
            Return DT
        Catch ex As Exception
            Return Nothing
        Finally
            cmnd.Dispose()
        End Try
    End Function
    Public Shared Sub PersonSaleHistory_DeleteConfirm(ByVal DT As DataTable)
        Dim ObjectList As String = ""
        Dim i As Boolean = True
        ' Takes distinct SysCode values, so 31, 31 and 40 give "31,40". The Field(Of Int32) read
        ' throws outside the Try on a null or non-Int32 cell.
        Dim UniquePersons = (From row In DT Select row.Field(Of Int32)("SysCode")).Distinct().ToList()
        For Each Row As Integer In UniquePersons
            If i = True Then
                ObjectList = Row.ToString()
                i = False
            Else
                ObjectList = ObjectList & "," & Row.ToString()
            End If
        Next

        ' Once isDeleteOnServer is 1, these rows fail PersonSaleHistory_Delete's filter and are
        ' not returned again.
        Dim cmnd As New CustomCommand(String.Format("Update ChangeDocDetailTbl set isDeleteOnServer=1  where SysCode in({0})", ObjectList))
        Try
            cmnd.Execute(False)

        Catch ex As Exception

        Finally
            cmnd.Dispose()
        End Try
    End Sub
    '*************************************************************************************
    '*************************************************************************************
    '*************************************************************************************
End Class
