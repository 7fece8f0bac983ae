' Data the program exchanges with the online shop's web API (sent and read as JSON).
Public Class GoodGroupViewModel
    ''' <summary>
    ''' Property names are the JSON keys. Newtonsoft matches incoming keys to them even when the
    ''' case differs, so the mixed casing across these classes reads either way. When an object is
    ''' written, though, each name goes out exactly as declared, so renaming a property changes the
    ''' key that is sent.
    ''' </summary>
    Public Property AccountingId As Integer
    Public Property title As String
End Class

Public Class DiscountCoupenViewModel
    Public Property Id As Integer
    Public Property Code As String
    Public Property DiscountPercent As Decimal
    ''' <summary>
    ''' Newtonsoft's default date handling parses a JSON date string into this Date. The gallery
    ''' modifyTime fields, by contrast, stay plain text.
    ''' </summary>
    Public Property ExpireDate As Date
    Public Property IsActive As Boolean
End Class

Public Class InvoiceInfoViewModel
    ''' <summary>
    ''' Pairs one invoice header with its item lines. If the JSON omits products or sends null for
    ''' it, products is Nothing rather than an empty list, so callers must check before looping.
    ''' </summary>
    Public Property invoice As InvoiceViewModel
    Public Property products As List(Of InvoiceItemViewModel)
End Class

Public Class ImageGalleryViewModel
    Public Property id As Integer
    Public Property imageAlt As String
    ''' <summary>
    ''' Routes imageFile through Base64ImageJsonConverter. The JSON carries text while the program
    ''' holds a decoded Image, and a null or empty string reads as Nothing.
    ''' </summary>
    <Newtonsoft.Json.JsonConverter(GetType(Base64ImageJsonConverter))>
    Public Property imageFile As Image
    Public Property isActive As Boolean
    ''' <summary>
    ''' Kept as raw text. Nothing in this class parses it into a date.
    ''' </summary>
    Public Property modifyTime As String
End Class

Public Class CategoryGalleryViewModel
    Public Property id As Integer
    Public Property imageAlt As String
    ''' <summary>
    ''' Uses the same Base64 converter as ImageGalleryViewModel. Text that is not valid Base64 makes
    ''' the whole deserialization throw instead of leaving the image as Nothing.
    ''' </summary>
    <Newtonsoft.Json.JsonConverter(GetType(Base64ImageJsonConverter))>
    Public Property imageFile As Image
    Public Property isActive As Boolean
    Public Property modifyTime As String
End Class

''' <summary>
''' Carries both an amount and a percent for one cost key. Nothing in this class relates them or
''' applies sign.
''' </summary>
Public Class InvoiceCostViewModel
    Public Property id As Integer
    Public Property costKey As String
    Public Property costAmount As Decimal
    Public Property costPercent As Decimal
    Public Property sign As Integer
End Class

Public Class UpdateImageGalleryViewModel
    Public Property Id As Integer
    ''' <summary>
    ''' Plain String with no converter, unlike imageFile on the gallery read models. The caller must
    ''' put the already encoded image text here before the object is sent.
    ''' </summary>
    Public Property Image As String
    Public Property ImageAlt As String
    Public Property IsActive As Boolean
End Class

Public Class UpdateCategoryGalleryViewModel
    Public Property Id As Integer
    Public Property Image As String
    Public Property ImageAlt As String
    Public Property IsActive As Boolean
End Class

Public Class ModifyImageViewModel
    Public Property Id As Integer
    Public Property Image As String
    Public Property ImageAlt As String
    Public Property DestinationType As Integer
    Public Property DestinationTarget As String
    Public Property Position As Integer
End Class

''' <summary>
''' Holds address, gateway transaction and payment document as nested objects.
''' InvoiceAccountingListViewModel carries similar data as flat top-level fields, so JSON shaped for
''' one will not fill the other's nested or flat members.
''' </summary>
Public Class InvoiceListViewModel
    Public Property invoiceId As String
    Public Property invoiceDate As String
    Public Property accountId As String
    Public Property addressId As String
    Public Property address As InvoiceAddressViewModel
    Public Property comment As String
    Public Property detailCount As Integer
    Public Property bankGatewayTransaction As BankGatewayTransactionViewModel
    Public Property paymentDoc As PaymentDocViewModel
    ''' <summary>
    ''' A separate string next to the nested paymentDoc. Either one may be absent, and neither is
    ''' filled from the other.
    ''' </summary>
    Public Property paymentDocId As String
