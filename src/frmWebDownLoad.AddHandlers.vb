Imports System.Runtime

Imports VelmeLor.CommonM
Imports VelmeLor.WebAPI
Imports VelmeLor.CartM
Imports VelmeLor.GlobalsM


Partial Friend Class frmWebDownLoad
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Wires shared event handlers to every
    ''' per-store control collection. AddHandlers loops over each collection and attaches one
    ''' handler per event, so a single validation or selection routine serves the matching control
    ''' of every store. It must run after the collections are filled, or the loops find nothing to
    ''' wire. If it runs twice, each event reaches its handler twice, because AddHandler does not
    ''' check for an existing subscription.
    ''' </summary>

    ''' <summary>
    ''' Handlers are attached at runtime instead of through Handles clauses because the targets are
    ''' collections with one control per store. Each loop variable takes its type from the
    ''' collection's element type.
    ''' </summary>
    Private Sub AddHandlers()

        ' Validating fires as focus leaves the box and before it is lost, so the handler can
        ' reject the value by setting e.Cancel and keep focus in place.
        For Each TXT In txtResetSQLFile
            AddHandler TXT.Validating, AddressOf txtResetSQLFile_Validating
        Next

        For Each TXT In txtStoreLoginTabsUser2Pwd
            AddHandler TXT.Validating, AddressOf txtStoreLoginTabsUser2Pwd_Validating
        Next

        ' Unlike Validating, TextChanged fires on every keystroke. It also fires whenever code
        ' assigns Text, including while saved settings are loaded into the box.
        For Each TXT In txtTrnsNoPrefix
            AddHandler TXT.TextChanged, AddressOf txtTrnsNoPrefix_TextChanged
        Next

        For Each TXT In txtStoreLoginTabs
            AddHandler TXT.Validating, AddressOf txtStoreLoginTabs_Validating
        Next

        For Each TXT In txtTrnsOKSQLStringFFN
            AddHandler TXT.Validating, AddressOf txtTrnsOKSQLStringFFN_Validating
        Next

        For Each TXT In txtLimitRecords
            AddHandler TXT.Validating, AddressOf txtLimitRecords_Validating
        Next

        For Each TXT In txtLastOrder
            AddHandler TXT.Validating, AddressOf txtLastOrder_Validating
        Next

        For Each TXT In txtFromOrder
            AddHandler TXT.Validating, AddressOf txtFromOrder_Validating
        Next

        ' CheckedChanged fires for the button being checked and for the one being unchecked. For
        ' example, switching a store from last order date to order range raises
        ' optLastOrderDate_CheckedChanged and optOrderRange_CheckedChanged, once each.
        For Each OPT In optLastOrderDate
            AddHandler OPT.CheckedChanged, AddressOf optLastOrderDate_CheckedChanged
        Next

        For Each OPT In optOrderRange
            AddHandler OPT.CheckedChanged, AddressOf optOrderRange_CheckedChanged
        Next

        For Each OPT In optLastOrder
            AddHandler OPT.CheckedChanged, AddressOf optLastOrder_CheckedChanged
        Next

        For Each OPT In optLastID
            AddHandler OPT.CheckedChanged, AddressOf optLastID_CheckedChanged
        Next

        For Each OPT In optIDRange
            AddHandler OPT.CheckedChanged, AddressOf optIDRange_CheckedChanged
        Next

        For Each OPT In optDateRange
            AddHandler OPT.CheckedChanged, AddressOf optDateRange_CheckedChanged
        Next


        ' CheckStateChanged follows the CheckState property. It also fires on a move between
        ' Checked and Indeterminate, which leaves Checked true and so raises no CheckedChanged.
        For Each CHK In chkSQLTransOK
            AddHandler CHK.CheckStateChanged, AddressOf chkSQLTransOK_CheckStateChanged
        Next


    End Sub

End Class
