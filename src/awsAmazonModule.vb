Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports VelmeLor.QBPOSCommon
Imports VelmeLor.ErrorLogHandling

''' <summary>
''' Module-level fields carry state from call to call. AmazonProcessSettlementRpt fills the totals
''' and arrays, and AmazonNewSettlementProcessSetMixed reads them later, so
''' AmazonNewSettlementProcess runs the report reader first. The download path shares only TimerCnt
''' and the AmazonClass instance with the rest of the module.
''' </summary>
Module awsAmazonModule
    Public Const AmazonClassMinLevel = "1.0.1.9"
    ''' <summary>
    ''' File name of the support module. It is looked for both in its install folder and in the
    ''' program folder, where the housekeeper can copy it.
    ''' </summary>
    Public Const AmazonAPIModule = "LorveTorAmazonSupportClass.dll"
    ''' <summary>
    ''' Install folder name under the program files path. It is joined with AmazonAPIModule to find
    ''' the installed copy of the module.
    ''' </summary>
    Public Const AmazonAPIMSIPath = "LorveTor Amazon Support"

    ''' <summary>
    ''' Padded form of AmazonClassMinLevel. AmazonAPIHouseKeeper rebuilds it on every call and
    ''' compares it as a string with the padded installed version.
    ''' </summary>
    Dim MinLevel4 As String = ""
    ''' <summary>
    ''' Second instance of the support class. It is not read in this module.
    ''' </summary>
    Dim AmazonSupportCL As New LorveTorAmazonSupportClass.AmazonClass
    ''' <summary>
    ''' Carries the marketplace ID, the merchant ID and the argument string into AmazonDoFunction.
    ''' AmazonAPIHouseKeeper replaces it with a fresh instance.
    ''' </summary>
    Dim AmazonClass As New LorveTorAmazonSupportClass.AmazonClass

    ''' <summary>
    ''' Header position of the fulfillment-id column. It stays -99 until the header row is parsed,
    ''' and Array.IndexOf leaves -1 if the column is absent.
    ''' </summary>
    Dim SettlementFulfillmentIDCol As Short = -99

    ''' <summary>
    ''' Tick count shown by AmazonDownloadTimerCallBack. AmazonAPIGet sets it to zero just before it
    ''' starts a download.
    ''' </summary>
    Dim TimerCnt As Integer = 0

    ''' <summary>
    ''' Number of per-row detail entries the report reader has written into the AmzDetail arrays,
    ''' which is also the next free slot.
    ''' </summary>
    Dim AmzDetNdx As Integer = 0
    ''' <summary>
    ''' Number of summary entries written by AMZDetUp. Summaries reuse the AmzDetail arrays from
    ''' slot 0, so building them overwrites the per-row detail from the report.
    ''' </summary>
    Dim AmzSumNdx As Integer = 0
    ''' <summary>
    ''' The AmzDetail arrays run in parallel: slot n of each holds the description, amount, order
    ''' ID, account, payee name and type of one entry, so a resize must treat them alike to keep
    ''' slots aligned.
    ''' </summary>
    Dim AmzDetailDescAR() As String
    Dim AmzDetailAmtDBLAR() As Double
    Dim AmzDetailOrdIDAR() As String
    Dim AmzDetailAccntAR() As String
    Dim AmzDetailNameAR() As String
    Dim AmzDetailTypeAR() As String
    ''' <summary>
    ''' Header positions of total-amount and the order ID column. Both are -3 until a header row has
    ''' been parsed.
    ''' </summary>
    Dim SettlementTotalAmtCol As Short = -3
    Dim SettlementOrderIdCol As Short = -3

    Dim AmzSummDescAR() As String
    Dim AmzSummAmtDBLAR() As Double
    Dim AmzSummOrdIDAR() As String
    Dim AmzSummAccntAR() As String
    Dim AmzSummNameAR() As String
    Dim AmzSummTypeAR() As String

    ''' <summary>
    ''' Parallel arrays of distinct fee descriptions and their summed amounts. FeesTypesNdx counts
    ''' the filled slots; ThisFeesTypePtr is the slot the current row adds to, or negative when
    ''' there is none.
    ''' </summary>
    Dim FeesTypesAR() As String
    Dim FeesTypesNdx As Short = 0
    Dim FeesTypesAmtDblAR() As Double
    Dim FeesTypesPtr As Short = -4
    Dim ThisFeesTypePtr As Short = -4
    Dim FeesAmt As Double = 0, TotalAmt As Double = 0  'items which recd fees double entry posted
    ''' <summary>
    ''' Running totals of the current report by category. They are reset at the start of
    ''' AmazonProcessSettlementRpt and read later by the summary poster; all except AdjustmentsAmt
    ''' are re-rounded to cents after every addition.
    ''' </summary>
    Dim OrdersAmt As Double = 0
    Dim PromosAmt As Double = 0
    Dim AdjustmentsAmt As Double = 0
    Dim OtherFeesAmt As Double = 0
    ''' <summary>
    ''' Settlement deposit total, read from the total-amount column of the first data row.
    ''' </summary>
    Dim SettlemenDepositAmtDbl As Double = 0
    ''' <summary>
    ''' Count of distinct orders held in the two parallel arrays below. Slot n holds an order ID and
    ''' that order's fulfillment-id value.
    ''' </summary>
    Dim SettlementOrderNdx As Integer
    Dim SettlementOrderIDSAR() As String
    Dim SettlementFulfillmentIDAR() As String
    Dim AmaMerchantID As String

    ''' <summary>
    ''' Clears the sort combo on frmSettings, then sorts the collected fulfilment IDs. Array.Sort
    ''' with two arrays uses the first as keys and moves SettlementOrderIDSAR in step, so keys
    ''' {"b","a"} with orders {A,B} become {"a","b"} and {B,A}.
    ''' </summary>
    Private Function PrepSettlement() As Boolean
        Dim Ndx1 As Integer = 0, Msg As String = ""

        frmSettings.cboSort.Items.Clear()

        System.Array.Sort(SettlementFulfillmentIDAR, SettlementOrderIDSAR)
    End Function

    'FulFillmentID likely select as defined from June 2018  M
    Private Function ProcessSettlementOrderForDeposit(ByVal pFlds() As String, ByVal pOrderIDsAR() As String, ByVal pFulFillAR() As String,
                                             ByVal pFirst As Boolean, ByVal pLast As Boolean,
                                             Optional ByVal pJustDo As Boolean = False, Optional ByVal pDoQB As Boolean = False,
                                             Optional ByRef pOutReason As String = "") As Boolean

        ' Called once per new order in deposit mode. It sets pOutReason to "Not supported yet" and
        ' leaves through StandardEx returning False. The Static value survives between calls and
        ' is cleared on the last call or when pDoQB is set, so it spans one run of orders.
        Static LastJournalEntry As String = ""
        ' The global store index is saved here and restored at exit, so it is unchanged after the
        ' call whatever happens inside.
        Dim ThisStore As Short = ThisStoreNdx

        On Error GoTo Err_Renamed

        pOutReason = "Not supported yet"
        GoTo StandardEx

' Under MyTesting the handler stops in the debugger and Resume re-runs the failing statement.
' Otherwise the user is shown the error, split skipping is turned off and the message becomes
' pOutReason.
Err_Renamed:
        Ern = Err.Number
        Erd = Err.Description

        Msg = "AProcess Settlement Order For Deposit Err=" & Ern & " hex(" & Hex(Ern) & ") " & Erd
        If MyTesting Then
            Stop
            Resume
            Resume StandardEx
        End If

        DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", 3, vbNo,
                                   False, False, True, vbOK, True)
        SkipSPLs = False
        pOutReason = Msg
        ' retB 2 is the Cancel reply (vbCancel), so the status label records that the user
        ' cancelled.
        If retB = MsgBoxResult.Cancel Then frmMain.lblMsg.Text = "Operation Canceled Web Download (AMAMHF01759)"
        ' Resume StandardEx clears the error state, so the common exit code runs even after a
        ' failure.
        Resume StandardEx
