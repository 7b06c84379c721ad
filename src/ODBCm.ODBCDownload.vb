Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports System
Imports System.IO
Imports System.Drawing.Color
Imports System.Math
Imports ADODB
Partial Module ODBCm
    ''' <summary>
    ''' Downloads the rows of the configured SQL over the shared ODBCCon connection and writes them
    ''' to the open file pFileNo as one tab-separated header line followed by one line per main row,
    ''' with the columns of any extra per-product queries appended to each row. It returns True only
    ''' when the main loop runs to EOF, and only then is pOutRecCnt set. Early exits, a stop request
    ''' and the error branches all leave the result False. pTimeDelaySecs sets the retry sleep.
    ''' pClose decides whether the connection and recordsets are closed at the end.
    ''' </summary>
    Public Function DoODBC(ByRef pFileNo As Short, ByRef pOutRecCnt As Integer, Optional ByRef pOpen As Boolean = True, Optional ByRef pClose As Boolean = True, Optional ByVal pSQL As String = "", Optional ByVal pSQLAsIs As Boolean = False, Optional ByVal pGetMapInfo As Boolean = True, Optional ByVal pTimeDelaySecs As Short = 1, Optional ByRef pOutReason As String = "") As Boolean
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim n As Integer = 0
        Dim NoList As Integer = 0
        Dim ALastPos As Integer = 0
        Dim C As String = ""
        Dim T As String = ""
        Dim Q As String = ""
        Dim Y As String = ""
        Dim CfgSQL As String = ""
        Dim SQLRecordAR() As String = Nothing
        Dim ODBCRS_Value As Object = Nothing
        Dim go As Integer = 0
        Dim UpperHdr As String = ""
        Dim LowerHdr As String = ""
        Dim sOutRec As String = ""
        Dim sOutHdr As String = ""
        Dim ii As Integer
        Dim GenStr, SearchStr As String
        Dim bMatchCase, bLeftMost As Boolean
        Dim OrdID As String
        Dim SOrdSysDate As String

        ' AndOrWhere starts from WhereCon for the SQL builders called later. bRetry is cleared so
        ' the 3705 branch of the error handler can retry once per call.
        AndOrWhere = WhereCon
        bRetry = False

        ' The store's cart-path box counts as configured SQL only when its text starts with
        ' "SELECT " in any case. A non-empty pSQL then replaces it, so a caller's SQL always takes
        ' priority over the form.
        If VB.Left(UCase(frmMain.txtCartPath(ThisStoreNdx).Text), 7) = "SELECT " Then
            CfgSQL = frmMain.txtCartPath(ThisStoreNdx).Text
        End If
        If pSQL <> "" Then
            CfgSQL = pSQL
        End If
        ' Each element is the maximum number of rows that the matching extra query (SQLNdx - 1)
        ' adds to a record. The header repeats that query's column names the same number of times,
        ' so the header and the padded rows line up.
        DBOptsMaxFieldsAR = New Short(3) {}
        SQLRecordAR = New String(3) {}
        i = 0
        DBOptsMaxFieldsAR(i) = 3 : i = i + 1
        DBOptsMaxFieldsAR(i) = 3 : i = i + 1
        DBOptsMaxFieldsAR(i) = 3 : i = i + 1
        SQLModAR = New String(3) {}

        ' Index 0 is left empty. The extra queries are stored from index 1, matching SQLNdx and
        ' the statement positions in SQLOrigAR.
        ODBCRSAR = New ADODB.Recordset(3) {}  ' need for call at bottom of function, what records to close

        ' WhereAT is a breadcrumb that the L6 handler adds to its message. Its value also picks
        ' the silent exit in the handler when it equals SQL2.
        WhereAT = "Do ODBC Before retartit"
        WhereAT = "Do ODBC after retartit"
        WhereAT = ""
        DoODBC = False

        ' From here on, every run-time error goes to L6. There the retry branches can Resume the
        ' exact statement that failed after reopening the connection.
        On Error GoTo L6

        ' Mapping housekeeping is skipped when the caller passes pGetMapInfo False. A failure
        ' shows the message and leaves through ExitODBC with the result still False.
        If pGetMapInfo Then
            Dim CartProfDir As String = ""
            Dim DoPathsCheck As Boolean = False
            Dim OutErrorCnt As String = ""

            ' get headings for the mapping, current and old
            If Not MappingHouseKeeper(CartProfDir, DoPathsCheck, OutErrorCnt) Then
                Msg = "Mapping HouseKeerper failed & nl & msg"
                pOutReason = Msg
                DoErrorsNoReturn(Msg, "INFO" & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                GoTo ExitODBC
            End If
            i = i
        End If

        ' These prefixed names are not declared here, so values set on an earlier call are kept.
        ' Each one is filled only when empty. For example, alias "o" and order date column
        ' "date_purchased" give "o.date_purchased".
        If DBNameOrderTableAlias <> "" Then
            MyOrderPrefix = DBNameOrderTableAlias & "."

            If DBNameOrderDateWithPrefix = "" Then DBNameOrderDateWithPrefix = DBNameOrderTableAlias & "." & DBNameOrderDate
            If DBNameOrderIDWithPrefix = "" Then DBNameOrderIDWithPrefix = DBNameOrderTableAlias & "." & DBNameOrderID
            If DBNameOrderNoWithPrefix = "" Then DBNameOrderNoWithPrefix = DBNameOrderTableAlias & "." & DBNameOrderNo

        Else
            MyOrderPrefix = ""

            If DBNameOrderDateWithPrefix = "" Then DBNameOrderDateWithPrefix = DBNameOrderDate
            If DBNameOrderIDWithPrefix = "" Then DBNameOrderIDWithPrefix = DBNameOrderID
            If DBNameOrderNoWithPrefix = "" Then DBNameOrderNoWithPrefix = DBNameOrderNo

        End If

        ' An alias found in the configured SQL overrides the prefix taken from the table alias.
        ' Lower and upper "o" are tested separately, each by the forms " AS o,", " AS o " and "
        ' o.".
        If InStr(CfgSQL, " AS o,") > 0 _
                    Or InStr(CfgSQL, " AS o ") > 0 _
                    Or InStr(CfgSQL, " o.") > 0 Then
            MyOrderPrefix = "o."
        ElseIf InStr(CfgSQL, " AS O,") > 0 _
                    Or InStr(CfgSQL, " AS O ") > 0 _
                    Or InStr(CfgSQL, " O.") > 0 Then
            MyOrderPrefix = "O."
        End If
        ' ConfigRecsAR holds extra lines that are printed after each main record, up to
        ' ConfigRecsNdx. Both are reset at the start of every call.
        ConfigRecsNdx = 0
        ConfigRecsAR = New String(5) {}
        MyOrderTableWithDot = MyOrderPrefix & DBTabNameOrders

        WhereAT = "Do ODBC Before getting Interface info"

        C = ProdPath & frmMain.txtStoreName(ThisStoreNdx).Text & ".map"

        ' full map merge here
        ' in the get othermapnames it will drop if no value AND if field does NOT EXIST
        ' there is a routine in merge name to JUST get the name and auto update if NOT there   12/20/2018
        If Not GetOthMapNm(PgmNamesAR(pgmFInvItem), PgmMapNmAR, othMapNmAR, i, NameOfItem, False) Then
            i = i
        End If
        If Not GetOthMapNm(PgmNamesAR(pgmFDesc), PgmMapNmAR, othMapNmAR, i, NameOfDesc, False) Then
            i = i
        End If
        If Not GetOthMapNm(PgmNamesAR(pgmFLinePrice), PgmMapNmAR, othMapNmAR, i, NameOfPrice, False) Then
            i = i
        End If
        If Not GetOthMapNm(PgmNamesAR(pgmFLineQty), PgmMapNmAR, othMapNmAR, i, NameOfQty, False) Then
            i = i
        End If
        If Not GetOthMapNm(PgmNamesAR(pgmFLineAmt), PgmMapNmAR, othMapNmAR, i, NameOfLineAmt, False) Then
            i = i
        End If


        MyOrderTableName = DBTabNameOrders
        If MyOrderPrefix = "" And MyOrderTableName <> "" Then
            MyOrderTableWithDot = MyOrderPrefix
        End If

        ' The order-date map name is looked up only once and is then kept for later calls.
        If sMapORderDateName = "" Then sMapORderDateName = MappingGetKeyWordVal("OrderDate", i)


        ' check for dup names and ignore error, we will check below when the flds processing
        i = i

        ' The coded form of the connection string is logged, not ODBCConnString itself.
        fnDebug("Do ODCB Entered " & ThisStoreNdx & " " & ODBCConnStringCoded, 5, False, True, True, False, False, 100000, 10000000L)

        ' NOW do
        If Not ODBCSetupConnString() Then GoTo ExitLast 'get number

        ' Both forms' status labels are refreshed by hand because this runs on the UI thread with
        ' no message pump until DoEvents is called inside the loop.
        WhereAT = "Do ODBC Before reopen"
        frmMain.lblMsg.Text = "Connecting"
        frmWebDownLoad.lblMsg.Text = frmMain.lblMsg.Text
        frmWebDownLoad.lblMsg.Refresh()
        frmMain.lblMsg.Refresh()


        WhereAT = "Do ODBC Before open conn string "
        ' open the data base (CHECK if already open)
        If ODBCCon Is Nothing Then
            If Not SQLOpenDB(ODBCCon, ODBCConnString, ODBCRS, pTimeDelaySecs) Then i = i
            i = i ' just to show no error processing
        ElseIf ODBCCon.State <> ADODB.ObjectStateEnum.adStateOpen Then
            ' open it if not already
            ODBCCon.Open(ODBCConnString)
            i = i ' just to show no error processing
        Else
            i = i ' just to show no error processing
        End If

        ' grab the error count as we loaded the ODBC
        Ern = Err.Number
        Erd = Err.Description
        i = ODBCCon.Errors.Count
        Msg = ""
        For j = 0 To i - 1
            Msg = Msg & ODBCCon.Errors(j).Description & vbNewLine
        Next
        If Msg <> "" Then
            Msg = "The following errors occured on the connection:" & vbNewLine & Msg & vbNewLine & vbNewLine & ODBCConnStringCoded & vbNewLine & vbNewLine
            fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000L)
        End If

        frmMain.lblMsg.Text = "Connected"
        frmWebDownLoad.lblMsg.Text = frmMain.lblMsg.Text


        'now setup the orders download

        ' need multilple ODBC pointers to do multiple things at the same time
        SQLString = "SELECT DISTINCT * FROM orders o, orders_total ot, orders_products op WHERE o.orders_id = ot.orders_id AND o.orders_id = op.orders_id  AND  o.date_purchased >  '2005-03-03';"
        ' NO backspots // needed in the sql here as NODE will bark as it takes the whole string and starts replacing

        ' must do a count first then spin thru
        DatePurchased = MyOrderPrefix & "date_purchased"
        ' An empty DBNameOrderID or DBNameOrderNo falls back to "orders_id". With prefix "o." this
        ' gives "o.orders_id".
        OrdersID = DBNameOrderID
        If OrdersID = "" Then OrdersID = "orders_id"
        OrdersID = MyOrderPrefix & OrdersID

        OrdersNo = DBNameOrderNo
        If OrdersNo = "" Then OrdersNo = "orders_id"
        OrdersNo = MyOrderPrefix & OrdersNo

        sOrderDateCon = MyOrderPrefix & DBNameOrderDate

        ' temp work around do all orders for getting last # to process
        SQLString = "SELECT  DISTINCT  * FROM orders o, orders_products op WHERE o.orders_id = op.orders_id "

        ' The configured SQL (pSQL or the cart-path box) comes first. TheSQLString is used only
        ' when no configured SQL exists.
        C = CfgSQL

        If CfgSQL = "" And Len(TheSQLString) > 0 Then
            C = TheSQLString
        End If

        ' The text is split on ";". Statement 0 is the main orders query, and statements 1 and up
        ' are the extra queries that get the row's product id through the %productid% placeholder.
        ' Line breaks and tabs inside each statement become spaces so each one runs as a single
        ' line.
        SQLOrigAR = Split(C, ";")

        NoList = UBound(SQLOrigAR)
        For j = 0 To NoList
            SQLOrigAR(j) = Trim(Replace(Replace(Replace(Replace(SQLOrigAR(j), vbNewLine, " "), vbCr, " "), vbLf, " "), vbTab, " "))
        Next
        SQLString = Trim(Replace(Replace(Replace(Replace(C, vbNewLine, " "), vbCr, " "), vbLf, " "), vbTab, " "))

        ' With more than one statement, SQLString becomes just the first one. With a single
        ' statement it stays the whole flattened text.
        If NoList > 0 Then SQLString = Trim(SQLOrigAR(0))
        ' A trailing ";" leaves an empty last element, which is dropped. For example, "SELECT
        ' a;SELECT b;" splits into three elements and keeps two. j is the upper bound of the
        ' statements kept and drives every later loop over the extra queries.
        If SQLOrigAR(NoList) = "" Then ReDim Preserve SQLOrigAR(NoList - 1)
        j = UBound(SQLOrigAR)
        ' SQLModAR and ODBCRSAR start with room for three extra queries. They grow only when the
        ' split has more.
        If j > UBound(SQLModAR) Then
            ReDim Preserve SQLModAR(j)
            ReDim Preserve ODBCRSAR(j)
            'need for call at bottom of function, what records to close
        End If

        SQLString = Trim(SQLString)
        ' With no SQL at all, the error is shown and the call leaves with False before any query
        ' runs.
        If SQLString = "" Then
            Msg = "No SQL string provided"
            DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            GoTo ExitODBC
        End If

        ' The date and number range values are cleared so the profile-specific SQL builder starts
        ' from nothing.
        ToDate = "" : FromDate = "" : ToNum = "" : FromNum = "" : LastNum = ""

        WhereAT = "Do ODBC 1111 "
        strAddToSQL = ""
        mSQLAR = Split(SQLString, ";")
        NoList = UBound(mSQLAR)

        ' osCommerce has its own builder. Any other profile builds its WHERE parameters through
        ' DoODBCOthersGetSQLParms, unless pSQLAsIs asks for the SQL to run unchanged.
        If CartProfile = "osCommerce" Then
            If Not DoODBCosCommerce() Then
                pOutReason = "Do ODBC osCommerce failed "
                GoTo ExitODBC
            End If
        Else
            ' for others: check for WHERE, orders.xxxxxx 
            ' need to change the ODBC generation flow to their needs 10 /04/2021
            If Not pSQLAsIs Then
                If Not DoODBCOthersGetSQLParms() Then
                    pOutReason = "Do ODBC Others Gets SQL Parms failed "
                    GoTo ExitODBC
                End If
            End If
        End If

        ' Every "%" in the main query becomes a single quote. The extra statements in SQLOrigAR
        ' are not touched, so their %productid% and other placeholders survive. The space appended
        ' here counts in the AndCon comparison that follows, which cuts a trailing connector left
        ' by the builder.
        SQLString = Replace(SQLString, "%", "'") & " "
        If Right(SQLString, Len(AndCon)) = AndCon Then
            SQLString = Left(SQLString, Len(SQLString) - Len(AndCon))
        End If

        WhereAT = "Do ODBC Redo "
        frmMain.lblMsg.Text = Replace(Replace(Replace(SQLString, vbNewLine, " "), vbCr, " "), vbLf, " ")
        ' FldsInSQLAR records the column count of each extra query at index SQLNdx - 1. The row
        ' padding uses these counts to emit the right number of tabs.
        ReDim FldsInSQLAR(j)
        DOsqlString = SQLString ' for the below callr

        fnDebug("Do ODBC, Executing " & DOsqlString, 5, False, True, True, False, False, 100000, 10000000L)

        ' replace any specfic values to get 
        DOsqlString = SQLReplacements(DOsqlString, Nothing)

        If MyTesting Then i = i 'just to show here no ancilla

        ' ODBCRS is the main recordset that drives the output loop. The affected-record count goes
        ' into iRecordsAffected.
        ODBCRS = ODBCCon.Execute(DOsqlString, iRecordsAffected)
        ' update not possible at a prepared query (bad field name for that function)    1/20/2020


        ' get the config group startup figured out
        Dim ODBCRS_Product_ID As String = ""
        ' -777 means "column not found". Zero cannot be used for this because column 0 is a valid
        ' index. The scan below keeps the first column whose trimmed name matches each configured
        ' name, ignoring case.
        Dim RsConfigSessionStartupNdx As Short = -777
        Dim RsProductIDStartupNdx As Short = -777
        Dim RsDBNameOrderIDStartupNdx As Short = -777
        Dim RsDBNameOrderNoStartupNdx As Short = -777
        sMapOrderNoNamePtr = -777 ' was 0  " zero was a valid field. Installed original as a -1  9/22/2019
        ' was used in main out and lookup in Cart 3 as it has a dupe description fld name 9/22/2019

        For i = 0 To ODBCRS.Fields.Count - 1
            UpperHdr = UCase(Trim(ODBCRS.Fields(i).Name))
            If UpperHdr = UCase(DBNameProductID) And DBNameProductID <> "" And RsProductIDStartupNdx < 0 Then RsProductIDStartupNdx = i
            If UpperHdr = UCase(DBNameLineID) And DBNameLineID <> "" And RsConfigSessionStartupNdx < 0 Then RsConfigSessionStartupNdx = i
            If UpperHdr = UCase(DBNameOrderID) And DBNameOrderID <> "" And RsDBNameOrderIDStartupNdx < 0 Then RsDBNameOrderIDStartupNdx = i
            If UpperHdr = UCase(DBNameOrderNo) And DBNameOrderNo <> "" And RsDBNameOrderNoStartupNdx < 0 Then RsDBNameOrderNoStartupNdx = i
            If UpperHdr = UCase(sMapOrderNoName) And sMapOrderNoName <> "" And sMapOrderNoNamePtr < 0 Then sMapOrderNoNamePtr = i
            If UpperHdr = UCase("PR_UDSearch4") Then i = i ' just to show no error processing
        Next

        ' Before any output, each extra query is run once with the product id of the first main
        ' row. This gives its column count for FldsInSQLAR. %firstlimit% is put after SELECT. When
        ' the remove-WHERE option is on, everything from the first "WHERE" is cut and
        ' %lastlimitselect% is appended before the replacements run.
        For SQLNdx = 1 To j
            ' 12/20/2018 need to do more then the 1st record to get the real SQL
            ' CHANGE so it does not check for P/O records first if there are no P/O's
            If Not ODBCRS.EOF Then
                ' is it always elem 0 here??
                If DBNameProductID <> "" Then
                    ODBCRS_Value = ODBCRS.Fields(DBNameProductID).Value ' from here is elem 0 always??
                    If Not IsDBNull(ODBCRS_Value) Then ODBCRS_Product_ID = ODBCRS_Value
                    If UBound(SQLOrigAR) > 0 Then
                        If ODBCRS_Product_ID <> "" Then
                            'reset from original
                            SQLModAR(SQLNdx) = Trim(ProductIDIntoSQL(SQLOrigAR(SQLNdx), ODBCRS_Product_ID))
                            SQLModAR(SQLNdx) = Replace(SQLModAR(SQLNdx), "SELECT ", "SELECT %firstlimit% ")

                            B = frmSpecial.chkSQLRemoveWhere.Checked
                            i = InStr(SQLModAR(SQLNdx), "WHERE")
                            If i > 0 And frmSpecial.chkSQLRemoveWhere.Checked Then
                                SQLModAR(SQLNdx) = Left(SQLModAR(SQLNdx), i - 1)
                                SQLModAR(SQLNdx) = SQLModAR(SQLNdx) & " %lastlimitselect%"
                            End If

                            SQLModAR(SQLNdx) = SQLReplacements(SQLModAR(SQLNdx), Nothing)

                            ' now do it
                            If SQLModAR(SQLNdx) <> "" Then
                                DOsqlString = SQLModAR(SQLNdx)
                                DOsqlString = SQLReplacements(DOsqlString, Nothing)

                                ODBCRSAR(SQLNdx) = ODBCCon.Execute(DOsqlString, n)
                                ' update not possible at a prepared query (bad field name for that function)    1/20/2020
                                FldsInSQLAR(SQLNdx - 1) = ODBCRSAR(SQLNdx).Fields.Count
                            End If


                        End If
                    End If
                End If
            End If
        Next


        WhereAT = "Do ODBC 2222222 "
        ' Statement 1 is also run on its own, for the first row, into ODBCRS2. Its column names
        ' feed the header. The add-TOP-1 option limits it to one row, using TOP 1 unless the
        ' connection string mentions MYSQL, in which case LIMIT 0,1 is added instead.
        If Not ODBCRS.EOF Then


            If DBNameProductID <> "" Then
                If ODBCRS Is Nothing Then i = i 'just to show here no ancilla
                ODBCRS_Value = ODBCRS.Fields(DBNameProductID).Value ' from here is elem 0 always??
                If Not IsDBNull(ODBCRS_Value) Then ODBCRS_Product_ID = ODBCRS_Value
                If UBound(SQLOrigAR) > 0 Then
                    If ODBCRS_Product_ID <> "" Then
                        SQLString2 = Trim(ProductIDIntoSQL(SQLOrigAR(1), ODBCRS_Product_ID))
                        If frmSpecial.chkSQLAddTop1.Checked Then
                            If InStr(UCase(ConnString), "MYSQL") = 0 Then
                                SQLString2 = Replace(SQLString2, "SELECT ", "SELECT TOP 1 ")
                            Else
                                SQLString2 = SQLString2 & " LIMIT 0,1"
                            End If
                        End If
                        If frmSpecial.chkSQLRemoveWhere.Checked Then
                            i = InStr(SQLString2, "WHERE")
                            If i > 0 Then SQLString2 = Left(SQLString2, i - 1)
                        End If

                        ' now do it
                        If SQLString2 <> "" Then
                            DOsqlString = SQLString2
                            DOsqlString = SQLReplacements(DOsqlString, Nothing)
                            ODBCRS2 = ODBCCon.Execute(DOsqlString, n)
                            ' update not possible at a prepared query (bad field name for that function)    1/20/2020
                        End If


                    End If
                End If
            End If
        End If


        WhereAT = "Do ODBC 3333333333 "
        ' This check runs only in testing mode. It reports any error still pending with the last
        ' column name seen.
        If MyTesting Then
            If Err.Number <> 0 Then
                Msg = Erd & vbNewLine & UpperHdr
                pOutReason = Msg
                DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                GoTo ExitIPN
            End If
        End If


        ' Hdr builds the header line. iBadFldsAR collects the indexes of columns to mask.
        ' ConfigColAR keeps the ProductCart column positions in fixed slots 0 to 11. ExtrasCol
        ' starts negative so it can never match a real column.
        NoList = ODBCRS.Fields.Count
        Hdr = ""
        ConfigAmtDbl = 0
        ReDim iBadFldsAR(1)
        iBadNdx = 0
        ReDim ConfigColAR(11)
        ConfigMaxCols = 11
        ConfigID = ""
        ExtrasCol = -3 ' init to skip any zero in the neg
        For iFldNdx = 0 To NoList - 1

            UpperHdr = ODBCRS.Fields(iFldNdx).Name
            ' An unnamed first column is given the header name "SysDateTime".
            If LCase(UpperHdr) = "" And iFldNdx = 0 Then UpperHdr = "SysDateTime"

            LowerHdr = LCase(UpperHdr)

            If iFldNdx > 128 Then i = i

            ' For ProductCart, known column names go into fixed slots. For example,
            ' "idproductordered" goes to slot 0 and "idconfigsession" to slot 6. Slots that are
            ' never matched stay 0 and therefore point at column 0 when they are compared in the
            ' record loop.
            If CartProfile = "ProductCart" Then
                If LowerHdr = "idconfigsession" Then
                    ConfigColAR(6) = iFldNdx
                ElseIf LowerHdr = "idproductordered" Then
                    ConfigColAR(0) = iFldNdx
                ElseIf LowerHdr = LCase(NameOfPrice) Then
                    ConfigColAR(4) = iFldNdx
                ElseIf LowerHdr = "pcprod_metakeywords" Then
                    ConfigColAR(1) = iFldNdx
                ElseIf LowerHdr = LCase(NameOfQty) Then
                    ConfigColAR(3) = iFldNdx
                ElseIf LowerHdr = LCase(NameOfLineAmt) Then
                    ConfigColAR(11) = iFldNdx
                ElseIf LowerHdr = LCase(NameOfItem) Then
                    ConfigColAR(2) = iFldNdx
                ElseIf LowerHdr = LCase(NameOfDesc) Then
                    ConfigColAR(5) = iFldNdx
                ElseIf LowerHdr = LCase("stringproducts") Then
                    ConfigColAR(7) = iFldNdx
                ElseIf LowerHdr = LCase("stringvalues") Then
                    ConfigColAR(8) = iFldNdx
                ElseIf LowerHdr = LCase("stringprice") Then
                    ConfigColAR(9) = iFldNdx
                ElseIf LowerHdr = LCase("stringquantity") Then
                    ConfigColAR(10) = iFldNdx
                End If
                ' zero element for the "parent product is extras, skip zero !!!
                ' use this when setting up the fields so we can use these as the field num
            ElseIf CartProfile = "CS-Cart" Then
                ' get extras fld num for cscart
                If Not GetOthMapNm(PgmNamesAR(pgmFLineExtras), PgmMapNmAR, othMapNmAR, i, C, False) Then
                End If
                If C = "" Then C = "extra"
                If LowerHdr = LCase(C) Then ExtrasCol = iFldNdx
            End If


            ' Unless masking is turned off, each non-blank mask text is lowercased and looked for
            ' inside the lowercased column name. A text of "card" marks any column whose name
            ' contains it, such as "cc_card_no".
            If Not frmSettings.optODBCSensitiveFldsNone.Checked Then
                i = frmSettings.txtODBCFldsToMask.Count
                For i = 0 To frmSettings.txtODBCFldsToMask.Count - 1
                    Q = LCase(frmSettings.txtODBCFldsToMask(i).Text)
                    If Q <> "" Then
                        If InStr(LowerHdr, Q) Then
                            If iBadNdx > UBound(iBadFldsAR) Then
                                ReDim Preserve iBadFldsAR(iBadNdx + 10)
                            End If
                            iBadFldsAR(iBadNdx) = iFldNdx
                            iBadNdx = iBadNdx + 1
                        End If
                    End If
                Next
            End If

            ' Each column name is followed by a tab, so the header ends with a tab just as every
            ' record line does.
            Hdr = Hdr & UpperHdr & vbTab
        Next

        WhereAT = "Do ODBC 444444444 "
        ' The column names of the second statement are added to the header when it ran for the
        ' first row and that row had a product id.
        If SQLString2 <> "" And ODBCRS_Product_ID <> "" Then
            NoList = ODBCRS2.Fields.Count

            For iFldNdx = 0 To NoList - 1
                C = ODBCRS2.Fields(iFldNdx).Name
                Hdr = Hdr & C & vbTab
                ' do this one_
                SQLRecordAR(SQLNdx) = SQLRecordAR(SQLNdx) & C & vbTab
            Next

            ' add the extra fields onto the end
            If DBOptsMaxFieldsAR(SQLNdx) > 1 Then
                For i = 1 To DBOptsMaxFieldsAR(SQLNdx)
                    Hdr = Hdr & SQLRecordAR(SQLNdx)
                Next i
            End If

            SQLNdx = SQLNdx + 1
        End If

        ' For each extra query, its column names are added once and then DBOptsMaxFieldsAR(SQLNdx
        ' - 1) - 1 more times. With a value of 3, the header holds three copies, matching the
        ' three row slots that the padding fills per record.
        For SQLNdx = 1 To j
            If j > 0 Then ' got more then one table to check
                If ODBCRS_Product_ID <> "" Then
                    NoList = ODBCRSAR(SQLNdx).Fields.Count
                    For iFldNdx = 0 To NoList - 1
                        C = ODBCRSAR(SQLNdx).Fields(iFldNdx).Name
                        Hdr = Hdr & C & vbTab
                        ' do this one_
                        SQLRecordAR(SQLNdx) = SQLRecordAR(SQLNdx) & C & vbTab
                    Next

                    ' add the extra fields onto the end
                    If DBOptsMaxFieldsAR(SQLNdx - 1) > 1 Then
                        For i = 1 To DBOptsMaxFieldsAR(SQLNdx - 1) - 1
                            Hdr = Hdr & SQLRecordAR(SQLNdx)
                        Next i
                    End If
                End If
            End If
        Next

        WhereAT = "Do ODBC 5555555 "
        ' When there is no "stringprice" column, slot 9 is still 0 and ConfigMaxCols drops from 11
        ' to 6.
        If ConfigColAR(9) = 0 Then ConfigMaxCols = 6

        iRs = 0
        ' get the config group#

        n = ODBCRS.RecordCount()
        'get hdr and record needed
        If n < 0 Then
            i = i 'just to show here no ancilla
        End If

        ' ********************   get the record
        ' go thru the loop until the rs is EOF
        Dim RecordCnt As Integer = 0
        RecordCnt = 0
        WhereAT = "Do ODBC 2018 Aaa "
        ' One output line is built and printed for each main row. Extra query data and the
        ' ConfigRecsAR lines are attached to that row.
        While ODBCRS.EOF = False



            'start with header if any (or empty)
            ' use rs.fields().count

            WhereAT = "Do ODBC 2018 Aaa  EOF Loop "
            ' go thru the loop until the rs is EOF
            frmWebDownLoad.Refresh()
            ' DoEvents lets the form handle a stop click, which sets bStop and is tested next.
            Application.DoEvents()

            ' A stop closes the database, clears the flag so the next poll can run, sets retB to
            ' -2 and leaves through ExitIPN. The result stays False and pOutRecCnt is left
            ' untouched.
            If bStop Then
                ' need to stop this as pollingruns continously
                DBClose()
                bStop = False
                frmMain.lblMsg.Text = "Record Download Stopped"
                frmWebDownLoad.lblMsg.Text = frmMain.lblMsg.Text

                fnDebug("Download STOPPED", 5, False, True, True, False, False, 100000, 10000000L)
                DoODBC = False
                retB = -2
                GoTo ExitIPN
            End If

            ' For every main row that has a product id, statement 1 is run again with that id. The
            ' values of its first row are copied into RS2DataAR, with database nulls turned into
            ' empty strings.
            If DBNameProductID <> "" Then
                ODBCRS_Product_ID = ""
                ODBCRS_Value = ODBCRS.Fields(DBNameProductID).Value
                If Not IsDBNull(ODBCRS_Value) Then ODBCRS_Product_ID = ODBCRS_Value
                ' was only if config proudct (DBNameLineID = "") Then
                If UBound(SQLOrigAR) > 0 Then
                    If ODBCRS_Product_ID <> "" Then
                        SQLString2 = Trim(ProductIDIntoSQL(SQLOrigAR(1), ODBCRS_Product_ID))
                        If SQLString2 <> "" Then
                            DOsqlString = SQLString2
                            DOsqlString = SQLReplacements(DOsqlString, Nothing)
                            ODBCRS2 = ODBCCon.Execute(DOsqlString, n)
                            ' update not possible at a prepared query (bad field name for that function)    1/20/2020
                            WhereAT = "Do ODBC 2018 Aaa  EOF Loop aaaa "

                            NoList = ODBCRS2.Fields.Count
                            ReDim RS2DataAR(NoList)
                            If Not ODBCRS2.EOF Then

                                WhereAT = "Do ODBC 2018 Aaa  EOF Loop2 aaaa "
                                For iFldNdx = 0 To NoList - 1
                                    C = ""
                                    ODBCRS_Value = ODBCRS2.Fields(iFldNdx).Value

                                    If Not IsDBNull(ODBCRS_Value) Then C = ODBCRS_Value
                                    RS2DataAR(iFldNdx) = C
                                Next
                            End If

                        End If
                    End If
                End If
            End If


            WhereAT = "Do ODBC 66666666666 "
            OrdID = ""
            'get the orderID into SysDateTime
            If MyTesting Then
                V = ODBCRS.Fields(0).Value
                RecordCnt = RecordCnt + 1
                If Not IsDBNull(V) Then OrdID = V
            End If

            ' Rec is the output line for this row. The per-row arrays are reset so values from the
            ' previous row cannot carry over.
            Rec = "" ' initing the output field which is shared in this one

            NoList = ODBCRS.Fields.Count
            ReDim StringProductsAR(0)
            ReDim StringPriceAR(0)
            ReDim StringQtyAR(0)
            ReDim RSDataAR(NoList)
            ReDim RS2DataAR(0)
            ConfigID = ""
            ' The first pass copies the raw values. Arrays are kept as they are. Text over 600
            ' characters is compared against the max-record-size setting. With the setting at 500,
            ' an 800-character value becomes the TRUNC marker, while a 550-character value is kept
            ' because it is under the 600 gate. A setting of 0 turns this off.
            For iFldNdx = 0 To NoList - 1

                ODBCRS_Value = ODBCRS.Fields(iFldNdx).Value
                C = ""
                If Not IsDBNull(ODBCRS_Value) Then
                    If IsArray(ODBCRS_Value) Then
                        RSDataAR(iFldNdx) = ODBCRS_Value
                    Else
                        C = DBFromReplace(ODBCRS_Value, "")
                        If VB.Len(C) > 600 Then
                            i = Val(frmSettingsBase.txtMaxRecSize.Text)
                            If VB.Len(C) > i And i <> 0 Then
                                C = "**TRUNC** ** OVER MAX ** Size=" & i
                            End If
                        End If
                        RSDataAR(iFldNdx) = C
                    End If
                Else : RSDataAR(iFldNdx) = ""
                End If


            Next

            ' The second pass turns each value into text. Array elements that are numeric are
            ' treated as character codes, so {72, 105} becomes "Hi". Other elements pass through
            ' DBFromReplace.
            For iFldNdx = 0 To NoList - 1

                C = "" ' put all the input values in the datafield 
                ODBCRS_Value = RSDataAR(iFldNdx)
                If Not IsDBNull(ODBCRS_Value) Then


                    If IsArray(ODBCRS_Value) Then
                        C = ""
                        For n = 0 To UBound(ODBCRS_Value)
                            ' see if number or not
                            If IsNumeric(ODBCRS_Value(n)) Then
                                C = C & Chr(CInt(ODBCRS_Value(n)))
                            Else
                                C = C & DBFromReplace(ODBCRS_Value(n), "")
                            End If
                        Next
                    Else
                        C = DBFromReplace(Trim(ODBCRS_Value), "")

                    End If
                End If

                ' replace LF, C, LF_C to something else APOS
                For i = 0 To UBound(DBReplaceCharsAR)
                    C = Replace(C, DBReplaceCharsAR(i), "")
                Next
                ' vbNewLine is replaced first so a CR LF pair becomes "\n" rather than "\r\l".
                ' Tabs become "\t" so a value can never split the tab-separated layout.
                If Len(C) > 0 Then
                    C = Replace(Replace(Replace(Replace(C, vbNewLine, "\n"), vbCr, "\r"), vbLf, "\l"), vbTab, "\t")
                End If

                'see if it is one of the bad positions 
                For n = 0 To iBadNdx - 1
                    ' Every recorded index is masked, column 0 too.
                    If iBadFldsAR(n) >= 0 Then
                        If iFldNdx = iBadFldsAR(n) Then
                            C = "***masked***"
                        End If
                    End If
                Next

                ' Each enabled, non-blank blank rule is checked against the value after masking.
                ' Without match-case, both sides are uppercased. Left-most requires the value to
                ' start with the text, otherwise the text may appear anywhere. For example, the
                ' rule "TEST" without match-case blanks "my test order", but with left-most set it
                ' does not.
                ii = frmSettings.txtODBCDataBlankString.Count
                For ii = 0 To frmSettings.txtODBCDataBlankString.Count - 1
                    GenStr = frmSettings.txtODBCDataBlankString(ii).Text
                    If GenStr <> "" Then
                        If frmSettings.chkODBCDataBlank(ii).Checked Then
                            bMatchCase = frmSettings.chkODBCDataBlankMatchCase(ii).Checked
                            bLeftMost = frmSettings.chkODBCDataBlankLeftMost(ii).Checked
                            Q = C
                            If Not bMatchCase Then
                                GenStr = UCase(GenStr)
                                Q = UCase(Q)
                            End If
                            SearchStr = frmSettings.txtODBCDataBlankString(ii).Text
                            If Not bMatchCase Then
                                SearchStr = UCase(SearchStr)
                            End If
                            If bLeftMost Then
                                If VB.Left(Q, Len(SearchStr)) = SearchStr Then
                                    C = "****blanked****"
                                End If
                            Else
                                i = InStr(Q, GenStr)
                                If i > 0 Then
                                    C = "****blanked****"
                                End If
                            End If

                        End If
                    End If
                Next
                ' For ProductCart, the config id and the comma lists of products, values, prices
                ' and quantities are taken from this row after masking and blanking. A value of
                ' "a,b" gives a two-element array.
                If CartProfile = "ProductCart" Then
                    If iFldNdx = ConfigColAR(6) And IsNumeric(C) Then
                        ConfigID = C  ' stores the ConfigID from interim for the RSR2 process 
                        'back the configID into the output for each line item for "SysDateTime"
                        ConfigIDLng = Val(ConfigID)
                    ElseIf iFldNdx = ConfigColAR(7) Then ' string products, to display when printing
                        StringProductsAR = Split(C, ",")
                    ElseIf iFldNdx = ConfigColAR(9) Then
                        StringPriceAR = Split(C, ",")
                    ElseIf iFldNdx = ConfigColAR(8) Then
                        StringValuesAR = Split(C, ",")
                    ElseIf iFldNdx = ConfigColAR(10) Then
                        StringQtyAR = Split(C, ",")
                    End If
                End If

                ' replace char160 (ignored space) with valid space
                C = Replace(C, Chr(160), " ")

                ' The special-character replacement runs after all masking, so its marker texts go
                ' through it as well.
                If frmSpecial.chkRepSpecChars.Checked Or frmSpecial.chkRepAllSpecChars.Checked Then
                    C = ReplaceSpecChars2Norm(C, frmSpecial.chkRepAllSpecChars.Checked, frmSpecial.txtRepAllSpecChars.Text, "")
                End If


                Rec = Rec & C & vbTab

            Next
            WhereAT = "Do ODBC 7777777777 "



            ' When no order-number map name is set yet, it is looked up from the document-number
            ' entry and then from the database order-number entry. If both are empty, the download
            ' stops with an error. A name found here gets a column pointer only on a later call,
            ' because the column scan at the top has already run.
            SOrd = ""
            ' code to get alternate order#
            If sMapOrderNoName = "" And Not bDownloadItemsOnly Then
                ' get it from the map file
                If Not GetOthMapNm(PgmNamesAR(pgmFDocNum), PgmMapNmAR, othMapNmAR, i, sMapOrderNoName, False) Then
                    i = i
                End If
                If sMapOrderNoName = "" Then
                    ' try and get the db level entry
                    i = i

                    If Not GetOthMapNm(PgmNamesAR(pgmFDBOrderNo), PgmMapNmAR, othMapNmAR, i, sMapOrderNoName, False) Then
                    End If
                End If
                If sMapOrderNoName = "" Then
                    Msg = "Database Order No Name filed is blank"
                    DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                    GoTo ExitODBC
                End If
            End If

            SOrdSysDate = ""

            ' SOrd is the row's order number, read through the column pointer. It stays empty when
            ' the pointer was not found or when only items are downloaded.
            If Not bDownloadItemsOnly Then
                If sMapOrderNoNamePtr > -1 Then
                    ODBCRS_Value = RSDataAR(sMapOrderNoNamePtr)
                    If Not IsDBNull(ODBCRS_Value) Then SOrd = ODBCRS_Value
                End If
            End If
            ' in this proc if we find [field name, if not add and recount fields in xls functions

            WhereAT = "Do ODBC 88888888888 "
            ' if the orderid is different from the last AND !dwnloadorderitemsonly then
            ' need code here to check if that has any product items of an EXCLUDED TYPE (SHIPPING Etc)
            ' if it does AND all the items are removed THEN we can eliminate this part
            ' if only some get removed then we do the fixes already there
            ' if an excluded type exists then we need to change the logic here 
            If SOrd <> sSaveORd And (InStr(LCase(DBNameOrderNoWithPrefix), "orders_id") > 0 And CartProfile = "osCommerce" _
                            Or InStr(LCase(DBNameOrderNoWithPrefix), "orders.id") > 0 And CartProfile = "Miva5") Then
                ' And binds tighter than Or here, so this branch runs when the order number
                ' changes and either the profile is osCommerce with an "orders_id" column or the
                ' profile is Miva5 with an "orders.id" column. The totals query then runs once per
                ' order, not once per row.
                SQLString = SQLOrigAR(0)
                If UBound(SQLOrigAR) > 0 Then
                    If SQLOrigAR(1) <> "" Then SQLString = SQLOrigAR(1)
                End If

                WhereAT = SQL2

                fnDebug("Do ODBC Exec (123) SQL=" & SQLString, 5, False, True, True, False, False, 100000, 10000000L)

                WhereAT = "Do ODBC 99999999999 "

                ' replace any specfic values to get 
                DOsqlString = SQLReplacements(SQLString2, Nothing)


                ODBCRS2 = ODBCCon.Execute(SQLString2, iRecordsAffected)
                ' update not possible at a prepared query (bad field name for that function)    1/20/2020
                iRs2 = 0
                NoList = ODBCRS2.Fields.Count
                ' The second query's column names join the header only before the first record is
                ' written, because the header is printed once.
                If iRs = 0 Then
                    For iFldNdx = 0 To NoList - 1
                        Hdr = Hdr & ODBCRS2.Fields(iFldNdx).Name & vbTab
                    Next
                End If
                ' sTots collects every value of every row from the totals query, each followed by
                ' a tab. It is refilled only when a new order runs this query, so later rows of
                ' the same order repeat the same totals.
                sTots = ""

                Application.DoEvents()
                While ODBCRS2.EOF = False

                    '********
                    ' this do proc is used to get the SQL that reads from the js sql file to get the data
                    '************

                    ' start with header if any (or empty)
                    ' use rs.fields().count
                    ' The trial mode stops reading the totals rows after the 25th, shows a message
                    ' and keeps the rows read so far.
                    iRs2 = iRs2 + 1
                    If pvTrial Then
                        If iRs2 > 25 Then
                            Msg = ("Trial Version Limited to " & 25 & " records")
                            DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, CType(99, MsgBoxResult), False, False, True, MsgBoxResult.Ok, True, Nothing)
                            frmMain.lblMsg.Text = Msg
                            Exit While
                        End If
                    End If
                    NoList = ODBCRS2.Fields.Count
                    ReDim RS2DataAR(NoList)
                    For iFldNdx = 0 To NoList - 1
                        C = ""
                        ODBCRS_Value = ODBCRS2.Fields(iFldNdx).Value
                        If Not IsDBNull(ODBCRS_Value) Then C = ODBCRS_Value
                        sTots = sTots & ODBCRS2.Fields(iFldNdx).Value & vbTab
                        RS2DataAR(iFldNdx) = C
                    Next
                    ' need to fix the %'s
                    frmMain.lblMsg.Text = "Doing 2nd SQL cnt=" & Format(iRs2, "#,###,##0") & " out of " & Format(ODBCRS2.RecordCount, "#,###,##0") & " to go=" & Format((ODBCRS2.RecordCount - iRs2), "#,###,##0")
                    frmWebDownLoad.lblMsg.Text = frmMain.lblMsg.Text
                    frmWebDownLoad.lblMsg.Refresh()
                    frmMain.lblMsg.Refresh()

                    ODBCRS2.MoveNext()
                End While
                frmMain.lblMsg.Text = "Downloaded  cnt=" & Format(iRs2, "#,###,##0")
                frmWebDownLoad.lblMsg.Text = frmMain.lblMsg.Text
                frmWebDownLoad.lblMsg.Refresh()
                frmMain.lblMsg.Refresh()

            Else

                ' added for cscart support  12/24/2020
                ' This is just a copy of the options/configurable support for ProductCart (as cscart works the same) rather then writting a new one
                If CartProfile = "CS-Cart" Then
                    ' CS-Cart and ProductCart rows go to their own handlers instead of the totals
                    ' query. Any other profile adds nothing here.
                    doCSCart()
                    WhereAT = "Do ODBC 99999999999AAAAAA "
                    Msg = ""
                ElseIf CartProfile = "ProductCart" Then
                    WhereAT = "Do ODBC 99999999999BBBBB "

                    DoProductCart()
                    Msg = ""
                Else
                    n = 0
                End If

            End If
            ' add the extras to the main record
            For SQLNdx = 1 To j

                ' Each extra query adds its rows for this main row to the end of Rec.
                n = 0
                SQLNdx = SQLNdx

                ' When the main recordset is already at EOF, the extra queries are not read.
                If ODBCRS.EOF Then Exit For     ' end of ordersleft ' emergency stop out   9/22/2019
                ' below this needs to change when you get into additional options and ordview.product_id <> 0
                If j > 0 Then

                    ' An extra query is rerun with this row's product id only when an order id
                    ' string exists or only items are downloaded. Replacements are applied before
                    ' it runs.
                    If UBound(SQLOrigAR) > 0 Then
                        'get extra row fields
                        If OrderIDStr <> "" Or bDownloadItemsOnly Then
                            ODBCRS_Product_ID = ""
                            If DBNameProductID <> "" Then
                                V = ODBCRS.Fields(DBNameProductID).Value
                                If Not IsDBNull(V) AndAlso V <> Nothing Then ODBCRS_Product_ID = V
                            End If
                            ' code to get extras 
                            If ODBCRS_Product_ID <> "" Then
                                SQLModAR(SQLNdx) = Trim(ProductIDIntoSQL(SQLOrigAR(SQLNdx), ODBCRS_Product_ID))
                                C = SQLReplacements(SQLModAR(SQLNdx), Nothing)

                                ' now do it
                                If SQLModAR(SQLNdx) <> "" Then
                                    DOsqlString = C


                                    frmMain.lblMsg.Text = "Doing 2nd SQL cnt=" & Format(iRs2, "#,###,##0") & " out of " & Format(ODBCRS2.RecordCount, "#,###,##0") & " to go=" & Format((ODBCRS2.RecordCount - iRs2), "#,###,##0") & " id=" & ODBCRS_Product_ID
                                    frmWebDownLoad.lblMsg.Text = frmMain.lblMsg.Text
                                    frmWebDownLoad.lblMsg.Refresh()
                                    frmMain.lblMsg.Refresh()

                                    ODBCRSAR(SQLNdx) = ODBCCon.Execute(DOsqlString, n) ' 8/4/2021
                                    ' update not possible at a prepared query (bad field name for that function)    1/20/2020
                                End If
                            End If

                        End If

                    End If
                    ' Each row of the extra query is appended field by field. Here CR and LF are
                    ' dropped and tabs become spaces, unlike the escaping used for the main
                    ' columns. The loop leaves after the row on which iOptRecs reaches
                    ' DBOptsMaxFieldsAR(SQLNdx - 1), the number of slots the header gives the query.
                    Dim iOptRecs As Integer = 0
                    Dim iOptFlds As Integer = 0
                    While ODBCRSAR(SQLNdx) IsNot Nothing AndAlso ODBCRSAR(SQLNdx).EOF = False
                        iOptRecs = iOptRecs + 1
                        NoList = ODBCRSAR(SQLNdx).Fields.Count
                        For i = 0 To NoList - 1
                            iOptFlds = iOptFlds + 1
                            C = ""
                            ODBCRS_Value = ODBCRSAR(SQLNdx).Fields(i).Value
                            If Not IsDBNull(ODBCRS_Value) Then C = ODBCRS_Value
                            ' clean up any desired data changes 1/27/2021
                            C = Replace(Replace(Replace(C, vbCr, ""), vbLf, ""), vbTab, " ")

                            Rec = Rec & C & vbTab
                        Next
                        If iOptRecs >= DBOptsMaxFieldsAR(SQLNdx - 1) Then Exit While
                        ODBCRSAR(SQLNdx).MoveNext()
                    End While
                    i = i
                    ' when cylcing thur every one we get multiple records
                    If SQLNdx - 1 <= UBound(DBOptsMaxFieldsAR) Then

                        'if it is one then we loop thru as many columns as there are
                        If DBOptsMaxFieldsAR(SQLNdx - 1) > 0 Then
                            For i = iOptRecs To DBOptsMaxFieldsAR(SQLNdx - 1) - 1
                                Dim TabFill As Object
                                TabFill = New String(vbTab, FldsInSQLAR(SQLNdx - 1))
                                Rec = Rec & TabFill
                            Next
                        End If
                    End If
                End If
            Next

