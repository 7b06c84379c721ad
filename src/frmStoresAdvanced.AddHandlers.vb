Partial Class frmStoresAdvanced
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each call subscribes again, so a second call runs the handler twice per change.
    ''' </summary>
    Private Sub AddHandlers()
        For Each chk As CheckedListBox In lstOptsStore
            AddHandler chk.SelectedIndexChanged, AddressOf lstOptsStore_SelectedIndexChanged
        Next
    End Sub

End Class