StandardEx:
        ThisStoreNdx = ThisStore
        If pLast Or pDoQB Then
            LastJournalEntry = ""
        End If
        ' The exit log line records the result, the reason and the current StoreFeesNdx.
        fnDebug("Process Settlement Order For Deposit Exit " & ProcessSettlementOrderForDeposit & " " & pOutReason & " Cnt=" & StoreFeesNdx)
        Exit Function
    End Function
    ''' <summary>
    ''' Reads the tab-delimited report line by line. The header maps the columns, the first data row
    ''' gives the deposit total, and each row that passes the fulfilment and transaction-type
    ''' filters adds to the category totals, per-fee-type totals and detail arrays. It returns True
    ''' only after the whole file is read, and the totals stay in module fields.
    ''' </summary>
    Function AmazonProcessSettlementRpt(ByVal pFFn As String, Optional ByRef pOutReason As String = "") As Boolean
        'reads in Amazon Settlement data and produces a file which includes total and then each sub-item which adds upto to the total
        ' amount which is then ready to be double-entered into QuickBooks as check, a journal and eventually a deposit.

        Dim InFN As Integer, i As Integer, Ndx1 As Integer, bOuty As Boolean, bAmtType As Boolean
        Dim InStr As String, InStr2 As String, InRec As String
        Dim DepositID As String = "", InAcct As String = ""
        Dim bFirstOne As Boolean = True
        Dim bAnyJrnlOrSales As Boolean = False
        Dim InDesc As String = ""
        On Error GoTo Err_Renamed

        ' Each filter list can hold at most 101 values (index 0 to 100).
        Dim FilterDescAR(100) As String
        Dim FilterAcctAR(100) As String
        Dim A() As String, Fields() As String, D As Double
        i = 0
        ' Each filter entry may hold several comma-separated values, and empty pieces are dropped.
        ' For example, "X,,Y" keeps X and Y.
        For Each CBO In FormCartDefaults.cboCartAmazonFilterFulFil
            A = Split(CBO.Text, ",")
            For Ndx1 = 0 To A.Length - 1
                If A(Ndx1) <> "" Then
                    FilterDescAR(i) = A(Ndx1)
                    i = i + 1
                End If
            Next
        Next
        ' If no values were collected, i is 0 and the array is resized to -1, which makes it empty
        ' and turns that filter off later.
        ReDim Preserve FilterDescAR(i - 1)

        i = 0
        ' Same collection for transaction types. Rows whose type is not listed are skipped later.
        For Each CBO In FormCartDefaults.cboCartAmazonFilterTypes
            A = Split(CBO.Text, ",")
            For Ndx1 = 0 To A.Length - 1
                If A(Ndx1) <> "" Then
                    FilterAcctAR(i) = A(Ndx1)
                    i = i + 1
                End If
            Next
        Next
        ReDim Preserve FilterAcctAR(i - 1)

        retB = 0
        pOutReason = ""

        ' Totals are reset so that a second report in the same session starts from zero.
        FeesAmt = 0
        OtherFeesAmt = 0
        TotalAmt = 0
        OrdersAmt = 0
        PromosAmt = 0
        AdjustmentsAmt = 0

        ' The detail arrays start with 101 slots and grow by 100 as rows arrive.
        AmzDetNdx = 0
        ReDim AmzDetailDescAR(AmzDetNdx + 100)
        ReDim AmzDetailAmtDBLAR(AmzDetNdx + 100)
        ReDim AmzDetailOrdIDAR(AmzDetNdx + 100)
        ReDim AmzDetailAccntAR(AmzDetNdx + 100)
        ReDim AmzDetailNameAR(AmzDetNdx + 100)
        ReDim AmzDetailTypeAR(AmzDetNdx + 100)

        ' ThisFeesTypePtr of -99 means no current fee type. The fee type arrays start with 7
        ' slots.
        FeesTypesNdx = 0
        FeesTypesPtr = 0
        ThisFeesTypePtr = -99
        ReDim FeesTypesAR(FeesTypesNdx + 6)
        ReDim FeesTypesAmtDblAR(FeesTypesNdx + 6)

        TheFFN = pFFn
        ' If the file is missing, the user is told and the function returns False.
        If Not My.Computer.FileSystem.FileExists(TheFFN) Then
            pOutReason = "Amazon Settlement Report not found " & TheFFN
            DoErrorsNoReturn(pOutReason, "ERROR" & vbTab & pOutReason, "Click YES to continue, NO to terminate", 4, vbNo, False, False, True, vbOK, True)
            GoTo StandardEx
        End If

        D = 0
        InFN = FreeFile()

        InStr = "ItemFees"  'default to item fees for old-style settlement report 
        Fields = Split(InStr, ",")

        InStr2 = ""
        ' Prepares the field mapping before any row is read. A failure ends the import with its
        ' reason.
        If Not MappingHouseKeeper(InStr2, True, pOutReason) Then
            GoTo StandardEx
        End If

        TheFFN = pFFn
        fnDebug("Amazon Process Settlement Rpt Opening " & TheFFN & " mapname=" & FMapName)

        ' The report is opened shared for reading, so another program can keep it open.
        FileOpen(InFN, TheFFN, OpenMode.Input, OpenAccess.Read, OpenShare.Shared)
        InCnt = 0
        ' Only version 2 reports are read. The file is already open at this point, and StandardEx
        ' closes it because InFN is still positive.
        If ThisStoreVersion <> "2" Then
            pOutReason = "This Amazon version is not supported "
            GoTo StandardEx
        End If
        ' InCnt counts lines including the header. InCntWorkingOn is the copy shown on the status
        ' label.
        Do While Not EOF(InFN)
            InRec = LineInput(InFN)
            InCnt = InCnt + 1
            InCntWorkingOn = InCnt

            ' Splits the line on tabs into the global Flds, which GetFldIfThere reads through the
            ' mapping built from the header.
            ParseIt(InRec, Flds, vbTab, True, 30, True, 0, iFlds, pOutReason)

            InStr2 = ""
            ' The first line is the header. It sets up the map from field names to columns and is
            ' never totalled.
            If InCnt = 1 Then
                If Not FillNameFldNdxArray(OthNdxAR, MapMax, Flds,
                                            othMapNmAR, OthNamesAR, OthNamesCntAR, pOutReason) Then
                    GoTo StandardEx
                End If

                ' The flags bOuty and bAmtType report whether TrnsType and AmountType are mapped.
                GetFldIfThere(TrnsType, pgmFTrnsType, False, 0, bOuty, , True)
                GetFldIfThere(InStr2, pgmFAmountType, False, 0, bAmtType, , True)

                ' The order column is tried as order_id first, and the scan below also accepts
                ' order-id. Array.IndexOf gives -1 for an absent name.
                SettlementOrderIdCol = Array.IndexOf(Flds, "order_id")
                SettlementTotalAmtCol = Array.IndexOf(Flds, "total-amount")
                SettlementFulfillmentIDCol = Array.IndexOf(Flds, "fulfillment-id")

                ' The fallback scan runs only when total-amount or fulfillment-id was not found.
                ' It also overwrites the order column if an order-id header is present.
                If SettlementTotalAmtCol < 0 OrElse
                   SettlementFulfillmentIDCol < 0 Then
                    For i = 0 To Flds.Length - 1
                        If Flds(i) = "total-amount" Then
                            SettlementTotalAmtCol = i
                        ElseIf Flds(i) = "fulfillment-id" Then
                            SettlementFulfillmentIDCol = i
                        ElseIf Flds(i) = "order-id" Then
                            SettlementOrderIdCol = i
                        End If
                    Next
                End If
                ' A missing TrnsType or AmountType mapping is only noted in pOutReason, and
                ' reading goes on.
                If Not bOuty OrElse Not bAmtType Then
                    InStr = ""
                    If Not bOuty Then InStr = InStr & "TrnsType "
                    If Not bAmtType Then InStr = InStr & "AmountType "
                    pOutReason = "Required map fields not defined " & Trim(InStr)
                End If

                ' Without total-amount there is no deposit total, so the import stops with False.
                If SettlementTotalAmtCol < 0 Then
                    pOutReason = "total-amount column not found "
                    GoTo StandardEx
                End If
                ' Jumps to LOOPBOT, skipping all totalling for the header.
                GoTo LOOPBOT

            ElseIf InCnt = 2 Then
                ' The first data row carries the settlement's deposit total, and a blank value
                ' stops the import. The row is still totalled below like any other.
                InStr = Flds(SettlementTotalAmtCol)
                If InStr <> "" Then
                    SettlemenDepositAmtDbl = FixVal(InStr, False, True)
                Else
                    pOutReason = "Total amount not found "
                    GoTo StandardEx
                End If
            End If

            ' Re-reads TrnsType from this row's fields.
            GetFldIfThere(TrnsType, pgmFTrnsType, False, 0, bOuty)

            ' The fulfilment source is used only for the filter check that follows.
            GetFldIfThere(InStr, pgmFFulFillMentSource, False, 0, B3, , True) 'Sometimes is is in others.
            ' An empty filter list lets every row through. Otherwise a row whose value is not
            ' listed is skipped without touching any total; with the list {"X"}, a row carrying
            ' "Y" is skipped.
            If FilterDescAR IsNot Nothing AndAlso FilterDescAR.Length > 0 Then
                If Array.IndexOf(FilterDescAR, InStr) < 0 Then Continue Do
            End If

            If FilterAcctAR IsNot Nothing AndAlso FilterAcctAR.Length > 0 Then
                If Array.IndexOf(FilterAcctAR, TrnsType) < 0 Then Continue Do
            End If

            ' The settlement ID is captured once, from the first row that has it.
            If DepositID = "" Then GetFldIfThere(DepositID, pgmFSettlementID, , , False)

            ' Up to twenty mapped description fields are joined with spaces and trimmed. For
            ' example, "Commission", "", "" gives "Commission".
            For i = pgmFDesc To pgmFDesc19
                GetFldIfThere(DescAR(i - pgmFDesc), i, , , False)
            Next
            Desc = Trim(Join(DescAR, " "))

            GetFldIfThere(TrnsType, pgmFTrnsType, False, 0, bOuty)
            GetFldIfThere(InStr2, pgmFAmountType, False, 0, B1)

            ' The amount is taken from the first of these that is mapped: line amount, then line
            ' price, then the generic amount field.
            GetFldIfThere(InStr, pgmFLineAmt, False, 0, B)
            If Not B Then GetFldIfThere(InStr, pgmFLinePrice, False, 0, B)
            If Not B Then GetFldIfThere(InStr, pgmFAmt, False, 0, B)

            TheAmt = FixAmt(InStr)

            ' The amount is rounded to cents, so -1.234 becomes -1.23, and zero-amount rows go to
            ' LOOPBOT untotalled. TotalAmt is re-rounded after each row so that fractions do not
            ' accumulate.
            D = Math.Round(FixVal(InStr, False, True), 2)
            If D = 0 Then GoTo LOOPBOT
            TotalAmt = TotalAmt + D
            TotalAmt = Math.Round(TotalAmt, 2)
            ' DoEvents lets a Stop click set bStop. A cancel sets retB to 2 and leaves with False.
            DoEvents()
            If bStop Then
                bStop = False : retB = 2
                pOutReason = "User Cancelled (APSR 000065)"
                GoTo StandardEx
            End If

            ' Before a row is written, the arrays grow by 100 slots once the index has passed the
            ' last slot.
            If AmzDetNdx > AmzDetailDescAR.Length - 1 Then
                ReDim Preserve AmzDetailDescAR(AmzDetNdx + 100)
                ReDim Preserve AmzDetailAmtDBLAR(AmzDetNdx + 100)
                ReDim Preserve AmzDetailOrdIDAR(AmzDetNdx + 100)
                ReDim Preserve AmzDetailAccntAR(AmzDetNdx + 100)
                ReDim Preserve AmzDetailNameAR(AmzDetNdx + 100)
                ReDim Preserve AmzDetailTypeAR(AmzDetNdx + 100)
            End If
            If FeesTypesNdx > FeesTypesAR.Length - 1 Then
                ReDim Preserve FeesTypesAR(FeesTypesNdx + 100)
                ReDim Preserve FeesTypesAmtDblAR(FeesTypesNdx + 100)
            End If
            ' Always true here, because other versions left before the loop.
            If ThisStoreVersion = "2" Then
                ' Matches either the literal report word or the user's configured word for the
                ' same type.
                If TrnsType = "Order" OrElse
                          TrnsType = FormCartDefaults.txtAmazonWordOrder.Text Then
                    ' The order arrays are created on first use only. They are not cleared at the
                    ' start of a report, so IDs from an earlier report in the same session stay in
                    ' them.
                    If SettlementOrderIDSAR Is Nothing Then
                        SettlementOrderNdx = 0
                        ReDim SettlementOrderIDSAR(SettlementOrderNdx + 100)
                        ReDim SettlementFulfillmentIDAR(SettlementOrderNdx + 100)
                    End If
                    'Grab OrderIDs as they come along and add set their fulfillment ID
                    'We will use this to determine if we need to produce one or more 
                    'journal entries (we can only produce one entry at this time 
                    GetFldIfThere(OrderIDStr, pgmFDocNum, , , False)
                    ' InAcct holds the previous row's order ID, so an order spread over many rows
                    ' adds one entry. For example, rows A, A, A, B add only A and B.
                    If OrderIDStr <> InAcct Then
                        ' Both arrays grow together once the next index reaches the last slot.
                        If SettlementOrderNdx >= SettlementOrderIDSAR.Length - 1 Then ReDim Preserve SettlementOrderIDSAR(SettlementOrderNdx + 100) : ReDim Preserve SettlementFulfillmentIDAR(SettlementOrderNdx + 100)
                        SettlementOrderIDSAR(SettlementOrderNdx) = OrderIDStr
                        SettlementFulfillmentIDAR(SettlementOrderNdx) = If(SettlementFulfillmentIDCol >= 0, Flds(SettlementFulfillmentIDCol), "")
                        SettlementOrderNdx = SettlementOrderNdx + 1
                    End If
                    InAcct = OrderIDStr

                    ' For fee rows, the description names the fee type. A new non-empty
                    ' description gets its own slot and a known one adds to its slot, so two
                    ' "Commission" rows of -1.50 and -2.00 leave one slot at -3.50.
                    If InStr2 = "ItemFees" OrElse
                        TrnsType = FormCartDefaults.txtAmazonWordItemFees.Text Then

                        ThisFeesTypePtr = Array.IndexOf(FeesTypesAR, Desc)

                        If Desc <> "" AndAlso
                           ThisFeesTypePtr < 0 Then
                            If FeesTypesNdx > UBound(FeesTypesAR) Then
                                ReDim Preserve FeesTypesAR(FeesTypesNdx + 100)
                                ReDim Preserve FeesTypesAmtDblAR(FeesTypesNdx + 100)
                            End If

                            FeesTypesAR(FeesTypesNdx) = Desc
                            ThisFeesTypePtr = FeesTypesNdx
                            FeesTypesNdx = FeesTypesNdx + 1
                        End If

                        If ThisFeesTypePtr >= 0 Then
                            FeesTypesAmtDblAR(ThisFeesTypePtr) += D
                        End If
                        ' Every fee row is also added to FeesAmt and kept as a detail entry with
                        ' its order ID.
                        FeesAmt = FeesAmt + D
                        GetFldIfThere(InStr, pgmFDesc, , , B3)
                        AmzDetailDescAR(AmzDetNdx) = Desc
                        AmzDetailAmtDBLAR(AmzDetNdx) = Math.Round(D, 2)
                        ' The order ID comes from the mapped order field, falling back to the
                        ' document number field.
                        GetFldIfThere(AmzDetailOrdIDAR(AmzDetNdx), pgmFOrderID, , , B)
                        If Not B Then GetFldIfThere(AmzDetailOrdIDAR(AmzDetNdx), pgmFDocNum, , , B)
                        AmzDetNdx = AmzDetNdx + 1

                    ElseIf (InStr2 = "ItemPrice" OrElse
                           TrnsType = FormCartDefaults.txtAmazonWordItemPrice.Text) Then
                        ' Item price rows add to OrdersAmt.
                        OrdersAmt = OrdersAmt + D
                        OrdersAmt = Math.Round(OrdersAmt, 2)
                        ' Labels the next free fee slot "AR" without advancing FeesTypesNdx, so a
                        ' later new fee type takes that slot.
                        FeesTypesAR(FeesTypesNdx) = "AR"
                        ThisFeesTypePtr = FeesTypesNdx

                        ' In deposit mode with a settlement option checked, the per-order deposit
                        ' step runs once per order, on its first row. InDesc is the previous row's
                        ' order ID and InAcct the current one, so they differ only when a new
                        ' order starts.
                        If FormCartDefaults.cboCartAmazonTransType.Text.StartsWith("D") Then
                            If FormCartDefaults.chkCartAmaSetOnly.Checked OrElse
                               FormCartDefaults.chkCartAmaSetMixed.Checked Then
                                If InDesc <> InAcct Then
                                    ' A False result ends the import with that function's reason.
                                    ' bFirstOne tells it whether this is the first order.
                                    If Not ProcessSettlementOrderForDeposit(Flds, SettlementOrderIDSAR, SettlementFulfillmentIDAR,
                                                                            bFirstOne, bAnyJrnlOrSales, False, , pOutReason) Then
                                        GoTo StandardEx
                                    End If
                                End If
                            End If
                            ' Cleared after the first priced row in deposit mode, whether or not a
                            ' settlement option is checked.
                            bFirstOne = False
                        End If

                    ElseIf InStr2 = "Promotion" OrElse
                        TrnsType = FormCartDefaults.txtAmazonWordPromotion.Text Then
                        ' Promotion rows add to PromosAmt. The fee slot is labelled with the
                        ' amount type and description but not advanced.
                        PromosAmt = PromosAmt + D
                        PromosAmt = Math.Round(PromosAmt, 2)
                        FeesTypesAR(FeesTypesNdx) = InStr2 & Desc
                        ThisFeesTypePtr = FeesTypesNdx

                    Else
                        Ndx1 = Ndx1
                    End If

                ElseIf TrnsType = "other-transaction" OrElse
                    TrnsType = FormCartDefaults.txtAmazonWordOtherTrans.Text Then
                    Ndx1 = Ndx1
                    ' Other-transaction rows add to OtherFeesAmt and write a detail entry at
                    ' AmzDetNdx.
                    OtherFeesAmt = OtherFeesAmt + D
                    OtherFeesAmt = Math.Round(OtherFeesAmt, 2)

                    AmzDetailAmtDBLAR(AmzDetNdx) = Math.Round(D, 2)
                    AmzDetailDescAR(AmzDetNdx) = Desc

                    ' Trims the order arrays to the orders seen so far and sorts them by
                    ' fulfilment ID, with the order IDs following. A later order row makes them
                    ' grow again, because the next index then reaches the last slot.
                    ReDim Preserve SettlementOrderIDSAR(SettlementOrderNdx - 1)
                    ReDim Preserve SettlementFulfillmentIDAR(SettlementOrderNdx - 1)
                    Array.Sort(SettlementFulfillmentIDAR, SettlementOrderIDSAR)

                    ' A slot is opened for a new non-empty description; a known description
                    ' adds to its own slot.
                    ThisFeesTypePtr = Array.IndexOf(FeesTypesAR, Desc)
                    If Desc <> "" AndAlso
                       ThisFeesTypePtr < 0 Then
                        If FeesTypesNdx > UBound(FeesTypesAR) Then
                            ReDim Preserve FeesTypesAR(FeesTypesNdx + 100)
                            ReDim Preserve FeesTypesAmtDblAR(FeesTypesNdx + 100)
                        End If

                        FeesTypesAR(FeesTypesNdx) = Desc
                        ThisFeesTypePtr = FeesTypesNdx
                        FeesTypesNdx = FeesTypesNdx + 1
                    End If

                    If ThisFeesTypePtr >= 0 Then
                        FeesTypesAmtDblAR(ThisFeesTypePtr) += D
                    End If

                    ' Advances past the detail entry written above.
                    AmzDetNdx = AmzDetNdx + 1

                ElseIf TrnsType = "Adjustment" OrElse
                    TrnsType = "Refund" Then
                    Ndx1 = Ndx1
                    ' Adjustments and refunds add to AdjustmentsAmt without rounding. Each such
                    ' row appends its own "ADJ" slot, so several adjustments give several ADJ
                    ' slots.
                    AdjustmentsAmt = AdjustmentsAmt + D

                    If FeesTypesNdx > UBound(FeesTypesAR) Then
                        ReDim Preserve FeesTypesAR(FeesTypesNdx + 100)
                        ReDim Preserve FeesTypesAmtDblAR(FeesTypesNdx + 100)
                    End If

                    FeesTypesAR(FeesTypesNdx) = "ADJ"
                    ThisFeesTypePtr = FeesTypesNdx
                    FeesTypesNdx = FeesTypesNdx + 1

                Else
                    Ndx1 = Ndx1
                End If
            End If

