Imports Newtonsoft.Json

Public Class Converter

    ''' <summary>
    ''' Shared JSON settings: $id/$type metadata properties are read as ordinary data, and DateTime
    ''' values use ISO 8601, with a missing offset taken as UTC.
    ''' </summary>
    Public Shared ReadOnly Settings As JsonSerializerSettings = New JsonSerializerSettings() With {
            .MetadataPropertyHandling = MetadataPropertyHandling.Ignore,
            .DateParseHandling = DateParseHandling.None,
            .Converters = {New Newtonsoft.Json.Converters.IsoDateTimeConverter() With {
                .DateTimeStyles = System.Globalization.DateTimeStyles.AssumeUniversal
            }}
        }
End Class
