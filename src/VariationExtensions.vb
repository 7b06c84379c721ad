Imports WooCommerceNET
Imports WooCommerceNET.WooCommerce.v3


''' <summary>
''' Decides whether a product variation changed by comparing an old and a new copy field by field,
''' as extensions on Variation and VariationAttribute. CustomEquals first matches attributes by id
''' in both directions through CustomVariationAttributeEquals, then compares SKU, sale and regular
''' price, stock quantity and description, and any mismatch yields False.
''' </summary>
Module VariationExtensions
    <System.Runtime.CompilerServices.Extension>
    Public Function CustomEquals(oldVariation As Variation, newVariation As Variation) As Boolean
        ' Different attribute counts already mean a change, so no per-attribute matching is
        ' needed.
        If oldVariation.attributes.Count <> newVariation.attributes.Count Then
            Return False
        End If

        For Each oldAttribute As VariationAttribute In oldVariation.attributes
            Dim newAttribute As VariationAttribute = newVariation.attributes.FirstOrDefault(Function(x) x.id = oldAttribute.id AndAlso x.name = oldAttribute.name)
            If Not CustomVariationAttributeEquals(newAttribute, oldAttribute) Then
                Return False
            End If
        Next

        ' The reverse pass catches what the first misses: old ids [1,1] and new ids [1,2] have
        ' equal counts and both old entries find new id 1, but new id 2 finds no old attribute and
        ' yields False.
        For Each newAttribute As VariationAttribute In newVariation.attributes
            Dim oldAttribute As VariationAttribute = oldVariation.attributes.FirstOrDefault(Function(x) x.id = newAttribute.id AndAlso x.name = newAttribute.name)
            If Not CustomVariationAttributeEquals(oldAttribute, newAttribute) Then
                Return False
            End If
        Next

        Try
            Dim isSkuEqual As Boolean = oldVariation.sku = newVariation.sku

            ' Both sale prices absent counts as equal; otherwise the values are compared directly.
            Dim isSalePriceEqual As Boolean = If(oldVariation.sale_price Is Nothing AndAlso newVariation.sale_price Is Nothing, True, oldVariation.sale_price = newVariation.sale_price)
            Dim isRegularPriceEqual As Boolean = If(oldVariation.regular_price Is Nothing AndAlso newVariation.regular_price Is Nothing, True, oldVariation.regular_price = newVariation.regular_price)

            Dim isStockQuantityEqual As Boolean = If(oldVariation.stock_quantity Is Nothing AndAlso newVariation.stock_quantity Is Nothing, True, oldVariation.stock_quantity = newVariation.stock_quantity)

            Dim isDescriptionEqual As Boolean = (oldVariation.description Is Nothing AndAlso newVariation.description Is Nothing) OrElse oldVariation.description = newVariation.description

            Return isSkuEqual AndAlso isSkuEqual AndAlso isSalePriceEqual AndAlso isRegularPriceEqual AndAlso isStockQuantityEqual AndAlso isDescriptionEqual
        Catch ex As Exception
            Return False
        End Try
    End Function


    <System.Runtime.CompilerServices.Extension>
    Public Function CustomVariationAttributeEquals(oldVariation As VariationAttribute, newVariation As VariationAttribute) As Boolean
        ' Exactly one side missing means the attribute was added or removed.
        If oldVariation Is Nothing AndAlso newVariation IsNot Nothing OrElse oldVariation IsNot Nothing AndAlso newVariation Is Nothing Then
            Return False
        End If
        Dim isIdEqual As Boolean? = oldVariation.id = newVariation.id
        ' Each step can hold only if the previous one did, so the result is True only when id,
        ' name and option all match.
        Dim isNameEqual As Boolean? = isIdEqual AndAlso oldVariation.name = newVariation.name
        Dim isOptionEqual As Boolean? = isNameEqual AndAlso oldVariation.option = newVariation.option
        Return isOptionEqual
    End Function
End Module