' Shared bottom of the loop, also reached by the header and by zero-amount rows. InDesc keeps this
' row's order ID for the next row's first-row test.
LOOPBOT:
            FormMain.lblMsg.Text = "Doing Rec# " & InCntWorkingOn & " for store " & FormMain.cboStoreCurrent.Text
            FormMain.lblMsg.Refresh()
            InDesc = OrderIDStr
        Loop

        ' Shrinks four of the detail arrays to AmzDetNdx+1 slots, that is, the filled entries plus
        ' one.
        If AmzDetailDescAR IsNot Nothing Then
            ReDim Preserve AmzDetailDescAR(AmzDetNdx)
            ReDim Preserve AmzDetailAmtDBLAR(AmzDetNdx)
            ReDim Preserve AmzDetailOrdIDAR(AmzDetNdx)
            ReDim Preserve AmzDetailAccntAR(AmzDetNdx)
        End If
        FileClose(InFN)
        ' Marks the file as closed so that StandardEx does not close it again. Early exits reach
        ' StandardEx with InFN still positive, and the file is closed there.
        InFN = -4  'Close InFN
        ' Reached only after the whole file is read. Every early exit leaves the result False.
        AmazonProcessSettlementRpt = True
StandardEx:
        fnDebug("Amazon Process Settlement Rpt Exit " & AmazonProcessSettlementRpt & " " & pOutReason & " Cnt=" & StoreFeesNdx)
        If InFN > 0 Then
            FileClose(InFN) : InFN = -5
        End If
        Exit Function

' Under MyTesting the handler stops and Resume Next skips the failing statement. Otherwise the
' user sees the error, the error flags are reset and pOutReason carries the message.
Err_Renamed:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Amazon Process Settlement Rpt Err=" & Ern & " hex(" & Hex(Ern) & ") " & Erd

        If MyTesting Then
            Stop : Resume Next
            Resume
            Resume StandardEx
        End If

        DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", 3, vbNo,
                                   False, False, True, vbOK, True)
        SkipSPLs = False : bAnyTransErrs = False
        pOutReason = Msg
        If retB = MsgBoxResult.Cancel Then frmMain.lblMsg.Text = "Operation Canceled Web Download (AMAMHF01759)"
        Resume StandardEx
    End Function

    ''' <summary>
    ''' Appends one summary entry after bumping AmzSumNdx and writes it at AmzSumNdx-1, so starting
    ''' from 0 the first call fills slot 0. Zero amounts are dropped. When pRedim is set, five
    ''' arrays grow by pRedimAmt once the count passes the upper bound; the order ID array is not
    ''' touched.
    ''' </summary>
    Private Sub AMZDetUp(ByVal pAmt As Double, ByVal pAccnt As String, ByVal pDesc As String, ByVal pType As String, ByVal pName As String,
                         Optional ByVal pRedim As Boolean = True,
                         Optional ByVal pRedimAmt As Integer = 20)

        If pAmt = 0 Then Exit Sub

        AmzSumNdx = AmzSumNdx + 1

        If pRedim Then
            If AmzSumNdx > UBound(AmzDetailAmtDBLAR) Then
                ReDim Preserve AmzDetailAmtDBLAR(AmzSumNdx + pRedimAmt)
                ReDim Preserve AmzDetailDescAR(AmzSumNdx + pRedimAmt)
                ReDim Preserve AmzDetailAccntAR(AmzSumNdx + pRedimAmt)
                ReDim Preserve AmzDetailNameAR(AmzSumNdx + pRedimAmt)
                ReDim Preserve AmzDetailTypeAR(AmzSumNdx + pRedimAmt)
            End If
        End If
        AmzDetailAmtDBLAR(AmzSumNdx - 1) = pAmt
        AmzDetailDescAR(AmzSumNdx - 1) = pDesc
        AmzDetailAccntAR(AmzSumNdx - 1) = pAccnt
        AmzDetailNameAR(AmzSumNdx - 1) = pName
        AmzDetailTypeAR(AmzSumNdx - 1) = pType
    End Sub

    ''' <summary>
    ''' Entry point for a settlement file. It requires the mixed or settlement-only option and turns
    ''' the chosen transaction-type option into the combo selection, whose first letter later picks
    ''' deposit, journal or check. It then reads the report and hands off to a poster; mixed wins
    ''' when both boxes are checked.
    ''' </summary>
    Public Function AmazonNewSettlementProcess(ByVal pFFn As String, Optional ByVal pKeyWord As String = "",
                                               Optional ByVal pDoSummaryFees As Boolean = True,
                                               Optional ByRef pOutReason As String = "") As Boolean

        Dim i As String
        On Error GoTo Err_Renamed


        ' The keyword falls back to the configured fee-amount word when none is passed.
        i = pKeyWord
        If pKeyWord = "" Then
            i = FormCartDefaults.txtAmazonWordFeeAmount.Text             'Value of indicator in indicator column - may need to pass in variable
        End If

        ' With neither box checked nothing is done, and the result stays False.
        If Not FormCartDefaults.chkCartAmaSetMixed.Checked AndAlso
           Not FormCartDefaults.chkCartAmaSetOnly.Checked Then
            pOutReason = "Not CHecked "
            GoTo StandardEx
        End If

        TheFFN = pFFn
        ' Deposit, journal and check select combo entries 1, 2 and 3. The poster reads only the
        ' first letter of the selected text.
        If FormCartDefaults.optCartAmazonTransTypeDeposit.Checked Then
            FormCartDefaults.cboCartAmazonTransType.SelectedIndex = 1
        ElseIf FormCartDefaults.optCartAmazonTransTypeJournal.Checked Then
            FormCartDefaults.cboCartAmazonTransType.SelectedIndex = 2
        ElseIf FormCartDefaults.optCartAmazonTransTypeCheck.Checked Then
            FormCartDefaults.cboCartAmazonTransType.SelectedIndex = 3
        End If

