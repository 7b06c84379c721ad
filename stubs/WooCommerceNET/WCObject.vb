' Stand-in for the WooCommerceNET library's v3 WCObject: the product, variation, attribute, attribute
' term and category calls of the WooCommerce REST API v3, sent through RestAPI and answered at once.
Namespace WooCommerceNET.WooCommerce.v3
    ''' <summary>
    ''' In WooCommerceNET these calls return tasks to await; here each call blocks and returns its
    ''' result directly, and only the product, attribute and category groups exist.
    ''' </summary>
    Public Class WCObject
        Public ReadOnly Property Product As ProductCalls
        Public ReadOnly Property Attribute As AttributeCalls
        Public ReadOnly Property Category As CategoryCalls

        Public Sub New(api As RestAPI)
            Product = New ProductCalls(api)
            Attribute = New AttributeCalls(api)
            Category = New CategoryCalls(api)
        End Sub
    End Class

    ''' <summary>products, products/{id}</summary>
    Public Class ProductCalls
        Private ReadOnly api As RestAPI
        Public ReadOnly Property Variations As VariationCalls

        Friend Sub New(restApi As RestAPI)
            api = restApi
            Variations = New VariationCalls(restApi)
        End Sub

        Public Function GetAll(Optional parms As Dictionary(Of String, String) = Nothing) As List(Of Product)
            Return api.SendRequest(Of List(Of Product))("products", "GET", Nothing, parms)
        End Function

        ''' <summary>
        ''' The library's Add and Update calls also take optional query parameters; the stub's take
        ''' none, so they send no query beyond what RestAPI adds itself.
        ''' </summary>
        Public Function Add(item As Product) As Product
            Return api.SendRequest(Of Product)("products", "POST", api.SerializeJSon(item), Nothing)
        End Function

        Public Function Update(id As Integer, item As Product) As Product
            Return api.SendRequest(Of Product)("products/" & id, "PUT", api.SerializeJSon(item), Nothing)
        End Function
    End Class

    ''' <summary>products/{productId}/variations, products/{productId}/variations/{id}</summary>
    Public Class VariationCalls
        Private ReadOnly api As RestAPI

        Friend Sub New(restApi As RestAPI)
            api = restApi
        End Sub

        Public Function GetAll(productId As Integer, Optional parms As Dictionary(Of String, String) = Nothing) As List(Of Variation)
            Return api.SendRequest(Of List(Of Variation))("products/" & productId & "/variations", "GET", Nothing, parms)
        End Function

        Public Function Add(item As Variation, productId As Integer) As Variation
            Return api.SendRequest(Of Variation)("products/" & productId & "/variations", "POST", api.SerializeJSon(item), Nothing)
        End Function

        Public Function Update(id As Integer, item As Variation, productId As Integer) As Variation
            Return api.SendRequest(Of Variation)("products/" & productId & "/variations/" & id, "PUT", api.SerializeJSon(item), Nothing)
        End Function
    End Class

    ''' <summary>products/attributes</summary>
    Public Class AttributeCalls
        Private ReadOnly api As RestAPI
        Public ReadOnly Property Terms As AttributeTermCalls

        Friend Sub New(restApi As RestAPI)
            api = restApi
            Terms = New AttributeTermCalls(restApi)
        End Sub

        Public Function GetAll(Optional parms As Dictionary(Of String, String) = Nothing) As List(Of ProductAttribute)
            Return api.SendRequest(Of List(Of ProductAttribute))("products/attributes", "GET", Nothing, parms)
        End Function
    End Class

    ''' <summary>products/attributes/{attributeId}/terms</summary>
    Public Class AttributeTermCalls
        Private ReadOnly api As RestAPI

        Friend Sub New(restApi As RestAPI)
            api = restApi
        End Sub

        Public Function Add(item As ProductAttributeTerm, attributeId As Integer) As ProductAttributeTerm
            Return api.SendRequest(Of ProductAttributeTerm)("products/attributes/" & attributeId & "/terms", "POST", api.SerializeJSon(item), Nothing)
        End Function
    End Class

    ''' <summary>products/categories</summary>
    Public Class CategoryCalls
        Private ReadOnly api As RestAPI

        Friend Sub New(restApi As RestAPI)
            api = restApi
        End Sub

        Public Function GetAll(Optional parms As Dictionary(Of String, String) = Nothing) As List(Of ProductCategory)
            Return api.SendRequest(Of List(Of ProductCategory))("products/categories", "GET", Nothing, parms)
        End Function

        Public Function Add(item As ProductCategory) As ProductCategory
            Return api.SendRequest(Of ProductCategory)("products/categories", "POST", api.SerializeJSon(item), Nothing)
        End Function
    End Class
End Namespace
