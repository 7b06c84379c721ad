Option Strict Off
Option Explicit On

''' <summary>
''' The Centers to POS Stores window of the hidden mnuStoreToSites item. Its caller uses nothing on it but Visible, ShowDialog and BringToFront.
''' </summary>
Partial Friend Class frmInventorySites
    Inherits System.Windows.Forms.Form
End Class
