Imports System.IO
Imports System.Text.RegularExpressions
Imports PelvaVel.MySqlServer

''' <summary>
''' Grid layouts, print (report) layouts and saved grid filters in the database, and their files:
''' a grid layout is the file "Name.NNN", a print layout "Name.pNNN" and a filter "Name.fNNN",
''' NNN being the grid's reference id (GridInfos id).
''' </summary>
Public Module PackageUpdatesform

    Public NotInheritable Class GridLayout

        Private Sub New()
        End Sub

#Region "Lists"
        ''' <summary>The grid layouts of a grid: id, LayoutName, canpolicy, DefaultLayout, PrimaryLayout.</summary>
        Public Shared Function LayoutsList(ByVal RefID As Integer) As DataTable
            Dim Table As DataTable = CacheLays.GetDataTable(CacheLays.GridLay & RefID)
            If Table Is Nothing Then
                Table = ListLayouts("[ListGridLayouts]", RefID, Nothing)
                CacheLays.SetDataTable(CacheLays.GridLay & RefID, Table)
            End If
            Return Table
        End Function

        ''' <summary>
        ''' The print layouts of a grid: id, LayoutName, canpolicy; sorted by name unless DontSort.
        ''' ForceLoad reads the database even when the list is cached.
        ''' </summary>
        Public Shared Function PrintLayoutsList(ByVal RefID As Integer, Optional ByVal DontSort As Boolean = False, Optional ByVal ForceLoad As Boolean = False) As DataTable
            Dim Table As DataTable = Nothing
            If Not ForceLoad Then Table = CacheLays.GetDataTable(CacheLays.PrintLay & RefID)
            If Table Is Nothing Then
                Table = ListLayouts("[ListPrintLayouts]", RefID, Nothing)
                CacheLays.SetDataTable(CacheLays.PrintLay & RefID, Table)
            End If
            ' Callers remove rows from what they get, so each gets its own copy.
            Dim View As New DataView(Table)
            If Not DontSort Then View.Sort = "LayoutName"
            Return View.ToTable
        End Function

        Private Shared Function ListLayouts(ByVal Procedure As String, ByVal RefID As Integer, ByVal Cnn As MyConnection) As DataTable
            Dim Cmd As New CustomCommand(Procedure, Cnn, CommandType.StoredProcedure)
            Try
                Cmd.Parameters("@FKID", RefID)
                Return Cmd.Fill
            Finally
                Cmd.Dispose()
            End Try
        End Function

        Private Shared Function FindLayoutId(ByVal Table As DataTable, ByVal LayoutName As String) As Integer
            For Each Row As DataRow In Table.Rows
                If String.Equals(CStr(Row("LayoutName")), LayoutName, StringComparison.OrdinalIgnoreCase) Then Return CInt(Row("id"))
            Next
            Return 0
        End Function
#End Region

