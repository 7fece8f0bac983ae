''' <summary>
''' Holds one user's account, contact, location, role, verification and suspension fields as public
''' auto-properties with no logic of its own; only id starts as an empty string, so the other String
''' properties stay Nothing until assigned.
''' </summary>
Public Class UserViewModel
	Public Property id As String = ""
	Public Property accountingId As Integer
	Public Property phone As String
	Public Property email As String
	Public Property priceLevel As Integer
	Public Property accountType As Integer
	Public Property taxCode As String
	Public Property idCode As String
	Public Property fullname As String
	Public Property remain As Double
	Public Property isSuspend As Boolean
	Public Property suspendMessage As String
	Public Property roleId As Integer
	Public Property role As String
	Public Property province As String
	Public Property city As String
	Public Property isPhoneVerify As Boolean
	Public Property isEmailVerify As Boolean
	Public Property isIdCodeVerify As Boolean
	Public Property row As Integer
End Class