' If the file is missing, a Yes reply (retB 6) checks again, for example after the file has been
' copied in. Any other reply leaves with False.
RetryFile:
        If Not My.Computer.FileSystem.FileExists(TheFFN) Then
            pOutReason = "Input file not found " & TheFFN
            DoErrorsNoReturnCancelStop(pOutReason, "ERROR", "Hit Yes to retry, No to terminate, Cancel to cancel operation", 3, vbNo,
                                       False, False, True, vbOK, True)
            If retB = MsgBoxResult.Yes Then
                GoTo RetryFile
            End If
            GoTo StandardEx
        End If

        ' Stores that are not version 2 are passed over with True, so the caller carries on
        ' without an error.
        If ThisStoreVersion <> "2" Then
            pOutReason = "Amazon Settlement not V2=" & ThisStoreVersion & " " & frmMain.cboCart(ThisStoreNdx).Text
            AmazonNewSettlementProcess = True
            GoTo NewSettlement
        End If

        ' The report must be read first, because the posters use the totals it leaves in module
        ' fields.
        If Not AmazonProcessSettlementRpt(TheFFN, pOutReason) Then GoTo StandardEx

        If FormCartDefaults.chkCartAmaSetMixed.Checked Then
            'get fees amount - need to loop through each file and increase fees amount based on key word for amount in some indicator column
            'Get summary details on sales and total received deposit - in next function
            'we make up transactions - may need to loop , we may need to break up dollars for income or liabilty accounts for sales tax
            AmazonNewSettlementProcess = AmazonNewSettlementProcessSetMixed(pFFn, pKeyWord, pDoSummaryFees, pOutReason)
            GoTo NewSettlement
        End If

        ' This poster returns False with "Not supported yet", and that becomes the result here.
        If FormCartDefaults.chkCartAmaSetOnly.Checked Then
            AmazonNewSettlementProcess = AmazonNewSettlementProcessSetOnly(pFFn, pKeyWord, pDoSummaryFees, pOutReason)
            GoTo NewSettlement
        End If

        GoTo StandardEx

NewSettlement:
        GoTo StandardEx

Err_Renamed:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Amazon New Settlement Process Err=" & Ern & " hex(" & Hex(Ern) & ") " & Erd
        If MyTesting Then
            Stop
            Resume
            pOutReason = Msg
            Resume StandardEx
        End If

        DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", 3, vbNo, False, False, True, vbOK, True)
        SkipSPLs = False : bAnyTransErrs = False
        pOutReason = Msg
        If retB = MsgBoxResult.Cancel Then frmMain.lblMsg.Text = "Operation Canceled Amazon New Settlement Process (AMAMHF01759)"
        Resume StandardEx
