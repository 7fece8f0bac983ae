' Keeps a DevExpress grid view's saved layouts in step with the database and a byte cache,
' filtering the list by user policy. GridLayouts builds the visible list from LayoutsList.
' LoadLayout fetches a layout's bytes through GetLayoutStream, which checks the cache before the
' stored procedure, and then restores them onto the view. SaveCurrentLayout serializes the view,
' drops the related cache entries and writes through the GridLayout package. The view and RefID
' passed to the constructor are shared by every instance call.
Option Compare Text
Imports PelvaVel
Imports PelvaVel.myTools
Imports PelvaVel.MyMsg
Imports PelvaVel.MyObjects
Imports PelvaVel.MySqlServer

Public Class GridLayoutController
    ''' <summary>
    ''' Lightweight description of one stored layout row, used as the item type of the collection
    ''' GridLayouts returns and as input to LoadLayout.
    ''' </summary>
    Public Class GridLayoutCls
        Public Title As String
        Public ID As Integer
        Public Canpolicy As Boolean
        Public DefaultLayout As Boolean
        Public Primary As Boolean
        Sub New(TitleVar As String, IDvar As Integer, ICanpolicy As Boolean, IDefaultLayout As Boolean, PrimaryVar As Boolean)
            Title = TitleVar
            ID = IDvar
            Canpolicy = ICanpolicy
            DefaultLayout = IDefaultLayout
            Primary = PrimaryVar
        End Sub
    End Class
    ''' <summary>
    ''' Identifies the grid whose layouts are stored, and is passed as the foreign key to every
    ''' database and cache call.
    ''' </summary>
    Public RefID As Integer
    Dim GridView As DevExpress.XtraGrid.Views.Grid.GridView

    Public Event LayoutChanged()

    Sub New(GV As DevExpress.XtraGrid.Views.Grid.GridView, RefrenceId As Integer)
        GridView = GV
        RefID = RefrenceId
    End Sub
    Public Function GridLayouts() As Collection
        Dim Table = LayoutsList()
        Dim r As New Collection
        For Each row As DataRow In Table.Rows
            ' A row is kept when its canpolicy flag is null or false, or when the user holds the
            ' policy at the enum value offset by the row id, so layout id 5 is checked as
            ' LayoutsLists + 5.
            If Not DataTools.NullFilter(row.Item("canpolicy"), False) OrElse
                    PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.LayoutsLists + row.Item("id")) Then
                r.Add(New GridLayoutCls(row.Item("LayoutName"), row.Item("ID"), DataTools.NullFilter(row.Item("canpolicy"), False), DataTools.NullFilter(row.Item("DefaultLayout"), False), DataTools.NullFilter(row.Item("PrimaryLayout"), False)))
            End If
        Next
        Return r
    End Function
    Public Sub ShowSaveLayoutForm(Optional OldLayoutId As Integer = 0)
        Dim LayoutName As String = Nothing
        ' A name is only requested for a new layout. When overwriting, LayoutName stays Nothing,
        ' and a cancelled input box (Nothing) aborts the save.
        If OldLayoutId = 0 Then
            LayoutName = MyInput.MyInputBox(My.Resources.LayOutNameRequest)
            If LayoutName Is Nothing Then Exit Sub
        End If

        Try
            ' The PreLayout flag is set only for users in the admin group, and duplicate names are
            ' reported as errors.
            SaveCurrentLayout(LayoutName, False, AppVar.CurrentUser.UserGroupId = UserLoginManager.AdminGroupID, True, OldLayoutId)
        Catch ex As Exception
            MyErrorMsgBox(ex, , , PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        End Try
    End Sub
    Public Sub ShowGridSettingForm()
        Dim Frm As New GridSettingForm(GridView)
        Frm.ShowDialog()
        Frm.Dispose()
    End Sub
    Public Sub LoadLayout(Layout As GridLayoutCls)
        SetGridLayout(GetLayoutStream(Layout, RefID))
    End Sub
    Public Shared Function GetLayoutStream(Layout As GridLayoutCls, RefID As Integer) As Byte()
        Dim Cmd As CustomCommand
        Cmd = New CustomCommand("GetGridLayoutByID", Nothing, CommandType.StoredProcedure)

        ' The cache key uses only the layout id, so a cached entry is reused whatever RefID is
        ' passed.
        Dim CachedLayoutStream = Cache.GetByte("GetGridLayoutByID" & Layout.ID)
        Dim LayoutStream As Byte()
        If CachedLayoutStream IsNot Nothing Then
            LayoutStream = CachedLayoutStream
        Else
            Cmd.Parameters("@FKID", RefID, "@LayoutID", Layout.ID)
            LayoutStream = Cmd.ExecuteScalar
            Cache.SetByte("GetGridLayoutByID" & Layout.ID, LayoutStream)
        End If
        Cmd.Dispose()
        ' A missing row from either the cache or the database surfaces as a not-found exception
        ' instead of an empty layout.
        If LayoutStream Is Nothing Then
            Dim SqlConnectionException As New CustomException(My.Resources.ErrLayoutIdNotFound)
            Throw SqlConnectionException

        End If
        Return LayoutStream
    End Function
    Private Sub SetGridLayout(Layout() As Byte)
        Dim LayoutStream As System.IO.Stream

        LayoutStream = New System.IO.MemoryStream(Layout)
        GridView.RestoreLayoutFromStream(LayoutStream, DevExpress.Utils.OptionsLayoutBase.FullLayout)

        With GridView
            ' After the restore, any column filter containing the $TODAY$$ token has it replaced
            ' with AppVar.TodayDate in both the expression and the display text. The FilterInfo is
            ' reassigned as a new object so the view applies the rewritten filter.
            If Not .ActiveFilter.IsEmpty Then

                For Each col As DevExpress.XtraGrid.Columns.GridColumn In .Columns
                    If Not col.FilterInfo.FilterString = "" Then
                        Dim FilterString As String = col.FilterInfo.FilterString
                        Dim FilterDisplayText As String = col.FilterInfo.DisplayText
                        If FilterString.Contains("$TODAY$$") Then
                            FilterString = FilterString.Replace("$TODAY$$", AppVar.TodayDate)
                            FilterDisplayText = FilterDisplayText.Replace("$TODAY$$", AppVar.TodayDate)
                            col.FilterInfo = New DevExpress.XtraGrid.Columns.ColumnFilterInfo(FilterString, FilterDisplayText)
                        End If
                    End If
                Next

            End If
            ' Raised after every restore, whether or not a filter was rewritten.
            RaiseEvent LayoutChanged()
        End With
    End Sub
    Function SaveCurrentLayout(LayoutName As String, Optional DefaultLayout As Boolean = False, Optional PreLayout As Boolean = False, Optional ErrorOnDoublicateName As Boolean = True, Optional OldLayOutID As Integer = 0) As Integer
        Dim stream As System.IO.Stream = Nothing
        stream = New System.IO.MemoryStream
        ' FullLayout saves every layout option so that SetGridLayout can restore the same state.
        GridView.SaveLayoutToStream(stream, DevExpress.Utils.OptionsLayoutBase.FullLayout)
        ClearCache()
        ' When overwriting, the overwritten layout's cached bytes are dropped so the next
        ' GetLayoutStream reads the updated row.
        If OldLayOutID <> 0 Then Cache.Remove("GetGridLayoutByID" & OldLayOutID)
        ' Returns the integer produced by AddGridLayoutToDataBase.
        Return PackageUpdatesform.GridLayout.AddGridLayoutToDataBase(stream, RefID, LayoutName, DefaultLayout, PreLayout, OldLayOutID)
    End Function
    ''' <summary>
    ''' Removes the layout-list caches for this grid and the byte-cache entries keyed by RefID.
    ''' </summary>
    Sub ClearCache()
        CacheLays.Remove("GridLay" & RefID)
        CacheLays.Remove("PrintLay" & RefID)
        CacheLays.Remove("FilterLay" & RefID)
        Cache.Remove("GetGridLayoutByID" & RefID)
        Cache.Remove("GetPrintLayoutByID" & RefID)
    End Sub

    Function LayoutsList() As DataTable

        Return PackageUpdatesform.GridLayout.LayoutsList(RefID)
    End Function
End Class
