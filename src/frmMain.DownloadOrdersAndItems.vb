Imports Microsoft.VisualBasic.Compatibility.VB6
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Friend Class frmMain
    Inherits Form

    Public lblLastOrder As List(Of Label)

    ''' <summary>
    ''' Pre-selects a default in each custom-field combo on FormCustomFlds, then shows that form
    ''' modally. X indexes the name arrays in step with the combo order, so combo 0 pairs with
    ''' CustomFldNames4ItemsCboAR(0).
    ''' </summary>
    Private Sub DoCustomFlds()
        WhereAT = "Do Custom Flds"
        Dim X As Short
        Dim J, i As Object


        X = 0

        For Each CBO In FormCustomFlds.cboCFItems


            ' A combo whose field name is empty is skipped, but X still advances at NextItemsCbo
            ' so later combos stay aligned with their names.
            If Len(CustomFldNames4ItemsCboAR(X)) <> 0 Then
                ' Every default value is tried against every combo entry, ignoring case. The first
                ' match wins and the GoTo leaves both loops, so a later matching value never
                ' overrides it.
                For J = 0 To UBound(CustomFldValues4ItemsCboAR)

                    For i = 0 To CBO.Items.Count - 1
                        If Len(CustomFldValues4ItemsCboAR(J)) > 0 AndAlso UCase(CustomFldValues4ItemsCboAR(J)) = UCase(CBO.Items.Item(i)) Then
                            CBO.SelectedIndex = i  ' default value
                            GoTo NextItemsCbo
                        End If
                    Next
                Next
            End If
NextItemsCbo:
            X = X + 1
        Next


        X = 0
        ' Same matching for the customer combos, with X restarted so it indexes the customer name
        ' array from 0.
        For Each CBO In FormCustomFlds.cboCFCustomers


            If Len(CustomFldNames4CustomersCboAR(X)) <> 0 Then
                For J = 0 To UBound(CustomFldValues4CustomersCboAR)

                    For i = 0 To CBO.Items.Count - 1
                        If Len(CustomFldValues4CustomersCboAR(J)) > 0 AndAlso UCase(CustomFldValues4CustomersCboAR(J)) = UCase(CBO.Items(i).ToString) Then
                            CBO.SelectedIndex = i  ' default value
                            GoTo NextCustomersCbo
                        End If
                    Next
                Next
            End If
NextCustomersCbo:
            X = X + 1
        Next
        ' Shown only after both combo sets have their defaults, so the user sees the pre-selected
        ' values.
        FormCustomFlds.ShowDialog()
    End Sub

    ''' <summary>
    ''' Handles the current import record as an item: it clears the department and item lookup,
    ''' reads and normalises the UPC, updates the status line, then updates or adds the item. It
    ''' returns False on failure, on a requested stop or after an error.
    ''' </summary>
    Function DoDownloadItems() As Boolean
        On Error GoTo errorhandler

        fnDebug("Do Download Items ", 5, False, True, True, False, False, 100000, 10000000)
        ' While the Channel Advisor linker runs an interface, its item records go to Channel Advisor
        ' instead of QBPOS.
        If ThisChannelOtherNdx >= 0 Then Return frmChannelAdvisorLinker.CALinkerLoadItem()

        DepartmentName = ""
        DepartmentCode = ""
        DepartmentListID = ""

        Dim RC As Object
        Dim SelListID As String

        ' Index 0 with both flags False resets the item lookup. SelListID comes back through the
        ' ByRef argument, and the description is read only when no list ID was found.
        RC = GetInvItem(0, False, False, SelListID)    ' reset


        If Len(SelListID) = 0 Then GetDesc(0)

        GetFldIfThere(UPC, pgmFUPC, False, 0, False, Nothing, True)
        UPC = CheckUPC(UPC, "")

        ' & binds looser than -, so InCnt - 1 is computed first; with InCnt = 5 the label reads
        ' "Doing Rec #4". Counter slots 0, 1, 5 and 6 hold errors, warnings, added items and
        ' changed items.
        lblMsg.Text = "Doing Rec #" & InCnt - 1 & ", Errs=" & TheCountsAR(0) & ", Warnings=" & TheCountsAR(1) & ", Added Items=" & TheCountsAR(5) & ", Changed Items=" & TheCountsAR(6) & ", Item=" & Item

        ' An item that QBPOS lacks makes CheckAndUpdateItems return False with no index, as it
        ' does on an order line; only a cancel (retB = 2) ends the download.
        If CheckAndUpdateItems(0, "") = False AndAlso retB = 2 Then Return False

        ' A negative ThisItemNdx means CheckAndUpdateItems found no existing item, so it is added
        ' here.
        If ThisItemNdx < 0 Then
            If PreAddTheItem("", "", "") = False Then
                ' retB = 2 is the stop signal shared with the other download routines, and this
                ' exit returns the default False. Any other PreAddTheItem failure falls through
                ' and still returns True.
                If retB = 2 Then  '  stop asked for
                    Exit Function
                End If
            End If
            SkipSPLs = False
        End If


        Return True

