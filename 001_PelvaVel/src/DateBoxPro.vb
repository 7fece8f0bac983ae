Imports PelvaVel.LocalSets

''' <summary>
''' A date box: the user types the date as Shamsi yyyy/MM/dd (Gregorian when MYDate.MiladiDate is
''' set); the control gives it as ShamsiDate text and as MiladiDate. DateBoxType chooses what is
''' shown beside the box: nothing, the Gregorian date, or the long Shamsi date.
''' </summary>
Public Class DateBoxPro
    Inherits UserControl

    Public Enum DateType
        ''' <summary>The box alone.</summary>
        Shamsi
        ShamsiDate = Shamsi
        ShamsiOnly = Shamsi
        Persian = Shamsi
        Iraani = Shamsi
        SufixDateButton = Shamsi
        ContiniousPickList = Shamsi
        ''' <summary>The long Shamsi date (day and month names) beside the box.</summary>
        ShamsiLong
        ''' <summary>The Gregorian date beside the box.</summary>
        Both
        ShamsiAndMiladi = Both
        MiladiAndShamsi = Both
        ''' <summary>The Gregorian date beside the box as month/day/year.</summary>
        MonthDayYear
    End Enum

    Public Event ValueChanged(ByVal sender As Object, ByVal e As EventArgs)

    Private WithEvents Box As New TextBox
    Private ReadOnly Beside As New Label
    Private _DateBoxType As DateType = DateType.Shamsi
    Private _MiladiDate As Date = Date.Today

    Public Sub New()
        Box.Dock = DockStyle.Fill
        Box.TextAlign = HorizontalAlignment.Center
        Beside.Dock = DockStyle.Right
        Beside.AutoSize = True
        Beside.TextAlign = ContentAlignment.MiddleLeft
        Beside.Visible = False
        Controls.Add(Box)
        Controls.Add(Beside)
        Height = Box.PreferredHeight
        ShowDate()
    End Sub

    Public Property DateBoxType As DateType
        Get
            Return _DateBoxType
        End Get
        Set(value As DateType)
            _DateBoxType = value
            ShowDate()
        End Set
    End Property

    Public Property Editable As Boolean
        Get
            Return Not Box.ReadOnly
        End Get
        Set(value As Boolean)
            Box.ReadOnly = Not value
        End Set
    End Property

    ''' <summary>The date as Shamsi text; text that is not a date stays as the user typed it, and an empty text leaves the box empty.</summary>
    Public Property ShamsiDate As String
        Get
            If MYDate.MiladiDate Then Return MYDate.MiladiToShamsi(MiladiDate)
            Return Box.Text
        End Get
        Set(value As String)
            Dim Parsed As Date
            If value Is Nothing OrElse value.Trim = "" Then
                Box.Text = ""
            ElseIf TryShamsi(value, Parsed) Then
                SetDate(Parsed)
            ElseIf Not MYDate.MiladiDate Then
                Box.Text = value
            End If
        End Set
    End Property

    Public Property MiladiDate As Date
        Get
            ReadBox()
            Return _MiladiDate
        End Get
        Set(value As Date)
            SetDate(value)
        End Set
    End Property

    ''' <summary>The Shamsi text; a Date or a Shamsi text may be put in.</summary>
    Public Property EditValue As Object
        Get
            Return ShamsiDate
        End Get
        Set(value As Object)
            If TypeOf value Is Date Then MiladiDate = CDate(value) Else ShamsiDate = CStr(value)
        End Set
    End Property

    Public Overrides Property Text As String
        Get
            Return Box.Text
        End Get
        Set(value As String)
            Box.Text = value
        End Set
    End Property

    Private Shared Function TryShamsi(ByVal Value As String, ByRef Result As Date) As Boolean
        ' An empty text is no date (ShamsiToMiladi gives Nothing for it).
        If Value Is Nothing OrElse Value.Trim = "" Then Return False
        Try
            Result = MYDate.ShamsiToMiladi(Value)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub SetDate(ByVal Value As Date, Optional ByVal ByUser As Boolean = False)
        Dim Changed As Boolean = Value.Date <> _MiladiDate.Date
        _MiladiDate = Value.Date
        ShowDate()
        ' Only a date the user typed is told: a date the code sets is the form's own default.
        If Changed AndAlso ByUser Then RaiseEvent ValueChanged(Me, EventArgs.Empty)
    End Sub

    Private Sub ShowDate()
        If MYDate.MiladiDate Then Box.Text = _MiladiDate.ToString("yyyy/MM/dd") Else Box.Text = MYDate.MiladiToShamsi(_MiladiDate)
        Select Case _DateBoxType
            Case DateType.ShamsiLong : Beside.Text = MYDate.DateString(_MiladiDate, MYDate.DateStringType.LongDate)
            Case DateType.Both : Beside.Text = _MiladiDate.ToString("d")
            Case DateType.MonthDayYear : Beside.Text = _MiladiDate.ToString("MM/dd/yyyy")
        End Select
        Beside.Visible = _DateBoxType <> DateType.Shamsi
    End Sub

    ''' <summary>Takes the typed text in when it is a date.</summary>
    Private Sub ReadBox()
        Dim Typed As Date
        If MYDate.MiladiDate Then
            If Not Date.TryParse(Box.Text, Typed) Then Exit Sub
        ElseIf Not TryShamsi(Box.Text, Typed) Then
            Exit Sub
        End If
        If Typed.Date <> _MiladiDate.Date Then SetDate(Typed, True)
    End Sub

    Private Sub Box_Validated(sender As Object, e As EventArgs) Handles Box.Validated
        ReadBox()
    End Sub
End Class