' Rec is finished by adding the totals collected for the current order.
ExitLast:
            WhereAT = "Do ODBC After SQL  "
            Rec = Rec & sTots

            'check to see if date has changed,,, if so we need to reset the column titles
            ' after USED !!   from this pass  9/19/2019 
            sSaveORd = SOrd

            ' we only write out the header if data was writen to it
            If Len(Hdr) > 0 Then
                ' The header is written once, before the first record, and then cleared so it is
                ' not printed again.
                PrintLine(pFileNo, Hdr)
                Hdr = ""
            End If

            ' Each record line ends with the trailing tab of its last column.
            PrintLine(pFileNo, Rec)

            iRs = iRs + 1

            ' The per-row statement recordset is closed and released so the next row starts a new
            ' one.
            If ODBCRS2 IsNot Nothing Then If ODBCRS2.State <> 0 Then ODBCRS2.Close()
            ODBCRS2 = Nothing
            ' The extra lines gathered in ConfigRecsAR are written right after the main record,
            ' skipping empty ones.
            For iFldNdx = 0 To ConfigRecsNdx - 1
                If ConfigRecsAR(iFldNdx) <> "" Then
                    PrintLine(pFileNo, ConfigRecsAR(iFldNdx))
                End If
            Next
            ODBCRS.MoveNext()

            ' The status shows how many main rows have been written so far.
            frmWebDownLoad.lblMsg.Text = "Getting ODBC Record " & iRs
            Application.DoEvents()
            frmWebDownLoad.Refresh()

        End While


        frmMain.lblMsg.Text = "Downloading complete cnt=" & Format(iRs2, "#,###,##0")
        frmWebDownLoad.lblMsg.Text = frmMain.lblMsg.Text
        frmWebDownLoad.lblMsg.Refresh()
        frmMain.lblMsg.Refresh()

        If MyTesting Then
            If iRs = 0 Then i = i
        End If

        WhereAT = "Do ODBC B4 close and exit "
        ' pOutRecCnt is the number of main rows written. It is set only on this success path.
        pOutRecCnt = iRs

        ' This is the only place the function result is set to True.
        DoODBC = True

