Imports System.Data.OleDb
Imports Interop.qbposfc4
Imports Interop.MSXML2
Imports System.Data.SqlClient
Imports System.Security
Imports VelmeLor.CommonConstants
Partial Module CommonHeadingsM


    ''' <summary>
    ''' Resolves the store's table and column names into the module-wide DB variables, then builds
    ''' the table-qualified column names used in the order query. A failed lookup mostly just sets
    ''' Msg, so a later lookup or a default can still fill the name. It returns True on reaching the
    ''' end.
    ''' </summary>
    Public Function GetDBNamesFromMap() As Boolean
        Dim i As Int16
        Dim Pos As Int16
        Dim X As String
        Dim Y As String
        Dim NdxStartWith As Int16

        i = 0
        Pos = 0
        X = ""
        Y = ""
        NdxStartWith = 0

        ' The prefix is looked up first because it is prepended to the orders table name below.
        If (GetOthMapNm(PgmNamesAR(pgmfDBPrefix), PgmMapNmAR, othMapNmAR, i, DBNamePrefix, False) = False) Then
            Msg = "Map name for DBPrefix was not found "
        End If
        If (GetOthMapNm(PgmNamesAR(pgmFDBTabNameOrderDate), PgmMapNmAR, othMapNmAR, i, DBTabNameOrderDate, False) = False) Then
            i = i
        End If
        If (GetOthMapNm(PgmNamesAR(pgmFDBTabNameOrders), PgmMapNmAR, othMapNmAR, i, DBTabNameOrders, False) = False) Then
            i = i
        End If

        ' A tilde in a mapped table name stands for a space, so "order~details" becomes "order
        ' details".
        DBTabNameOrders = Replace(DBTabNameOrders, "~", " ")
        DBTabNameOrderDate = Replace(DBTabNameOrderDate, "~", " ")

        ' When the orders table is not mapped under its own name, the general order table name is
        ' tried, and then "orders" is used. With prefix "wp_" and map value "orders", the result
        ' is "wp_orders", and Trim removes outer spaces from the joined name.
        If DBTabNameOrders = "" Then
            If (GetOthMapNm(PgmNamesAR(pgmFOrderTableName), PgmMapNmAR, othMapNmAR, i, DBTabNameOrders, False) = False) Then
                i = i
            End If
            DBTabNameOrders = Replace(DBTabNameOrders, "~", " ")
        End If
        i = Len(DBTabNameOrders)
        If DBTabNameOrders = "" Then
            DBTabNameOrders = "orders"
        End If
        If DBTabNameOrders <> "" Then
            DBTabNameOrders = Trim(DBNamePrefix & DBTabNameOrders)
        End If

        i = Len(DBTabNameOrders)
        ' The order date column is tried under three program names in turn, and the later ones run
        ' only while DBNameOrderDate is still empty.
        If (GetOthMapNm(PgmNamesAR(pgmFDBOrderDate), PgmMapNmAR, othMapNmAR, i, DBNameOrderDate, False) = False) Then
            If DBNameOrderDate = "" Then
                If (GetOthMapNm(PgmNamesAR(pgmFOrderDate), PgmMapNmAR, othMapNmAR, i, DBNameOrderDate, False) = False) Then
                    If (GetOthMapNm(PgmNamesAR(pgmFTrnsDate), PgmMapNmAR, othMapNmAR, i, DBNameOrderDate, False) = False) Then
                        Msg = "Map name for Order date was not found, get orders "
                    End If
                End If
            End If
        End If
        If (GetOthMapNm(PgmNamesAR(pgmFDocNum), PgmMapNmAR, othMapNmAR, i, DBNameDocNum, False) = False) Then
            Msg = "Map name for OrderID was not found, cannot get orders "
        End If
        If (GetOthMapNm(PgmNamesAR(pgmFDBOrderNo), PgmMapNmAR, othMapNmAR, i, DBNameOrderNo, False) = False) Then
            If (GetOthMapNm(PgmNamesAR(pgmFDBOrderNo), PgmMapNmAR, othMapNmAR, i, DBNameOrderNo, False) = False) Then
                Msg = "Map name for OrderID was not found, cannot get orders "
            End If
        End If
        If (GetOthMapNm(PgmNamesAR(pgmFDBOrderID), PgmMapNmAR, othMapNmAR, i, DBNameOrderID, False) = False) Then
            If (GetOthMapNm(PgmNamesAR(pgmFOrderID), PgmMapNmAR, othMapNmAR, i, DBNameOrderID, False) = False) Then
                Msg = "Map name for OrderID was not found, cannot get orders "
            End If
        End If
        ' Order ID and order number fill each other, and the document number fills whichever is
        ' still blank. For example, if only the document number maps to "id", both DBNameOrderID
        ' and DBNameOrderNo become "id".
        If DBNameOrderID = "" Then
            DBNameOrderID = DBNameOrderNo
        End If
        If DBNameOrderNo = "" Then
            DBNameOrderNo = DBNameOrderID
        End If
        If DBNameOrderID = "" Then
            DBNameOrderID = DBNameDocNum
        End If
        If DBNameOrderNo = "" Then
            DBNameOrderNo = DBNameDocNum
        End If
        ' When the imported flag has no map entry, the column name "lorvetor_qb_imported" is used
        ' instead.
        If (GetOthMapNm(PgmNamesAR(pgmfDBNameQBImportedFlag), PgmMapNmAR, othMapNmAR, i, DBNameQBImportedFlag, False) = False) Then
            Msg = "Map name for OrderID was not found, cannot get orders "
            DBNameQBImportedFlag = "lorvetor_qb_imported"
        End If

        ' get table names/alias used in the DB
        DBAliasNdx = 0
        ReDim DBsNamesAR(DBAliasNdx + 5)
        ReDim DBsAliasAR(DBAliasNdx + 5)
        ' DBFindAliasesInTheSQLString resets DBAliasNdx and both arrays itself, and the loop below
        ' then takes the alias whose table name matches the orders table.
        DBFindAliasesInTheSQLString()
        ' Both sides are upper-cased, so "WP_Orders" in the SQL matches "wp_orders". If no entry
        ' matches, DBNameOrderTableAlias keeps its earlier value.
        X = UCase(DBTabNameOrders)
        For i = 0 To DBAliasNdx - 1
            Y = UCase(DBsNamesAR(i))
            If Y = "" Then
                Exit For
            End If
            If X = Y Then
                DBNameOrderTableAlias = DBsAliasAR(i)
                Exit For
            End If
        Next
        '        get the date name with the order date alias
        If DBTabNameOrderDate = "" Then
            DBTabNameOrderDate = DBTabNameOrders 'orders table may not have date in the MAP
        End If
        ' With table "wp_orders" and date column "date_created", this gives
        ' "wp_orders.date_created".
        If DBTabNameOrderDate <> "" Then
            DBNameOrderDateWithPrefix = DBTabNameOrderDate & "." & DBNameOrderDate
        Else
            DBNameOrderDateWithPrefix = DBNameOrderDate
        End If

        ' The ID, number and document-number columns are qualified with the orders table name, not
        ' with the alias found above.
        If DBTabNameOrders <> "" Then
            DBNameDocNumWithPrefix = DBTabNameOrders & "." & DBNameDocNum
            DBNameOrderIDWithPrefix = DBTabNameOrders & "." & DBNameOrderID
            DBNameOrderNoWithPrefix = DBTabNameOrders & "." & DBNameOrderNo
        Else
            DBNameDocNumWithPrefix = DBNameDocNum
            DBNameOrderIDWithPrefix = DBNameOrderID
            DBNameOrderNoWithPrefix = DBNameOrderNo
        End If

        DBNameDateWithConvt = DBNameOrderDateWithPrefix
        If DBNameDateWithConvt <> "" Then
            ' For the StoreFront profile, the date is wrapped in a SQL Server CONVERT to
            ' smalldatetime; other profiles use the qualified column as it is.
            If CartProfile = "StoreFront" Then
                DBNameDateWithConvt = " convert (smalldatetime," & DBNameOrderDateWithPrefix & ") "
            End If
        End If

        ' Inventory and product names get no fallback or message when missing. The price is the
        ' exception: it falls back to the line price mapping while it is still empty.
        If (GetOthMapNm(PgmNamesAR(pgmFDBTabNameInventory), PgmMapNmAR, othMapNmAR, i, DBTabNameInventory, False) = False) Then

        End If
        If (GetOthMapNm(PgmNamesAR(pgmFDBNameQtyOH), PgmMapNmAR, othMapNmAR, i, DBNameQtyOH, False) = False) Then

        End If
        If (GetOthMapNm(PgmNamesAR(pgmFDBNamePrice), PgmMapNmAR, othMapNmAR, i, DBNamePrice, False) = False) Then

        End If
        If DBNamePrice = "" Then
            If (GetOthMapNm(PgmNamesAR(pgmFLinePrice), PgmMapNmAR, othMapNmAR, i, DBNamePrice, False) = False) Then

            End If
        End If
        If (GetOthMapNm(PgmNamesAR(pgmFDBNameQtyPO), PgmMapNmAR, othMapNmAR, i, DBNameQtyOnPO, False) = False) Then

        End If
        If (GetOthMapNm(PgmNamesAR(pgmFDBNameQtyONSO), PgmMapNmAR, othMapNmAR, i, DBNameQtyOnSO, False) = False) Then

        End If
        If (GetOthMapNm(PgmNamesAR(pgmFDBNameProductID), PgmMapNmAR, othMapNmAR, i, DBNameProductID, False) = False) Then

        End If
        If (GetOthMapNm(PgmNamesAR(pgmFDBNameInventoryProductID), PgmMapNmAR, othMapNmAR, i, DBNameInventoryProductID, False) = False) Then

        End If
        If (GetOthMapNm(PgmNamesAR(pgmFDBNameInventoryLinkID), PgmMapNmAR, othMapNmAR, i, DBNameInventoryLinkID, False) = False) Then

        End If
        If (GetOthMapNm(PgmNamesAR(pgmFDBTABNameProducts), PgmMapNmAR, othMapNmAR, i, DBTABNameProducts, False) = False) Then

        End If
        If (GetOthMapNm(PgmNamesAR(pgmFDBNameProductCode), PgmMapNmAR, othMapNmAR, i, DBNameProductCode, False) = False) Then

        End If
        Return True

