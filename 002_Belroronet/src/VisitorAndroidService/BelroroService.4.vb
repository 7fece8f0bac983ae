Namespace VisitorAndroidService

    Partial Public Class BelroroService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

    End Class

End Namespace