errorhandler:

        Ern = Err.Number
        Erd = Err.Description
        Msg = "DO Download Items err=" & Ern & " " & Erd

        If MyTesting Then
            Stop
            Resume
        End If

        ' The handler does not Resume outside testing, so the function ends with its default False
        ' after the message.
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    End Function
    ''' <summary>
    ''' Names the web-download tabs after the store tabs and fixes ThisStoreNdx to the selected
    ''' interface. It returns True when a store is chosen and exits without a value when none is.
    ''' </summary>
    Function DoStoreTabs()

        Dim J, X, i, k, CartNdx As Short
        Dim str, strb7, strb72 As String
        str = "" : strb7 = "" : strb72 = ""

        If thisPV >= 7 Then

            For i = 0 To CShort(cboStoreCurrent.Items.Count - 1)

                str = Support.GetItemString(cboStoreCurrent, i)    ' this ID# - Store name
                sAR = Split(str, ".", , CompareMethod.Binary)
                k = UBound(sAR) : strb7 = str
                If k > 1 Then strb7 = sAR(k - 1)

                ' The tab caption is taken from the main tab page at offset TabWebEn. For store i
                ' = 0 the web tab reads "<caption> (1)".
                strb7 = SSTab1.TabPages.Item(CShort(i + TabWebEn)).Text

                frmWebDownLoad.ssTabWebs.TabPages.Item(i).Text = strb7 & " (" & i + 1 & ")"

            Next

            CartNdx = CShort(cboStoreCurrent.SelectedIndex)

            ' With only one configured interface it is used even when nothing is selected.
            If cboStoreCurrent.Items.Count = 1 Then CartNdx = 0

            ' No selection sends the user back to tab 0 with focus on the interface combo.
            If CartNdx < 0 Then
                MyMsgBox("Please select Interface to download", Nothing, "", Nothing, Nothing, Nothing)
                SSTab1.SelectedIndex = 0
                cboStoreCurrent.Focus() : Exit Function
            End If
            ThisStoreNdx = CartNdx

        Else
            str = Support.GetItemString(cboStoreCurrent, 0)     ' this ID# - Store name
            sAR = Split(str, ".", , CompareMethod.Binary)
            k = UBound(sAR) : strb7 = str
            If k > 1 Then strb7 = sAR(1)

        End If

        Return True

    End Function

    ''' <summary>
    ''' Runs one download for the selected interface. It resets the per-run counters, sets up the
    ''' store and temporary options, then calls DoDownload and returns its result.
    ''' </summary>
    Function DoCmdDownload() As Boolean
        Dim I, J, i9, K, RC, B7 As Short
        Dim OD, OD2 As String, Str As String
        Dim rB As Boolean
        On Error GoTo errorhandler
        retB = 0

        fnDebug("do cmd Download entered ", 5, False, True, True, False, False, 100000, 10000000)
        ' ReDim gives 51 counter slots (0 to 50) and 6 amount slots, all zero, so each run starts
        ' its counts fresh.
        ReDim TheCountsAR(50)
        ReDim TheAmtsAR(5)
        ThisStoreNdx = CShort(cboStoreCurrent.SelectedIndex)

        ' MainComplete False means the program is quitting, so nothing runs and the result is
        ' False.
        If MainComplete = False Then
            Exit Function ' quitting 
        End If
        txtResumeRecNo.Text = ""

        LogAllCtls(Nothing, "")

        ' DoStoreTabs can replace ThisStoreNdx, for example with 0 when only one interface exists,
        ' so it runs before the cart index is read.
        If Not DoStoreTabs() Then GoTo AllDone

        If SetUpOptTempFromOpts() = False Then GoTo AllDone

        If ThisStoreNdx > -1 Then
            ' ThisCartNdx is the cart type chosen for this store, read from its own combo in the
            ' cboCart list.
            ThisCartNdx = CShort(cboCart.Item(ThisStoreNdx).SelectedIndex)

            rB = DoDownload()

            If rB = False AndAlso retB = 2 Then
                GoTo AllDone
            End If

            ' retB is cleared so a stop or answer from this run does not carry into the next one.
            retB = 0

        End If

AllDone:
        Return rB


