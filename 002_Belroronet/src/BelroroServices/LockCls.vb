Namespace BelroroServices

    ''' <summary>
    ''' A lock record as the licence service sends it (GetUnikeyLock).
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="LockCls", [Namespace]:="http://schemas.datacontract.org/2004/07/BelroroAutomation.DataLayer.ViewModel")>
    Public Class LockCls
        ''' <summary>
        ''' No member sets a Name or an Order. The serializer therefore matches each one by its
        ''' property name and writes them alphabetically, and renaming or retyping a member breaks
        ''' the exchange.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ServerDate As Date
        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property TrialValidDate As Date
        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property OwnerName As String
        ''' <summary>
        ''' When this member is absent, the property stays Nothing rather than becoming an empty
        ''' array.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property FeaturesArray As Boolean()
        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property ValidDate As Date
        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property Status As Integer
        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property DateStatus As Integer
        ''' <summary>
        ''' Values outside the Short range, -32768 to 32767, fail deserialization.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property NetUserCount As Short
        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property NetworkLock As Boolean
        ''' <summary>
        ''' InvoiceDate is kept as a string, so no date parsing happens.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property InvoiceDate As String
        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property InvoiceNo As String
        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property LockComment As String
        <System.Runtime.Serialization.DataMemberAttribute()>
        Public Property SpecialID As Integer
    End Class
End Namespace
