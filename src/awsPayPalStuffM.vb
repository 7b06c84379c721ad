Module awsPayPalStuffM
    ''' <summary>
    ''' Order type texts set by PayPalHouseKeeper; ReDim (4) makes five slots but only three are
    ''' filled, so entries 3 and 4 stay Nothing.
    ''' </summary>
    Public PPTypeOrderAR() As String
    Public PPTypePaidOutAR() As String
    ''' <summary>
    ''' Must run before either array is read, since both arrays are Nothing until then.
    ''' </summary>
    Public Function PayPalHouseKeeper() As Boolean
        Dim A As Short
        'payout types 010620
        ReDim PPTypeOrderAR(4)
        A = 0
        PPTypeOrderAR(A) = "Shopping Cart Item" '100620
        A += 1
        PPTypeOrderAR(A) = "Shopping Cart Payment Received"
        A += 1
        PPTypeOrderAR(A) = "Web Accept Payment Received"
        A += 1
        ' Three slots, but only 0 and 1 get payout types, so slot 2 stays Nothing.
        ReDim PPTypePaidOutAR(2)
        A = 0
        PPTypePaidOutAR(A) = "Payment Sent"
        A += 1
        PPTypePaidOutAR(A) = "eBay Payment Sent"
        A += 1

    End Function
End Module
