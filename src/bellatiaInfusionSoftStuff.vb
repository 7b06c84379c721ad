''' <summary>
''' Holds the string type codes that mark each online order line as shipping, tax, class, product or
''' discount.
''' </summary>
Module bellatiaInfusionSoftStuff

    Public ItemTypeInfusionSoftShippingCon As String = "1"
    Public ItemTypeInfusionSoftTaxCon As String = "2"
    Public ItemTypeInfusionSoftClassCon As String = "3"
    Public ItemTypeInfusionProductCon As String = "4"

    Public ItemTypeInfusionSoftDiscountCon As String = "7"

End Module