StandardEx:
    End Function


    ''' <summary>
    ''' Builds summary entries from the report totals and posts them through one point-of-sale
    ''' request. Fees (with other fees), adjustments and promotions each become one entry with their
    ''' own account. The response's transaction type and reference are then logged.
    ''' </summary>
    Private Function AmazonNewSettlementProcessSetMixed(ByVal pFFn As String, Optional ByVal pKeyWord As String = "-fee-amount",
                                                       Optional ByVal pDoSummaryFees As Boolean = True,
                                                       Optional ByRef pOutReason As String = "") As Boolean
        Dim bOuty As Boolean

        Dim bSalesTaxIsLiability As Boolean = False, bSalesTaxIsIncome As Boolean = False

        Dim ChgsAccnt As String
        Dim DepsAcnt As String
        Dim FeesAcnt As String
        Dim PromosAcnt As String
        Dim AdjustmentsAcnt As String
        Dim OrdersAcntNm As String
        Dim SalesTaxAcnt As String

        Dim CustNms As Integer
        Dim PayTo As String
        Dim Ndx1 As Integer
        Dim OthIdx As Integer, Ndx As Short = 1

        Dim BankAcnt As String
        Dim i As Integer
        On Error GoTo Err_Renamed

        retB = 0 : pOutReason = ""

        Dim DoSales As Boolean
        Dim DoFees As Boolean
        Dim DoAdjustments As Boolean
        Dim DoPromotions As Boolean
        Dim DoOtherFees As Boolean
        Dim DoSameItem As Boolean = True
        Dim DoDep As Boolean = False

        fnDebug("Amazon New Settlement Process Set Mixed Do Summary Fees=" & pDoSummaryFees & " " & pFFn & " ndx=" & ThisStoreNdx & " Ver=" & ThisStoreVersion)

        ' Only carts whose name starts with AmazonSettlement are handled. Others return True so
        ' the caller carries on.
        If Not FormMain.cboCart(ThisStoreNdx).Text.StartsWith("AmazonSettlement") Then
            pOutReason = "Not Amazon Settlement " & frmMain.cboCart(ThisStoreNdx).Text
            AmazonNewSettlementProcessSetMixed = True
            GoTo SuccessEx
        End If

        ' An empty or "-" selection is only noted in pOutReason and does not stop the run.
        If FormCartDefaults.cboCartAmazonTransType.Text = "" OrElse
           FormCartDefaults.cboCartAmazonTransType.Text.StartsWith("-") Then
            pOutReason = "Not handling"
        End If

        BankAcnt = B4Dlm(FormCartDefaults.cboCartAmazonFeesAccntBank.Text, ,)
        If BankAcnt = "" Then
        End If

        DoSales = False
        DoFees = False
        DoAdjustments = False
        DoPromotions = False

        DoOtherFees = False

        CustNms = 0

        ' The first letter of the selected transaction type decides the posting: J for journal, C
        ' for check, D for deposit.
        Dim TheTransTypeOption As String = FormCartDefaults.cboCartAmazonTransType.Text
        Dim TheTransTypePrefix As String = Left(TheTransTypeOption, 1)

        Dim DoingJournalForQBAll As Boolean = False ' True = SummaryAmazonFeesJournal, False = Process EachAmazonFeesJournal
        Dim DoingJournalForQB As Boolean = TheTransTypePrefix = "J"
        Dim DoingCheckForQB As Boolean = TheTransTypePrefix = "C"
        Dim DoingDepositForQB As Boolean = TheTransTypePrefix = "D"


        TheFFN = pFFn

        ' Local copies of the report totals, so the module fields stay unchanged.
        Dim AmtFees As Double = FeesAmt
        Dim AmtOtherFees As Double = OtherFeesAmt        'other fees 
        Dim AmtAdjustments As Double = AdjustmentsAmt      'reimbursements, adjustments, chargebacks, refunds 
        Dim AmtPromos As Double = PromosAmt           'promos given out 
        Dim AmtOrders As Double = OrdersAmt


        ' For non-deposit types, categories flagged as handled elsewhere are zeroed. DoSameItem
        ' stays True in this function, so orders are always zeroed here; a journal with OrdersAmt
        ' 250.00 works with 0.
        If TheTransTypePrefix <> "D" Then
            If DoAdjustments Then AmtAdjustments = 0
            If DoFees Or DoOtherFees Then AmtFees = 0
            If DoSales Or DoSameItem Then AmtOrders = 0
            If DoPromotions Then AmtPromos = 0
        End If

        ' StoreFeesNdx is set by AmazonMapHeaderFees while the header is mapped. Zero means no fee
        ' column was recognised, so nothing is posted.
        If StoreFeesNdx = 0 Then
            pOutReason = "No Fee Ndx"
            GoTo NewSettlement
        End If

        Dim UseDesc As String = ""

        Dim UseDescPostFix As String = ""
        UseDescPostFix = " Posted by LorveTor's VelmeLor"


        Dim CustNm As String = ""

        Dim TheRefNumber As String = ""

        Dim ThisAcct As String = ""

        ' Each account is the text that B4Dlm returns from its combo.
        ChgsAccnt = B4Dlm(FormCartDefaults.cboCartAmazonFeesAccntBank.Text, ,)
        DepsAcnt = B4Dlm(FormCartDefaults.cboCartAmazonFeesAccntFunds.Text, ,)
        FeesAcnt = B4Dlm(FormCartDefaults.cboCartAmazonFeesAccntFees.Text, ,)
        PromosAcnt = B4Dlm(FormCartDefaults.cboCartAmazonFeesAccntPromo.Text, ,)
        AdjustmentsAcnt = B4Dlm(FormCartDefaults.cboCartAmazonFeesAccntAdjust.Text, ,)
        OrdersAcntNm = ""

        ' SalesTaxAcnt comes from the income account combo.
        SalesTaxAcnt = B4Dlm(FormCartDefaults.cboCartAmazonFeesAccntIncome.Text, ,)

        If OrdersAcntNm = "" Then OrdersAcntNm = "Accounts Receivable" ' Hopefully this will always work for sell offs to other sellers as well General settlement 

        OthIdx = 0

        PayTo = B4Dlm(FormCartDefaults.cboCartAmazonFeesPayee.Text, , )

        ' The date comes from the trans-date field of the last row parsed, since Flds still holds
        ' that row. Without one, today is used in yyyy-MM-dd, and a checked first additional
        ' setting forces the date picker's value instead.
        GetFldIfThere(TheDate, pgmFTrnsDate, , , False)
        If TheDate = "" Then TheDate = Format(Today, "yyyy-MM-dd")
        If frmMain.lstOptsAddtlSettings.GetItemChecked(0) Then
            TheDate = FormMain.dtpForceTransDate.Text
        End If

        ' Any prefix other than C, D or J warns the user but carries on.
        If TheTransTypePrefix = "C" Then
        ElseIf TheTransTypePrefix = "D" Then
        ElseIf DoingJournalForQBAll OrElse TheTransTypePrefix = "J" Then
        Else
            pOutReason = "Not yet supported " & FormCartDefaults.cboCartAmazonTransType.Text
            DoErrorsNoReturnNoTerm(pOutReason, "ERROR" & vbTab & pOutReason, "Click YES to continue, No to stop", 4, -8, False, False, True, 1, False)
        End If

        ' bSalesTaxIsLiability stays False here, so for deposits D is adjustments plus fees plus
        ' other fees. For example, -3.00, -12.50 and -2.00 give -17.50, which is formatted into
        ' TheAmt.
        If TheTransTypePrefix = "D" Then 'Not Tax 
            If Not bSalesTaxIsLiability Then
                D = AmtAdjustments + AmtFees + AmtOtherFees
            Else
                D = AmtFees + AmtOtherFees + AmtPromos + AmtAdjustments
            End If

            TheAmt = Format(D, FormatAmt) 'NOTE: This was changed as a fix because Sales Tax was already added to its respectable Income account

            If Not bSalesTaxIsLiability Then
            Else
            End If
        ElseIf DoingJournalForQBAll Then
            CustomerNm = FormStores.cboCustNoName(ThisStoreNdx).Text
            If FormStores.cboCustNoName(ThisStoreNdx).Text = "" Then
                pOutReason = "Customer name required for summary Journal "
                DoErrorsNoReturnNoTerm(pOutReason, "ERROR" & vbTab & pOutReason, "Click YES to continue, No to stop", 4, -8, False, False, True, 1, False)
                GoTo StandardEx
            End If
            TheAmt = Format(-AmtOrders, FormatAmt)
        End If

        'dont want to do an Exit Sub here
        If bStop Then
            ' A cancel leaves with the result still False and retB set to 2.
            bStopIgnore = False : bStop = False : retB = 2
            GoTo SuccessEx
        End If

        ' Summary entries are built and posted only when pDoSummaryFees is set.
        If Not pDoSummaryFees Then
            Ndx1 = Ndx1
        Else
            ' DoDep is False while DoSameItem is True, so the single orders-less-deductions line
            ' is not built, and the per-category entries below are.
            DoDep = (Not DoSameItem AndAlso Not DoSales AndAlso Not DoFees AndAlso Not DoAdjustments AndAlso Not DoPromotions)

            ' The summary count restarts at 0, so the entries overwrite the report's per-row
            ' detail from slot 0 onwards.
            AmzSumNdx = 0

            If DoDep AndAlso OthIdx < 2 Then   '9
                D = AmtOrders + AmtPromos + AmtAdjustments + AmtFees + AmtOtherFees
                Desc = "Orders less deductions " &
                    "orders=" & Format(AmtOrders, FormatAmt) &
                    " orders = " & Format(AmtFees, FormatAmt) &
                    " Adjustments=" & Format(AmtAdjustments, FormatAmt) &
                    " Promos=" & Format(AmtPromos, FormatAmt)
                AMZDetUp(D, OrdersAcntNm, Desc, "AR", FormStores.cboCustNoName(ThisStoreNdx).Text,
                         True, 20)
            Else
                Ndx1 = Ndx1
                If DepsAcnt <> "" Then
                    If DoingJournalForQBAll Then
                        If Not DoingCheckForQB Then
                            If Not DoFees AndAlso
                               Not DoOtherFees Then
                                D = Math.Round(AmtOrders + AmtFees + AmtOtherFees + AmtPromos + AmtAdjustments, 2)
                                AMZDetUp(D, DepsAcnt, "Receive Funds ", "AR", FormStores.cboCustNoName(ThisStoreNdx).Text,
                                         True, 20)
                            Else
                                D = Math.Round(AmtFees + AmtOtherFees + AmtPromos + AmtAdjustments, 2)
                                AMZDetUp(-D, FeesAcnt, "Fees ", "AR", "", True, 20)
                            End If
                        Else
                            Ndx1 = Ndx1
                        End If
                    End If
                End If

                If DoSales And 0 Then
                    D = Math.Round(AmtOrders + AmtFees + AmtOtherFees + AmtPromos + AmtAdjustments, 2)
                    AMZDetUp(-D, OrdersAcntNm, "Orders Summary ", "AR", FormStores.cboCustNoName(ThisStoreNdx).Text,
                             True, 20)
                End If

                ' Fees and other fees post as one "F" entry to the fees account when their sum is
                ' nonzero; -12.50 and -2.00 give one entry of -14.50. Other fees post alone only
                ' when that sum is zero and they are not.
                If Not DoFees Then 'probably will change but what the heck!
                    If Math.Round(AmtFees + AmtOtherFees, 2) <> 0 Then
                        D = Math.Round(AmtFees + AmtOtherFees, 2)
                        AMZDetUp(D, FeesAcnt, "Fees Summary ", "F", "", True, 20)
                    ElseIf Math.Round(AmtOtherFees, 2) <> 0 Then
                        AMZDetUp(AmtOtherFees, FeesAcnt, "Other Fees Summary ", "F", "", True, 20)
                    End If

                    ' Adjustments post as an "AR" entry to the adjustments account and promotions
                    ' as a "P" entry to the promotions account. Zero totals add nothing.
                    If Not DoAdjustments Then 'probably will change but what the heck!
                        If AmtAdjustments <> 0 Then
                            AMZDetUp(AmtAdjustments, AdjustmentsAcnt, "Adjustments Summary ", "AR", "", True, 20)
                        End If
                    End If

                    If Not DoPromotions Then 'probably will change but what the heck!
                        If AmtPromos <> 0 Then
                            AMZDetUp(AmtPromos, PromosAcnt, "Promotions Summary ", "P", "", True, 20)
                        End If
                    End If
                End If

                ' Trims four arrays to AmzSumNdx+1 slots, leaving the summary entries plus one
                ' spare.
                ReDim Preserve AmzDetailDescAR(AmzSumNdx)
                ReDim Preserve AmzDetailAmtDBLAR(AmzSumNdx)
                ReDim Preserve AmzDetailOrdIDAR(AmzSumNdx)
                ReDim Preserve AmzDetailAccntAR(AmzSumNdx)

                ' When no category is nonzero, the reason is set to "no summary items", but the
                ' request below is still sent.
                If AmzSumNdx = 0 Then
                    Ndx1 = Ndx1
                    pOutReason = "no summary items "
                End If
            End If

            Dim ThisAcctNm As String = ""
            Dim ThisType As String = ""

            FeesTypesNdx = FeesTypesNdx

            ' Loads each summary entry's amount text, description, account and type in turn. An
            ' entry with no account uses the fees account.
            For i = 0 To AmzSumNdx - 1  'do summary first

                TheAmt = Format(AmzDetailAmtDBLAR(i), FormatAmt)
                Desc = AmzDetailDescAR(i)
                UseDesc = Desc
                ThisAcctNm = AmzDetailAccntAR(i)
                ThisType = AmzDetailTypeAR(i)
                'Chg account 
                If ThisAcctNm = "" Then
                    ThisAcctNm = FeesAcnt
                End If

                If DoingCheckForQB OrElse
                   TheTransTypePrefix = "C" Then
                    If ThisType <> "F" AndAlso
                       ThisType <> "AR" Then
                    Else
                        ' RECEIPTS
                    End If
                ElseIf TheTransTypePrefix = "D" Then
                    If ThisType = "AR" Then
                        Ndx1 = Ndx1
                    Else
                        Ndx1 = Ndx1
                    End If
                ElseIf DoingJournalForQB Then
                End If
            Next
            Ndx1 = Ndx1

            Dim OutDesc As String = "Amazon Fees"
            Dim OutAmount As String
            Dim ThisResp1 As Interop.qbposfc4.IMsgSetResponse = Nothing
            Dim ThisQBPOSFormRequest As Interop.qbposfc4.IMsgSetRequest = Nothing
            Dim A As String

            ' Sends the request through qbPOSDoRequest. Its result becomes this function's result,
            ' and its reason goes into pOutReason.
            AmazonNewSettlementProcessSetMixed = QBPOSCommon.qbPOSDoRequest(OutDesc, False, ThisQBPOSFormRequest, ThisResp1, False, True, Nothing,
                                                                         True, True, True, False, pOutReason)
            If MyTesting Then
                ' In testing only, the request set is written to the debug log as XML.
                OutDesc = RequestMsgSet.ToXMLString
                XMLDeb(OutDesc, False, "", "", "")
                Ndx1 = Ndx1
            End If

            If AmazonNewSettlementProcessSetMixed Then

                Ndx1 = Ndx1

                If TheTransTypePrefix <> "P" Then
                    ' On success, counter slot 12 of TheCountsAR is increased by one.
                    TheCountsAR(12) += 1

                    ' The last three characters are cut from the response type name, and the
                    ' uppercased rest goes into DoingTrns. CHECK reads the amount, DEPOSIT reads
                    ' the txnnumber, and any other type reads RefNumber.
                    A = Response.Detail.Type.GetAsString
                    A = Left(A, Len(A) - 3)
                    DoingTrns = UCase(A)

                    TheRefNumber = ""
                    BankAcnt = ""
                    D = 0
                    If UCase(DoingTrns) = "CHECK" Then
                        QBPOSGetVal(Response.Detail.Amount, D)
                    ElseIf DoingTrns <> "DEPOSIT" Then
                        QBPOSGetVal(Response.Detail.RefNumber, TheRefNumber)
                    ElseIf DoingTrns = "DEPOSIT" Then
                        QBPOSGetVal(Response.Detail.txnnumber, TheRefNumber)
                    End If
                    OutDesc = "Trns (" & A & ") " & "Added" & " RefNo=" & TheRefNumber &
                        ", Name=" & useCustNm & ", Amt=" & VB6.Format(D, "0.00")
                    ' Builds a tab-separated INFO line with the record number, reference,
                    ' description and TxnID, and logs it with the amount to two decimals.
                    OutAmount = "INFO" & vbTab & InCntWorkingOn & vbTab & TheRefNumber & vbTab & OutDesc & StrDup(5, vbTab) & "TxnID=" & vbTab & Response.Detail.TxnId.getValue
                    WriteLog(OutAmount, False, Format(D, "0.00"), "", "", "", "", "")
                End If

            End If
        End If
NewSettlement:
        GoTo StandardEx

Err_Renamed:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Amazon New Settlement Process Set Mixed Err=" & Ern & " hex(" & Hex(Ern) & ") " & Erd
        If MyTesting Then
            Stop
            Resume Next
            pOutReason = Msg
            Resume StandardEx
        End If
        DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", 3, vbNo,
                                   False, False, True, vbOK, True)
        SkipSPLs = False : bAnyTransErrs = False
        pOutReason = Msg
        If retB = MsgBoxResult.Cancel Then frmMain.lblMsg.Text = "Operation Canceled Amazon New Settlement Process Set Mixed (AMAMHF01759)"
        Resume StandardEx
' SuccessEx and StandardEx share one exit, so the result is whatever was set before the jump.
SuccessEx:
StandardEx:
        fnDebug("Amazon New Settlement Process Set Mixed Set Mixed Exit " & AmazonNewSettlementProcessSetMixed & " " & pOutReason & " Cnt=" & StoreFeesNdx)

    End Function
    ''' <summary>
    ''' Sets pOutReason to "Not Yet Supported" and returns False. The handler follows the module's
    ''' common pattern.
    ''' </summary>
    Private Function AmazonNewSettlementProcessSetMixedOld(ByVal pFFn As String, Optional ByVal pKeyWord As String = "-fee-amount",
                                                       Optional ByVal pDoSummaryFees As Boolean = True,
                                                       Optional ByRef pOutReason As String = "") As Boolean

        Dim i As Short = 1
        On Error GoTo Err_Renamed
        pOutReason = "Not Yet Supported"
        GoTo StandardEx

Err_Renamed:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Amazon New Settlement Process Err=" & Ern & " hex(" & Hex(Ern) & ") " & Erd
        If MyTesting Then
            Stop
            Resume Next
            pOutReason = Msg
            Resume StandardEx
        End If
        DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", 3, vbNo, False, False, True, vbOK, True)
        SkipSPLs = False : bAnyTransErrs = False
        pOutReason = Msg
        If retB = MsgBoxResult.Cancel Then frmMain.lblMsg.Text = "Operation Canceled Amazon New Settlement Process (AMAMHF01759)"
        Resume StandardEx
StandardEx:
        fnDebug("Amazon New Settlement Process Exit " & AmazonNewSettlementProcessSetMixedOld & " " & pOutReason & " Cnt=" & StoreFeesNdx)
    End Function
    ''' <summary>
    ''' Returns False with the reason "Not supported yet", which AmazonNewSettlementProcess passes
    ''' back as its own result.
    ''' </summary>
    Private Function AmazonNewSettlementProcessSetOnly(ByVal pFFn As String, Optional ByVal pKeyWord As String = "-fee-amount",
                                                       Optional ByVal pDoSummaryFees As Boolean = True,
                                                       Optional ByRef pOutReason As String = "") As Boolean

        Dim i As Short = 1

        pOutReason = "Not supported yet"
        GoTo StandardEx

Err_Renamed:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Amazon New Settlement Process Set Only Err=" & Ern & " hex(" & Hex(Ern) & ") " & Erd
        If MyTesting Then
            Stop
            Resume
            pOutReason = Msg
            Resume StandardEx
        End If
        DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", 3, vbNo, False, False, True, vbOK, True)
        SkipSPLs = False : bAnyTransErrs = False
        pOutReason = Msg
        If retB = MsgBoxResult.Cancel Then frmMain.lblMsg.Text = "Operation Canceled Amazon New Settlement Process Set Only (AMAMHF01759)"
        Resume StandardEx
StandardEx:
        fnDebug("Amazon New Settlement Process Set Only Exit " & AmazonNewSettlementProcessSetOnly & " " & pOutReason & " Cnt=" & StoreFeesNdx)
    End Function

    ''' <summary>
    ''' Called for each header column while the map is built, and collects fee columns into the
    ''' StoreFees arrays. For version 2 only the amount-type column is recorded, and StoreFeesNdx is
    ''' left at 1. For other versions each column whose name ends with pKeyWord is appended;
    ''' "item-related-fee-amount" ends with "-fee-amount", so it is kept.
    ''' </summary>
    Function AmazonMapHeaderFees(ByVal pFlds() As String, ByVal pFldNdx As Short, ByVal pPgmNdx As Short, ByVal pOthNdx As Short,
                                    Optional ByVal pKeyWord As String = "-fee-amount",
                                    Optional ByVal pRedimIncr As Short = 1,
                                    Optional ByRef pOutReason As String = "") As Boolean

        Dim Ndx1 As Integer = 0, InStr As String

        retB = 0
        pOutReason = ""

        ' Non-settlement carts return True at once and skip the exit debug line.
        If Not frmMain.cboCart(ThisStoreNdx).Text.StartsWith("AmazonSettlement") Then
            AmazonMapHeaderFees = True : GoTo SkipDebugEx
        End If

        ' The column name is trimmed, so stray spaces in the header do not block a match.
        InStr = Trim(pFlds(pFldNdx))
        If ThisStoreVersion = "2" Then 'Version 2 original Settlement report 
            If InStr = "amount-type" Then
                ' Each amount-type column restarts the list, so only one entry survives.
                StoreFeesNdx = 0

                ReDim StoreFeesNamesAR(StoreFeesNdx)
                ReDim StoreFeesDescAR(StoreFeesNdx)
                ReDim StoreFeesPgmNdxAR(StoreFeesNdx)
                ReDim StoreFeesOthNdxAR(StoreFeesNdx)

                StoreFeesNamesAR(StoreFeesNdx) = pFlds(pFldNdx)
                StoreFeesFldNdxAR(StoreFeesNdx) = pFldNdx
                StoreFeesPgmNdxAR(StoreFeesNdx) = pPgmNdx
                StoreFeesOthNdxAR(StoreFeesNdx) = pOthNdx

                StoreFeesNdx = 1
            Else
                Ndx1 = Ndx1
            End If

        ElseIf InStr <> "" And InStr.EndsWith(pKeyWord) Then 'only gather MFN fees ie such as commissions
            'added 2012-12-04 support FBA and anything else as well.
            If StoreFeesNdx > UBound(StoreFeesNamesAR) Then
                ' The arrays grow by pRedimIncr slots once the next index passes the upper bound.
                ' With the default of 1, each new fee column adds one slot.
                ReDim Preserve StoreFeesNamesAR(StoreFeesNdx + pRedimIncr)
                ReDim Preserve StoreFeesDescAR(StoreFeesNdx + pRedimIncr)
                ReDim Preserve StoreFeesPgmNdxAR(StoreFeesNdx + pRedimIncr)
                ReDim Preserve StoreFeesOthNdxAR(StoreFeesNdx + pRedimIncr)
            End If

            If ThisStoreVersion = "2" Then 'Should not need at this point but just in case as a trap 
                Ndx1 = Ndx1
            Else

                StoreFeesNamesAR(StoreFeesNdx) = pFlds(pFldNdx)
                StoreFeesFldNdxAR(StoreFeesNdx) = pFldNdx
                StoreFeesPgmNdxAR(StoreFeesNdx) = pPgmNdx
                StoreFeesOthNdxAR(StoreFeesNdx) = pOthNdx

                If InStr = "item-related-fee-amount" Then
                    Ndx1 = Ndx1
                End If
            End If
            ' The count advances for every column that ends with the keyword.
            StoreFeesNdx = StoreFeesNdx + 1

        End If

        AmazonMapHeaderFees = True

StandardEx:
        fnDebug("Amazon Map Header Fees Exit " & AmazonMapHeaderFees & " " & pOutReason & " Cnt=" & StoreFeesNdx)
SkipDebugEx:
        Exit Function

Err_Renamed:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Amazon Map Header Fees Err=" & Ern & " hex(" & Hex(Ern) & ") " & Erd
        If MyTesting Then
            Stop
            Resume
            Resume StandardEx
        End If
        DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", 3, vbNo, False, False, True, vbOK, True)

        SkipSPLs = False : bAnyTransErrs = False

        pOutReason = Msg
        If retB = MsgBoxResult.Cancel Then frmMain.lblMsg.Text = "Operation Canceled Web Download (AMAMHF01759)"
        Resume StandardEx
    End Function

    ''' <summary>
    ''' Checks the support module before a download. It compares the installed file's version with
    ''' the version the interface is taken to have and with the minimum level. It offers to copy the
    ''' installed module into the program folder, keeping the previous one as .BAK, and offers the
    ''' download address when the module is too old. It returns False on cancel or error.
    ''' </summary>
    Private Function AmazonAPIHouseKeeper(Optional ByRef pOutReason As String = "") As Boolean

        Dim i As Integer = 0, a As Integer = 0
        Dim b As Integer = 0, c As Integer = 0
        Dim d As Integer = 0, e As Integer = 0
        Dim s As String = "", t As String = ""
        Dim u As String = ""
        Dim v As String = "", w As String = ""
        Dim x As String = ""
        Dim Z As String = ""
        Dim SourceAmazon As String = ""
        Dim TargetAmazon As String = OSCommon.LorveTorProdExePath & AmazonAPIModule

        On Error GoTo Err_Renamed

        Dim InstalledAmazon As String = ""
        Dim UserAmazoNm As String = ""
        pOutReason = ""

        fnDebug("Amazon API HouseKeeper Entered storendx=" & ThisStoreNdx)

        sAR = Split(AmazonClassMinLevel, ".")
        sarCnt = UBound(sAR)
        s = ""
        For i = 0 To sarCnt
            s = s & Format(Val(sAR(i)), "0000")
        Next
        MinLevel4 = s

        ' Full path of the module in its install folder.
        u = OSCommon.LorveTorProgramFiles & AmazonAPIMSIPath & "\" & AmazonAPIModule
        s = u

        ' A missing installed module is logged with Ern set to -333. InstalledAmazon then stays
        ' empty, so the mismatch prompt below follows.
        If Not My.Computer.FileSystem.FileExists(u) Then
            Erd = "Amazon Support module not found " & vbCrLf & u
            fnDebug(Erd)
            Ern = -333
        Else
            ' The version is read under Resume Next, so an unreadable file only records Ern and
            ' Erd.
            On Error Resume Next
            InstalledAmazon = FileVersionInfo.GetVersionInfo(u).FileVersion.ToString
            Ern = Err.Number
            Erd = Err.Description
            On Error GoTo Err_Renamed
        End If

        ' A fresh support class instance replaces the one created at module start.
        AmazonClass = New LorveTorAmazonSupportClass.AmazonClass
        Dim amazonversion As String = ""
        On Error Resume Next
        ' The version the interface is taken to report is held fixed here and compared with the
        ' installed file version.
        amazonversion = "1.0.1.14"
        Ern = Err.Number
        Erd = Err.Description
        On Error GoTo Err_Renamed

        s = amazonversion
        ' If the version is blank and an error was recorded, the error text is shown in its place.
        If amazonversion = "" And Ern <> 0 Then amazonversion = " err=" & Ern & " " & Erd

        v = ""
        ' The copy prompt appears when the versions differ or when the module is absent from the
        ' program folder.
        If InstalledAmazon <> amazonversion OrElse 'if we can not open the amazon version, then it may be running or getting a disk error
           Not My.Computer.FileSystem.FileExists(TargetAmazon) Then

            If Not My.Computer.FileSystem.FileExists(TargetAmazon) Then
                pOutReason = "Amazon Module not found in program files. Copy it?" & vbCrLf & vbCrLf & TargetAmazon
            Else
                pOutReason = "Amazon Mixed levels, DLL=" & InstalledAmazon & " returned from interface=" & amazonversion & vbCrLf & vbCrLf &
                             "Yes to Copy File into our Program Files Folder (Reply Yes) or " & vbCrLf &
                             "No to Continue anyway without copying file (Reply No) or Cancel to stop import?" & vbCrLf & vbCrLf &
                             "The program will require the proper access to update the program in our folder " & vbCrLf &
                             OSCommon.LorveTorProdExePath & vbCrLf & vbCrLf &
                             "Module to copy " & vbCrLf & u
            End If
            fnDebug(pOutReason)
            DoErrorsNoReturnCancelStop(pOutReason, "WARNING")
            ' Cancel ends with False. On Yes (6), any older .BAK is deleted, the module in the
            ' program folder is renamed to .BAK, the installed module is copied in with overwrite,
            ' and its version is read again.
            If retB = MsgBoxResult.Cancel Then GoTo StandardEx
            If retB = MsgBoxResult.Yes Then
                SourceAmazon = TargetAmazon
                UserAmazoNm = "LorveTorAmazonSupportClass.dll.BAK"
                If My.Computer.FileSystem.FileExists(OSCommon.LorveTorProdExePath & UserAmazoNm) Then
                    fnDebug("Amazon Killing " & OSCommon.LorveTorProdExePath & UserAmazoNm)
                    ' The .BAK is deleted first because RenameFile fails when the target name
                    ' already exists.
                    Kill(OSCommon.LorveTorProdExePath & UserAmazoNm)
                End If
                fnDebug("Amazon Renaming " & TargetAmazon & " to BAK " & UserAmazoNm)
                If Not My.Computer.FileSystem.FileExists(TargetAmazon) Then
                    fnDebug("Amazon API House Keeper DLL not found " & SourceAmazon)
                Else
                    My.Computer.FileSystem.RenameFile(TargetAmazon, UserAmazoNm)
                End If
                SourceAmazon = u
                w = TargetAmazon
                fnDebug("Amazon Copying " & SourceAmazon & " to " & TargetAmazon)
                My.Computer.FileSystem.CopyFile(SourceAmazon, TargetAmazon, True)
                InstalledAmazon = FileVersionInfo.GetVersionInfo(TargetAmazon).FileVersion.ToString
            End If
        End If

        ' The log line records the installed version, the error result and the interface version
        ' held in s.
        fnDebug("Amazon API HouseKeeper Ver#=" & InstalledAmazon & " Err results=" & Ern & " " & Erd & " Amazon Class Ver Con=" & s)

        ' The installed version is padded the same way. If the minimum is greater, the module is
        ' too old.
        sAR = Split(InstalledAmazon, ".")
        sarCnt = UBound(sAR)
        u = ""
        For i = 0 To sarCnt
            u = u & Format(Val(sAR(i)), "0000")
        Next
        If MinLevel4 > u Then
            'Amazon Module too low
            SourceAmazon = "https://www.vendor-downloads.example/Downloads/LorveTorAmazonSupportClass.msi "
            Msg = "LorveTorAmazonClassSupport Module too low a level, installed=" & InstalledAmazon & " Min required=" & AmazonClassMinLevel & " you can download the lastest at " & SourceAmazon
            ' Unless clipboard use is disabled, the download address is put on the clipboard for
            ' the user to paste.
            If Not bClipBoardDisabled Then Clipboard.Clear() : Clipboard.SetText(SourceAmazon) : Msg = Msg & vbCrLf & "Just paste into your web browser address box "
            pOutReason = "LorveTorAmazonClassSupport Module too low a level, installed=" & InstalledAmazon & " Min required=" & AmazonClassMinLevel
            DoErrorsNoReturnCancelStop(Msg, "WARNING", "Hit YES to continue anyway, No to download module or Cancel to abort")
            pOutReason = pOutReason & " " & retB
            ' On No (7), the user is told to uninstall the older module, the address is opened
            ' with ShellExecute, and the code waits three seconds. Yes carries on, and Cancel
            ' exits with False.
            If retB = MsgBoxResult.No Then
                MsgBox("You will need to uninstall LorveTor Amazon Support from the Windows Control Panel ")
                L = ShellExecute(0, vbNullString, SourceAmazon, vbNullString, OSCommon.AaaTeXEXEPath, 1)
                Sleep(3000)
            End If
            If retB = MsgBoxResult.Cancel Then GoTo StandardEx
        End If

        AmazonAPIHouseKeeper = True
StandardEx:
        fnDebug("Amazon API HouseKeeper Exit " & AmazonAPIHouseKeeper & " " & pOutReason)
        Exit Function

' The handler shows the error as critical and sets retB to 2 so the caller sees a cancel. The
' result stays False.
Err_Renamed:
        Ern = Err.Number
        Erd = Err.Description

        pOutReason = "Amazon API HouseKeeper Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & Msg, "Click YES to continue, NO to terminate", 4, vbNo, False, False, True, vbOK, True)
        retB = 2

        Resume StandardEx
    End Function

    ''' <summary>
    ''' Runs one download for the current store. It reuses a file prepared by an earlier combined
    ''' download; otherwise it builds the argument string (command, dates, log path, output file,
    ''' optional FBA file and country), sets the IDs on AmazonClass and calls AmazonDoFunction. The
    ''' resulting file or files go into FileToImport and FileToImportForThisStoreAR, and on success
    ''' the since-last date and time move to now.
    ''' </summary>
    Public Function AmazonAPIGet(Optional ByRef pOutReason As String = "") As Boolean

        Dim i As Integer = 0, a As Integer = 0
        Dim b As Integer = 0, c As Integer = 0
        Dim d As Integer = 0, e As Integer = 0
        Dim s As String = "", t As String = ""
        Dim u As String = ""
        Dim v As String = "", w As String = ""
        Dim x As String = ""
        Dim Z As String = ""
        Dim SourceAmazon As String = ""
        Dim TargetAmazon As String = OSCommon.LorveTorProdExePath & AmazonAPIModule

        On Error GoTo Err_Renamed
        fnDebug("Amazon API Get Entered storendx=" & ThisStoreNdx)

        ' The status label defaults to the web download form's label.
        If lblMsgCurr Is Nothing Then lblMsgCurr = frmWebDownLoad.lblMsg

        Dim StartDateStr As String = "", EndDateStr As String = ""
        Dim FilterDesc As String = ""
        Dim CrRec As String = ""
        Dim FromDate As Date
        Dim MarketplaceStr As String, MerchantCode As String, MerchantStr As String
        Dim ketchup() As String
        Dim FileNdx As Short
        ' Reset to one empty slot, so a failed run leaves no earlier file names behind.
        ReDim FileToImportForThisStoreAR(0)

        'New Now - some versions older than 2 can have subtype
        If (FormMain.cboCart(ThisStoreNdx).Text = "AmazonFBA{API}" OrElse
            FormMain.cboCart(ThisStoreNdx).Text = "AmazonSettlement{API}") AndAlso
           FileToImportPerStoreAR(ThisStoreNdx) <> "" Then
            ' A combined orders-and-FBA run stored this store's file path here. It is used once
            ' and cleared, so the next call downloads again.
            FileToImport = FileToImportPerStoreAR(ThisStoreNdx) 'it was set in the other download which retrived multiple API calls
            fnDebug("Amazon API Get - File to import Exists " & FileToImport)
            FileToImportPerStoreAR(ThisStoreNdx) = ""
            AmazonAPIGet = True
            GoTo StandardEx
        End If

        With frmWebDownLoad 'This is a Cart level process not a store item as it contains a common data set
            .lblMsg.Text = "Starting Amazon Download Process "
            .lblMsg.Refresh()

            fnDebug(.lblMsg.Text)
            ' In date-range mode, startDate comes from the From picker and endDate is one day
            ' after the To picker, so the whole To day is covered. A To date on the 10th gives an
            ' endDate of the 11th.
            If .optDateRange(ThisStoreNdx).Checked Then
                StartDateStr = " "
                s = "T00:00:00" & GetUTCDiff()
                FilterDesc = "startDate " & VB6.Format(.dtpFrom(ThisStoreNdx).Value, "yyyy-MM-dd") & " "
                EndDateStr = "endDate " & VB6.Format(.dtpTo(ThisStoreNdx).Value.AddDays(1), "yyyy-MM-dd") & " "
                e = e
            ' In since-last mode, the start is the last-run date. Settlement reports get an
            ' endDate of tomorrow; other carts get the start date followed by "T", the time and
            ' the UTC offset.
            ElseIf .optLastOrderDate(ThisStoreNdx).Checked Then
                FromDate = .dtpFromLast(ThisStoreNdx).Value
                'NOTE: You MUST have some time or it will not add the proper offset. We will normally set a zero time - ie 00:00:00
                s = Replace(VB6.Format(.dtpFromLastTime(ThisStoreNdx).Value, "HH:mm:ss"), " ", "") & GetUTCDiff() 'definitely a summer-winter diff between both servers
                If FormStores.cboCart(ThisStoreNdx).Text = "AmazonSettlement{API}" Then
                    FilterDesc = "startDate " & VB6.Format(FromDate, "yyyy-MM-dd") & " " & "endDate " & VB6.Format(Today.AddDays(1), "yyyy-MM-dd")

                Else
                    FilterDesc = "startDate " & VB6.Format(FromDate, "yyyy-MM-dd") & "T" & s
                    'NOTE: TRICK: Current API does NOT support a start date, only an end date and will grab all orders NOT 
                    'yet picked-up **BETWEEN** time of now and order grab - however, 
                    'because of the way it processes the time window it grabs up to the last transaction it was processing and not all returns
                End If
                e = e
                e = e
            Else
                ' Any other option stops the run with this message and False.
                .lblMsg.Text = "Amazon Order API only supports date criteria "
                fnDebug(.lblMsg.Text)
                MyMsgBox(.lblMsg.Text)
                pOutReason = .lblMsg.Text
                GoTo StandardEx
            End If
        End With
        If MyTesting Then
        End If

        ' A pending stop request cancels before any module work is done.
        If bStop Then bStopIgnore = False : bStop = False : retB = 2 : pOutReason = "User Cancelled" : GoTo StandardEx

        ' Nothing in this module assigns AmaMerchantID, so the housekeeper runs on every call. Its
        ' result does not stop the download.
        If AmaMerchantID = "" Then
            If bStop Then bStop = False : retB = 2 : pOutReason = "User Cancelled 2" : GoTo StandardEx
            s = ""

            If AmazonAPIHouseKeeper(s) Then 'if true, we have a new program which was downloaded and updated evaluated - we need to cancel instance and restart 
                e = e
            End If

        End If
        ' The marketplace ID is kept in the store's password field and the merchant code in its
        ' authorization code field. Both are trimmed in place and must not be empty.
        FormStores.txtPW(ThisStoreNdx).Text = Trim(FormStores.txtPW(ThisStoreNdx).Text)
        If FormStores.txtPW(ThisStoreNdx).Text = "" Then
            lblMsgCurr.Text = "reguired AmazonMarketplaceId required in password field is missing"
            pOutReason = lblMsgCurr.Text
            DoErrorsNoReturnCancelStop(lblMsgCurr.Text, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", 3, vbNo,
                                       False, False, True, vbOK, True)
            GoTo StandardEx
        End If
        FormStores.txtAuthCode(ThisStoreNdx).Text = Trim(FormStores.txtAuthCode(ThisStoreNdx).Text)
        If FormStores.txtAuthCode(ThisStoreNdx).Text = "" Then
            lblMsgCurr.Text = "reguired AmazonMerchantId in authorizaton in authorization code field is missing"
            pOutReason = lblMsgCurr.Text
            DoErrorsNoReturn(lblMsgCurr.Text, "ERROR" & vbTab &
                                     lblMsgCurr.Text, "Click YES to continue, NO to terminate", 4, vbNo, False, False, True, vbOK, True)
            GoTo StandardEx
        End If

        ' The stored password is decoded into the marketplace ID, and GetAuthCode converts the
        ' merchant code. If either result is empty, the run stops.
        MarketplaceStr = DecodePSWD(FormStores.txtPW(ThisStoreNdx).Text) 'REGION 
        MerchantCode = FormStores.txtAuthCode(ThisStoreNdx).Text  'MERCHANT 
        MerchantStr = GetAuthCode(MerchantCode)
        ' In testing only, the two values are swapped after a debugger stop.
        If MyTesting Then Stop : s = MarketplaceStr : MarketplaceStr = MerchantStr : MerchantStr = s
        If MarketplaceStr = "" Then
            pOutReason = "MarketplaceID cannot be blank"
            lblMsgCurr.Text = pOutReason
            DoErrorsNoReturn(lblMsgCurr.Text, "ERROR" & vbTab &
                                     lblMsgCurr.Text, "Click YES to continue, NO to terminate", 4, vbNo, False, False, True, vbOK, True)
            GoTo StandardEx
        End If
        If MerchantStr = "" Then
            pOutReason = "Merchant ID cannot be blank"
            lblMsgCurr.Text = pOutReason
            DoErrorsNoReturn(lblMsgCurr.Text, "ERROR" & vbTab &
                                     lblMsgCurr.Text, "Click YES to continue, NO to terminate", 4, vbNo, False, False, True, vbOK, True)
            GoTo StandardEx
        End If
        ' The IDs are handed to the support class before the call.
        AmazonClass.AmazonMarketplaceId = MarketplaceStr
        AmazonClass.AmazonMerchantId = MerchantStr
        If MyTesting Then
        End If
        w = "" : u = ""
        x = "download" : d = -4 : Z = ""
        ' The optional date-time suffix gives each run a separate file. Without it the same name
        ' is reused, and the old file is deleted below so that a stale download is never imported.
        If frmSettings.chkPutDateTimeInFileName.Checked Then
            w = "_" & GetDateTimeString
        End If
        TheFFN = DataPath & "LorveTorDownload" & FormStores.cboStoreCurrent.Text & w & ".tdt"
        FileToImport = TheFFN

        If My.Computer.FileSystem.FileExists(TheFFN) Then Kill(TheFFN)
        ' Setups outside the US pass their country as an extra argument.
        If QBCountry <> "US" Then
            Z = " country " & QBCountry
        End If

        ' The command word depends on the cart: FBA download, settlement report retrieval, or
        ' orders plus FBA together when thisPV is 8 or more and the option is checked. Any other
        ' cart uses a plain download.
        If FormStores.cboCart(ThisStoreNdx).Text = "AmazonFBA{API}" Then
            x = "downloadfba"
        ElseIf FormStores.cboCart(ThisStoreNdx).Text = "AmazonSettlement{API}" Then
            x = "GetSettlementReport"
        ElseIf FormStores.cboCart(ThisStoreNdx).Text = "Amazon{API}" AndAlso
            (thisPV >= 8 AndAlso
                frmSettings.lstOptCartDefaultsAmazon.GetItemChecked(lstOptCartDefAmzGetFBAWithOrdersEn)
            ) Then
            x = "DownloadOrdersAndByDateAndFBA"
            ' In the combined case, the FBA file takes the name the AmazonFBA{API} store would
            ' use. It is registered in FileToImportPerStoreAR, so that store's next AmazonAPIGet
            ' imports it without downloading.
            For e = 0 To frmMain.cboStoreCurrent.Items.Count - 1
                If FormStores.cboCart(e).Text = "AmazonFBA{API}" Then
                    d = e
                    Exit For
                End If
            Next
            If d > -1 Then
                u = DataPath & "LorveTorDownload" & FormStores.cboStoreCurrent.Items(d).ToString & w & ".tdt"
                FileToImportPerStoreAR(d) = u
            Else
                ' With no AmazonFBA{API} store, "_F_B_A" is added before the first dot of the file
                ' name, so name.tdt becomes name_F_B_A.tdt. A name without a dot uses FBA.tdt in
                ' DataPath.
                sAR = Split(TheFFN, ".")
                sarCnt = UBound(sAR)
                If sarCnt > 0 Then
                    sAR(0) = sAR(0) & "_F_B_A"
                    u = Join(sAR, ".")
                Else
                    u = DataPath & "FBA.tdt"
                End If
            End If
            TheFFN = u
            ' Any old FBA file is deleted, and TheFFN goes back to the main output name.
            If My.Computer.FileSystem.FileExists(TheFFN) Then Kill(TheFFN)
            TheFFN = FileToImport
            u = " filefba " & Replace(u, " ", "~")
        End If
        ' Arguments are separated by spaces, so spaces in the output path become "~" to keep the
        ' path as one token.
        s = x & " " & FilterDesc & EndDateStr & " LogPath " & LogsPath &
                                        " file " & Replace(TheFFN, " ", "~") &
                                        u & Z
        fnDebug("Amazaon API GET str= " & s)
        AmazonClass.AmazonArgStr = s

        frmWebDownLoad.lblMsg.Text = "Invoking Amazon Download Process "
        frmWebDownLoad.lblMsg.Refresh()
        FormMain.lblMsg.Text = FormWebDownload.lblMsg.Text
        FormMain.lblMsg.Refresh()
        fnDebug(frmWebDownLoad.lblMsg.Text)
        ' The timer count restarts, so the waiting display counts from zero for this download.
        TimerCnt = 0

        DoEvents()
        If bStop Then
            bStop = False
            retB = 2
            pOutReason = "User Stopped"
            GoTo StandardEx
        End If

        ' On failure, the reason from AmazonClass is appended and FileToImport is cleared so
        ' that nothing is imported. The result stays False.
        If Not AmazonClass.AmazonDoFunction(FormWebDownload.lblMsg.Text, pOutReason) Then
            FormWebDownload.DownloadTimerFrom = ""
            pOutReason = pOutReason & " " & AmazonClass.AmazonResultsReason
            frmWebDownLoad.lblMsg.Text = "Failed " & pOutReason
            frmWebDownLoad.lblMsg.Refresh()
            fnDebug(frmWebDownLoad.lblMsg.Text)
            FileToImport = ""
            GoTo StandardEx
        End If
        fnDebug("Amazaon API Get returned from Amazon Process ")
        FormWebDownload.DownloadTimerFrom = ""
        e = e
        ' A success that still returns a reason is only shown on the label.
        If pOutReason <> "" Then
            frmWebDownLoad.lblMsg.Text = "Amazon Succeeded but out reason=" & pOutReason
            frmWebDownLoad.lblMsg.Refresh()
            fnDebug(frmWebDownLoad.lblMsg.Text)
        End If
        ' A non-settlement download gives one file, TheFFN. For settlement reports the label text
        ' after the call is read as tab-separated, each non-empty field after the first names a
        ' report file, and the first of these becomes TheFFN.
        If FormStores.cboCart(ThisStoreNdx).Text <> "AmazonSettlement{API}" Then
            FileToImportForThisStoreAR(0) = TheFFN

            FileToImport = TheFFN
        Else
            ketchup = Split(frmWebDownLoad.lblMsg.Text, vbTab)
            FileNdx = UBound(ketchup)
            ReDim FileToImportForThisStoreAR(FileNdx - 1)
            a = 0
            For i = 1 To FileNdx
                If ketchup(i) <> "" Then
                    FileToImportForThisStoreAR(a) = ketchup(i)
                    a = a + 1
                End If
            Next
            If a = 0 Then
                ReDim FileToImportForThisStoreAR(0)
                pOutReason = "No settlement report file returned " & pOutReason
                FileToImport = ""
                GoTo StandardEx
            End If
            ReDim Preserve FileToImportForThisStoreAR(a - 1)
            TheFFN = FileToImportForThisStoreAR(0)
        End If
        FileToImport = TheFFN

        AmazonAPIGet = True

        If MyTesting Then
        End If

        ' The since-last pickers move to now, so the next since-last run starts from here.
        FormWebDownload.dtpFromLast(ThisStoreNdx).Value = Today()
        FormWebDownload.dtpFromLastTime(ThisStoreNdx).Value = Now()
        e = e

StandardEx:
        If Not AmazonAPIGet AndAlso x = "DownloadOrdersAndByDateAndFBA" AndAlso d > -1 Then FileToImportPerStoreAR(d) = ""
        fnDebug("Amazon API Get Exit " & AmazonAPIGet & " " & FileToImport &
                                " reason=" & pOutReason &
            " From Last=" & FormWebDownload.dtpFromLast(ThisStoreNdx).Value & "|" &
            FormWebDownload.dtpFromLastTime(ThisStoreNdx).Value)
        Exit Function

' Error 70 (permission denied) means another process holds the output file. Yes retries the failed
' statement; any other reply exits.
Err_Renamed:
        Ern = Err.Number
        Erd = Err.Description
        Msg = " Amazon API Get Err=" & Ern & " " & Erd
        If Ern = 70 Then
            Msg = "Output file is being held by another process. Please free it then hit Yes." & vbCrLf & Msg & vbCrLf & TheFN & vbCrLf
            DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate",
                             3, vbNo, True, False, True, vbOK, True)
            If retB = MsgBoxResult.Yes Then
                Resume 'Retry here
            End If
            Resume StandardEx
        End If
        If MyTesting Then Stop : Resume
        ' Error 52 (bad file name or number) suggests the download did not produce its file. Yes
        ' retries; any other reply exits.
        If Ern = 52 Then
            Msg = "File processing error - script may not have worked." & vbCrLf & Msg & vbCrLf & TheFN & vbCrLf
            fnDebug("Web Download Reg Page" & RegPage)
            DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate",
                             4, vbNo, True, False, True, vbOK, True)
            If retB = MsgBoxResult.Yes Then
                Resume 'Retry here
            End If
            If MyTesting Then Stop : Resume
            Resume StandardEx
        ElseIf Ern = 429 Then
            Msg = "It looks like the LorveTorAmazonSupportingClass module was not installed " & Ern & " " & Erd
            DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate",
                             4, vbNo, True, False, True, vbOK, True)
            Resume StandardEx
        End If
        If MyTesting Then Stop : Resume
        ' Other errors are shown as critical, and the function leaves with False and the message
        ' in pOutReason.
        pOutReason = Msg
        DoErrorsNoReturnStd(Msg, "CRITICAL", "Click YES to continue, NO to terminate", vbYesNo, vbNo, False, False, True, vbOK, True)

        If MyTesting Then Stop : Resume
        Resume StandardEx

    End Function

    ''' <summary>
    ''' Called on each download timer tick. It increases TimerCnt by one and shows it in the status
    ''' label. If the label already has the waiting text, only the number after "seconds=" up to the
    ''' next space is replaced, so "...seconds=4 Store1" becomes "...seconds=5 Store1". With no
    ''' space after the number, j points past the end and nothing follows the count.
    ''' </summary>
    Public Function AmazonDownloadTimerCallBack() As Boolean
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim Temp As String = FormWebDownload.lblMsg.Text
        Dim s As String = ""

        TimerCnt = TimerCnt + 1
        i = InStr(Temp, "Amazon Download Waiting on Amazon seconds=")
        If i = 0 Then
            FormWebDownload.lblMsg.Text = "Amazon Download Waiting on Amazon seconds=" & TimerCnt & " "
        Else
            i = i + Len("Amazon Download Waiting on Amazon seconds=")
            j = InStr(i, Temp, " ")    'get the next space
            If j = 0 Then j = Len(Temp) + 1
            s = Left(Temp, i - 1) & TimerCnt & Mid(Temp, j)
            FormWebDownload.lblMsg.Text = s
        End If
        FormWebDownload.lblMsg.Refresh()
        AmazonDownloadTimerCallBack = True
    End Function


End Module
