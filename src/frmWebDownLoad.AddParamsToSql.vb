Option Strict Off
Option Explicit On
Imports ADODB
Imports System.Web
Imports System.IO
Imports Newtonsoft.Json
Imports System.Data.SqlClient

Partial Friend Class frmWebDownLoad
	Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Appends a filter for the current store to pTheSQL and leaves pSep as " AND " once a
    ''' condition is written. It returns True on success; a failed map lookup or validation exits
    ''' early with the default False. Example: pSep "", optLastID checked, txtLastOrderID "500", the
    ''' other order boxes empty, DBNameOrderID "OrderID" and pTheSQL "SELECT * FROM Orders" with no
    ''' WHERE. The result is "SELECT * FROM Orders  WHERE OrderID&gt; 500 ".
    ''' </summary>
    Function AddParmsToSQL(ByRef pTheSQL As String, ByRef pSep As String) As Boolean
        Dim ndx As Short
        Dim Ndx2 As Short
        Dim FSpot As Short
        Dim LSpot As Short
        Dim fn2 As Short
        Dim SQL As String
        Dim t, x As Object
        Dim PSt As String

        Dim MainFrm As frmMain = frmMain
        On Error GoTo err_Renamed
        SQL = ""

        fnDebug("Add Parms to SQL entered " & SQL, 5, False, True, True, False, False, 100000, 10000000)

        'get labels for this store if there is anyz

        WhereAT = "Before Get from Array "
        GetURLKWsfromArray()
        WhereAT = "after Get from Array "

        ' With no filter chosen, the function returns True before any map lookups and leaves
        ' pTheSQL and pSep unchanged. A store with no column mappings can still download
        ' everything.
        If optNoParms(ThisStoreNdx).Checked Then
            AddParmsToSQL = True
            Exit Function
        End If
        ' Three program names are tried in turn for the order date column, and the first one
        ' GetOthMapNm finds fills DBNameOrderDate. If none is found, the user is told and the
        ' function returns False.
        If Not GetOthMapNm(PgmNamesAR(pgmFDBOrderDate), PgmMapNmAR, othMapNmAR, fn2, DBNameOrderDate, False) Then
            If Not GetOthMapNm(PgmNamesAR(pgmFOrderDate), PgmMapNmAR, othMapNmAR, fn2, DBNameOrderDate, False) Then
                If Not GetOthMapNm(PgmNamesAR(pgmFTrnsDate), PgmMapNmAR, othMapNmAR, fn2, DBNameOrderDate, False) Then
                    Msg = "Map name for Order date was not found, cannot reset"
                    DoErrorsNoReturn(Msg, "INFO" & vbTab & Msg, "Click YES to continue, NO to terminate", vbYesNo, vbNo, False, False, True, vbOK, True, Nothing)
                    Exit Function
                End If
            End If
        End If
        ' The same fallback chain fills DBNameOrderIDNm, trying the DB order ID, the order ID and
        ' then the document number.
        If Not GetOthMapNm(PgmNamesAR(pgmFDBOrderID), PgmMapNmAR, othMapNmAR, fn2, DBNameOrderIDNm, False) Then
            If Not GetOthMapNm(PgmNamesAR(pgmFOrderID), PgmMapNmAR, othMapNmAR, fn2, DBNameOrderIDNm, False) Then
                If Not GetOthMapNm(PgmNamesAR(pgmFDocNum), PgmMapNmAR, othMapNmAR, fn2, DBNameOrderIDNm, False) Then
                    Msg = "Map name for OrderID was not found, cannot reset"
                    DoErrorsNoReturn(Msg, "INFO" & vbTab & Msg, "Click YES to continue, NO to terminate", vbYesNo, vbNo, False, False, True, vbOK, True, Nothing)
                    Exit Function
                End If
            End If
        End If
        ' The result of this lookup is ignored. Whether DBNameOrderNo is still empty is what
        ' triggers the document number fallback below.
        If Not GetOthMapNm(PgmNamesAR(pgmFDBOrderNo), PgmMapNmAR, othMapNmAR, fn2, DBNameOrderNo, False) Then
        End If
        If DBNameOrderNo = "" Then
            If Not GetOthMapNm(PgmNamesAR(pgmFDocNum), PgmMapNmAR, othMapNmAR, fn2, DBNameOrderNo, False) Then
                If Not GetOthMapNm(PgmNamesAR(pgmFDocNum), PgmMapNmAR, othMapNmAR, fn2, DBNameOrderIDNm, False) Then
                    Msg = "Map name for OrderID was not found, cannot reset"
                    DoErrorsNoReturn(Msg, "INFO" & vbTab & Msg, "Click YES to continue, NO to terminate", vbYesNo, vbNo, False, False, True, vbOK, True, Nothing)
                    Exit Function
                End If
            End If
        End If
        ' The order ID name looked up above is used when found. Then whichever of the order ID and
        ' order number names is known is copied into the empty one, so either option family can use it.
        If DBNameOrderIDNm <> "" Then
            DBNameOrderID = DBNameOrderIDNm
        End If
        If DBNameOrderID = "" Then
            DBNameOrderID = DBNameOrderNo
        End If
        If DBNameOrderNo = "" Then
            DBNameOrderNo = DBNameOrderID
        End If
        If DBNameOrderNo = "" Then  'if cant use one, use the other
            DBNameOrderNo = DBNameOrderID
        End If
        'validate the parms
        WhereAT = "Before opts check "
        ' Only the column that the checked option actually needs is required. A missing date name
        ' blocks the date options but not the ID options.
        If optLastOrderDate(ThisStoreNdx).Checked Or optDateRange(ThisStoreNdx).Checked Then
            WhereAT = "opt Last Order Date  or  Date Range"
            If DBNameOrderDate = "" Then
                msg = "Order Date name missing"
                DoErrorsNoReturn(msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & msg, "Click YES to continue, NO to terminate", vbYesNo, vbNo, False, False, True, vbOK, True, Nothing)
                Exit Function
            End If
        ElseIf optIDRange(ThisStoreNdx).Checked Or optLastID(ThisStoreNdx).Checked Then
            WhereAT = "opt ID Range  or  Last ID"
            If DBNameOrderID = "" Then
                msg = "Order ID name missing"
                DoErrorsNoReturn(msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & msg, "Click YES to continue, NO to terminate", vbYesNo, vbNo, False, False, True, vbOK, True, Nothing)
                Exit Function
            End If
        ElseIf optOrderRange(ThisStoreNdx).Checked Or optLastOrder(ThisStoreNdx).Checked Then
            WhereAT = "opt Order Range Range  or  Last Order"
            If DBNameOrderNo = "" Then
                Msg = "Map name for OrderID was not found, cannot reset"
                DoErrorsNoReturn(Msg, "INFO" & vbTab & Msg, "Click YES to continue, NO to terminate", vbYesNo, vbNo, False, False, True, vbOK, True, Nothing)
                Exit Function
            End If
        End If
        WhereAT = "after opts "

        Dim cvtaccess As Boolean
        Dim cvtDT As Boolean
        Dim DB As String
        Dim StE As String
        Dim MDT As String

        cvtaccess = False
        cvtDT = False

        t = ""
        ' The database type comes from the map. For "ACCESS", dates are wrapped as cdate('...')
        ' instead of plain quotes, and order values are not forced into quotes (see ShoNum below).
        If Not GetOthMapNm(PgmNamesAR(pgmFDBType), PgmMapNmAR, othMapNmAR, fn2, t, False) Then
        End If
        If UCase(t) = "ACCESS" Then cvtaccess = True
        DB = "'"
        StE = "'"
        MDT = ""
        ' A transaction date option of "DT" makes MDT " 23:59:59". That is appended only after the
        ' converted To date of a date range, so the upper bound takes in the rest of that day.
        t = GetOptIfThere(pgmFTrnsDate)
        If UCase(t) = "DT" Then cvtDT = True
        If cvtaccess Then
            DB = "cdate('"
            StE = "') "
        End If
        If cvtDT Then
            MDT = " 23:59:59"
        End If


        'build the SQL based on the opt selected
        Dim ShoNum As String

        ShoNum = "'"

        WhereAT = "Select By Date Setups"
        ' The first non-empty order box decides quoting. If it is numeric, or the database is
        ' Access, ShoNum is "" and OrderValueLiteral quotes each value only when it is not
        ' numeric. Otherwise every value is quoted. Example: a first value of "ABC12" gives ShoNum
        ' "'", so a To value of 1000 becomes '1000'.
        t = txtLastOrder(ThisStoreNdx).Text
        If t = "" Then
            t = txtFromOrder(ThisStoreNdx).Text
        End If
        If t = "" Then
            t = txtToOrder(ThisStoreNdx).Text
        End If
        If t = "" Then
            t = txtFromOrderID(ThisStoreNdx).Text
        End If
        If t = "" Then
            t = txtToOrderID(ThisStoreNdx).Text
        End If
        If t = "" Then
            t = txtLastOrder(ThisStoreNdx).Text
        End If
        If t = "" Then
            t = txtLastOrderID(ThisStoreNdx).Text
        End If

        If IsNumeric(t) Or cvtaccess Then
            ShoNum = ""
        End If

        WhereAT = "11111 "
        B = optOrderRange(ThisStoreNdx).Checked
        'want to change date to datetime if value in this field includes the word "Convert"
        PSt = DBNameOrderDate
        ' A date name containing CONVERT is treated as an expression. The quote or cdate wrappers
        ' become spaces, so the converted date is inserted without them.
        If DBNameOrderDate <> "" Then
            If InStr(UCase(PSt), "CONVERT") > 0 Then
                DB = " "
                StE = " "
            End If
        End If
        WhereAT = "aptosql, 2222 "
        ' All order number and ID options compare against DBNameOrderID. This branch passes ""
        ' rather than ShoNum, so the last order value is quoted only when it is not numeric.
        If Len(txtLastOrder(ThisStoreNdx).Text) > 0 And optLastOrder(ThisStoreNdx).Checked Then
            WhereAT = "aptosql, 22222AAA "
            SQL = SQL & pSep & DBNameOrderID & " > " & OrderValueLiteral(txtLastOrder(ThisStoreNdx).Text, "")
            pSep = " AND "
        ElseIf optOrderRange(ThisStoreNdx).Checked Then
            WhereAT = "aptosql, 22222BBB "
            If Len(txtFromOrder(ThisStoreNdx).Text) > 0 Then
                SQL = SQL & pSep & DBNameOrderID & " >= " & OrderValueLiteral(txtFromOrder(ThisStoreNdx).Text, ShoNum) & " "
                pSep = " AND "
            End If
            If Len(txtToOrder(ThisStoreNdx).Text) > 0 Then
                SQL = SQL & pSep & DBNameOrderID & " <= " & OrderValueLiteral(txtToOrder(ThisStoreNdx).Text, ShoNum) & " "
                pSep = " AND "
            End If
        ElseIf optLastOrder(ThisStoreNdx).Checked Then
            WhereAT = "aptosql, 22222DDD "
            If txtLastOrder(ThisStoreNdx).Text <> "" Then
                SQL = SQL & pSep & DBNameOrderID & " >= " & OrderValueLiteral(txtLastOrder(ThisStoreNdx).Text, ShoNum) & " "
            End If
            pSep = " AND "
        ElseIf optIDRange(ThisStoreNdx).Checked Then
            WhereAT = "aptosql, 22222EEEE "
            ' Each bound of the ID range is optional. An empty box simply drops that side of the
            ' range.
            If txtFromOrderID(ThisStoreNdx).Text <> "" Then
                SQL = SQL & pSep & DBNameOrderID & ">= " & OrderValueLiteral(txtFromOrderID(ThisStoreNdx).Text, ShoNum) & " "
            End If
            pSep = " AND "
            If txtToOrderID(ThisStoreNdx).Text <> "" Then
                SQL = SQL & pSep & DBNameOrderID & "<= " & OrderValueLiteral(txtToOrderID(ThisStoreNdx).Text, ShoNum) & " "
            End If
        ElseIf optLastID(ThisStoreNdx).Checked Then
            WhereAT = "aptosql, 22222FFFF "
            If txtLastOrderID(ThisStoreNdx).Text <> "" Then
                SQL = SQL & pSep & DBNameOrderID & "> " & OrderValueLiteral(txtLastOrderID(ThisStoreNdx).Text, ShoNum) & " "
            End If
            pSep = " AND "
        ElseIf optLastOrderDate(ThisStoreNdx).Checked Then
            WhereAT = "aptosql, Last ORder Date "
            ' The date from one picker and the time from another are joined as text and parsed
            ' back with CDate, so the condition is strictly later than that moment.
            x = dtpFromLast(ThisStoreNdx).Value.ToShortDateString() & " " & Format(dtpFromLastTime(ThisStoreNdx).Value, "HH:mm:ss")
            t = ConvertToStoreDateTime(CDate(x), "", "", True)
            SQL = SQL & pSep & PSt & " > " & DB & t & StE
            pSep = " AND "
        ElseIf optDateRange(ThisStoreNdx).Checked Then
            WhereAT = "aptosql, Date Range"
            ' Both bounds of the date range are inclusive, and each is passed through
            ' ConvertToStoreDateTime before being wrapped in DB and StE.
            t = ConvertToStoreDateTime(dtpFrom(ThisStoreNdx).Value, "", "", True)
            SQL = SQL & pSep & PSt & " >= " & DB & t & StE
            pSep = " AND "
            t = ConvertToStoreDateTime(dtpTo(ThisStoreNdx).Value, "", "", True)
            SQL = SQL & pSep & PSt & " <= " & DB & t & MDT & StE
            fn2 = fn2
        End If
        WhereAT = "aptosql, After 333333 "
        ' If the caller passed pSep as " AND ", the first condition starts with it. That prefix is
        ' stripped so the clause can be joined below.
        If Strings.Left(SQL, 5) = " AND " Then
            SQL = Mid(SQL, 6)
        End If
        If SQL <> "" Then
            ' The search for an existing WHERE is case-insensitive and needs spaces around the
            ' word. The new conditions then start a WHERE clause or are ANDed onto the caller's
            ' one.
            If InStr(UCase(pTheSQL), " WHERE ") = 0 Then
                SQL = " WHERE " & SQL
            Else
                SQL = " AND " & SQL
            End If
            pTheSQL = pTheSQL & " " & SQL
        End If

        fnDebug("Add Parms to SQL Exit " & SQL, 5, False, True, True, False, False, 100000, 10000000)

        AddParmsToSQL = True

        Exit Function
' On error 70 the user is told the output file is held by another process. If retB is Yes
' afterwards, Resume retries the statement that failed.
err_Renamed:
        Ern = Err.Number
        Erd = Err.Description
        Msg = Me.Name & "Add Parms To SQL=" & CStr(Ern) & " " & Erd & " " & WhereAT
        If Ern = 70 Then
            Msg = "Output file is being held by another process. Please free it then hit Yes." & vbCrLf & Msg & vbCrLf & Fn & vbCrLf
            DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", vbYesNoCancel, vbNo, True, False, True, vbOK, True, Nothing)
            If retB = MsgBoxResult.Yes Then
                Resume
            End If
        Else
            ' When MyTesting is set, execution stops in the debugger and then retries the failing
            ' statement instead of reporting it.
            If MyTesting Then
                Stop
                Resume
            End If
            DoErrorsNoReturnStd(Msg, "CRITICAL", "Click YES to continue, NO to terminate", vbYesNo, vbNo, False, False, True, vbOK, True, Nothing)
            MainFrm = Nothing
        End If
    End Function

    ''' <summary>
    ''' Builds an order value for the SQL text with single quotes doubled. An empty pQuote is
    ''' replaced by a quote for non-numeric values. Examples: O'Neil with "" gives 'O''Neil', 42
    ''' with "" gives 42, and 42 with "'" gives '42'.
    ''' </summary>
    Private Function OrderValueLiteral(ByVal pValue As String, ByVal pQuote As String) As String
        If pQuote = "" And Not IsNumeric(pValue) Then
            pQuote = "'"
        End If
        Return pQuote & pValue.Replace("'", "''") & pQuote
    End Function

End Class