#Region "Grid and print layouts"
        ''' <summary>
        ''' Saves a grid layout: over layout OldLayOutID when it is not 0, otherwise as a new one.
        ''' Returns the layout's id.
        ''' </summary>
        Public Shared Function AddGridLayoutToDataBase(ByVal Layout As Stream, ByVal RefID As Integer, ByVal LayoutName As String, ByVal DefaultLayout As Boolean, ByVal PreLayout As Boolean, ByVal OldLayOutID As Integer) As Integer
            Return SaveLayout("[STPAddGridLayout]", ReadAll(Layout), RefID, LayoutName, DefaultLayout, PreLayout, OldLayOutID, Nothing)
        End Function

        ''' <summary>
        ''' Saves the grid layout in the file Path as LayoutName (over OldLayOutID when it is not 0).
        ''' With ErrorOnDoublicateName, a new layout whose name the grid already has is refused.
        ''' </summary>
        Public Shared Function AddLayoutFileToDataBase(ByVal Path As String, ByVal RefID As Integer, ByVal LayoutName As String, ByVal DefaultLayout As Boolean, ByVal PreLayout As Boolean, ByVal ErrorOnDoublicateName As Boolean, ByVal OldLayOutID As Integer) As Integer
            If ErrorOnDoublicateName AndAlso OldLayOutID = 0 AndAlso FindLayoutId(ListLayouts("[ListGridLayouts]", RefID, Nothing), LayoutName) <> 0 Then
                Throw New MyObjects.CustomException(String.Format(My.Resources.LayoutNameExists, LayoutName))
            End If
            Return SaveLayout("[STPAddGridLayout]", File.ReadAllBytes(Path), RefID, LayoutName, DefaultLayout, PreLayout, OldLayOutID, Nothing)
        End Function

        Private Shared Function SaveLayout(ByVal Procedure As String, ByVal Layout As Byte(), ByVal RefID As Integer, ByVal LayoutName As String, ByVal DefaultLayout As Boolean, ByVal PreLayout As Boolean, ByVal OldLayOutID As Integer, ByVal Cnn As MyConnection) As Integer
            Dim Cmd As New CustomCommand(Procedure, Cnn, CommandType.StoredProcedure)
            Try
                Cmd.Parameters("@FKID", RefID, "@LayoutName", LayoutName, "@Layout", Layout, "@DefaultLayout", DefaultLayout, "@PreLayout", PreLayout, "@OldLayoutId", OldLayOutID)
                Dim Id As Integer = CInt(myTools.DataTools.NullFilter(Cmd.ExecuteScalar, OldLayOutID))
                ClearCache(RefID)
                Return Id
            Finally
                Cmd.Dispose()
            End Try
        End Function

        Private Shared Function ReadAll(ByVal Layout As Stream) As Byte()
            If TypeOf Layout Is MemoryStream Then Return CType(Layout, MemoryStream).ToArray
            Using Copy As New MemoryStream
                Layout.Position = 0
                Layout.CopyTo(Copy)
                Return Copy.ToArray
            End Using
        End Function

        Private Shared Sub ClearCache(ByVal RefID As Integer)
            CacheLays.Remove(CacheLays.GridLay & RefID)
            CacheLays.Remove(CacheLays.PrintLay & RefID)
            CacheLays.Remove(CacheLays.FilterLay & RefID)
        End Sub

        ''' <summary>
        ''' Takes the grid layout files (Name.NNN) of a folder into the database: Add adds each as a
        ''' new layout, AddNew adds only names the grid lacks, Replace writes over the layout of the
        ''' same name (adding it when there is none).
        ''' </summary>
        Public Shared Sub UpdateGridLays(ByVal Path As String, ByVal Cnn As MyConnection, ByVal Add As Boolean, ByVal AddNew As Boolean, ByVal Replace As Boolean)
            UpdateLays(Path, "", "[ListGridLayouts]", "[STPAddGridLayout]", Cnn, Add, AddNew, Replace)
        End Sub

        ''' <summary>The same for print layout files (Name.pNNN).</summary>
        Public Shared Sub UpdatePrintLays(ByVal Path As String, ByVal Cnn As MyConnection, ByVal Add As Boolean, ByVal AddNew As Boolean, ByVal Replace As Boolean)
            UpdateLays(Path, "p", "[ListPrintLayouts]", "[STPAddPrintLayout]", Cnn, Add, AddNew, Replace)
        End Sub

        Private Shared Sub UpdateLays(ByVal Path As String, ByVal Kind As String, ByVal ListProcedure As String, ByVal SaveProcedure As String, ByVal Cnn As MyConnection, ByVal Add As Boolean, ByVal AddNew As Boolean, ByVal Replace As Boolean)
            For Each LayFile In LayoutFiles(Path, Kind)
                Dim OldId As Integer = FindLayoutId(ListLayouts(ListProcedure, LayFile.RefID, Cnn), LayFile.Name)
                If OldId <> 0 AndAlso Not Replace AndAlso Not Add Then Continue For
                If Not Replace Then OldId = 0
                SaveLayout(SaveProcedure, File.ReadAllBytes(LayFile.Path), LayFile.RefID, LayFile.Name, False, True, OldId, Cnn)
            Next
        End Sub

        Private Class LayoutFile
            Public Path As String
            Public Name As String
            Public RefID As Integer
        End Class

        ''' <summary>The files of a folder named "Name.{Kind}NNN".</summary>
        Private Shared Function LayoutFiles(ByVal Folder As String, ByVal Kind As String) As List(Of LayoutFile)
            Dim Pattern As New Regex("^(.+)\." & Kind & "(\d{3,})$", RegexOptions.IgnoreCase)
            Dim Files As New List(Of LayoutFile)
            For Each FilePath As String In Directory.GetFiles(Folder)
                Dim Match As Match = Pattern.Match(IO.Path.GetFileName(FilePath))
                If Match.Success Then Files.Add(New LayoutFile With {.Path = FilePath, .Name = Match.Groups(1).Value, .RefID = CInt(Match.Groups(2).Value)})
            Next
            Return Files
        End Function
#End Region

#Region "Filters"
        ''' <summary>Saves a filter of a grid layout: one row of Fields and FilterText each.</summary>
        Public Shared Sub CreateFilter(ByVal LayoutId As Integer, ByVal FilterTitle As String, ByVal Fields As String(), ByVal FilterText As String())
            CreateFilter(LayoutId, FilterTitle, Fields, FilterText, Nothing)
        End Sub

        Private Shared Sub CreateFilter(ByVal LayoutId As Integer, ByVal FilterTitle As String, ByVal Fields As String(), ByVal FilterText As String(), ByVal Cnn As MyConnection)
            Dim Cmd As New CustomCommand("[StpAddGridLayoutFilter]", Cnn, CommandType.StoredProcedure)
            Try
                Cmd.BeginTrans()
                Cmd.Parameters("@LayoutId", LayoutId, "@DisplayText", FilterTitle)
                Dim FilterId As Integer = CInt(Cmd.ExecuteScalar)
                For i As Integer = 0 To Fields.Length - 1
                    Dim Row As New CustomCommand("[StpAddGridLayoutFilterRow]", Cmd)
                    Row.Parameters("@FilterId", FilterId, "@Field", Fields(i), "@FilterText", FilterText(i))
                    Row.Execute()
                    Row.Dispose()
                Next
                Cmd.Commit()
            Catch ex As Exception
                Cmd.RollBack()
                Throw
            Finally
                Cmd.Dispose()
            End Try
            CacheLays.Remove(CacheLays.FilterLay & LayoutId)
        End Sub

        ''' <summary>
        ''' Saves the filter in the file Path (written by GridFilter.ExportFilterToFile) as FilterTitle
        ''' of layout LayoutId; with Replace, the layout's filters of that title go first.
        ''' </summary>
        Public Shared Sub ImportFilterToFile(ByVal LayoutId As Integer, ByVal Path As String, ByVal FilterTitle As String, ByVal Replace As Boolean)
            ImportFilter(LayoutId, Path, FilterTitle, Replace, False, Nothing)
        End Sub

        Private Shared Sub ImportFilter(ByVal LayoutId As Integer, ByVal Path As String, ByVal FilterTitle As String, ByVal Replace As Boolean, ByVal OnlyNew As Boolean, ByVal Cnn As MyConnection)
            ' The file: "/*Title/*", then three lines a row: field, title, filter text.
            Dim Lines() As String = File.ReadAllText(Path).Replace(vbCrLf, vbLf).Split(CChar(vbLf))
            Dim Fields As New List(Of String), Texts As New List(Of String)
            For i As Integer = 1 To Lines.Length - 3 Step 3
                Fields.Add(Lines(i))
                Texts.Add(Lines(i + 2))
            Next
            Dim Existing As New List(Of Integer)
            Dim List As New CustomCommand("[StpListGridLayoutFilter]", Cnn, CommandType.StoredProcedure)
            List.Parameters("@LayoutId", LayoutId)
            For Each Row As DataRow In List.Fill.Rows
                If String.Equals(CStr(Row("DisplayText")), FilterTitle, StringComparison.OrdinalIgnoreCase) Then Existing.Add(CInt(Row("SysCode")))
            Next
            List.Dispose()
            If Existing.Count > 0 AndAlso OnlyNew AndAlso Not Replace Then Exit Sub
            If Replace Then
                For Each FilterId As Integer In Existing
                    Dim Delete As New CustomCommand("[StpDeleteGridLayoutFilter]", Cnn, CommandType.StoredProcedure)
                    Delete.Parameters("@FilterId", FilterId)
                    Delete.Execute()
                    Delete.Dispose()
                Next
            End If
            CreateFilter(LayoutId, FilterTitle, Fields.ToArray, Texts.ToArray, Cnn)
        End Sub

        ''' <summary>
        ''' Takes the filter files (Title.fNNN) of a folder into the database: Add adds each, AddNew
        ''' only titles the layout lacks, Replace puts each in place of the filters of its title.
        ''' </summary>
        Public Shared Sub UpdateFilters(ByVal Path As String, ByVal Cnn As MyConnection, ByVal Add As Boolean, ByVal AddNew As Boolean, ByVal Replace As Boolean)
            For Each FilterFile In LayoutFiles(Path, "f")
                ImportFilter(FilterFile.RefID, FilterFile.Path, FilterFile.Name, Replace, AddNew AndAlso Not Add, Cnn)
            Next
        End Sub
#End Region

    End Class

End Module