errorhandler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Cmd Download Err=" & Ern & " " & Erd

        If MyTesting = True Then
            Stop
            Resume
        End If

        DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

    End Function

    ''' <summary>
    ''' Opens the POS connection if needed, loads the order SQL, then sends the work to the ODBC,
    ''' osCommerce or common download path. Imported files go to PreDoIt, and the last-order label
    ''' is refreshed at the end.
    ''' </summary>
    Function DoDownload() As Boolean
        On Error GoTo errorhandler

        Dim I, J, K, CartNdx As Integer
        Dim Str As String
        Dim IsOsC As Boolean

        fnDebug("Do Download Entered ", 5, False, True, True, False, False, 100000, 10000000)


        TheSQLString = ""
        retB = 0

        If QBPOSOpened = False Then
            If DoQBOpen() = False Then GoTo AllDone
        End If
        ' These cached special-item IDs, descriptions and returns are cleared so values from a
        ' previous run are not reused.
        TheItemHandlingListID = ""
        TheItemDiscountListID = ""
        TheItemOtherListID = ""
        TheItemFeesListID = ""
        TheItemTaxListID = ""
        TheItemTaxDesc = ""
        TheItemAnotherListId = ""
        TheItemOtherDesc = ""
        TheItemAnotherDesc = ""
        TheItemTaxRet = Nothing
        TheItemOtherRet = Nothing
        TheItemAnotherRet = Nothing

        If CheckRequirements("") = False Then GoTo AllDone

        lblMsg.Text = "Invoking Download"

        TheSQLString = GetSQLOrderSelect()

        ' The SQL file may hold several statements separated by ";". For "SELECT a; SELECT b;" the
        ' split gives "SELECT a", "SELECT b" and "", and the trailing empty one is dropped below.
        TheSQLSelectOrdersAR = Split(TheSQLString, ";")
        k = UBound(TheSQLSelectOrdersAR)
        For i = 0 To k
            TheSQLSelectOrdersAR(i) = Trim(TheSQLSelectOrdersAR(i))
        Next

        If TheSQLSelectOrdersAR(UBound(TheSQLSelectOrdersAR)) = "" Then
            ReDim Preserve TheSQLSelectOrdersAR(UBound(TheSQLSelectOrdersAR) - 1)
        End If


        lblMsg.Text = "Doing download for Interface " & cboStoreCurrent.Text
        lblMsg.Refresh()
        ' Returns False at once when the cart type ends in {Email} or {File}, or is Yahoo or
        ' Amazon. Kyozou{File} is also named explicitly.
        If Not (Strings.Right(cboCart(ThisStoreNdx).Text, Len("{Email}")) <> "{Email}" AndAlso _
                Strings.Right(cboCart(ThisStoreNdx).Text, Len("{File}")) <> "{File}" AndAlso _
                    cboCart(ThisStoreNdx).Text <> "Yahoo" AndAlso _
                        cboCart(ThisStoreNdx).Text <> "Amazon") OrElse cboCart(ThisStoreNdx).Text = "Kyozou{File}" Then

            Return False   ' All done 
        End If
        ' ODBC interfaces return True after the download and import unless a stop (retB = 2) was
        ' requested. bDownloadItemsOnly is cleared when the import fails.
        If Strings.Right(cboCart(ThisStoreNdx).Text, Len("{ODBC}")) = "{ODBC}" Then
            If DownloadCommon(cboCart(ThisStoreNdx).Text) = False Then
                If retB = 2 Then
                    GoTo AllDone ' exit now
                End If
            End If

            If Len(FileToImport) > 0 Then
                If PreDoIt(FileToImport, "") = False Then
                    bDownloadItemsOnly = False
                    If retB = 2 Then
                        Return False
                    End If

                    Return True
                End If
            End If

            Return True
        End If

        If cboCart(ThisStoreNdx).Text = "osCommerce" Then

            Str = UCase(txtBaseURL(ThisStoreNdx).Text)
            If Len(Str) = 0 Then

                Msg = "Base URL is blank"
                fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)
                DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                FileToImport = ""
                Return False
            End If

            If Strings.Left(Str, Len("HTTP:")) <> "HTTP:" AndAlso Strings.Left(Str, Len("HTTPS:")) <> "HTTPS:" Then
                txtBaseURL(ThisStoreNdx).Text = "http://" & txtBaseURL(ThisStoreNdx).Text
            End If

            osCommerceDownload()
            If Len(FileToImport) > 0 Then
                If PreDoIt(FileToImport, "") = False Then
                    If retB = 2 Then
                        GoTo AllDone ' stop now
                    End If

                End If
            End If
            ' IsOsC becomes True only on paths that did not jump to AllDone, so a requested stop
            ' makes the function return False.
            IsOsC = True

        Else
            If DownloadCommon(cboCart(ThisStoreNdx).Text) = False Then
                If retB = 2 Then
                    GoTo AllDone ' stop now
                End If

            End If

            If Len(FileToImport) > 0 Then
                If PreDoIt(FileToImport, "") = False Then
                    If retB = 2 Then
                        GoTo AllDone ' stop now
                    End If
                End If
            End If

            IsOsC = True
        End If

        ' Copies this store's last-order caption into the shared label shown for the current
        ' interface.
        If ThisStoreNdx > -1 Then
            Str = lblLastOrder.Item(ThisStoreNdx).Text
            lblLastOrderThisStore.Text = lblLastOrder.Item(ThisStoreNdx).Text
            lblLastOrderThisStore.Text = lblLastOrder.Item(ThisStoreNdx).Text
        End If
        fnDebug("Do Downloaded Exit ", 5, False, True, True, False, False, 100000, 10000000)
        IsOsC = True

AllDone:

        fnDebug("Do Downloaded Exit " & IsOsC, 5, False, True, True, False, False, 100000, 10000000)

        Return IsOsC

errorhandler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Download Err=" & Ern & " " & Erd & " " & WhereAT

        ' Outside testing the error is reported, and the function ends returning False.
        If MyTesting Then
            Stop
            Resume
        End If
        DoErrorsNoReturnCancelStop(Msg, "CRITICAL" & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

    End Function

    ''' <summary>
    ''' Returns the order-select SQL for the current store. It is read only when the cart path
    ''' starts with "FILE:" (any case); otherwise the result is empty. Failures are described in
    ''' pOutReason.
    ''' </summary>
    Function GetSQLOrderSelect(Optional ByRef pOutReason As String = "") As String
        On Error GoTo errorhandler
        Dim I, J, i9, RC As Short
        Dim OD, OD2 As String
        Dim ckPath, path, Str As String
        Dim SQLRead As String, n As Short

        pOutReason = ""
        ckPath = ""
        SQLRead = ""

        ckPath = txtCartPath.Item(ThisStoreNdx).Text
        If UCase(Strings.Left(txtCartPath.Item(ThisStoreNdx).Text, Len("FILE:"))) = "FILE:" Then
            path = Mid(txtCartPath.Item(ThisStoreNdx).Text, Len("FILE:") + 1)
            sAR = Split(path, "\")
            sarCnt = UBound(sAR)
            ' A name without a backslash is taken from SQLPath, so "FILE:orders.sql" becomes
            ' SQLPath & "orders.sql".
            If sarCnt = 0 Then path = SQLPath & path
            If My.Computer.FileSystem.FileExists(path) = False Then
                Msg = "Cart Path/SQL file " & path & " does not exists"
                DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
                ' A missing file moves to this store's web tab and focuses its cart path, then
                ' exits with no SQL.
                SSTab1.SelectedIndex = CShort(TabWebEn + ThisStoreNdx)
                txtCartPath.Item(ThisStoreNdx).Focus()
                Exit Function
            End If

            ' File number 1 is closed first so a handle left open on that number cannot block the
            ' open.
            FileClose(1)
            FileOpen(1, path, OpenMode.Input)
            Do While Not EOF(1)
                ckPath = LineInput(1)
                ' Each line is re-joined with CRLF so the statement text keeps its original line
                ' breaks.
                SQLRead = SQLRead & ckPath & vbCrLf
            Loop
            FileClose(1)

            ' Placeholders in the SQL are replaced after the whole file is read.
            SQLRead = SQLReplacements(SQLRead, Nothing)

        End If
AfterRead:

        fnDebug("Get SQL Order Select, FunRC = " & SQLRead & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000)

        GetSQLOrderSelect = SQLRead

        Exit Function

errorhandler:

        Ern = Err.Number
        Erd = Err.Description
        pOutReason = "Get SQL Order Select Err=" & Ern & " " & Erd


        ' Error 70 is the runtime's permission-denied error. Answering Yes retries the failing
        ' statement; any other answer jumps to AfterRead, which returns whatever SQL was read so
        ' far.
        If Ern = 70 Then
            Msg = "Output file is being held by another process. Please free it then hit Yes." & vbCrLf & Msg & vbCrLf & Fn & vbCrLf
            DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
            If retB = MsgBoxResult.Yes Then
                Resume
            End If
            Resume AfterRead

        End If

        If MyTesting Then
            Stop
            Resume
        End If

        DoErrorsNoReturnStd(pOutReason, "CRITICAL", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        ' After a general error the partly built SQLRead is still returned, and pOutReason carries
        ' the error text.
        Resume AfterRead

    End Function

End Class