End Class

''' <summary>
''' Repeats the six fields of ModifyImageViewModel and adds IsActive and operation.
''' </summary>
Public Class ImageListViewModel
    Public Property Id As Integer
    Public Property Image As String
    Public Property ImageAlt As String
    Public Property DestinationType As Integer
    Public Property DestinationTarget As String
    Public Property Position As Integer
    Public Property IsActive As Boolean
    Public Property operation As Integer
End Class

''' <summary>
''' salesOptions and properties share the OptionViewModel type. Only the JSON key decides which list
''' an entry lands in.
''' </summary>
Public Class GoodViewModel
    Public Property product As ProductViewModel
    Public Property detail As DetailViewModel
    Public Property prices As List(Of PriceViewModel)
    Public Property salesOptions As List(Of OptionViewModel)
    Public Property properties As List(Of OptionViewModel)
End Class

''' <summary>
''' Has both an id and an accountingId. AddGoodToTempGroupViewModel identifies a good by
''' AccountingId, whereas RemoveGoodFromTempGroupViewModel uses ProductId.
''' </summary>
Public Class GoodOfTempGroupViewModel
    Public Property id As Integer
    Public Property accountingId As Integer
    Public Property title As String
    Public Property discountRate As Decimal
    Public Property operation As Integer
End Class

Public Class AddImageGalleryViewModel
    Public Property AccountingId As Integer
    Public Property Image As String
    Public Property ImageAlt As String
    Public Property IsActive As Boolean
End Class

Public Class AddCategoryGalleryViewModel
    Public Property AccountingId As Integer
    Public Property Image As String
    Public Property ImageAlt As String
    Public Property IsActive As Boolean
End Class

Public Class UserModifyViewModel
    Public Property Id As String
    Public Property AccountingId As Integer
    Public Property PriceLevel As Integer
    Public Property AccountType As Integer
    Public Property TaxCode As String
    ''' <summary>
    ''' Double here and in AddUserViewModel, while amounts elsewhere in these classes are Decimal. A
    ''' Double cannot hold every decimal fraction exactly; 0.1, for example, is stored as a near
    ''' value.
    ''' </summary>
    Public Property Remain As Double
End Class

Public Class SliderViewModel
    Public Property id As Integer
    Public Property key As String
    Public Property value As String
    Public Property image As String
    Public Property imageAlt As String
    Public Property destination As String
    Public Property isActive As Boolean
    Public Property operation As Integer
End Class

Public Class ProductsOfSectionViewModel
End Class

Public Class ProductSectionViewModel
End Class

Public Class InvoiceStatusModifyViewModel
    Public Property Id As String
    Public Property InvoiceSerial As Integer
    Public Property StatusId As Integer
End Class

Public Class InvoiceModifyViewModel
    Public Property InvoiceId As String
    Public Property InvoiceSerialNo As Integer
    ''' <summary>
    ''' Written as a JSON array. Leaving it Nothing writes null, not an empty array, under
    ''' Newtonsoft's default null handling.
    ''' </summary>
    Public Property Details As List(Of InvoiceDetailModifyViewModel)
End Class

Public Class InvoiceAccountingListViewModel
    Public Property invoiceId As String
    Public Property invoiceDate As String
    Public Property accountId As String
    Public Property addressId As String
    ''' <summary>
    ''' A single string here, not the InvoiceAddressViewModel object that InvoiceListViewModel and
    ''' InvoiceViewModel use.
    ''' </summary>
    Public Property address As String
    Public Property phone As String
    Public Property firstname As String
    Public Property lastname As String
    Public Property postalCode As String
    Public Property comment As String
    Public Property detailCount As Integer
    Public Property paymentDocId As String
    Public Property paymentMethodTitle As String
    Public Property paymentrefId As String
    Public Property cardNumber As String
    Public Property rrn As String
    Public Property payGatehasPaid As Boolean
    Public Property payGateRefId As String
    Public Property payGateTranDate As String
    ''' <summary>
    ''' A text date and a Long epoch value are both carried. Neither is computed from the other in
    ''' this class.
    ''' </summary>
    Public Property payGateTranDateEpoch As Long
    Public Property payGateTranID As String
    Public Property payGateAmount As Decimal
End Class

Public Class ChangeActiveStatusSliderViewModel
    Public Property Id As Integer
    Public Property IsActive As Boolean
End Class