' With MyTesting set, Stop breaks into the debugger and Resume reruns the failing statement.
' Otherwise the message goes to fnDebug, the main form's status label and the critical error
' dialog.
Err_Handler:
        Ern = Err.Number
        Erd = Err.Description
        Msg =
                "Get DB Names from Map Err=" & Ern & " " & Erd

        If MyTesting Then
            Stop
            Resume
        End If

        fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)
        frmMain.lblMsg.Text = Msg
        ErrorLogHandling.DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

    End Function
    ''' <summary>
    ''' Scans TheSQLString for "table AS alias" pairs. Each table name goes into DBsNamesAR and its
    ''' alias into DBsAliasAR at the same index, with DBAliasNdx counting the stored names.
    ''' </summary>
    Function DBFindAliasesInTheSQLString() As Boolean
        Dim i As Int16
        Dim Pos As Int16
        Dim n As Int16
        Dim X As Object
        Dim NdxStartWith As Int16

        i = 0
        Pos = 0
        n = 0
        X = ""
        NdxStartWith = 0

        ' get table names/alias used in the DB

        On Error GoTo Err_Handler
        DBAliasNdx = 0
        ReDim DBsNamesAR(DBAliasNdx)
        ReDim DBsAliasAR(DBAliasNdx)

        ' Line breaks become spaces, so every word in the query is separated by a space, which the
        ' scanning below relies on.
        X = Replace(TheSQLString, vbCrLf, " ")  ' PVOS - does not like end of lines
        If X <> "" Then
            Pos = 1
            Do Until Pos = 0 Or Pos >= Len(X)
                n = 0
                ' Both arrays start with upper bound 0, so they are grown by one slot before each
                ' further table name is stored.
                If DBAliasNdx > UBound(DBsAliasAR) Then
                    ReDim Preserve DBsNamesAR(DBAliasNdx)
                    ReDim Preserve DBsAliasAR(DBAliasNdx)
                End If
                ' UCase(X) has the same length as X, so a position found in the upper-cased text
                ' indexes X directly. In "SELECT * FROM orders AS qbo JOIN x", Pos is 21, the
                ' space before AS.
                Pos = InStr(Pos, UCase(X), " AS ") ' change qbo to QBO orders, qbo is the alias. Need ORDERS date, not qbo'
                If Pos > 0 Then
                    NdxStartWith = Pos + 4
                    ' The alias is the first word after " AS ", up to the next space. In the
                    ' example, i starts at 25 and n is 28, giving "qbo". If no space follows, n
                    ' stays 0, so no alias is stored and the loop ends.
                    For i = NdxStartWith To Len(X)
                        If (Mid(X, i, 1) <> " ") Then
                            n = InStr(i, X, " ")
                            If n > 0 Then
                                DBsAliasAR(DBAliasNdx) = Trim(Mid(X, i, n - i))
                            End If
                            Exit For
                        End If
                    Next i
                    ' get the name of the table using the alias as last to first space
                    ' check for end of table name with no spaces between name and second join word JOIN
                    For i = Pos - 1 To 1 Step -1
                        If (Mid(X, i, 1) <> " ") Then
                            Exit For
                        End If
                    Next i

                    ' Starting from the last non-space before AS, the scan walks back to the
                    ' preceding space. In the example it stops at 14, and the trimmed Mid(X, 14,
                    ' 7) gives "orders". The count advances only here, so a table name is counted
                    ' even when its alias was not found.
                    For i = i To 1 Step -1
                        If (Mid(X, i, 1) = " ") Then
                            DBsNamesAR(DBAliasNdx) = Trim(Mid(X, i, Pos - i))
                            DBAliasNdx = DBAliasNdx + 1
                            Exit For
                        End If
                    Next i
                End If
                'does not have an alias so j must quit and not over write what is on the end
                Pos = n
            Loop

            ' The arrays end with upper bound DBAliasNdx, which leaves one empty slot after the
            ' last pair; the caller's loop stops at an empty name.
            ReDim Preserve DBsNamesAR(DBAliasNdx)
            ReDim Preserve DBsAliasAR(DBAliasNdx)
        End If

        DBFindAliasesInTheSQLString = True
