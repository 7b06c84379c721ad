' Stand-in for the WooCommerceNET library's v3 data classes and its batch body: the WooCommerce REST
' API v3 product, variation, attribute, term and category records, with the fields the program uses.
Imports Newtonsoft.Json

Namespace WooCommerceNET.Base
    ''' <summary>Body of a .../batch call: the records to update.</summary>
    <JsonObject(ItemNullValueHandling:=NullValueHandling.Ignore)>
    Public Class BatchObject(Of T)
        ''' <summary>
        ''' The library's BatchObject also carries create and delete lists; this stub has only
        ''' update, so a batch body built from it can only update records.
        ''' </summary>
        Public Property update As List(Of T)
    End Class

    ''' <summary>The REST API carries prices as strings ("9.99", "" for none).</summary>
    Friend Class PriceConverter
        Inherits JsonConverter

        Public Overrides Function CanConvert(objectType As Type) As Boolean
            Return objectType Is GetType(Decimal?)
        End Function

        Public Overrides Sub WriteJson(writer As JsonWriter, value As Object, serializer As JsonSerializer)
            writer.WriteValue(CDec(value).ToString(Globalization.CultureInfo.InvariantCulture))
        End Sub

        Public Overrides Function ReadJson(reader As JsonReader, objectType As Type, existingValue As Object, serializer As JsonSerializer) As Object
            Dim s As String = If(reader.Value Is Nothing, "", Convert.ToString(reader.Value, Globalization.CultureInfo.InvariantCulture))
            If s = "" Then Return Nothing
            Return Decimal.Parse(s, Globalization.CultureInfo.InvariantCulture)
        End Function
    End Class
End Namespace

Namespace WooCommerceNET.WooCommerce.v3
    ''' <summary>
    ''' The library's v3 Product, like its other records, has many more fields; these classes keep
    ''' only the ones listed, so any other field in a store's reply is dropped when read and cannot
    ''' be sent.
    ''' </summary>
    <JsonObject(ItemNullValueHandling:=NullValueHandling.Ignore)>
    Public Class Product
        Public Property id As Integer?
        Public Property name As String
        Public Property slug As String
        Public Property type As String
        Public Property status As String
        Public Property description As String
        Public Property short_description As String
        Public Property sku As String
        <JsonConverter(GetType(Base.PriceConverter))>
        Public Property price As Decimal?
        <JsonConverter(GetType(Base.PriceConverter))>
        Public Property regular_price As Decimal?
        Public Property manage_stock As Boolean?
        Public Property stock_quantity As Integer?
        Public Property categories As List(Of ProductCategoryLine)
        Public Property images As List(Of ProductImage)
        Public Property attributes As List(Of ProductAttributeLine)
        Public Property variations As List(Of Integer)
    End Class

    <JsonObject(ItemNullValueHandling:=NullValueHandling.Ignore)>
    Public Class ProductCategoryLine
        Public Property id As Integer?
        Public Property name As String
    End Class

    <JsonObject(ItemNullValueHandling:=NullValueHandling.Ignore)>
    Public Class ProductImage
        Public Property date_created As Date?
        Public Property date_modified As Date?
        Public Property src As String
        Public Property name As String
    End Class

    <JsonObject(ItemNullValueHandling:=NullValueHandling.Ignore)>
    Public Class ProductAttributeLine
        Public Property id As Integer?
        Public Property visible As Boolean?
        Public Property variation As Boolean?
        Public Property options As List(Of String)
    End Class

    <JsonObject(ItemNullValueHandling:=NullValueHandling.Ignore)>
    Public Class Variation
        Public Property id As Integer?
        Public Property description As String
        Public Property sku As String
        <JsonConverter(GetType(Base.PriceConverter))>
        Public Property regular_price As Decimal?
        <JsonConverter(GetType(Base.PriceConverter))>
        Public Property sale_price As Decimal?
        ''' <summary>true, false, or "parent" when the parent product keeps the stock.</summary>
        Public Property manage_stock As Object
        Public Property stock_quantity As Integer?
        Public Property image As VariationImage
        Public Property attributes As List(Of VariationAttribute)
    End Class

    <JsonObject(ItemNullValueHandling:=NullValueHandling.Ignore)>
    Public Class VariationImage
        Public Property date_created As Date?
        Public Property date_modified As Date?
        Public Property src As String
        Public Property name As String
    End Class

    <JsonObject(ItemNullValueHandling:=NullValueHandling.Ignore)>
    Public Class VariationAttribute
        Public Property id As Integer?
        Public Property name As String
        Public Property [option] As String
    End Class

    ''' <summary>A global attribute (products/attributes).</summary>
    <JsonObject(ItemNullValueHandling:=NullValueHandling.Ignore)>
    Public Class ProductAttribute
        Public Property id As Integer?
        Public Property name As String
    End Class

    <JsonObject(ItemNullValueHandling:=NullValueHandling.Ignore)>
    Public Class ProductAttributeTerm
        Public Property id As Integer?
        Public Property name As String
        Public Property slug As String
    End Class

    <JsonObject(ItemNullValueHandling:=NullValueHandling.Ignore)>
    Public Class ProductCategory
        Public Property id As Integer?
        Public Property name As String
        Public Property slug As String
        Public Property display As String
    End Class
End Namespace