' ExitIPN and ExitODBC share the same cleanup, so early exits keep the False result set at the
' start.
ExitIPN:
        ' following for OK exit from main program
ExitODBC:
        fnDebug("Do ODBC Exit " & DoODBC & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000L)

        ' Resume Next here stops a close on an object that is Nothing or already closed from
        ' re-entering L6.
        WhereAT = "Do ODBC close and exit "
        ' quick fix . ODBCCon.close can create deadlock when not forcefully closed !!!  11/21/2019
        ' override to handle retry and multiple thread use
        ' CAN get forcefull closed by the program that has the error. 
        ' Other program might (should) continue to get the info
        ' first program should shutdown and release the error program
        ' need to kill the program and rerun to get it works.
        On Error Resume Next


        ' With pClose False, the connection and recordsets stay open for the next call, which
        ' reuses them.
        If pClose Then
            DBClose()

            ODBCRS.Close()
            ODBCRS2.Close()
            ODBCRS3.Close()
            ODBCCon.Close()
            ODBCRS = Nothing
            ODBCRS2 = Nothing
        End If

        Exit Function

' The error handler. It logs the failing SQL, then either retries with Resume, asks the user and
' returns False, or goes to ExitODBC for cleanup.
L6:
        'process error
        Ern = Err.Number
        Erd = Err.Description

        ' The message carries the error number in decimal and hex plus the WhereAT breadcrumb, so
        ' the log shows which step failed.
        Msg = "Do ODCBC Err=" & Ern & " Hex(" & Hex(Ern) & ") " & Erd & " " & WhereAT

        C = aaaBase.FormMain.lblMsg.Text

        ' temp test for MS ODBC errors
        aaaBase.FormMain.lblMsg.Text = Msg
        frmWebDownLoad.lblMsg.Text = aaaBase.FormMain.lblMsg.Text
        ' Error 99999 raised while WhereAT equals SQL2 goes straight to cleanup without a message.
        If Ern = 99999 And WhereAT = SQL2 Then
            Resume ExitODBC
        End If

        fnDebug("Do SQL String=" & DOsqlString & vbNewLine & Msg, 5, False, True, True, False, False, 100000, 10000000L)

        If MyTesting Then
            Diagnostics.Debugger.Break()       ' AAA  28
        End If

        ' add the retry for opening in previous pass    12/25/2020
        If Ern = 3704 And InStr(Erd, "not allowed when the object is closed") > 0 Then
            ' This error is retried only when its text says the object is closed. The go counter
            ' is shared by all retry branches, so the total number of retries in one call stays
            ' limited.
            If go < 6 Then
                fnDebug("Do ODBC Re-open Resume " & Msg, 5, False, True, True, False, False, 100000, 10000000L)
                If go < 6 Then
                    ' The sleep uses pTimeDelaySecs when it is between 1 and 120, otherwise 2
                    ' seconds. A value of 0 or 200 sleeps 2 seconds, while 30 sleeps 30.
                    L = pTimeDelaySecs  '  8/6/2021
                    If L <= 0 Or L > 120 Then L = 2
                    frmWebDownLoad.lblMsg.Text = "Sleeping for " & L & " seconds for retry (3704) " & Msg
                    fnDebug(frmWebDownLoad.lblMsg.Text, 5, False, True, True, False, False, 100000, 10000000L)
                    Sleep(L * 1000)
                    ' With a known connection string, the connection is reopened and the failed
                    ' statement runs again. Otherwise the string is rebuilt through
                    ' ODBCSetupConnString first.
                    If ODBCConnString <> "" Then
                        fnDebug("Do ODBC Re-open Resume Reopen " & Msg, 5, False, True, True, False, False, 100000, 10000000L)
                        ODBCCon.Open(ODBCConnString)
                        go = go + 1
                        Resume
                    End If
                    go = go + 1
                    fnDebug("Do ODBC Re-open Resume Get Conn String " & Msg, 5, False, True, True, False, False, 100000, 10000000L)
                    ' get the conn string
                    If ODBCSetupConnString() Then
                        fnDebug("Do ODBC Re-open Resume Get Conn String open then resume" & Msg, 5, False, True, True, False, False, 100000, 10000000L)
                        ODBCCon.Open(ODBCConnString)
                        Resume
                    End If
                End If
            End If
        End If

        ' This error is retried only once per call (bRetry) and only while go is below 6. The
        ' database is closed, the handler sleeps, the connection string is rebuilt and the failed
        ' statement resumes.
        If Ern = 3705 And Not bRetry Then
            If go < 6 Then
                DBClose()
                go = go + 1
                L = pTimeDelaySecs  '  8/6/2021
                If L <= 0 Or L > 120 Then L = 2
                frmWebDownLoad.lblMsg.Text = "Sleeping for " & L & " seconds for retry (3705) " & Msg
                fnDebug(frmWebDownLoad.lblMsg.Text, 5, False, True, True, False, False, 100000, 10000000L)
                Sleep(L * 1000)
                bRetry = True
                fnDebug("Do ODBC retry (1)" & Msg, 5, False, True, True, False, False, 100000, 10000000L)
                If ODBCSetupConnString() Then
                    Resume
                End If
            End If
        End If

        ' This error number is shown with the store name in a Yes/No/Cancel dialog. Afterwards the
        ' database is closed, polling is stopped and retB is set to Cancel. Return False skips the
        ' ExitODBC cleanup, so DBClose is the only close done here.
        If Ern = -2147217900 Then
            fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000L)
            Msg = "Error return from SQL " & vbNewLine & frmMain.cboStoreCurrent.Text & vbNewLine & VB6.GetItemString(frmMain.cboStoreCurrent, ThisStoreNdx) & vbNewLine & Msg & vbNewLine
            DoErrorsNoReturn(Msg, "ERROR" & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)


            If retB = MsgBoxResult.Cancel Then
                frmMain.lblMsg.Text = "Operation canceled (ODBC189) " & Erd
            Else
                frmMain.lblMsg.Text = "Operation continuing (ODBC189B) " & Erd
            End If
            fnDebug("Do ODBC " & frmMain.lblMsg.Text, 5, False, True, True, False, False, 100000, 10000000L)

            If MyTesting Then
                Diagnostics.Debugger.Break()       ' AAA  11
            End If

            DBClose()

            If PollingIsOn Then
                frmMain.lblMsg.Text = "Polling Stopped " & frmMain.lblMsg.Text
            End If
            frmWebDownLoad.lblMsg2.Text = frmMain.lblMsg.Text

            ' need to stop the PosMain Order Number timer also
            If frmMain.PollingStop() Then i = i
            retB = MsgBoxResult.Cancel
            ' make a dummy def below so then it will skip it
            Return False
        End If

        'this really means we have no connection, right?
        If Ern = -2147467259 Then
            ' This number is reported as a failed or lost connection. go is raised before the
            ' check, so a "Lost connection" error is retried while go is 1 or 2, sleeping first.
            ' An "is ambiguous" error sets retB to Cancel so the caller stops.
            Msg = "Could not connect to database (the driver may not be installed), SQL incorrect or connection lost " & vbNewLine & vbNewLine & Msg & vbNewLine & WhereAT _
                & " storendx=" & ThisStoreNdx
            fnDebug("Do ODBC ErrX " & Msg & vbNewLine & ODBCConnStringCoded, 5, False, True, True, False, False, 100000, 10000000L)
            go = go + 1
            DBClose()
            ' Lost connection to MySQL server during query
            If InStr(Erd, "Lost connection") > 0 Then
                If go < 3 Then
                    L = pTimeDelaySecs  '  8/6/2021 reopen as lost connection
                    If L <= 0 Or L > 120 Then L = 2
                    frmWebDownLoad.lblMsg.Text = "Sleeping for " & L & " seconds for retry " & Msg
                    Sleep(L * 1000)
                    ODBCCon.Open(ODBCConnString)
                    Resume
                End If
            ElseIf InStr(Erd, "is ambiguous") > 0 Then
                Msg = "SQL/Map Error - Cannot continue " & Msg
                retB = MsgBoxResult.Cancel
            End If
            DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

            Return False
        End If

        ' deeper issue . Just allow it to error out.
        ' need to set this up to do a retry on errors 3260 and 3704 (wait about 8 seconds), other you need to close and reopen 10/26/2019
        If Ern < 0 Then
            ' Negative error numbers get a connection-problem heading in the message.
            Msg = "Database connection problem" & vbNewLine & vbNewLine & Msg
        End If

        If MyTesting Then
            Diagnostics.Debugger.Break()
        End If

        ' should have a buffer handler.
        DBClose()

        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)

        If MyTesting Then
            Diagnostics.Debugger.Break()       ' AAA  11
        End If
        ' The one-line form of the message goes to both status labels and to pOutReason for the
        ' caller.
        frmMain.lblMsg.Text = Replace(Msg, vbNewLine, " ")
        frmWebDownLoad.lblMsg.Text = frmMain.lblMsg.Text
        pOutReason = frmMain.lblMsg.Text
        ' Resume clears the error state and continues at the cleanup, so the call returns False.
        Resume ExitODBC
    End Function    '  DoOBDC

    ' puts the product id into the %productid% spot as a number or as a quoted SQL literal
    Private Function ProductIDIntoSQL(ByVal pSQL As String, ByVal pProductID As String) As String
        Dim Lit As String
        ' An id that is numeric and has no quote, backslash or minus sign is put in bare. So "42"
        ' becomes 42, while "-5" takes the quoted path.
        If IsNumeric(pProductID) And InStr(pProductID, "'") = 0 And InStr(pProductID, "\") = 0 And InStr(pProductID, "-") = 0 Then
            Return Replace(pSQL, "%productid%", Trim(pProductID))
        End If
        Lit = pProductID
        ' When the connection string mentions MYSQL, backslashes are doubled. Single quotes are
        ' then doubled and the id is wrapped in quotes, so O'Brien becomes 'O''Brien'.
        If InStr(UCase(ConnString), "MYSQL") > 0 Then Lit = Replace(Lit, "\", "\\")
        Lit = "'" & Replace(Lit, "'", "''") & "'"
        ' A placeholder the SQL already wrapped in quotes is replaced whole, so the literal is not
        ' quoted twice. Any bare placeholders left are replaced next.
        pSQL = Replace(pSQL, "'%productid%'", Lit)
        Return Replace(pSQL, "%productid%", Lit)
    End Function

End Module