Exit_Err_Handler:
        Exit Function
Err_Handler:
        Ern = Err.Number
        Erd = Err.Description
        Msg =
  "Get DB Names from Map Err=" & Ern & " " & Erd

        If MyTesting Then
            Stop
            Resume
        End If

        fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)
        frmMain.lblMsg.Text = Msg
        ErrorLogHandling.DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

    End Function

    'cc   track which alias name or field names is used in which cart - could be different
    Public Function GetDBKeyWordsFromArray() As Boolean
        Dim i As Int16

        ' The current cart's keyword row is copied first. If its last-date keyword is blank, the
        ' whole ccAllCarts row replaces it, so keywords from the two rows are never mixed.
        i = ThisCartNdx
        DoMove(i)
        If DBFromLastDateKW = "" Then
            i = ccAllCarts
            DoMove(i)
        End If
        Return True
    End Function

    ''' <summary>
    ''' Copies row i of the KWS arrays into the DB keyword variables used by the order query, so i
    ''' must be a valid index in every one of those arrays.
    ''' </summary>
    Private Sub DoMove(ByVal i As Object)
        DBFromLastDateKW = KWSLastDateAR(i)
        DBFromLastTimeKW = KWSFromTimeAR(i)
        DBFromDateKW = KWSFromDateAR(i)
        DBToDateKW = KWSToDateAR(i)
        DBFromTimeKW = KWSFromTimeAR(i)
        DBToTimeKW = KWSToTimeAR(i)
        DBFromOrderIDKW = KWSFromOrderIDAR(i)
        DBToOrderIDKW = KWSToOrderIDAR(i)
        DBLastOrderIDKW = KWSLastOrderIDAR(i)
        DBFromOrderKW = KWSFromOrderAR(i)
        DBToOrderKW = KWSToOrderAR(i)
        DBLastOrderKW = KWSLastOrderAR(i)
        DBLastImportedOrderKW = KWSLastImporterOrderAR(i)
        DBLastImportedOrderIDKW = KWSLastImporterOrderIDAR(i)
    End Sub
    Private Function GetKWFrom(ByRef pName As Object, ByRef pAR As Object) As Object
        Dim i As Int16
        Dim Pos As Int16
        Dim X As String
        Dim Y As String
        Dim NdxStartWith As Int16
        Dim pDoExit As Boolean

        i = 0
        NdxStartWith = 0

        On Error GoTo Err_Handler

        ' Only DBFromDateKW is set here. It comes from the current cart's entry or, when that
        ' entry is blank, from the ccAllCarts entry.
        i = ThisCartNdx
        If KWSFromDateAR(i) = "" Then
            i = ccAllCarts
        End If

        DBFromDateKW = KWSFromDateAR(i)

        GetKWFrom = True
        Exit Function
Err_Handler:
        ' The handler works like the one in GetDBNamesFromMap, except that it only shows the error
        ' dialog, marked ERROR rather than CRITICAL.
        Ern = Err.Number
        Erd = Err.Description
        Msg =
    "Get KW From Err=" & Ern & " " & Erd

        If MyTesting Then
            Stop
            Resume
        End If

        ErrorLogHandling.DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

    End Function


End Module