Public Class AddSliderViewModel
    ''' <summary>
    ''' Named ImageBase64 where the other add models use Image, so the JSON key differs to match.
    ''' </summary>
    Public Property ImageBase64 As String
    Public Property ImageAlt As String
    Public Property Destination As String
    Public Property value As String
End Class

Public Class AddImageViewModel
    Public Property Image As String
    Public Property ImageAlt As String
    Public Property DestinationType As Integer
    Public Property DestinationTarget As String
    Public Property Position As Integer
End Class

Public Class UserSuspendViewModel
    Public Property Id As String
    Public Property IsSuspend As Boolean
    Public Property SuspendMessage As String
End Class

Public Class TokenResultViewModel
    Public Property token As String
    Public Property isValid As Boolean
End Class

Public Class TemporaryGroupChangeStatusViewModel
    Public Property TemporaryGroupId As Integer
    Public Property IsActive As Boolean
End Class

Public Class RemoveProductsFromSectionViewModel
    Public Property SectionKey As String
    ''' <summary>
    ''' Removal names the good by ProductId, while AddProductsToSectionViewModel names it by
    ''' AccountingId. These are separate fields, so each call needs the matching kind of number.
    ''' </summary>
    Public Property ProductId As Integer
End Class

Public Class RemoveGoodFromTempGroupViewModel
    Public Property TemporaryGroupId As Integer
    Public Property ProductId As Integer
End Class

Public Class InsideServerInfoViewModel
    Public Property url As String
    Public Property userId As String
    Public Property username As String
    Public Property apiKey As String
    Public Property belroroUsername As String
    Public Property belroroPassword As String
End Class

Public Class AddUserViewModel
    Public Property AccountingId As Integer
    Public Property Fullname As String
    Public Property Phone As String
    Public Property Email As String
    Public Property PriceLevel As Integer
    Public Property AccountType As Integer
    Public Property TaxCode As String
    Public Property IdCode As String
    Public Property Remain As Double
    Public Property RoleId As Integer
End Class

Public Class AddProductsToSectionViewModel
    Public Property SectionKey As String
    Public Property AccountingId As Integer
End Class

Public Class AddGoodToTempGroupViewModel
    Public Property TemporaryGroupId As Integer
    Public Property AccountingId As Integer
    Public Property DiscountRate As Decimal
End Class

Public Class ResultViewModel
    Public Property statusCode As Integer
    Public Property statusTitle As String
    Public Property description As String
    Public Property requestId As String
    Public Property responseId As String
End Class

Public Class TokenRequestViewModel
    Public Property UserApiKey As String
    Public Property SecretKey As String
End Class

Public Class InvoiceDetailModifyViewModel
    Public Property SerialNo As String
    Public Property ProductAccountingId As Integer
    Public Property Quantity As Decimal
    Public Property Fee As Decimal
    Public Property Unit As String
    Public Property UnitRate As Decimal
    Public Property DiscountRate As Decimal
    ''' <summary>
    ''' Tax goes out as amounts here, while InvoiceItemViewModel receives taX1Percent and
    ''' taX2Percent as percents. Data copied from an item into this model has to be turned from
    ''' percent into amount. For example, 9 percent on a line of 1,000,000 gives 90,000.
    ''' </summary>
    Public Property Tax1Amount As Decimal
    Public Property Tax2Amount As Decimal
End Class

Public Class InvoiceItemViewModel
    Public Property accountingId As Integer
    Public Property product As ProductViewModel
    Public Property quantity As Decimal
    Public Property fee As Decimal
    Public Property unit As String
    Public Property unitRate As Decimal
    Public Property discountPercent As Decimal
    Public Property taX1Percent As Decimal
    Public Property taX2Percent As Decimal
End Class

Public Class InvoiceViewModel
    Public Property invoiceId As String
    Public Property invoiceDate As String
    Public Property accountId As String
    ''' <summary>
    ''' An integer field beside the string accountId. InvoiceListViewModel carries only the string
    ''' one.
    ''' </summary>
    Public Property accountAccountingId As Integer
    Public Property addressId As String
    Public Property address As InvoiceAddressViewModel
    Public Property comment As String
    Public Property detailCount As Integer
End Class

Public Class InvoiceAddressViewModel
    Public Property firstname As String
    Public Property lastname As String
    Public Property phone As String
    Public Property provinceTitle As String
    Public Property cityTitle As String
    Public Property postalAddress As String
    Public Property postalCode As String
    Public Property plateNo As String
    Public Property unitNo As String
