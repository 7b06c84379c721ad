' Holds one product variant's color, size, optional price, quantity and SKU, together with a
' linked inventory item record.
Imports Interop.qbposfc4

Public Class awsWCProductVariantDTO
    Public Property Color As String
    Public Property Size As String
    Public Property Price As Decimal?
    Public Property Quantity As Integer
    Public Property SKU As String
    Public Property pItemRet As IItemInventoryRet
End Class
