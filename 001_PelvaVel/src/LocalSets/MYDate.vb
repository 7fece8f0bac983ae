Imports System.Globalization
Imports System.Text.RegularExpressions

Namespace LocalSets

    ''' <summary>
    ''' Shamsi (Persian calendar) dates: a Shamsi date is the text "yyyy/MM/dd", a Miladi date a Date.
    ''' MiladiDate tells the program to show Gregorian dates instead.
    ''' </summary>
    Public Module MYDate

        Public Enum DateStringType
            Normal = 0
            Sort
            LongDate
            ShortDate
            ShortDate_Text
            DayName
        End Enum

        ''' <summary>True when the program shows Gregorian dates instead of Shamsi ones.</summary>
        Public Property MiladiDate As Boolean

        Private ReadOnly Calendar As New PersianCalendar
        Private ReadOnly ShamsiPattern As New Regex("^\s*(\d{1,4})/(\d{1,2})/(\d{1,2})\s*$")
        Private ReadOnly MonthNames() As String = {"فروردین", "اردیبهشت", "خرداد", "تیر", "مرداد", "شهریور", "مهر", "آبان", "آذر", "دی", "بهمن", "اسفند"}
        Private ReadOnly DayNames() As String = {"یکشنبه", "دوشنبه", "سه شنبه", "چهارشنبه", "پنجشنبه", "جمعه", "شنبه"}

        ''' <summary>The regular expression a Shamsi date box takes: yyyy/MM/dd.</summary>
        Private Const ShamsiMask As String = "\d{4}/(0[1-9]|1[0-2])/(0[1-9]|[12]\d|3[01])"

        ''' <summary>Splits a Shamsi date; False when the text is not a date of the Persian calendar.</summary>
        Private Function TryParseShamsi(ByVal DateStr As String, ByRef Y As Integer, ByRef M As Integer, ByRef D As Integer) As Boolean
            If DateStr Is Nothing Then Return False
            Dim Match As Match = ShamsiPattern.Match(DateStr)
            If Not Match.Success Then Return False
            Y = CInt(Match.Groups(1).Value) : M = CInt(Match.Groups(2).Value) : D = CInt(Match.Groups(3).Value)
            If Y < 1 OrElse Y > 9377 OrElse M < 1 OrElse M > 12 OrElse D < 1 Then Return False
            Return D <= Calendar.GetDaysInMonth(Y, M)
        End Function

        ''' <summary>
        ''' True when DateStr is a Shamsi date; otherwise (an empty text too: a cheque row nobody
        ''' typed has no date) throws a CustomException naming the text, so a caller's validation
        ''' stops there. RaiseError, which the validating callers pass, asks for just that.
        ''' </summary>
        Public Function IsitShamsiDate(ByVal DateStr As String, Optional ByVal RaiseError As Boolean = False) As Boolean
            Dim Y, M, D As Integer
            If Not TryParseShamsi(DateStr, Y, M, D) Then Throw New MyObjects.CustomException(String.Format(My.Resources.NotValidShamsiDate, DateStr))
            Return True
        End Function

        ''' <summary>
        ''' No date (an empty text, as a new row's date is) is Nothing: callers convert through IIf,
        ''' which converts even when it then takes the other value.
        ''' </summary>
        Public Function ShamsiToMiladi(ByVal ShamsiDate As String) As Date
            If ShamsiDate Is Nothing OrElse ShamsiDate.Trim = "" Then Return Nothing
            Dim Y, M, D As Integer
            If Not TryParseShamsi(ShamsiDate, Y, M, D) Then Throw New MyObjects.CustomException(String.Format(My.Resources.NotValidShamsiDate, ShamsiDate))
            Return Calendar.ToDateTime(Y, M, D, 0, 0, 0, 0)
        End Function

        Public Function MiladiToShamsi(ByVal Miladi As Date) As String
            Return Calendar.GetYear(Miladi).ToString("0000") & "/" & Calendar.GetMonth(Miladi).ToString("00") & "/" & Calendar.GetDayOfMonth(Miladi).ToString("00")
        End Function

        ''' <summary>The Miladi date of a Shamsi date text; a Date is returned as it is.</summary>
        Public Function CCDate(ByVal ShamsiDate As Object) As Date
            If TypeOf ShamsiDate Is Date Then Return CDate(ShamsiDate)
            Return ShamsiToMiladi(CStr(ShamsiDate))
        End Function

        ''' <summary>The Shamsi date Days days after ShamsiDate (before it when Days is negative).</summary>
        Public Function AddToDate(ByVal ShamsiDate As String, ByVal Days As Integer) As String
            Return MiladiToShamsi(ShamsiToMiladi(ShamsiDate).AddDays(Days))
        End Function

        Public Function AddDayToShamsi(ByVal ShamsiDate As String, ByVal Days As Integer) As String
            Return AddToDate(ShamsiDate, Days)
        End Function

        ''' <summary>Days from FirstDate to SecondDate.</summary>
        Public Function DifferentDate(ByVal FirstDate As Date, ByVal SecondDate As Date) As Integer
            Return CInt((SecondDate.Date - FirstDate.Date).TotalDays)
        End Function

        ''' <summary>A Date written in the Shamsi calendar in the given form.</summary>
        Public Function DateString(ByVal Miladi As Date, Optional ByVal Type As DateStringType = DateStringType.Normal) As String
            Dim Y As Integer = Calendar.GetYear(Miladi), M As Integer = Calendar.GetMonth(Miladi), D As Integer = Calendar.GetDayOfMonth(Miladi)
            Select Case Type
                Case DateStringType.LongDate
                    Return DayNames(Miladi.DayOfWeek) & " " & D & " " & MonthNames(M - 1) & " " & Y
                Case DateStringType.ShortDate
                    Return (Y Mod 100).ToString("00") & "/" & M.ToString("00") & "/" & D.ToString("00")
                Case DateStringType.ShortDate_Text
                    Return D & " " & MonthNames(M - 1) & " " & Y
                Case DateStringType.DayName
                    Return DayNames(Miladi.DayOfWeek)
                Case Else
                    Return MiladiToShamsi(Miladi)
            End Select
        End Function

        ''' <summary>
        ''' The Shamsi text stored in the database for a value: a Date is converted, a Shamsi text is
        ''' written as yyyy/MM/dd, a null is "". Other text that reads as a date is converted; anything
        ''' else is returned as it is, for IsitShamsiDate to reject.
        ''' </summary>
        Public Function ConvertToDBDate(ByVal Value As Object) As String
            If Value Is Nothing OrElse TypeOf Value Is DBNull Then Return ""
            If TypeOf Value Is Date Then Return MiladiToShamsi(CDate(Value))
            Dim Text As String = CStr(Value).Trim
            Dim Y, M, D As Integer
            If TryParseShamsi(Text, Y, M, D) Then Return Y.ToString("0000") & "/" & M.ToString("00") & "/" & D.ToString("00")
            Dim Miladi As Date
            If Text <> "" AndAlso Date.TryParse(Text, Miladi) Then Return MiladiToShamsi(Miladi)
            Return Text
        End Function

        ''' <summary>The name of the current month and its year, in the calendar DateType names.</summary>
        Public Function GetMountString(ByVal ShamsiToday As String, ByVal MiladiToday As Date, ByVal DateType As String) As String
            If LCase(DateType) = "miladi" Then Return MiladiToday.ToString("MMMM yyyy")
            Dim Y, M, D As Integer
            If Not TryParseShamsi(ShamsiToday, Y, M, D) Then Return ShamsiToday
            Return MonthNames(M - 1) & " " & Y
        End Function

        ''' <summary>
        ''' The Shamsi date mask (a regular expression); given an editor, puts the mask on it too.
        ''' </summary>
        Public Function DateBoxCustomize(Optional ByVal Box As DevExpress.XtraEditors.TextEdit = Nothing) As DevExpress.XtraEditors.Mask.MaskProperties
            Dim Mask As DevExpress.XtraEditors.Mask.MaskProperties
            If Box IsNot Nothing Then Mask = Box.Properties.Mask Else Mask = New DevExpress.XtraEditors.Mask.MaskProperties
            Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
            Mask.EditMask = ShamsiMask
            Return Mask
        End Function

    End Module

End Namespace
