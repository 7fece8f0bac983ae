Namespace UserOfSMS

    ''' <summary>
    ''' This and every class below declare no members here, so values inside their XML elements have
    ''' nothing to be read into. The attributes keep them serializable and put all their XML types
    ''' in one shared namespace.
    ''' </summary>
    <System.Serializable(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>
    Public Class ParentModel
    End Class

    ''' <summary>
    ''' The completed-event args return UserDetails singly for one user and as an array from the
    ''' search.
    ''' </summary>
    <System.Serializable(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>
    Public Class UserDetails
    End Class

    <System.Serializable(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>
    Public Class City
    End Class

    ''' <summary>
    ''' The code-reader args cast their first result slot to an array of this type.
    ''' </summary>
    <System.Serializable(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>
    Public Class CodeReaderReply
    End Class

    <System.Serializable(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>
    Public Class ContactCustomerClub
    End Class

    <System.Serializable(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>
    Public Class CustomerClubCategory
    End Class

    <System.Serializable(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>
    Public Class FamiliarityMethod
    End Class

    <System.Serializable(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>
    Public Class Province
    End Class

    ''' <summary>
    ''' The tariff args cast their first slot to arrays of SMSTariff and SMSTariffDetail.
    ''' </summary>
    <System.Serializable(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>
    Public Class SMSTariff
    End Class

    <System.Serializable(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>
    Public Class SMSTariffDetail
    End Class

    <System.Serializable(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>
    Public Class UserActiveSMSTariff
    End Class

    <System.Serializable(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>
    Public Class UserCategory
    End Class

    ''' <summary>
    ''' The credit-article args read arrays of this type next to a separate count.
    ''' </summary>
    <System.Serializable(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>
    Public Class UserCreditArticle
    End Class

    <System.Serializable(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>
    Public Class UserCustomerClubDetails
    End Class

End Namespace
