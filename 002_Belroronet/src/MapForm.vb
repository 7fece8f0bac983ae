' Shows a GMap.NET map with overlays for customers, visitor routes, visit outcomes, zone polygons
' and visitors' last reported positions, each filled from a stored procedure through
' CustomCommand. CustomShow either brings an open instance forward or builds a new MDI child, and
' LoadFormSetting then sets the map provider, restores layout and settings, loads the zone list
' and starts the refresh timer. The overlay fields are long-lived: handlers clear and refill them
' and add or remove them from GMC.Overlays, rather than creating new ones. Zone editing is a mode
' held in IsPolygon: SetZoneBTN enters it, double-clicks add points kept as "lat lng" text in
' ZonePolygonLstBox, and SaveZoneBTN stores them as one comma-joined string that
' ZoneCMB_TextChanged and ViewZonesPolygonCHK parse back. Each minute the timer posts
' LastVisitorLocation to the UI thread, which refreshes LastLocation, and the grid's focus handler
' reads that array.
Option Compare Text
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET.WindowsForms
Imports GMap.NET.MapProviders
Imports PelvaVel
Imports PelvaVel.MySqlServer
Imports CommonTools
Imports System.Threading
Imports Belroro.net.VisitorAndroidService


''' <summary>
''' Implements the MDI-child ribbon interface so the main window can show MapRP as this form's page
''' when ribbons merge.
''' </summary>
Public Class MapForm
    Implements IMDIChildWithDefaultRibbonPageWhenMerged
    ''' <summary>
    ''' Each overlay is created once per form and reused, so a handler that refills one does not
    ''' need to re-add it if it is already on the map.
    ''' </summary>
    Public CustomerOverlay As New GMap.NET.WindowsForms.GMapOverlay("Customer")
    Public RouteOverlay As New GMap.NET.WindowsForms.GMapOverlay("Route")
    Public ZoneOverlay As New GMap.NET.WindowsForms.GMapOverlay("Zone")
    Public ALLZoneOverlay As New GMap.NET.WindowsForms.GMapOverlay("ALLZone")
    Public LastLocationOverlay As New GMap.NET.WindowsForms.GMapOverlay("LastLocation")
    ''' <summary>
    ''' Filled only by LastVisitorLocation; until a refresh has run with ShowLastVisitorLocationCHK
    ''' checked it is Nothing, and the focus handler's lookup throws into its empty Catch.
    ''' </summary>
    Public LastLocation() As Belroro.net.VisitorAndroidService.LastLatLong
    ''' <summary>
    ''' Reassigned from VisitorGrid.DataSource on each refresh; the assignment needs the grid to be
    ''' bound to a DataTable.
    ''' </summary>
    Public VisitorDT As DataTable
    Dim IsPolygonValue As Boolean = False
    ''' <summary>
    ''' The setter keeps the zone controls in step with edit mode: while editing, only Save and
    ''' Cancel are enabled and ZoneCMB is locked, so the zone whose points are being collected
    ''' cannot change mid-edit.
    ''' </summary>
    Public Property IsPolygon() As Boolean
        Get
            Return IsPolygonValue
        End Get
        Set(ByVal value As Boolean)
            IsPolygonValue = value
            If IsPolygonValue = True Then
                SaveZoneBTN.Enabled = True
                SetZoneBTN.Enabled = False
                SetZoneCancelBTN.Enabled = True
                ZoneCMB.Enabled = False
            Else
                SaveZoneBTN.Enabled = False
                SetZoneBTN.Enabled = True
                SetZoneCancelBTN.Enabled = False
                ZoneCMB.Enabled = True
            End If
        End Set
    End Property
    ''' <summary>
    ''' Interval is 60000 ms, one refresh per minute; LoadFormSetting enables it and
    ''' ShowLastVisitorLocationCHK toggles it.
    ''' </summary>
    Private WithEvents VisitorTimer As New Timers.Timer(60000)
    ''' <summary>
    ''' Used to reuse the designer images of ShowCustomerCHK and ShowLastVisitorLocationCHK as
    ''' marker icons.
    ''' </summary>
    Public resources As New System.ComponentModel.ComponentResourceManager(GetType(MapForm))
    ''' <summary>
    ''' The search for an already open MapForm runs on every call, whatever the active MDI child is.
    ''' A new form is opened only when no open MapForm is found.
    ''' </summary>
    Public Shared Sub CustomShow(ByVal Gim As GridInfosManager.GridInfosCLS)
        ' ts serves as the probe form passed to GDI.FindForm; it is closed again when an existing
        ' MapForm is returned.
        Dim ts As New MapForm
        Try
            Dim frm = CType(GDI.FindForm(My.Application.OpenForms, ts, False), MapForm)
            If frm Is Nothing Then
            Else
                frm.WindowState = FormWindowState.Normal
                frm.Show()
                frm.Focus()
                ts.Close()
                Exit Sub
            End If
            ' The grid gets its GridInfoObject before its default layout and data source are
            ' restored; form bounds, layout and settings are restored only after Show.
            ts.MdiParent = AppVar.MainMIDIForm
            ts.GridLayoutManagerCTRL1.GridInfoObject = Gim
            ts.GridLayoutManagerCTRL1.RestoreDefaultLayout()
            ts.GridLayoutManagerCTRL1.RestoreDataSource()
            ts.Show()
            ts.LoadFormSetting()
            ts.Focus()
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub
    ''' <summary>
    ''' Adds the current user's security level to every grid data query; Cancel is left unchanged,
    ''' so the query goes ahead.
    ''' </summary>
    Private Sub GridLayoutManagerCTRL1_DataSourceChange(ByVal Cmd As CustomCommand, ByRef Cancel As Boolean) Handles GridLayoutManagerCTRL1.DataSourceChange
        Cmd.Parameters("UserSecLevel", AppVar.CurrentUser.SecureLevel)
    End Sub
    Private Sub LoadFormSetting()
        Try
            ' The provider is set before layout and zones are restored, so the first drawn tiles
            ' come from the Google provider.
            GMC.MapProvider = GoogleMapProvider.Instance
            Dim Fname = Me.Name
            PublicTools.SetFormBounds(Me, Fname)
            FormLayout.RestoreFormLayoutFromDataBase(MapLayout, Me.Name)
            FillZone()
            ' Setting IsPolygon to False here runs the setter, putting the zone buttons in their
            ' non-editing state on open.
            IsPolygon = False
            ' ZoneOverlay stays on the map for the form's lifetime; the other overlays are added
            ' and removed by their check boxes and buttons.
            GMC.Overlays.Add(ZoneOverlay)
            ' The timer runs even when ShowLastVisitorLocationCHK is unchecked;
            ' LastVisitorLocation tests the check box on each tick and does nothing while it is
            ' off.
            VisitorTimer.Enabled = True
            DateBoxPro.EditValue = AppVar.TodayDate
            '-------------Global setting
            ViewZoneSettingCHK.Checked = MySetting.SqlGetSetting("Interface." & Fname & "ViewZoneSettingCHK", "True", MySetting.SettingType.Software, Fname & "ViewZoneSettingCHK")
            ' Both settings default to "True" and are read under the same keys MapForm_FormClosing
            ' saves; assigning Checked fires the CheckedChanged handlers that show or hide the two
            ' layout groups.
            ViewVisitorControlCHK.Checked = MySetting.SqlGetSetting("Interface." & Fname & "ViewVisitorControlCHK", "True", MySetting.SettingType.Software, Fname & "ViewVisitorControlCHK")
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub
    Function DefaultRibbonPage() As DevExpress.XtraBars.Ribbon.RibbonPage Implements IMDIChildWithDefaultRibbonPageWhenMerged.DefaultRibbonPage
        ' The page caption is copied from the form title each time the page is requested.
        MapRP.Text = Me.Text
        Return MapRP
    End Function
    Private Sub GMC_OnMapZoomChanged() Handles GMC.OnMapZoomChanged
        Me.ZoomLBL.Caption = String.Format(My.Resources.ZoomTXT, GMC.Zoom.ToString)
    End Sub
    Private Sub GMC_MouseClick(sender As Object, e As MouseEventArgs) Handles GMC.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' FromLocalToLatLng converts the clicked pixel to map coordinates; only left clicks
            ' update the two captions.
            LatTXT.Caption = String.Format(My.Resources.latitudeTXT, GMC.FromLocalToLatLng(e.X, e.Y).Lat.ToString)
            LongTXT.Caption = String.Format(My.Resources.LongitudeTXT, GMC.FromLocalToLatLng(e.X, e.Y).Lng.ToString)
        End If
    End Sub
    ''' <summary>
    ''' Any failure is reported. The markers added before the failure stay in CustomerOverlay.
    ''' </summary>
    Private Sub SetMarkerforCustomer()
        Try
            ' Clearing first keeps re-checking ShowCustomerCHK from stacking duplicate markers.
            CustomerOverlay.Markers.Clear()
            Dim Cmd As New CustomCommand("STPList_Person_Location", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
            Dim DT As DataTable = Cmd.Fill
            Cmd.Dispose()
            '-------------------------------------------------------------------------------
            For Each DR As DataRow In DT.Rows
                ' Latitude and Longitude are passed late-bound; a DBNull in either throws and ends
                ' the loop.
                Dim MPsition As New GMap.NET.PointLatLng(DR("Latitude"), DR("Longitude"))
                ' Each customer gets its own Bitmap copy of the check box's large image.
                Dim Ic As New Bitmap(CType(resources.GetObject("ShowCustomerCHK.ImageOptions.LargeImage"), Image))
                Dim Marker As GMap.NET.WindowsForms.GMapMarker = New GMap.NET.WindowsForms.Markers.GMarkerGoogle(MPsition, Ic)
                Marker.ToolTipText = DR("Title") + Environment.NewLine + DR("ShopName")
                Marker.ToolTip.Font = New Font(New FontFamily("Vazir"), 8)
                CustomerOverlay.Markers.Add(Marker)
            Next
            ' The overlay is added only after all markers are in it.
            Me.GMC.Overlays.Add(CustomerOverlay)
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub
    Private Sub ShowCustomerCHK_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles ShowCustomerCHK.CheckedChanged
        If ShowCustomerCHK.Checked = True Then
            SetMarkerforCustomer()
        Else
            ' Clear empties markers, routes and polygons before the overlay is taken off the map.
            CustomerOverlay.Clear()
            Me.GMC.Overlays.Remove(CustomerOverlay)
        End If
    End Sub
    ''' <summary>
    ''' For each selected visitor, fetches that visitor's points for the chosen date, numbers them
    ''' as markers and joins them into one route colored by VisitorColor. Example: three rows with
    ''' StayMin 0, 15, 0 give a blue dot "1=08:10:00", a black marker "2=08:20:00-08:35:00" plus the
    ''' stay text, and a blue dot "3=…".
    ''' </summary>
    Private Sub GetVisitorRouteBTN_Click(sender As Object, e As EventArgs) Handles GetVisitorRouteBTN.Click
        ' RouteOverlay is shared with GetVisitSuccessAndNotBTN_Click, so running either replaces
        ' what the other drew.
        Me.RouteOverlay.Clear()
        Dim SelectedRowsIndexs() As Integer = Me.VisitorView.GetSelectedRows
        Dim i As Integer = 0
        While i < SelectedRowsIndexs.Length
            Dim RowHandle As Integer = SelectedRowsIndexs(i)
            Dim DR As DataRow = Me.VisitorView.GetDataRow(RowHandle)
            '----------------------
            Dim Points As New List(Of GMap.NET.PointLatLng)
            '-------------------------------
            Dim Cmd As New CustomCommand("STPGetVisitorLocation", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
            Cmd.Parameters("@AccountSysCode", Convert.ToInt32(DR("AccountSysCode")), "Date", Me.DateBoxPro.EditValue)
            Dim DT As DataTable = Cmd.Fill()
            Cmd.Dispose()
            If DT IsNot Nothing Then
                If DT.Rows.Count > 0 Then
                    ' The first point is written back to the grid row so
                    ' MainGridView_FocusedRowChanged can center on it; NullFilter turns DBNull
                    ' into 0, which that handler skips.
                    DR("Latitude") = PelvaVel.myTools.DataTools.NullFilter(DT.Rows(0)("Lat"), 0)
                    DR("Longitude") = PelvaVel.myTools.DataTools.NullFilter(DT.Rows(0)("Long"), 0)
                End If
                '-------------------------------
                Dim iNdex As Integer = 1
                For Each Row As DataRow In DT.Rows
                    Dim MPsition As New GMap.NET.PointLatLng(Convert.ToDouble(Row("Lat")), Convert.ToDouble(Row("Long")))
                    Points.Add(New GMap.NET.PointLatLng(Convert.ToDouble(Row("Lat")), Convert.ToDouble(Row("Long"))))
                    Dim mMarker As GMap.NET.WindowsForms.GMapMarker
                    ' StayMin decides the marker: a positive stay shows a time range and duration,
                    ' anything else only the arrival time.
                    If Row("StayMin") > 0 Then
                        mMarker = New GMap.NET.WindowsForms.Markers.GMarkerGoogle(MPsition, GMap.NET.WindowsForms.Markers.GMarkerGoogleType.black_small)
                        mMarker.ToolTipText = iNdex.ToString + "=" + Convert.ToDateTime(Row("MinDT")).TimeOfDay.ToString + "-" + Convert.ToDateTime(Row("MaxDT")).TimeOfDay.ToString + Environment.NewLine + String.Format(My.Resources.GPSStayTxt, Row("StayMin").ToString)
                        mMarker.ToolTip.Font = New Font(New FontFamily("Tahoma"), 12)
                        RouteOverlay.Markers.Add(mMarker)
                    Else
                        mMarker = New GMap.NET.WindowsForms.Markers.GMarkerGoogle(MPsition, GMap.NET.WindowsForms.Markers.GMarkerGoogleType.blue_dot)
                        mMarker.ToolTipText = iNdex.ToString + "=" + Convert.ToDateTime(Row("MinDT")).TimeOfDay.ToString
                        mMarker.ToolTip.Font = New Font(New FontFamily("Tahoma"), 12)
                        RouteOverlay.Markers.Add(mMarker)
                    End If
                    iNdex += 1
                Next
                '-------------------------------
                Dim myRoute As New GMap.NET.WindowsForms.GMapRoute(Points.AsEnumerable(), "rr") 'make points to route
                ' The route distance is written as text into the row's "Long" column.
                DR("Long") = myRoute.Distance.ToString
                ' FromArgb(Int32) treats the value as packed ARGB; for example -16776961 is
                ' 0xFF0000FF, opaque blue.
                myRoute.Stroke = New Pen(System.Drawing.Color.FromArgb(DR("VisitorColor")), 4)
                RouteOverlay.Routes.Add(myRoute) 'add route to overlay
            End If
            '-------------------------------
            i += 1
        End While
        GMC.Overlays.Add(RouteOverlay)
    End Sub
    ''' <summary>
    ''' Returns the visitors filtered by the current user's security level; the caller owns the
    ''' returned table.
    ''' </summary>
    Public Shared Function VisitorsList() As DataTable
        '-------------------------------------------------------------------------------
        Dim Cmd As New CustomCommand("STPListVisitorsWithImage", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
        Cmd.Parameters("SecurityLevel", AppVar.CurrentUser.SecureLevel)
        VisitorsList = Cmd.Fill
        Cmd.Dispose()
    End Function
    Private Sub FillZone()
        ' ViewZonesPolygonCHK reads this data source back as a DataTable and uses its ID and Zone
        ' columns.
        ZoneCMB.Properties.DataSource = ContactCLS.ZoneList
    End Sub
    Private Sub VisitorListCHK_CustomizeItem(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.CustomizeTemplatedItemEventArgs)
    End Sub
    Private Sub VisitorListCHK_GetItemEnabled(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.GetItemEnabledEventArgs)
        Dim Str = e.Index.ToString()
    End Sub
    Private Sub VisitorListCHK_ContextButtonClick(ByVal sender As Object, ByVal e As DevExpress.Utils.ContextItemClickEventArgs)
        Dim Str = e.ToString()
    End Sub
    ''' <summary>
    ''' Saves bounds, layout and the two view settings under the keys LoadFormSetting reads on the
    ''' next open.
    ''' </summary>
    Private Sub MapForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim Fname = Me.Name
        PublicTools.SetFormBounds(Me, Fname)
        FormLayout.AddFormLayoutToDataBase(MapLayout, Me.Name)
        '--------------------Global Setting When Close
        MySetting.SqlSaveSetting("Interface." & Fname & "ViewZoneSettingCHK", ViewZoneSettingCHK.Checked, MySetting.SettingType.Software)
        MySetting.SqlSaveSetting("Interface." & Fname & "ViewVisitorControlCHK", ViewVisitorControlCHK.Checked, MySetting.SettingType.Software)
    End Sub
    Private Sub MapForm_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Stopping the timer here keeps Elapsed from calling BeginInvoke on a form that has been
        ' disposed.
        VisitorTimer.Stop()
        VisitorTimer.Dispose()
    End Sub
    Private Sub VisitorView_RowStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowStyleEventArgs) Handles VisitorView.RowStyle
        Try
            ' VisitorColor holds a packed ARGB integer; a missing or non-numeric value throws and
            ' the row is painted red.
            Dim Color As Integer = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView).GetRowCellValue(e.RowHandle, "VisitorColor")
            e.Appearance.BackColor = System.Drawing.Color.FromArgb(Color)
        Catch ex As Exception
            e.Appearance.BackColor = Color.Red
        End Try
    End Sub
    ''' <summary>
    ''' Centers the map at zoom 18 on the focused visitor, using the last reported position when
    ''' that view is on and the row's stored coordinates otherwise. Example: 35.7, 51.4 moves the
    ''' map; 0 in either value leaves it still.
    ''' </summary>
    Private Sub MainGridView_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles VisitorView.FocusedRowChanged
        Try
            Dim Lat, Lng As Double
            If ShowLastVisitorLocationCHK.Checked Then
                ' FirstOrDefault yields Nothing when the visitor has no reported position, so the
                ' next line throws and the empty Catch leaves the map unmoved.
                Dim myDetails As Belroro.net.VisitorAndroidService.LastLatLong = LastLocation.Where(Function(x) x.AccountSysCode = VisitorView.GetRow(VisitorView.FocusedRowHandle).Item("AccountSysCode")).FirstOrDefault
                Lat = Convert.ToDouble(myDetails.Lat)
                Lng = Convert.ToDouble(myDetails.Long)
            Else
                Lat = Convert.ToDouble(Me.VisitorView.GetRow(Me.VisitorView.FocusedRowHandle).Item("Latitude"))
                Lng = Convert.ToDouble(Me.VisitorView.GetRow(Me.VisitorView.FocusedRowHandle).Item("Longitude"))
            End If
            If (Lat <> 0) And (Lng <> 0) Then
                Dim Mposition As New GMap.NET.PointLatLng(Lat, Lng)
                GMC.Position = Mposition
                GMC.Zoom = 18
            End If
        Catch ex As Exception
        End Try
    End Sub
    ReadOnly Property SelectedGoodCode() As Integer
        Get
            Try
                ' Returns the focused row's AccountSysCode, or 0 when there is no focused row or
                ' the value cannot be converted.
                Return VisitorView.GetRow(VisitorView.FocusedRowHandle).item("AccountSysCode")
            Catch ex As Exception
                Return 0
            End Try
        End Get
    End Property
    Private Sub SetZoneBTN_Click(sender As Object, e As EventArgs) Handles SetZoneBTN.Click
        ' NullFilter maps Nothing or DBNull to 0, so an empty combo gives the not-selected message
        ' instead of entering edit mode.
        If myTools.DataTools.NullFilter(ZoneCMB.EditValue, 0) = 0 Then
            MyMsgBox(My.Resources.ZoneNotSelectedErr, MsgBoxStyle.OkOnly, "", Nothing, "")
        Else
            IsPolygon = True
        End If
    End Sub
    ''' <summary>
    ''' In edit mode each double-click adds an orange marker and a "lat lng" entry; the list box
    ''' text, not the markers, is what save and delete read.
    ''' </summary>
    Private Sub GMC_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles GMC.MouseDoubleClick
        If IsPolygon Then
            Dim LatValue, LongValue As Double
            LatValue = Math.Round(GMC.FromLocalToLatLng(e.X, e.Y).Lat, 6)
            LongValue = Math.Round(GMC.FromLocalToLatLng(e.X, e.Y).Lng, 6)
            '-------------------------------------
            Dim Mposition As New GMap.NET.PointLatLng(LatValue, LongValue)
            Dim Marker As GMap.NET.WindowsForms.GMapMarker = New GMap.NET.WindowsForms.Markers.GMarkerGoogle(Mposition, GMap.NET.WindowsForms.Markers.GMarkerGoogleType.orange_dot)
            ZoneOverlay.Markers.Add(Marker)
            ZonePolygonLstBox.Items.Add(LatValue.ToString() + " " + LongValue.ToString())
        End If
    End Sub
    Private Sub SaveZoneBTN_Click(sender As Object, e As EventArgs) Handles SaveZoneBTN.Click
        If IsPolygon Then
            ' A polygon needs at least three points; fewer shows a message and keeps edit mode.
            If ZonePolygonLstBox.ItemCount < 3 Then
                MyMsgBox(My.Resources.ZonePolygonPointNotValidErr, MsgBoxStyle.OkOnly, "", Nothing, "")
            Else
                Dim Contatnt As String = ""
                Dim FirstPoint As String = ""
                Dim PointList As New List(Of GMap.NET.PointLatLng)
                Dim i As Integer = 0
                For Each p In ZonePolygonLstBox.Items
                    Dim Pointsplit() As String = p.ToString.Split(" ")
                    PointList.Add(New GMap.NET.PointLatLng(Convert.ToDouble(Pointsplit(0)), Convert.ToDouble(Pointsplit(1))))
                    ' Builds the comma-joined list. Example: "35.1 51.2", "35.3 51.4", "35.5 51.1"
                    ' give "35.1 51.2,35.3 51.4,35.5 51.1".
                    Contatnt = IIf(i = 0, p.ToString, Contatnt + "," + p.ToString)
                    If i = 0 Then FirstPoint = p.ToString
                    i += 1
                Next
                '-------------------------------------
                Dim Cmd = New CustomCommand("StpSetPolygonForZone", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
                ' PolygonStr gets the open list, while Polygon repeats the first point at the end
                ' to close the ring, e.g. "…,35.5 51.1,35.1 51.2".
                Cmd.Parameters("ID", ZoneCMB.EditValue, "PolygonStr", Contatnt, "Polygon", Contatnt + "," + FirstPoint)
                Cmd.Execute(False)
                Cmd.Dispose()
                '------------------------------------------
                Dim myPolygon = New GMapPolygon(PointList, "Zone")
                ' The editing markers are replaced by the saved polygon, drawn from the open
                ' PointList.
                ZoneOverlay.Markers.Clear()
                myPolygon.Stroke = New Pen(Brushes.Orange, 2.5F)
                myPolygon.Fill = New SolidBrush(Color.FromArgb(40, Color.Orange))
                ZoneOverlay.Polygons.Add(myPolygon)
                '-------------------------------------
                IsPolygon = False
                ZonePolygonLstBox.Items.Clear()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Delete removes the selected entry, then rebuilds every marker from the remaining entries,
    ''' since markers are not linked to list items.
    ''' </summary>
    Private Sub ZonePolygonLstBox_KeyUp(sender As Object, e As KeyEventArgs) Handles ZonePolygonLstBox.KeyUp
        If e.KeyCode = Keys.Delete Then
            ZonePolygonLstBox.Items.Remove(ZonePolygonLstBox.SelectedItem)
            ZoneOverlay.Markers.Clear()
            For Each p In ZonePolygonLstBox.Items
                Dim Pointsplit() As String = p.ToString.Split(" ")
                Dim Mposition As New GMap.NET.PointLatLng(Convert.ToDouble(Pointsplit(0)), Convert.ToDouble(Pointsplit(1)))
                Dim Marker As GMap.NET.WindowsForms.GMapMarker = New GMap.NET.WindowsForms.Markers.GMarkerGoogle(Mposition, GMap.NET.WindowsForms.Markers.GMarkerGoogleType.orange_dot)
                ZoneOverlay.Markers.Add(Marker)
            Next
        End If
    End Sub
    Private Sub SetZoneCancelBTN_Click(sender As Object, e As EventArgs) Handles SetZoneCancelBTN.Click
        IsPolygon = False
        ' Only markers are cleared; any polygon already drawn in ZoneOverlay stays.
        ZoneOverlay.Markers.Clear()
        ZonePolygonLstBox.Items.Clear()
    End Sub
    ''' <summary>
    ''' Loads the stored polygon of the chosen zone as editable points, replacing whatever
    ''' ZoneOverlay showed, markers and polygons alike.
    ''' </summary>
    Private Sub ZoneCMB_TextChanged(sender As Object, e As EventArgs) Handles ZoneCMB.TextChanged
        Try
            ZonePolygonLstBox.Items.Clear()
            ZoneOverlay.Clear()
            If ZoneCMB.EditValue IsNot Nothing Then
                Dim Cmd = New CustomCommand("[StpGetPolygonOfZone]", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
                Cmd.Parameters("ID", ZoneCMB.EditValue)
                ' When the procedure returns no row, the method leaves with the list and map cleared
                ' and edit mode unchanged.
                If Not Cmd.Read Then
                    Cmd.Dispose()
                    Exit Sub
                End If
                ' Cmd is disposed right after the field is read, before the string is parsed.
                Dim str As String = Cmd.Field("PolygonStr", "")
                Cmd.Dispose()
                If str <> "" Then
                    ' A stored polygon puts the form straight into edit mode with its points in
                    ' the list, so saving rewrites that zone; an empty string leaves edit mode
                    ' unchanged.
                    IsPolygon = True
                    Dim PointList As New List(Of GMap.NET.PointLatLng)
                    Dim P As GMap.NET.PointLatLng
                    ' Parses the open PolygonStr format SaveZoneBTN writes: points split on
                    ' commas, each point on a space into latitude then longitude.
                    Dim p2() As String = str.Split(",")
                    For Each o In p2
                        Dim Pointsplit() As String = o.Split(" ")
                        ZonePolygonLstBox.Items.Add(o)
                        P = New GMap.NET.PointLatLng(Convert.ToDouble(Pointsplit(0)), Convert.ToDouble(Pointsplit(1)))
                        Dim Marker As GMap.NET.WindowsForms.GMapMarker = New GMap.NET.WindowsForms.Markers.GMarkerGoogle(P, GMap.NET.WindowsForms.Markers.GMarkerGoogleType.orange_dot)
                        ZoneOverlay.Markers.Add(Marker)
                    Next
                    ' P is the last parsed point, so the map centers there at zoom 14.
                    GMC.Position = P
                    GMC.Zoom = 14
                End If
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub
    Private Sub ViewZoneSettingCHK_CheckedChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles ViewZoneSettingCHK.CheckedChanged
        ' IIf returns Object, which is converted back to LayoutVisibility on assignment.
        ZoneSettingGroupLay.Visibility = IIf(ViewZoneSettingCHK.Checked = True, DevExpress.XtraLayout.Utils.LayoutVisibility.Always, DevExpress.XtraLayout.Utils.LayoutVisibility.Never)
    End Sub
    Private Sub ViewVisitorControlCHK_CheckedChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles ViewVisitorControlCHK.CheckedChanged
        VisitorGPSControlGroupLay.Visibility = IIf(ViewVisitorControlCHK.Checked = True, DevExpress.XtraLayout.Utils.LayoutVisibility.Always, DevExpress.XtraLayout.Utils.LayoutVisibility.Never)
    End Sub
    Private Sub ViewZonesPolygonCHK_CheckedChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles ViewZonesPolygonCHK.CheckedChanged
        ' Draws every zone's stored polygon in red, with one stored-procedure call per zone row,
        ' separate from the orange zone being edited.
        If ViewZonesPolygonCHK.Checked Then
            ALLZoneOverlay.Clear()
            GMC.Overlays.Add(ALLZoneOverlay)
            Dim Dt As DataTable = ZoneCMB.Properties.DataSource
            If Dt IsNot Nothing Then
                For Each Row As DataRow In Dt.Rows
                    Dim Cmd = New CustomCommand("[StpGetPolygonOfZone]", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
                    Cmd.Parameters("ID", Row("ID"))
                    ' A zone for which Read returns False is skipped, and the zones after it in the
                    ' data source are still drawn.
                    If Not Cmd.Read Then
                        Cmd.Dispose()
                        Continue For
                    End If
                    Dim str As String = Cmd.Field("PolygonStr", "")
                    Cmd.Dispose()
                    If str <> "" Then
                        Dim PointList As New List(Of GMap.NET.PointLatLng)
                        Dim p2() As String = str.Split(",")
                        For Each o In p2
                            Dim Pointsplit() As String = o.Split(" ")
                            PointList.Add(New GMap.NET.PointLatLng(Convert.ToDouble(Pointsplit(0)), Convert.ToDouble(Pointsplit(1))))
                        Next
                        ' The polygon is named after the row's Zone value.
                        Dim myPolygon = New GMapPolygon(PointList, Row("Zone")) 'make points to route
                        myPolygon.Stroke = New Pen(Brushes.Red, 2.5F)
                        myPolygon.Fill = New SolidBrush(Color.FromArgb(40, Color.Red))
                        ALLZoneOverlay.Polygons.Add(myPolygon)
                    End If
                Next
            End If
        Else
            ALLZoneOverlay.Clear()
            GMC.Overlays.Remove(ALLZoneOverlay)
        End If
    End Sub
    Private Sub GetGPSTrackingBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles GetGPSTrackingBTN.ItemClick
        Dim frm As New VisitorAppSetting
        ' A VisitorAppSetting instance is created without being shown and its click handler is
        ' called directly with Nothing arguments; the two handlers below follow the same pattern.
        frm.UpdateGPSBtn_Click(Nothing, Nothing)
    End Sub
    Private Sub DeleteOldGPSTrakingBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles DeleteOldGPSTrakingBTN.ItemClick
        Try
            ' Both dates start as today's date before the date-range dialog is shown.
            Dim FirstDate As String = AppVar.TodayDate
            Dim SeccondDate As String = AppVar.TodayDate
            Dim myItem As GetInputDate.DateItem = GetInputDate.GetTowDates(FirstDate, SeccondDate)
            If myItem.IsOk Then
                Dim Msg As MsgBoxResult = MyMsgBox(String.Format(My.Resources.DeleteGPSTrakingAlarm, myItem.FirstDate, myItem.SeccondDate), MsgBoxStyle.Question + MsgBoxStyle.YesNo, "", Nothing, "")
                ' Answering No exits before anything is deleted; only Yes runs the delete over the
                ' chosen range.
                If Msg = MsgBoxResult.No Then
                    Exit Sub
                End If
                Dim Cmd = New CustomCommand("[STPDeleteGPStraking]", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
                Cmd.Parameters("@FirstDate", myItem.FirstDate, "@SeccondDate", myItem.SeccondDate)
                Cmd.Execute(False)
                Cmd.Dispose()
                MyMsgBox(My.Resources.SuccecfulAction, MsgBoxStyle.OkOnly, "", Nothing, "")
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub
    Private Sub GetNewPersonLocationBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles GetNewPersonLocationBTN.ItemClick
        Dim frm As New VisitorAppSetting
        frm.GetPersonLocation_Click(Nothing, Nothing)
    End Sub
    Private Sub GetAllPersonLocationBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles GetAllPersonLocationBTN.ItemClick
        Dim frm As New VisitorAppSetting
        frm.GetAllPersonLocation_Click(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Elapsed fires every minute on a thread-pool thread, not the UI thread. Each tick queues
    ''' LastVisitorLocation onto the UI thread, so refreshes run one after another.
    ''' </summary>
    Private Sub LastVisitorLocationWithTimer() Handles VisitorTimer.Elapsed
        Me.BeginInvoke(New MethodInvoker(AddressOf LastVisitorLocation))
    End Sub
    ''' <summary>
    ''' Rebuilds LastLocationOverlay from the service's latest positions, one marker per grid
    ''' visitor that has a matching entry; visitors without one get no marker.
    ''' </summary>
    Private Sub LastVisitorLocation()
        Try
            If ShowLastVisitorLocationCHK.Checked Then
                LastLocationOverlay.Markers.Clear()
                VisitorDT = VisitorGrid.DataSource
                ' The whole array is replaced on every refresh, so the focus handler always reads
                ' the latest fetch.
                LastLocation = VisitorAppSetting.MS.BelroroUser_LastGPSTracking(VisitorAppSetting.DongleCode)
                '-------------------------------------
                For Each VisitorDR As DataRow In VisitorDT.Rows
                    Dim myDetails As Belroro.net.VisitorAndroidService.LastLatLong = LastLocation.Where(Function(x) x.AccountSysCode = VisitorDR("AccountSysCode")).FirstOrDefault
                    If myDetails IsNot Nothing Then
                        Dim Mposition As New GMap.NET.PointLatLng(Convert.ToDouble(myDetails.Lat), Convert.ToDouble(myDetails.Long))
                        Dim Marker As GMap.NET.WindowsForms.GMapMarker
                        ' A stored photo becomes a 64x64 marker icon; DBNull or missing images use
                        ' the check box icon at 64x64.
                        If VisitorDR("Images") IsNot Nothing AndAlso Not IsDBNull(VisitorDR("Images")) Then
                            Try
                                Dim imgBytes() As Byte = VisitorDR("Images")
                                Dim ms As New System.IO.MemoryStream()
                                ms.Write(imgBytes, 0, imgBytes.Length)
                                ms.Position = 0
                                Dim bm As Image = New Bitmap(ms)
                                ' New Bitmap(Image, Size) draws into a fresh bitmap, so the
                                ' decoded image and its stream can be disposed right after.
                                Marker = New GMap.NET.WindowsForms.Markers.GMarkerGoogle(Mposition, New Bitmap(bm, New Size(64, 64)))
                                bm.Dispose()
                                ms.Dispose()
                                ' Hour and minute are not padded, so 9 and 5 show as "9:5".
                                Marker.ToolTipText = VisitorDR("Title") + Environment.NewLine + myDetails.TrackingDate + Environment.NewLine + myDetails.TrackingHour.ToString + ":" + myDetails.TrackingMinute.ToString
                                Marker.ToolTip.Font = New Font(New FontFamily("Tahoma"), 12)
                            Catch ex As Exception
                                ' If the bytes do not decode, the check box icon is used at its
                                ' original size rather than at 64x64.
                                Dim Ic As Image = CType(resources.GetObject("ShowLastVisitorLocationCHK.ImageOptions.LargeImage"), Image)
                                Marker = New GMap.NET.WindowsForms.Markers.GMarkerGoogle(Mposition, Ic)
                                Marker.ToolTipText = VisitorDR("Title") + Environment.NewLine + myDetails.TrackingDate + Environment.NewLine + myDetails.TrackingHour.ToString + ":" + myDetails.TrackingMinute.ToString
                                Marker.ToolTip.Font = New Font(New FontFamily("Tahoma"), 12)
                            End Try
                        Else
                            Dim Ic As Image = CType(resources.GetObject("ShowLastVisitorLocationCHK.ImageOptions.LargeImage"), Image)
                            Marker = New GMap.NET.WindowsForms.Markers.GMarkerGoogle(Mposition, New Bitmap(Ic, New Size(64, 64)))
                            Marker.ToolTipText = VisitorDR("Title") + Environment.NewLine + myDetails.TrackingDate + Environment.NewLine + myDetails.TrackingHour.ToString + ":" + myDetails.TrackingMinute.ToString
                            Marker.ToolTip.Font = New Font(New FontFamily("Tahoma"), 12)
                        End If
                        LastLocationOverlay.Markers.Add(Marker)
                    End If
                Next
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub
    Private Sub ShowLastVisitorLocationCHK_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles ShowLastVisitorLocationCHK.CheckedChanged
        If ShowLastVisitorLocationCHK.Checked Then
            ' The refresh runs once at once, before the overlay is added, so the first markers
            ' appear without waiting a minute.
            LastVisitorLocation()
            GMC.Overlays.Add(LastLocationOverlay)
            VisitorTimer.Enabled = True
        Else
            LastLocationOverlay.Markers.Clear()
            GMC.Overlays.Remove(LastLocationOverlay)
            ' Turning the view off also stops the timer, which LoadFormSetting had started
            ' regardless of this box.
            VisitorTimer.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Same pass as the route button, but plots visit outcomes for the date, passing both calendar
    ''' forms of the date and AppVar.DateType.
    ''' </summary>
    Private Sub GetVisitSuccessAndNotBTN_Click(sender As Object, e As EventArgs) Handles GetVisitSuccessAndNotBTN.Click
        Me.RouteOverlay.Clear()
        Dim SelectedRowsIndexs() As Integer = Me.VisitorView.GetSelectedRows
        Dim i As Integer = 0
        While i < SelectedRowsIndexs.Length
            Dim RowHandle As Integer = SelectedRowsIndexs(i)
            Dim DR As DataRow = Me.VisitorView.GetDataRow(RowHandle)
            '----------------------
            Dim Points As New List(Of GMap.NET.PointLatLng)
            '-------------------------------
            Dim Cmd As New CustomCommand("STPGetVisitSuccessAndNotSuccessLocation", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
            Cmd.Parameters("@VisitorSysCode", Convert.ToInt32(DR("AccountSysCode")), "@ShamsiDate", DateBoxPro.ShamsiDate, "@MiladiDate", DateBoxPro.MiladiDate, "@DateType", AppVar.DateType)
            Dim DT As DataTable = Cmd.Fill()
            Cmd.Dispose()
            If DT IsNot Nothing Then
                If DT.Rows.Count > 0 Then
                    DR("Latitude") = PelvaVel.myTools.DataTools.NullFilter(DT.Rows(0)("Lat"), 0)
                    DR("Longitude") = PelvaVel.myTools.DataTools.NullFilter(DT.Rows(0)("Long"), 0)
                End If
                '-------------------------------
                Dim iNdex As Integer = 1
                For Each Row As DataRow In DT.Rows
                    Dim MPsition As New GMap.NET.PointLatLng(Convert.ToDouble(Row("Lat")), Convert.ToDouble(Row("Long")))
                    Points.Add(New GMap.NET.PointLatLng(Convert.ToDouble(Row("Lat")), Convert.ToDouble(Row("Long"))))
                    Dim mMarker As GMap.NET.WindowsForms.GMapMarker
                    ' StatusID 0 gives a black marker with status, category, person, time and
                    ' comment; any other value gives a green marker with the amount in the current
                    ' culture's currency format and the invoice serial.
                    If Row("StatusID") = 0 Then
                        mMarker = New GMap.NET.WindowsForms.Markers.GMarkerGoogle(MPsition, GMap.NET.WindowsForms.Markers.GMarkerGoogleType.black_small)
                        mMarker.ToolTipText = Row("SatusTitle") & ":" & Row("CategoryTitle") & Environment.NewLine & Row("PersonName") & "-" & Convert.ToDateTime(Row("MiladiDate")).TimeOfDay.ToString & Environment.NewLine & Row("Comment")
                        mMarker.ToolTip.Font = New Font(New FontFamily("Tahoma"), 12)
                        RouteOverlay.Markers.Add(mMarker)
                    Else
                        mMarker = New GMap.NET.WindowsForms.Markers.GMarkerGoogle(MPsition, GMap.NET.WindowsForms.Markers.GMarkerGoogleType.green_big_go)
                        mMarker.ToolTipText = Row("SatusTitle") & ":" & Format(Convert.ToDecimal(Row("TotalAmount")), "c") & Environment.NewLine & Row("PersonName") & "-" & Convert.ToDateTime(Row("MiladiDate")).TimeOfDay.ToString & Environment.NewLine & Row("InvoiceSerialNo")
                        mMarker.ToolTip.Font = New Font(New FontFamily("Tahoma"), 12)
                        RouteOverlay.Markers.Add(mMarker)
                    End If
                    iNdex += 1
                Next
                '-------------------------------
                Dim myRoute As New GMap.NET.WindowsForms.GMapRoute(Points.AsEnumerable(), "rr") 'make points to route
                ' As in the route handler, the route distance goes into the row's "Long" column
                ' and the line takes the visitor's color.
                DR("Long") = myRoute.Distance.ToString
                myRoute.Stroke = New Pen(System.Drawing.Color.FromArgb(DR("VisitorColor")), 4)
                RouteOverlay.Routes.Add(myRoute) 'add route to overlay
            End If
            '-------------------------------
            i += 1
        End While
        GMC.Overlays.Add(RouteOverlay)
    End Sub
 End Class