End Class

Public Class BankGatewayTransactionViewModel
    Public Property amount As Decimal
    Public Property cardNumber As String
    Public Property hasPaid As Boolean
    Public Property refId As String
    Public Property rrn As String
    Public Property payGateTranDate As String
    Public Property payGateTranDateEpoch As Long
    Public Property payGateTranID As String
End Class

Public Class PaymentDocViewModel
    Public Property paymentMethodTitle As String
    Public Property refId As String
End Class

Public Class RemoveSliderViewModel
    Public Property Id As Integer
End Class

Public Class GoodChangeActiveStatusViemModel
    Public Property AccountingId As Integer
    ''' <summary>
    ''' The property name, spelled as it stands, becomes the JSON key when this object is written.
    ''' </summary>
    Public Property IsActitve As Boolean
End Class

Public Class InvoiceSetDownloadStatusViewModel
    Public Property Id As String
    Public Property IsDownload As Boolean
End Class

Public Class RemoveCategoryGalerryViewModel
    Public Property Id As Integer
End Class

Public Class RemoveGoodViemModel
    Public Property AccountingId As Integer
End Class

Public Class RemoveImageGalerryViewModel
    Public Property Id As Integer
End Class

Public Class TemporaryGroupDeleteViewModel
    Public Property TemporaryGroupId As Integer
End Class

''' <summary>
''' One entry of the AutoSync queue: an entity the program changed and that still has to be sent to
''' the online shop of SiteName.
''' </summary>
Public Class AutoSyncViewModel
    Public Property Id As Integer
    Public Property EntityId As Integer
    Public Property EntityName As String
    Public Property ActionTitle As String
    ''' <summary>
    ''' Unlike the gallery modifyTime fields, this is a Date rather than a string.
    ''' </summary>
    Public Property ModifiedDate As Date
    Public Property SiteName As String
End Class

''' <summary>
''' One row of the detail grid of eShopInvoiceViewForm, built from an invoice item of the shop.
''' </summary>
Public Class InvoiceDetailModel
    Public Property goodSysCode As Integer
    Public Property title As String
    Public Property fee As Decimal
    Public Property quantity As Decimal
    Public Property unit As String
    Public Property unitRate As Decimal
    Public Property discountPer As Decimal
    Public Property maliat As Decimal
    Public Property avarez As Decimal
    ''' <summary>
    ''' Stored as given. Nothing in this class computes it from fee, quantity, unitRate,
    ''' discountPer, maliat or avarez.
    ''' </summary>
    Public Property totalAmount As Decimal
End Class

''' <summary>
''' Reads an image the shop sends as Base64 text, and writes one back the same way.
''' </summary>
Public Class Base64ImageJsonConverter
    Inherits Newtonsoft.Json.JsonConverter

    ''' <summary>
    ''' IsAssignableFrom makes this true for Image and for any type derived from it, such as Bitmap.
    ''' </summary>
    Public Overrides Function CanConvert(objectType As Type) As Boolean
        Return GetType(Image).IsAssignableFrom(objectType)
    End Function

    Public Overrides Function ReadJson(reader As Newtonsoft.Json.JsonReader, objectType As Type, existingValue As Object, serializer As Newtonsoft.Json.JsonSerializer) As Object
        ' TryCast yields Nothing both for a JSON null and for a non-string token such as a number.
        ' In either case the property ends up as Nothing instead of throwing.
        Dim text = TryCast(reader.Value, String)
        ' Once past this check, text that is not valid Base64 throws FormatException. Bytes that
        ' are not a readable image make Image.FromStream throw ArgumentException, and either error
        ' ends deserialization.
        If String.IsNullOrEmpty(text) Then Return Nothing
        ' The stream stays open while the image lives, as Image.FromStream requires.
        Return Image.FromStream(New IO.MemoryStream(Convert.FromBase64String(text)))
    End Function

    Public Overrides Sub WriteJson(writer As Newtonsoft.Json.JsonWriter, value As Object, serializer As Newtonsoft.Json.JsonSerializer)
        ' Nothing is written as JSON null. Any other value is cast to Image, so a value of another
        ' type throws InvalidCastException, and the text comes from
        ' Convertors.ImageToBase64String.
        writer.WriteValue(If(value Is Nothing, Nothing, Convertors.ImageToBase64String(CType(value, Image))))
    End Sub
End Class
