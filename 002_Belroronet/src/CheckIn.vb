''' <summary>
''' Carries one check record as properties only. Each of the four String dates (checkDate,
''' beHesabDate, rejectDate, passDate) has a matching Date property with Miladi in its name, and the
''' class does not keep these pairs in step, so code that changes one must update the other itself.
''' Status is spread over the flags smsSent, isReject and isTransferred, and over the integers
''' statusId and sayadiInquiryStatus. Links to other records are held only as integer codes such as
''' accountSysCode, toAccountSysCode, LastDocCode and behesabDocCode.
''' </summary>
Public Class CheckIn
    Public Property amountIn As Decimal
    Public Property serialNo As Long
    Public Property checkComment As String
    Public Property accNo As String
    Public Property checkDate As String
    Public Property bankName As String
    Public Property bankAccountCode As Integer
    Public Property belongTo As Integer
    Public Property accountSysCode As Integer
    Public Property cur1Amount As Decimal
    Public Property cur2Amount As Decimal
    Public Property cur3Amount As Decimal
    Public Property beHesabDate As String
    Public Property smsSent As Boolean
    Public Property isReject As Boolean
    Public Property checkMiladiDate As Date
    Public Property beHesabMiladiDate As Date
    Public Property sayadiCode As String
    Public Property isTransferred As Boolean
    Public Property sayadiInquiryStatus As Integer
    Public Property rejectDate As String
    Public Property rejectMiladiDate As Date
    Public Property passDate As String
    Public Property passMiladiDate As Date
    Public Property lastDocDetail As Integer
    Public Property statusId As Integer
    Public Property toAccountSysCode As Integer
    Public Property LastDocCode As Integer
    Public Property AccountId As Integer
    Public Property behesabDocCode As Integer
    Public Property sysCode As Integer

End Class
