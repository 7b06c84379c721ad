Partial Friend Class frmPurchases
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set while optPOAs1PerVendorPerDownload_CheckedChanged runs, so the CheckedChanged events
    ''' its own changes raise return at once.
    ''' </summary>
    Dim dh As Boolean
End Class
