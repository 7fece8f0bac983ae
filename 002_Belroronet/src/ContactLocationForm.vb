' Lets the user pick a contact's map location on a GMap control. On load it restores the saved
' window bounds, then centers on the coordinates already in the public Latitude and Longitude
' fields, or shows a default view at zoom 7 if either is zero. A left click copies the clicked
' point into the text boxes. A double click, or the set-marker button, replaces the single pin and
' writes the point back to the fields. Closing saves the window bounds.
Imports DevExpress.XtraEditors
Imports GMap.NET
Imports GMap.NET.MapProviders
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports PelvaVel

Public Class ContactLocationForm
    Public Longitude As Double = 0
    Public Latitude As Double = 0
    ''' <summary>
    ''' One overlay is reused throughout, and it is cleared before each new pin so only one marker
    ''' shows.
    ''' </summary>
    Public Overlay As GMapOverlay = New GMapOverlay("1")
    Private Sub ContactLocationForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim FormName As String = Me.Name
        SetFormBounds(Me, FormName)
        GMC.MapProvider = GoogleMapProvider.Instance
        ' A zero in either coordinate counts as no location, so a point on the equator or the
        ' prime meridian opens the default view.
        If Not (Longitude = 0) And Not (Latitude = 0) Then
            Dim loc As New PointLatLng(Latitude, Longitude)
            Dim marker1 =
                New GMarkerGoogle(loc, GMarkerGoogleType.red_pushpin)
            Overlay.Markers.Add(marker1)
            GMC.Overlays.Add(Overlay)
            GMC.Zoom = 17
            GMC.Position = loc
        Else
            Dim loc As New PointLatLng(29.6655016, 52.3929307)
            GMC.Position = loc
            GMC.Zoom = 7

        End If
    End Sub
    Private Sub GMC_MouseClick(sender As Object, e As MouseEventArgs) Handles GMC.MouseClick
        If (e.Button = MouseButtons.Left) Then
            ' This only fills the boxes; the pin and the fields change when Set marker is pressed.
            LatitudeBox.EditValue = GMC.FromLocalToLatLng(e.X, e.Y).Lat.ToString
            LongitudeBox.EditValue = GMC.FromLocalToLatLng(e.X, e.Y).Lng.ToString
        End If
    End Sub
    Private Sub GMC_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles GMC.MouseDoubleClick
        Overlay.Markers.Clear()
        Dim loc As New PointLatLng(GMC.FromLocalToLatLng(e.X, e.Y).Lat, GMC.FromLocalToLatLng(e.X, e.Y).Lng)
        Dim marker1 = New GMarkerGoogle(loc, GMarkerGoogleType.red_pushpin)
        Overlay.Markers.Add(marker1)
        GMC.Overlays.Add(Overlay)
        Latitude = loc.Lat
        Longitude = loc.Lng
    End Sub
    Private Sub CancelBTN_Click(sender As Object, e As EventArgs) Handles CancelBTN.Click
        Me.Close()
    End Sub
    Private Sub SetMarkerBTN_Click(sender As Object, e As EventArgs) Handles SetMarkerBTN.Click
        ' Non-numeric box input leaves the pin and the fields untouched.
        If Not IsNumeric(LatitudeBox.EditValue) OrElse Not IsNumeric(LongitudeBox.EditValue) Then Exit Sub
        Overlay.Markers.Clear()
        Dim loc As New PointLatLng(CDbl(LatitudeBox.EditValue), CDbl(LongitudeBox.EditValue))
        Dim marker1 = New GMarkerGoogle(loc, GMarkerGoogleType.red_pushpin)
        Overlay.Markers.Add(marker1)
        GMC.Overlays.Add(Overlay)
        GMC.Zoom = 17
        GMC.Position = loc
        Latitude = loc.Lat
        Longitude = loc.Lng
    End Sub
    Private Sub ContactLocationForm_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dim FormName As String = Me.Name
        ' For this form the key becomes "Interface.ContactLocationFormBound".
        MySetting.SqlSaveSetting("Interface." & FormName & "Bound", MySetting.ConvertBoundToSrting(Me.Bounds),
                                MySetting.SettingType.Custom)
    End Sub
End Class
