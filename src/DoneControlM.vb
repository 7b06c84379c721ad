Imports Scripting
Imports Microsoft.VisualBasic.Compatibility.VB6

''' <summary>
''' Holds one store's done list as eleven parallel arrays plus a count. A second set with the same
''' shape, whose names start with x, holds another store's list or a saved copy. Every routine below
''' reads or writes these shared arrays instead of passing records around. Which store is loaded
''' depends on the last call to GetDoneArrayForThisStore or DoneCtlCopies.
''' </summary>
Module DoneControlM
    ''' <summary>
    ''' When True, GetDoneArray, GetDoneArrayForThisStore, WriteDoneArray,
    ''' WriteDoneArrayForThisStore and MarkDoneForStore return True at once without touching the
    ''' file or the arrays. IsItDoneForStore then reports False, so every order is treated as not
    ''' yet done.
    ''' </summary>
    Public MarkDoneINactiveBol As Boolean

#Region "Order Done Arrays"

    ''' <summary>
    ''' Slot i of every OrderDone array describes the same record, and OrderDoneCtlAR(i) is its
    ''' order ID or the start of an ID range. An empty or Nothing ID marks a slot as unused, which
    ''' is why WriteDoneArray can loop over the full capacity and skip it. CheckDoneBounds resizes
    ''' all eleven arrays together, so they must keep one common upper bound.
    ''' </summary>
    Public OrderDoneCtlAR() As String
    ''' <summary>
    ''' End of the range that OrderDoneCtlAR begins. IsItDoneForStore counts an ID inside From..To
    ''' as done when this value is numeric and above zero, or, for text IDs, when it is non-empty.
    ''' </summary>
    Public OrderDoneCtlToAR() As String
    Public OrderDoneDateTimeMarkedStrAR() As String 'When Qb was updated, or When I marked it as OK to skip
    ''' <summary>
    ''' Transaction date text. MarkDoneForStore fills it from pTrnDate or TheDate, and the
    ''' date-range clearing in DoneResetFromWebDownload parses it with CDate.
    ''' </summary>
    Public OrderDoneTrnsDateStrAR() As String
    Public OrderDoneRefNoAR() As String 'Allows me to annotate it with the order # if I want to NOTE the order is not in QB but it has been done (as in a credit card payment)
    ''' <summary>
    ''' Compared case-insensitively with the requested transaction type in IsItDoneForStore; a
    ''' lookup that gives no type never matches any row.
    ''' </summary>
    Public OrderDoneTrnsTypeStrAR() As String 'aaaChkBill
    ''' <summary>
    ''' MarkDoneForStore overwrites it only when a non-empty TxnID is passed, so a reused row
    ''' otherwise keeps its earlier value; DoneCtlGetTxnID returns it.
    ''' </summary>
    Public OrderDoneTxnIDAR() As String
    ''' <summary>
    ''' Customer ListID. A row that has one set matches IsItDoneForStore only while
    ''' ThisCustomerListID equals it, and DoneCtlGetRecord can search by it when no order ID is
    ''' given.
    ''' </summary>
    Public OrderDoneListIDAR() As String
    ''' <summary>
    ''' Value of the heading field CommonHeadingsM.pgmfDoneCtlOtherFld at the time of marking;
    ''' lookups match when either side is blank or both are equal.
    ''' </summary>
    Public OrderDoneOtherIDAR() As String

    ''' <summary>
    ''' Written as Boolean text and read back as true when its first letter is 1, T or Y, so "True"
    ''' survives a save and a load.
    ''' </summary>
    Public OrderDoneNotImportedBolAR() As Boolean
    ''' <summary>
    ''' When a caller passes a payment flag, IsItDoneForStore matches only rows whose flag equals
    ''' it, so an order and a payment with the same number stay separate rows.
    ''' </summary>
    Public OrderDoneIsPaymentBolAR() As Boolean 'Allows us for to handle a Payment to a Customer (or AR) with the same no as the order (a child thing)

    ''' <summary>
    ''' Number of used slots, and the index the next appended row goes into. Loops over records run
    ''' from 0 to OrderDoneNdx - 1, and CheckDoneBounds grows the arrays once this count reaches
    ''' their upper bound.
    ''' </summary>
    Public OrderDoneNdx As Integer

    'Hold for customers is a list of customer IDs that cannot be sent over to the accounting system
    'On Hold messages are for sales orders or invoices - do not import an order if the customer is on hold
    'Done messages are either invoices, sales orders, or just not imported
    'Skipped are ones not to be imported - because of a type selection (Amazon Pending) - or maybe marked as skipped because of an error QB entry or situation
    'Hold is set to done (ctl file) if it is set as Inactive
    'Not in file is made at download cmplete, each time, and is for potential upgrades of file
    '               compared to last time - and set to hold/done as needed.
    'Hold is considered Done when importing

    Public xOrderDoneCtlAR() As String
    ''' <summary>
    ''' The x-prefixed arrays mirror the OrderDone set field for field. GetDoneArrayForThisStore
    ''' fills them when pWhich is non-empty, DoneCtlCopies copies to and from them, and
    ''' CheckDoneBounds sizes them whenever its pWhich is non-empty.
    ''' </summary>
    Public xOrderDoneCtlToAR() As String
    Public xOrderDoneDateTimeMarkedStrAR() As String 'When Qb was updated, or When I marked it as OK to skip
    Public xOrderDoneTrnsDateStrAR() As String
    Public xOrderDoneRefNoAR() As String 'Allows me to annotate it with the order # if I want to NOTE the order is not in QB but it has been done (as in a credit card payment)
    Public xOrderDoneTrnsTypeStrAR() As String 'aaaChkBill
    Public xOrderDoneTxnIDAR() As String
    Public xOrderDoneListIDAR() As String
    Public xOrderDoneOtherIDAR() As String

    Public xOrderDoneNotImportedBolAR() As Boolean
    Public xOrderDoneIsPaymentBolAR() As Boolean 'Allows us for to handle a Payment to a Customer (or AR) with the same no as the order (a child thing)

    ''' <summary>
    ''' Used-row count for the x-prefixed set, kept the same way OrderDoneNdx is kept for the main
    ''' set; DoneCtlCopies does not copy it.
    ''' </summary>
    Public xOrderDoneNdx As Integer

#End Region

#Region "Order Done File and fields"

    ''' <summary>
    ''' Store name followed by Done.ctl. DoneResetFromWebDownload, WriteDoneArrayForThisStore and
    ''' GetDoneArrayForThisStore set it from whichever store they work on.
    ''' </summary>
    Public DoneCtlFn As String
    ''' <summary>
    ''' CTLPath plus DoneCtlFn. WriteDoneArrayForThisStore writes to this path, so it names the last
    ''' store that one of those routines prepared.
    ''' </summary>
    Public DoneCtlFFn As String 'full path

    Private Const DoneCtlCon As String = "Done.ctl"

    ''' <summary>
    ''' Positions of the tab-separated fields in one record. WriteDoneArray places each array at
    ''' these positions, while GetDoneArray reads the same positions by literal index 0 to 10. Both
    ''' places must change together, or older files will load into the wrong arrays.
    ''' </summary>
    Private Const DCFldsCtlEn As Short = 0
    Private Const DCFldsCtlToEn As Short = 1
    Private Const DCFldsDateTimeEn As Short = 2
    Private Const DCFldsTDEn As Short = 3
    Private Const DCFldsImportedEn As Short = 4
    Private Const DCFldsRefNoEn As Short = 5
    Private Const DCFldsTrnTypeEn As Short = 6
    Private Const DCFldsIsPaymentEn As Short = 7
    Private Const DCFldsTxnIDEn As Short = 8
    Private Const DCFldsListIDEn As Short = 9
    Private Const DCFldsOtherIDEn As Short = 10
    ''' <summary>
    ''' Upper bound for the Flds array, which gives eleven fields per written record.
    ''' </summary>
    Private Const DCFldsMaxEn As Short = DCFldsOtherIDEn
    ''' <summary>
    ''' Written as the first line with its commas turned into tabs; the leading semicolon makes
    ''' GetDoneArray skip it like any other comment line.
    ''' </summary>
    Private Const DoneCtlHdr As String = ";ID,ID To,DateTime,DateTime2,Imported,RefNo,TrnsType,IsPayment,TxnId,ListId,OtherId"

#End Region

    ''' <summary>
    ''' Lets the user clear or add done entries for the current store using the web download
    ''' criteria. A Yes/No/Cancel prompt picks clearing (Yes) or adding (No), and the checked option
    ''' on frmWebDownLoad supplies an order ID or date range. Matching rows are then blanked, or new
    ''' range rows are appended, and a final confirmation writes the arrays through WriteDoneArray.
    ''' Returns True after a cancel at the first prompt, after the no-criteria path and after
    ''' completion; otherwise pOutReason carries the cause.
    ''' </summary>
    Public Function DoneResetFromWebDownload(Optional ByRef pOutReason As String = "") As Boolean
        Dim CANDOIT As Boolean
        Dim TNdx As Integer
        Dim DOTID As Integer
        Dim UseRangeB As Boolean = False
        Dim isPayment As Boolean

        On Error GoTo localerr

        retB = 0
        pOutReason = ""

        ' The file name comes from the store name text box on frmMain, so it matches the name that
        ' GetDoneArrayForThisStore and WriteDoneArrayForThisStore build from the store lists.
        DoneCtlFn = frmMain.txtStoreName(ThisStoreNdx).Text & DoneCtlCon 'txtStoreName name
        DoneCtlFFn = CTLPath & DoneCtlFn 'no bak here

        ' UBound raises an error while the array is still Nothing. Catching that error here shows
        ' whether the done list has been loaded, and an unloaded list is read for the current
        ' store before anything is changed.
        On Error Resume Next
        TNdx = UBound(OrderDoneCtlAR)
        Ern = Err.Number
        Erd = Err.Description
        On Error GoTo localerr

        CANDOIT = (Ern = 0)
        If Not CANDOIT Then
            Call GetDoneArrayForThisStore(-4, "")
            CANDOIT = True
        End If

        ' Yes sets ToIsNo, which clears matching rows so those orders import again. No appends
        ' rows so those orders are treated as done. Cancel, or closing the box, returns True with
        ' nothing changed.
        retB = MsgBox("Is this to SET TO IMPORT (YES) or SET TO NOT IMPORT(NO) for Interface " & frmMain.cboStoreCurrent.Text & "?", MsgBoxStyle.YesNoCancel)
        '******** HERE IS WHERE We DO THIS !!! *************
        If retB <> vbNo And retB <> vbYes Then
            DoneResetFromWebDownload = True
            GoTo reuturnet
        End If

        Dim ToIsNo As Boolean = (retB = vbYes)

        If (CartProfile = "InfusionSoft") Or
            (CartProfile = "FreshBooks") Then
            ' Only these cart profiles ask about payments. The answer goes into isPayment, which
            ' is stored on appended rows and passed to IsItDoneForStore; Cancel returns False with
            ' a reason.
            retB = MsgBox("Is this for a Payment?", MsgBoxStyle.YesNoCancel)
            If retB = vbCancel Then
                pOutReason = "Payment cancelled"
                GoTo reuturnet
            End If
            isPayment = (retB = vbYes)
        End If

        Dim DateFromStr As String = ""
        Dim DateToStr As String = ""

        Dim OrderNoFrom As String
        Dim OrderNoTo As String = ""
        Dim TempStr As String
        Dim TempB As String

        ' One criteria option is read for the current store. Date options fill DateFromStr and
        ' DateToStr, ID options fill OrderNoFrom and OrderNoTo, and either side of a pair may be
        ' empty.
        With frmWebDownLoad
            If .optNoParms(ThisStoreNdx).Checked Then
                ' With no criteria, the only allowed action is clearing everything. The arrays are
                ' emptied to a single slot with OrderDoneNdx at 0, the user may delete the file,
                ' and then fresh empty arrays with upper bound 20 are created. This path returns
                ' before the confirmation prompt, so it writes nothing.
                OrderDoneNdx = 0
                If ToIsNo Then
                    'Have to mark everything as done so the delete below is needed
                    CheckDoneBounds(-1, 0, 100, -99)
                    If My.Computer.FileSystem.FileExists(DoneCtlFFn) Then
                        retB = MsgBox("Deleted Done Control File? ", MsgBoxStyle.YesNo)
                        If retB = vbYes Then
                            ' A failed delete, for example of a locked file, is captured here
                            ' instead of jumping to localerr, so it only produces a warning and
                            ' the reset goes on.
                            On Error Resume Next
                            Kill(DoneCtlFFn)
                            Ern = Err.Number
                            Erd = Err.Description
                            On Error GoTo localerr

                            If Ern <> 0 Then
                                Msg = "Unable to delete the Done Ctl File " & DoneCtlFFn & vbNewLine & Msg
                                'Can be repaired in receive here...
                                Call DoErrorsNoReturn("WARNING", Msg, , vbYesNo, vbNo, False, False)
                            End If
                        End If
                    End If
                    'This is looking at the old data to recreate the new data

                    'Put things back in (since some of the check bounds above were not avail.)
                    CheckDoneBounds(-1, 20, 100, -99)
                Else
                    Msg = "Cannot set to not import everything - please select from the various options"
                    MsgBox(Msg)
                End If
                DoneResetFromWebDownload = True
                GoTo reuturnet

            ElseIf .optDateRange(ThisStoreNdx).Checked Then
                ' The picker values are Dates assigned to strings, so IsDate and CDate turn them
                ' back into Dates further down.
                DateFromStr = .dtpFrom(ThisStoreNdx).Value
                DateToStr = .dtpTo(ThisStoreNdx).Value
            ElseIf .optLastOrderDate(ThisStoreNdx).Checked Then
                ' The last-order-date criteria supplies only a lower bound, built from the
                ' separate date and time pickers.
                DateFromStr = CommonM.GetDateTimeDBFormat(.dtpFromLast(ThisStoreNdx).Value, .dtpFromLastTime(ThisStoreNdx).Value, " ")
            ElseIf .optIDRange(ThisStoreNdx).Checked Or .optOrderRange(ThisStoreNdx).Checked Then
                If .optIDRange(ThisStoreNdx).Checked Then
                    OrderNoFrom = .txtFromOrderID(ThisStoreNdx).Text
                    OrderNoTo = .txtToOrderID(ThisStoreNdx).Text
                Else
                    OrderNoFrom = .txtFromOrder(ThisStoreNdx).Text
                    OrderNoTo = .txtToOrder(ThisStoreNdx).Text
                End If
            ElseIf .optLastOrder(ThisStoreNdx).Checked Then
                OrderNoFrom = .txtFromOrder(ThisStoreNdx).Text
                OrderNoTo = .txtToOrderID(ThisStoreNdx).Text 'This will position them to find the next
            ElseIf .optLastID(ThisStoreNdx).Checked Then
                OrderNoFrom = .txtFromOrderID(ThisStoreNdx).Text
                OrderNoTo = .txtToOrderID(ThisStoreNdx).Text
            ElseIf .optOrderRange(ThisStoreNdx).Checked Then
                MsgBox("Order Range not supported ")
                GoTo reuturnet
            Else
                MsgBox("Criteria not selected ")
                GoTo reuturnet
            End If
        End With

        ' Bounds that the criteria left empty, or that are not valid dates, stay at this fixed
        ' late date.
        Dim DateFrom As Date = "2199-12-31"
        Dim DateTo As Date = "2199-12-31"

        If IsDate(DateFromStr) Then
            DateFrom = CDate(DateFromStr)
        End If
        If IsDate(DateToStr) Then
            DateTo = CDate(DateToStr)
        End If
        Dim XX As Date
        Dim YY As Date
        Dim DoIt As Boolean
        Dim RecIsPayment As Boolean
        Dim I As Integer

        ' Clearing pass: each used row is tested against the chosen ID or date bounds. A matching
        ' row has its ID blanked so that WriteDoneArray drops it on the next save. The row keeps
        ' its slot and OrderDoneNdx does not change.
        If ToIsNo Then
            'Mark everything done NOW using the date limitations
            For I = 0 To OrderDoneNdx - 1
                TempStr = OrderDoneCtlAR(I)
                TempB = OrderDoneTrnsDateStrAR(I)
                DoIt = False
                RecIsPayment = OrderDoneIsPaymentBolAR(I)
                If TempStr <> "" Then
                    If (OrderNoFrom <> "" Or OrderNoTo <> "") And isPayment = RecIsPayment Then
                        ' order is within bounds , then zero the CtlTo array and update the datetime
                        If OrderNoFrom <> "" And OrderNoTo <> "" Then
                            'Test - if less than from - go to next
                            If IsNumeric(TempStr) And IsNumeric(OrderNoFrom) And IsNumeric(OrderNoTo) Then
                                If Val(TempStr) >= Val(OrderNoFrom) And Val(TempStr) <= Val(OrderNoTo) Then
                                    DoIt = True
                                End If
                            Else
                                If TempStr >= OrderNoFrom And TempStr <= OrderNoTo Then
                                    DoIt = True
                                End If
                            End If
                        ElseIf OrderNoFrom = "" And OrderNoTo <> "" Then
                            If IsNumeric(TempStr) And IsNumeric(OrderNoTo) Then
                                If Val(TempStr) <= Val(OrderNoTo) Then
                                    DoIt = True
                                End If
                            Else
                                If TempStr <= OrderNoTo Then
                                    DoIt = True
                                End If
                            End If
                        ElseIf OrderNoFrom <> "" And OrderNoTo = "" Then
                            'Test - if less than from - go to next
                            If IsNumeric(TempStr) And IsNumeric(OrderNoFrom) Then
                                If Val(TempStr) >= Val(OrderNoFrom) Then
                                    DoIt = True
                                End If
                            Else
                                If TempStr >= OrderNoFrom Then
                                    DoIt = True
                                End If
                            End If
                        End If
                    Else
                        'If it has a status and the order is out of bounds - goto next
                        If DateFromStr <> "" Or DateToStr <> "" Then
                            ' CDate raises on a row whose transaction date is empty or not a date.
                            ' That jumps to localerr and ends the reset with nothing written.
                            XX = CDate(TempB)
                            If DateFromStr <> "" And DateToStr = "" Then
                                If XX >= DateFrom And XX <= DateTo Then
                                    DoIt = True
                                End If
                                XX = CDate(TempB)
                            ElseIf DateFromStr = "" And DateToStr <> "" Then
                                If XX <= DateTo Then
                                    DoIt = True
                                End If
                            ElseIf DateFromStr <> "" And DateToStr <> "" Then
                                If XX >= DateFrom And XX <= DateTo Then
                                    DoIt = True
                                End If
                            End If
                        End If
                    End If
                End If
                If DoIt Then
                    If ToIsNo Then
                        ' Blanking the ID is what removes the row, because WriteDoneArray writes
                        ' only rows with a non-empty ID.
                        OrderDoneCtlAR(I) = ""
                        OrderDoneCtlToAR(I) = -222
                        OrderDoneTrnsDateStrAR(I) = ""
                        OrderDoneRefNoAR(I) = ""
                        OrderDoneDateTimeMarkedStrAR(I) = ""
                        OrderDoneNotImportedBolAR(I) = False
                    Else
                        OrderDoneCtlAR(I) = TempStr
                        OrderDoneCtlToAR(I) = -220
                        OrderDoneTrnsDateStrAR(I) = ""
                        OrderDoneRefNoAR(I) = ""
                        OrderDoneDateTimeMarkedStrAR(I) = CStr(Now)
                        OrderDoneNotImportedBolAR(I) = False
                    End If
                End If
            Next
        Else
            'Make additions since option has been checked not to import.
            Call CheckDoneBounds(0, 20, 100, OrderDoneNdx + 2)

            ' Entering only a To number makes From the same number, so a single order can be
            ' added.
            If OrderNoFrom <> "" Or OrderNoTo <> "" Then 'if either has any value
                If OrderNoFrom = "" Then OrderNoFrom = OrderNoTo 'if the top is not there - then take on the no
                Dim DoneB As Boolean
                DoneB = True
                If UseRangeB And IsNumeric(OrderNoFrom) And IsNumeric(OrderNoTo) Then
                    'WE CAN NEVER COUNT on the Done being contiguous - so, go thru the list and note where it is / add it in...

                    TNdx = Val(OrderNoTo) - Val(OrderNoFrom) + 2

                    'Check to see if they are already done???
                    Dim TIDBlnk As String = CStr(TNdx)
                    If Not IsItDoneForStore(TIDBlnk, DOTID, "", "", "FALSE", pOutReason) Then
                        CheckDoneBounds(0, 20, 100, OrderDoneNdx + TNdx)

                        For TNdx = Val(OrderNoFrom) To Val(OrderNoTo)
                            'Find spot to insert into BASED ON THE KEY (CtlNo) for Now!!!!!!!
                            'If something is actually IN there - RC - due to checking, this will insert it along with setting the other fields.

                            OrderDoneCtlAR(OrderDoneNdx) = TNdx
                            OrderDoneCtlToAR(OrderDoneNdx) = TNdx
                            OrderDoneRefNoAR(OrderDoneNdx) = ""
                            OrderDoneTrnsDateStrAR(OrderDoneNdx) = "" 'maybe if we can find it
                            OrderDoneDateTimeMarkedStrAR(OrderDoneNdx) = CStr(Now)
                            OrderDoneNdx = OrderDoneNdx + 1
                        Next
                    End If
                Else

                    ' Adds up to two rows, one for OrderNoFrom and one for OrderNoTo. Each row
                    ' stores the From..To pair, an empty transaction date and the current time as
                    ' the marked time.
                    TNdx = 2
                    CheckDoneBounds(0, 20, 100, OrderDoneNdx + TNdx)

                    If OrderNoFrom = "" Then OrderNoFrom = OrderNoTo 'if the top is not there - then take on the no

                    'Check to see if they are already done???
                    If OrderNoFrom <> "" Then
                        CommonM.B = False
                        ' The From row is appended only when IsItDoneForStore finds no match for
                        ' it with the chosen payment flag.
                        If Not IsItDoneForStore(OrderNoFrom, DOTID, "", "", CStr(isPayment), "") Then
                            DOTID = DOTID
                        Else
                            CommonM.B = True
                            DOTID = -33
                        End If

                        If Not CommonM.B Then
                            OrderDoneCtlAR(OrderDoneNdx) = OrderNoFrom
                            OrderDoneCtlToAR(OrderDoneNdx) = OrderNoTo
                            If OrderDoneCtlToAR(OrderDoneNdx) = "" Then
                                OrderDoneCtlToAR(OrderDoneNdx) = "-992"
                            End If
                            OrderDoneTrnsDateStrAR(OrderDoneNdx) = "" 'maybe if we can find it
                            OrderDoneDateTimeMarkedStrAR(OrderDoneNdx) = CStr(Now)
                            ' Stores the payment answer, so that a later payment lookup and an
                            ' order lookup with the same number are told apart.
                            OrderDoneIsPaymentBolAR(OrderDoneNdx) = isPayment
                            OrderDoneNdx = OrderDoneNdx + 1
                        End If
                    End If

                    If OrderNoTo <> "" Then
                        ' A second row is appended when IsItDoneForStore finds no match for the To
                        ' number; it gets the same isPayment value.
                        If Not IsItDoneForStore(OrderNoTo, DOTID, "", "", "FALSE", "") Then
                            OrderDoneCtlAR(OrderDoneNdx) = OrderNoFrom
                            OrderDoneCtlToAR(OrderDoneNdx) = OrderNoTo
                            If OrderDoneCtlToAR(OrderDoneNdx) = "" Then
                                OrderDoneCtlToAR(OrderDoneNdx) = "-992"
                            End If
                            OrderDoneTrnsDateStrAR(OrderDoneNdx) = "" 'maybe if we can find it
                            OrderDoneDateTimeMarkedStrAR(OrderDoneNdx) = CStr(Now)
                            OrderDoneIsPaymentBolAR(OrderDoneNdx) = isPayment
                            OrderDoneNdx = OrderDoneNdx + 1
                        End If
                    End If
                End If
            End If
        End If

        ' The rows have already been changed in memory. No keeps those changes unsaved until some
        ' later write. Yes writes at once with no prefix and no date filter, and WriteDoneArray
        ' first backs up the old file with the OLD extension.
        retB = MsgBox("Please confirm ", MsgBoxStyle.YesNo)

        If retB = vbYes Then
            'Write here - no delay
            If Not WriteDoneArray(DoneCtlFFn, OrderDoneCtlAR, OrderDoneCtlToAR, OrderDoneRefNoAR, OrderDoneDateTimeMarkedStrAR, OrderDoneTrnsDateStrAR, OrderDoneNotImportedBolAR, OrderDoneTrnsTypeStrAR, OrderDoneIsPaymentBolAR, OrderDoneTxnIDAR, OrderDoneListIDAR, OrderDoneOtherIDAR, , DateTime.MinValue, , pOutReason) Then
                If retB = vbCancel Then
                    GoTo reuturnet
                End If
            End If
        End If

        DoneResetFromWebDownload = True

' Single exit for every path; the log line records the result and the reason.
reuturnet:
        Call fnDebug("Done Reset From Web DownLoad exit " & DoneResetFromWebDownload & " " & pOutReason)

        Exit Function

' Unexpected errors are reported through DoErrorsNoReturn and then resume at the exit, so the
' function returns False unless True was already set.
localerr:
        Ern = Err.Number
        Erd = Err.Description
        pOutReason = "Done Reset From WebDownload Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        'There is no ErrorReturnHandler necessary since Abort Boolean Defaults to True
        Call DoErrorsNoReturn(pOutReason, , , vbYesNo, vbNo, False, False)

        Resume reuturnet

    End Function


    ''' <summary>
    ''' Saves the main arrays to the done file of pStoreNdx, or of the current store when pStoreNdx
    ''' is negative. It writes nothing and returns True when marking is inactive or the store uses
    ''' neither option 9 nor option 10. pFnPrefix, pIgnoreDateOver and pFileExt pass straight
    ''' through to WriteDoneArray. Nothing for a DateTime is DateTime.MinValue, which WriteDoneArray
    ''' takes as no date filter.
    ''' </summary>
    Public Function WriteDoneArrayForThisStore(Optional ByRef pFnPrefix As String = "", Optional pIgnoreDateOver As DateTime = Nothing, Optional pFileExt As String = "OLD", Optional pStoreNdx As Short = -4, Optional ByRef pOutReason As String = "") As Boolean
        Dim ThisDoneCtlFFn As String = ""

        On Error GoTo localerr

        retB = 0
        pOutReason = ""

        Dim TempStoreNdx As Integer
        Call fnDebug("Write Done Array For This Store Entered " & ThisStoreNdx & "/" & pStoreNdx & " MarkDoneINactiveBol=" & MarkDoneINactiveBol)
        If MarkDoneINactiveBol Then
            WriteDoneArrayForThisStore = True
            GoTo WriteDoneArrayForThisStoreX
        End If

        TempStoreNdx = ThisStoreNdx
        If pStoreNdx > -1 Then
            TempStoreNdx = pStoreNdx
        End If
        Call fnDebug("Write Done Array For This Store continue " & TempStoreNdx)

        ' For these two cart profiles the option check is bypassed and the file is written
        ' regardless.
        If CartProfile <> "FillZ" AndAlso CartProfile <> "FreshBooks" Then
            If Not FormStoresAdvanced.lstOptsStore(TempStoreNdx).GetItemChecked(lstOptsStoreAdvUseDoneCtlEn) Then
                If Not FormStoresAdvanced.lstOptsStore(TempStoreNdx).GetItemChecked(10) Then
                    pOutReason = "Not using "
                    WriteDoneArrayForThisStore = True
                    GoTo WriteDoneArrayForThisStoreX
                End If
            End If
        End If

        ThisDoneCtlFFn = FormStores.txtStoreName(TempStoreNdx).Text
        ' Points DoneCtlFn and DoneCtlFFn at the chosen store, so later code that uses those
        ' fields follows this store.
        ThisDoneCtlFFn = CTLPath & FormStores.txtStoreName(TempStoreNdx).Text & DoneCtlCon
        DoneCtlFn = FormStores.txtStoreName(TempStoreNdx).Text & DoneCtlCon 'txtStoreName name
        DoneCtlFFn = CTLPath & DoneCtlFn 'no bak here

        WriteDoneArrayForThisStore = WriteDoneArray(DoneCtlFFn, OrderDoneCtlAR, OrderDoneCtlToAR, OrderDoneRefNoAR, OrderDoneDateTimeMarkedStrAR, OrderDoneTrnsDateStrAR, OrderDoneNotImportedBolAR, OrderDoneTrnsTypeStrAR, OrderDoneIsPaymentBolAR, OrderDoneTxnIDAR, OrderDoneListIDAR, OrderDoneOtherIDAR, pFnPrefix, pIgnoreDateOver, pFileExt, pOutReason)

WriteDoneArrayForThisStoreX:
        Call fnDebug("Write Done Array For This Store Exit " & WriteDoneArrayForThisStore & " " & pOutReason & " StoreNdx=" & TempStoreNdx)

        Exit Function

localerr:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Write Done Array For This Store Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        ' Errors are only logged, not shown, and the function returns False.
        Call fnDebug(Msg, 5, , , True)
        Resume WriteDoneArrayForThisStoreX

    End Function

    ''' <summary>
    ''' Records pID as handled. After the inactive and option checks, it loads the arrays if none
    ''' are loaded and asks IsItDoneForStore whether a matching row exists. If none exists, it fills
    ''' a slot with every supplied field, by default the next free slot at OrderDoneNdx, and returns
    ''' True with that index in pOutNdx. If a row is found, it returns False with "Already in" and
    ''' the index in pOutReason, and pOutNdx does not point at the row. Nothing is saved to disk
    ''' here.
    ''' </summary>
    Public Function MarkDoneForStore(ByVal pID As String, ByRef pOutNdx As Integer, Optional pIncr As Short = 100, Optional pRefNo As String = "", Optional pToID As String = "-433", Optional pTrnDate As String = "--NONE--", Optional pTrnsTypeStr As String = "", Optional pIsPaymentStr As String = "", Optional pNotImportedStr As String = "", Optional pTxnID As String = "", Optional pListID As String = "", Optional ByRef pOutReason As String = "") As Boolean
        ' Static, so the testing stop below fires at most once per program run.
        Static DoneMarkForStoreStopPrtCtl As Boolean

        Dim x As Integer = 0
        Dim TempB As Boolean
        Dim DI As Integer = 0
        Dim Amazon As String
        Dim DateStr As String

        Dim ThisStoreNache As String = ""
        Dim ThisDoneCtlHdr As String = ""
        Dim ThisDoneCtlFFn As String = ""
        Dim TempD As String = ""
        Dim TNo As String = ""
        Dim LL As Integer = 0
        Dim MM As Integer = 0
        Dim TempF As String = ""
        Dim InsertId As String = ""
        Dim TempS As String = ""

        Dim RecNdx As Integer

        On Error GoTo localerr

        CommonM.fnDebug("Mark done for store " & ThisStoreNdx & ",pid=" & pID & ", refno=" & pRefNo)
        DateStr = TheDate
        WhereAT = "MDFS, entry "
        ' A caller that passes no transaction date gets TheDate instead.
        If pTrnDate <> "--NONE--" Then
            DateStr = pTrnDate
        End If

        If MarkDoneINactiveBol Then
            MarkDoneForStore = True
            GoTo MarkDoneForStoreX
        End If
        ' Marking goes on when either option 9 or option 10 is checked for the current store;
        ' otherwise the call reports success without recording anything.
        If Not FormStoresAdvanced.lstOptsStore(ThisStoreNdx).GetItemChecked(lstOptsStoreAdvUseDoneCtlEn) Then
            If Not FormStoresAdvanced.lstOptsStore(ThisStoreNdx).GetItemChecked(10) Then
                MarkDoneForStore = True
                pOutReason = "Not using done"
                GoTo MarkDoneForStoreX
            End If
        End If

        'Put this inhere since marking too soon??????
        pOutNdx = -334
        ' The arrays are loaded lazily here. A failed load is not treated as an error, and
        ' CheckDoneBounds below creates empty arrays if they are still Nothing.
        If OrderDoneCtlAR Is Nothing Then
            CommonM.fnDebug("Mark Done for store Get array " & (OrderDoneCtlAR Is Nothing) & Ern)
            If GetDoneArrayForThisStore(-4, "", pOutReason) Then
                Ern = 0
            End If
        End If

        WhereAT = "MDFS, 22222 "
        ThisStoreNache = FormStores.txtStoreName(ThisStoreNdx).Text

        ' The default target is the next free slot, which appends a row.
        RecNdx = OrderDoneNdx

        Dim OutSTR As String = ""
        ' The caller's own type and payment text are used, so an existing row blocks marking only
        ' when its type and payment flag both match.
        If IsItDoneForStore(pID, x, OutSTR, pTrnsTypeStr, pIsPaymentStr, pOutReason) Then
            RecNdx = x
            pOutReason = "Already in " & x
        Else
            If MyTesting Then
                ThisDoneCtlFFn = CTLPath & FormMain.cboStoreCurrent.Text & DoneCtlCon

                If TestingDontUpdate Then
                    If Not DoneMarkForStoreStopPrtCtl Then
                        DoneMarkForStoreStopPrtCtl = True
                        Stop
                    End If
                End If
            End If

            ' Put it in and/or set the Done for this.
            x = Array.IndexOf(OrderDoneCtlAR, pID)
            If x >= 0 Then
                If OrderDoneTxnIDAR(x) = pTxnID Then
                    If OrderDoneTrnsTypeStrAR(x) = pTrnsTypeStr Then
                        RecNdx = x
                    End If
                End If
            End If
            ' Makes sure slot OrderDoneNdx exists before it is written; all arrays grow by 100
            ' once the count reaches their upper bound.
            CheckDoneBounds(0, 20, 100, OrderDoneNdx + pIncr)

            OrderDoneCtlAR(RecNdx) = pID
            OrderDoneCtlToAR(RecNdx) = pToID
            OrderDoneDateTimeMarkedStrAR(RecNdx) = CStr(Now)
            OrderDoneTrnsDateStrAR(RecNdx) = DateStr
            OrderDoneRefNoAR(RecNdx) = pRefNo
            OrderDoneTrnsTypeStrAR(RecNdx) = pTrnsTypeStr
            ' True only when the text equals CStr(True). So "1" or "Y" give False here, even
            ' though IsItDoneForStore reads them as a payment.
            OrderDoneIsPaymentBolAR(RecNdx) = (pIsPaymentStr = CStr(True))

            ' An empty TxnID or ListID leaves the slot's earlier value, which matters when an
            ' existing row is reused.
            If pTxnID <> "" Then
                OrderDoneTxnIDAR(RecNdx) = pTxnID
            End If
            If pListID <> "" Then
                OrderDoneListIDAR(RecNdx) = pListID
            End If
            ' OtherID is taken from the current value of the heading field, the same value that
            ' IsItDoneForStore compares against.
            Call CommonHeadingsM.GetFldIfThere(OrderDoneOtherIDAR(RecNdx), CommonHeadingsM.pgmfDoneCtlOtherFld)

            ' NotImported is True when the first letter is T, Y or 1 in either case; an empty
            ' string gives False.
            TempS = UCase(Left(pNotImportedStr, 1))
            B = False
            If TempS = "T" OrElse TempS = "Y" OrElse TempS = "1" Then
                B = True
            End If
            OrderDoneNotImportedBolAR(RecNdx) = B

            pOutNdx = RecNdx

            'IF there is no array and something was sent and marked ingore - this should fail...  return true for Marked...
            If RecNdx = OrderDoneNdx Then OrderDoneNdx += 1

            MarkDoneForStore = True

        End If

MarkDoneForStoreX:
        CommonM.fnDebug("Mark Done For Store Exit " & MarkDoneForStore & " " & pOutReason & " outndx=" & pOutNdx & " OrderNdx=" & OrderDoneNdx & " MyNdx=" & RecNdx)

        Exit Function

localerr:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Mark Done For Store Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        pOutReason = Msg
        'There is no ErrorReturnHandler necessary since Abort Boolean Defaults to True
        Call DoErrorsNoReturn(Msg)
        Resume MarkDoneForStoreX

    End Function


    ''' <summary>
    ''' Linear search of the main rows 0 to OrderDoneNdx - 1 for a row matching pID. The first match
    ''' sets pOutNdx, copies its RefNo to pOutRefNo and returns True. A row matches only when its
    ''' type equals pTrnsTypeStr, which must be non-empty and may differ in case. Its payment flag
    ''' must agree unless pIsPaymentStr is empty, the ID must equal the row or fall inside its
    ''' From..To range, and its ListID and OtherID must be blank or agree. Marking inactive, the
    ''' ignore box on the web download form, an empty pID or an unchecked option 9 all return False.
    ''' </summary>
    Public Function IsItDoneForStore(ByVal pID As String, ByRef pOutNdx As Integer, Optional ByRef pOutRefNo As String = "", Optional pTrnsTypeStr As String = "", Optional pIsPaymentStr As String = "FALSE", Optional ByRef pOutReason As String = "") As Boolean
        'Returns the index of a skipped entry.
        'Maybe use the Validate here to test if it has been imported????

        Dim InpToID As String
        Dim InpRefNo As String
        Dim InpTrnType As String
        Dim InpIsPayment As String
        Dim InpIsPaymentBol As Boolean
        Dim x As Integer

        On Error GoTo localerr

        retB = 0
        pOutReason = ""

        If MarkDoneINactiveBol OrElse FormWebDownload.chkOrderFlagIgnore(ThisStoreNdx).Checked Then
            IsItDoneForStore = False
            pOutReason = "Inactive or Ingore "
            GoTo IsItDoneForStoreX
        End If

        pOutRefNo = ""

        ' An empty ID returns False at once; pOutNdx keeps the value the caller set, and no log
        ' line is written.
        If pID = "" Then
            Exit Function
        End If

        ' Unlike MarkDoneForStore, lookups need option 9 itself; with only option 10 checked,
        ' every lookup returns False.
        If Not FormStoresAdvanced.lstOptsStore(ThisStoreNdx).GetItemChecked(lstOptsStoreAdvUseDoneCtlEn) Then
            pOutReason = "Not Set "
            IsItDoneForStore = False
            GoTo IsItDoneForStoreX
        End If
        InpTrnType = UCase(pTrnsTypeStr)
        InpRefNo = frmMain.txtStoreName(ThisStoreNdx).Text

        pOutNdx = -334
        ' IDs are compared in upper case, so "ab12" finds a row stored as "AB12".
        InpRefNo = UCase(pID)

        InpToID = UCase(pID)

        InpIsPayment = UCase(Left(pIsPaymentStr, 1))
        ' The payment flag is true when the type contains PAYMENT, or when the flag text starts
        ' with T, Y or 1. With type "ReceivePayment" and the default "FALSE", the flag is still
        ' true.
        InpIsPaymentBol = (InStr(UCase(pTrnsTypeStr), "PAYMENT") > 0 OrElse InpIsPayment = "T" OrElse InpIsPayment = "Y" OrElse InpIsPayment = "1")

        Dim TempSTR As String = ""

        Dim FldNo As Short
        ' The other-ID field value is read once; when it is empty, the OtherID test passes for
        ' every row.
        FldNo = CommonHeadingsM.pgmfDoneCtlOtherFld
        Call CommonHeadingsM.GetFldIfThere(TempSTR, FldNo)

        For x = 0 To OrderDoneNdx - 1

            If InpTrnType <> "" AndAlso InpTrnType = UCase(OrderDoneTrnsTypeStrAR(x)) Then
                If pIsPaymentStr = "" OrElse InpIsPaymentBol = OrderDoneIsPaymentBolAR(x) Then

                    ' AndAlso binds tighter than OrElse, so this reads as equal IDs, or an ID
                    ' inside From..To where To is above zero. Looking up 105 against a row 100 to
                    ' 110 matches. Against a row 100 with an empty To, Val gives 0, so only 100
                    ' itself matches.
                    If IsNumeric(InpRefNo) AndAlso IsNumeric(OrderDoneCtlAR(x)) Then
                        'NOTE Other STUFF ???????????????
                        If Val(InpRefNo) = Val(OrderDoneCtlAR(x)) _
                            OrElse Val(InpRefNo) >= Val(OrderDoneCtlAR(x)) _
                                AndAlso Val(InpRefNo) <= Val(OrderDoneCtlToAR(x)) _
                                AndAlso Val(OrderDoneCtlToAR(x)) > 0 Then
                            If OrderDoneListIDAR(x) = "" OrElse (OrderDoneListIDAR(x) <> "" AndAlso OrderDoneListIDAR(x) = ThisCustomerListID) Then
                                If TempSTR = "" OrElse OrderDoneOtherIDAR(x) = "" OrElse OrderDoneOtherIDAR(x) = TempSTR Then
                                    GoTo GotIt
                                End If
                            End If
                        End If
                    Else
                        'NOTE Other STUFF ???????????????
                        If InpRefNo = UCase(OrderDoneCtlAR(x)) _
                            OrElse InpRefNo >= OrderDoneCtlAR(x) _
                                AndAlso InpRefNo <= OrderDoneCtlToAR(x) AndAlso OrderDoneCtlToAR(x) <> "" Then
                            If OrderDoneListIDAR(x) = "" OrElse (OrderDoneListIDAR(x) <> "" AndAlso OrderDoneListIDAR(x) = ThisCustomerListID) Then
                                If TempSTR = "" OrElse OrderDoneOtherIDAR(x) = "" OrElse OrderDoneOtherIDAR(x) = TempSTR Then
                                    GoTo GotIt
                                End If
                            End If
                        End If
                    End If

                End If
            End If
        Next

        GoTo GotNothing
' Reached only by the GoTo inside the loop, where x still holds the matching index. After a full
' loop, x would equal OrderDoneNdx, which is why the end of the loop jumps past this label.
GotIt:

        pOutNdx = x
        pOutRefNo = OrderDoneRefNoAR(x)
        IsItDoneForStore = True

' With no match, the result stays False and pOutNdx keeps the value set above.
GotNothing:

IsItDoneForStoreX:
        Call fnDebug("Is It Done for Store Exit " & IsItDoneForStore & " " & pOutReason & " Id=" & pID & " OutRef=" & pOutRefNo & " ndx=" & pOutNdx)

        Exit Function

localerr:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Is It Done For Store Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        'There is no ErrorReturnHandler necessary since Abort Boolean Defaults to True
        Call DoErrorsNoReturn(Msg)
        pOutReason = Msg
        Resume IsItDoneForStoreX

    End Function


    ''' <summary>
    ''' Loads a store's done file into the main arrays when pWhich is empty, or into the x-prefixed
    ''' arrays otherwise. The store is picked by pStoreNdx from the store combo box, or is the
    ''' current selection. With pWhich empty, the load is skipped and False returned unless option 9
    ''' or option 10 is checked; a non-empty pWhich loads regardless. Either way the path becomes
    ''' CTLPath, then the store name, then Done.ctl, and the module's DoneCtlFn and DoneCtlFFn are
    ''' set to it.
    ''' </summary>
    Public Function GetDoneArrayForThisStore(Optional pStoreNdx As Short = -4, Optional pWhich As String = "", Optional ByRef pOutReason As String = "") As Boolean

        Dim x As Integer = 0
        Dim TempB As Boolean
        Dim DI As Integer = 0
        Dim Amazon As String
        Dim DateStr As String

        Dim ThisStoreNache As String = ""
        Dim ThisDoneCtlHdr As String = ""
        Dim ThisDoneCtlFFn As String = ""
        Dim TempD As String = ""
        Dim TNo As String = ""
        Dim LL As Integer = 0
        Dim MM As Integer = 0
        Dim TempE As String = ""
        Dim TempF As String = ""
        Dim InsertId As String = ""

        Dim WhichStoreNdx As Short = ThisStoreNdx
        Dim WhichStoreName As String = frmMain.cboStoreCurrent.Text

        On Error GoTo localerr

        Dim WasDoneCtlFFn As String = ""
        Dim WasDoneCtlFn As String = ""
        Call fnDebug("Get Done Array For This Store Entered " & ThisStoreNdx & "/" & MarkDoneINactiveBol & "/" & pStoreNdx, , , , True)
        If MarkDoneINactiveBol Then
            GetDoneArrayForThisStore = True
            GoTo returnDGAFTFS
        End If

        If pStoreNdx > -1 Then
            WhichStoreNdx = pStoreNdx
            WhichStoreName = frmMain.cboStoreCurrent.Items(WhichStoreNdx)
        End If

        If pWhich = "" Then
            If Not FormStoresAdvanced.lstOptsStore(WhichStoreNdx).GetItemChecked(lstOptsStoreAdvUseDoneCtlEn) Then
                If Not FormStoresAdvanced.lstOptsStore(WhichStoreNdx).GetItemChecked(10) Then
                    pOutReason = "Not Using Done Ctl "
                    GoTo returnDGAFTFS
                End If
            End If
        End If

        ' Built from the current selection only so the log can show when it differs from the
        ' requested store's path.
        ThisDoneCtlFFn = CTLPath & frmMain.cboStoreCurrent.Text & DoneCtlCon

        DoneCtlFn = WhichStoreName & DoneCtlCon 'txtStoreName name
        DoneCtlFFn = CTLPath & DoneCtlFn 'no bak here

        If ThisDoneCtlFFn <> DoneCtlFFn Then
            Call fnDebug("Get Done Array For This Store Different Names " & ThisDoneCtlFFn & "/" & DoneCtlFFn)
        End If


        If pWhich = "" Then

            Call fnDebug("Get Done Array For This Store  " & WhichStoreNdx & "/" & MarkDoneINactiveBol)

            ' OrderDoneNdx is passed by reference, so GetDoneArray resets it and leaves it at the
            ' number of rows read.
            GetDoneArrayForThisStore = GetDoneArray(DoneCtlFFn, OrderDoneCtlAR, OrderDoneCtlToAR, OrderDoneRefNoAR, OrderDoneDateTimeMarkedStrAR, OrderDoneTrnsDateStrAR, OrderDoneNotImportedBolAR, OrderDoneTrnsTypeStrAR, OrderDoneIsPaymentBolAR, OrderDoneTxnIDAR, OrderDoneListIDAR, OrderDoneOtherIDAR, OrderDoneNdx, , WhichStoreNdx, "", "")

            Call fnDebug("Get Done Array For This Store Exit " & GetDoneArrayForThisStore)
        Else
            WasDoneCtlFFn = DoneCtlFFn
            WasDoneCtlFn = DoneCtlFn

            Call fnDebug("Get Done Array For This Store x " & WhichStoreNdx & "/" & MarkDoneINactiveBol)

            ' Same read into the x-prefixed set, with pWhich passed on, so that CheckDoneBounds
            ' inside GetDoneArray sizes the x arrays rather than the main ones.
            GetDoneArrayForThisStore = GetDoneArray(DoneCtlFFn, xOrderDoneCtlAR, xOrderDoneCtlToAR, xOrderDoneRefNoAR, xOrderDoneDateTimeMarkedStrAR, xOrderDoneTrnsDateStrAR, xOrderDoneNotImportedBolAR, xOrderDoneTrnsTypeStrAR, xOrderDoneIsPaymentBolAR, xOrderDoneTxnIDAR, xOrderDoneListIDAR, xOrderDoneOtherIDAR, xOrderDoneNdx, , WhichStoreNdx, pWhich, "")

            Call fnDebug("Get Done Array For This Store Exit x " & GetDoneArrayForThisStore)

            'also q was DoneCtlFFn but the frmMain Direction (below) did not matter for Q
            DoneCtlFFn = WasDoneCtlFFn
            DoneCtlFn = WasDoneCtlFn

        End If

returnDGAFTFS:

        If pOutReason <> "" Then
            Call fnDebug("Get Done Array For This Store Exit " & GetDoneArrayForThisStore & " " & pOutReason)
        End If
        WhereAT = "DGAFTS, Exiting"

        Exit Function
localerr:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get Done Array Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        'There is no ErrorReturnHandler necessary since Abort Boolean Defaults to True
        Call DoErrorsNoReturn(Msg)
        Resume returnDGAFTFS

    End Function


    ''' <summary>
    ''' Reads a done file into the given arrays and sets pOutNdx to the row count. Sizing goes
    ''' through CheckDoneBounds, which resizes the module's main arrays when pWhich is empty and the
    ''' x arrays otherwise, so the arrays passed in must be that same set. Lines that start with a
    ''' semicolon and blank lines are skipped. One line may hold several records separated by |, and
    ''' each record holds up to eleven tab-separated fields in DCFlds order.
    ''' </summary>
    Public Function GetDoneArray(ByRef pFFN As String, ByRef pOutIDAR() As String, ByRef pOutIDToAR() As String, ByRef pOutRefNoAR() As String, ByRef pOutDateTimeMarkedStrAR() As String, ByRef pOutTrnsDateStrAR() As String, ByRef pOutNotImportedBolAR() As Boolean, ByRef pOutTrnsTypeStrAR() As String, ByRef pOutIsPaymentBolAR() As Boolean, ByRef pOutTxnIDAR() As String, ByRef pOutListIDAR() As String, ByRef pOutOtherIDFldAR() As String, ByRef pOutNdx As Integer, Optional ByRef pIncr As Short = 100, Optional ByVal pStoreNdx As Short = -9, Optional pWhich As String = "", Optional ByRef pOutReason As String = "") As Boolean
        'The big deal here is that we need a faster way to get the array - GoOrdr has to be up to date (we think) and contains the full path thing in QB - good.
        'Each STORE has to have its own file as nothing else is good - 
        'This is not used to read all the stores that it can....

        Dim x As Integer = 0
        Dim I As Integer
        Dim TempB As Boolean
        Dim DI As Integer = 0
        Dim Amazon As String
        Dim DateStr As String

        Dim ThisStoreNache As String = ""
        Dim ThisDoneCtlHdr As String = ""
        Dim ThisDoneCtlFFn As String = ""
        Dim TempD As String = ""
        Dim TNo As String = ""
        Dim LL As Integer = 0
        Dim MM As Integer = 0
        Dim TempE As String = ""
        Dim TempF As String = ""
        Dim InsertId As String = ""
        Dim TempS As String = ""

        Dim TempDDD As String
        Dim TempSA() As String
        Dim TempSAi As Integer
        Dim TempSAx As Integer
        Dim TempSarg As Integer
        Dim TempSAcnt As Integer
        Dim DQCHReadRetry As Integer

        Dim WhichStoreNdx As Short = ThisStoreNdx

        On Error GoTo localerr

        pOutReason = ""

        Call fnDebug("Get Done Array Entry " & ThisStoreNdx & "/" & pStoreNdx & " which=" & pWhich, , , , True)

        If pStoreNdx > -1 Then
            WhichStoreNdx = pStoreNdx
        End If

        If MarkDoneINactiveBol Then
            GetDoneArray = True
            GoTo returnGetDoneArray
        End If

        Call fnDebug("Get Done Array Entry Continue " & WhichStoreNdx)

        TempDDD = vbTab
        ReDim TempSA(0)


        ' The arrays are emptied before the file is checked, so a missing file leaves an empty
        ' list and returns True.
        pOutNdx = 0
        x = 0

        CheckDoneBounds(-1, x, 100, -99, , pWhich)

        If Not My.Computer.FileSystem.FileExists(pFFN) Then
            Call CommonM.fnDebug("Get Done Array Entry For store index=" & WhichStoreNdx & " not found " & pFFN)
            GetDoneArray = True
            GoTo returnGetDoneArray
        End If

        Dim SysFile As Scripting.File
        SysFile = CommonM.SysFileObj.GetFile(pFFN)

        ' A zero-length file also leaves the list empty, but returns False.
        If SysFile.Size = 0 Then
            Call fnDebug("Get Done Array fize size is zero " & SysFile.Size)
            GoTo returnGetDoneArray
        End If

RetryReadDoneCtl:
        Dim CtlStreamx As TextStream
        ' The whole file is read at once as ASCII text and split on CR LF, so each element of
        ' TempSA is one line.
        CtlStreamx = CommonM.SysFileObj.GetFile(pFFN).OpenAsTextStream(IOMode.ForReading, Scripting.Tristate.TristateFalse)
        TempSA = Split(CtlStreamx.ReadAll(), vbNewLine)                ' read the file from beginning to the end all at once.
        TempSAcnt = UBound(TempSA)
        CtlStreamx.Close()
        CtlStreamx = Nothing

        Call fnDebug("Get Done Array Read Ctl RecsCnt=" & TempSAcnt)

        ' Recreates the arrays with room for every line plus pIncr: 50 lines with the default of
        ' 100 gives an upper bound of 150.
        CheckDoneBounds(-1, TempSAcnt + pIncr, 100, -99, , pWhich)

        Dim TempSSSAR() As String
        Dim TempSSS As String
        Dim TempFldAR() As String

        For TempSAi = 0 To TempSAcnt
            TempD = Trim(TempSA(TempSAi))
            If Left(TempD, 1) = ";" Then
                Continue For
            ElseIf TempD = "" Then
                Continue For
            End If

            TempSSSAR = Split(TempD, "|")
            TempSAx = UBound(TempSSSAR)

            For TempSarg = 0 To TempSAx

                TempSSS = TempSSSAR(TempSarg)

                If TempSSS <> "" And Left(TempSSS, 1) <> ";" Then

                    ' Grows the arrays when the used count reaches their upper bound, which can
                    ' happen when lines carry several records separated by |.
                    CheckDoneBounds(0, 20, 100, pOutNdx + pIncr, , pWhich)

                    TempFldAR = Split(TempSSSAR(TempSarg), TempDDD)
                    DI = UBound(TempFldAR)

                    ' Fields missing from a short record leave the slot at its freshly created
                    ' value, which is Nothing for text and False for flags.
                    If DI >= 0 Then
                        pOutIDAR(pOutNdx) = TempFldAR(0)
                    End If
                    If DI >= 1 Then
                        pOutIDToAR(pOutNdx) = TempFldAR(1)
                    End If
                    If DI >= 2 Then
                        pOutDateTimeMarkedStrAR(pOutNdx) = TempFldAR(2)
                    End If
                    If DI >= 3 Then
                        pOutTrnsDateStrAR(pOutNdx) = TempFldAR(3)
                    End If
                    If DI >= 4 Then
                        TempD = UCase(Left(TempFldAR(4), 1))
                        ' Flags are true when the first letter is 1, T or Y in any case, so "True"
                        ' reads as true and "False" as false.
                        pOutNotImportedBolAR(pOutNdx) = (TempD = "1" OrElse TempD = "T") Or TempD = "Y"
                    End If
                    If DI >= 5 Then
                        pOutRefNoAR(pOutNdx) = TempFldAR(5)
                    End If
                    If DI >= 6 Then
                        pOutTrnsTypeStrAR(pOutNdx) = TempFldAR(6)
                    End If
                    If DI >= 7 Then
                        TempD = UCase(Left(TempFldAR(7), 1))
                        pOutIsPaymentBolAR(pOutNdx) = (TempD = "1" Or TempD = "T" Or TempD = "Y")
                    End If
                    If DI >= 8 Then
                        pOutTxnIDAR(pOutNdx) = TempFldAR(8)
                    End If
                    If DI >= 9 Then
                        pOutListIDAR(pOutNdx) = TempFldAR(9)
                    End If
                    If DI >= 10 Then
                        pOutOtherIDFldAR(pOutNdx) = TempFldAR(10)
                    End If
                    pOutNdx += 1

                End If

            Next

        Next

        Call fnDebug("Get Done Array Read Ctl Done Data complete " & TempSAcnt)

        GetDoneArray = True

returnGetDoneArray:
        Call fnDebug("Get Done Array Exit " & GetDoneArray & " " & pOutReason & " RecsCnt=" & TempSAcnt)
        Exit Function

localerr:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get Done Array Err=" & Ern & " " & Erd
        ' Closes the stream first so that a retry can reopen the file.
        If Not CtlStreamx Is Nothing Then
            CtlStreamx.Close()
            CtlStreamx = Nothing
        End If
        If MyTesting Then
            Stop
            Resume
        End If
        ' For error 70, the failing statement is retried after a two-second wait. The third such
        ' error stops retrying, so a call makes at most two retries, and the function then logs
        ' and returns False.
        If Ern = 70 Then
            DQCHReadRetry = DQCHReadRetry + 1
            'If there are 2 of these running at the same time or this is reading it as it is being file, the ctl has to be reset and read...
            If DQCHReadRetry > 2 Then
                x = x
                Msg = "Max Retries reached trying to access Done Ctl file " & Msg
            Else
                Call CommonM.Sleep(2000)
                Resume
            End If
        End If
        Call fnDebug(Msg, , , , , True)
        Resume returnGetDoneArray

    End Function

    ''' <summary>
    ''' Writes the given arrays to pFFN, or to a copy in the same folder whose name starts with
    ''' pFnPrefix. An existing pFFN is first copied to pFFN plus a dot and pFileExt, replacing any
    ''' earlier backup. The file gets the header line and then one tab-separated line per row with a
    ''' non-empty ID. A row that repeats the one just written is skipped, and, when pIgnoreDateOver
    ''' is set, so are rows marked at or before it. Returns True once the rows are written; an empty
    ''' pFFN or a Nothing ID array writes nothing and returns False.
    ''' </summary>
    Public Function WriteDoneArray(ByRef pFFN As String, ByRef pIDAR() As String, ByRef pIDToAR() As String, ByRef pRefNoAR() As String, ByRef pDateTimeMarkedStrAR() As String, ByRef pTrnsDateStrAR() As String, ByRef pNotImportedBolAR() As Boolean, ByRef pTrnsTypeStrAR() As String, ByRef pIsPaymentBolAR() As Boolean, ByRef pTxnIDAR() As String, ByRef pListIDAR() As String, ByRef pOtherIdFldAR() As String, Optional ByRef pFnPrefix As String = "", Optional pIgnoreDateOver As DateTime = Nothing, Optional pFileExt As String = "OLD", Optional ByRef pOutReason As String = "") As Boolean
        ' Static, so the blank-ID log line below appears once per program run.
        Static DQWCDNoValueSet As Boolean

        Dim x, xx As Integer
        Dim FFN As String
        Dim I As Integer
        Dim SameD As String = ""

        Dim okFile As Integer
        Dim DQWCDErnCnt As Short

        Dim FreeFileOut As Integer

        Dim TempS As String = ""
        Dim TempE As String = ""
        Dim TempD As String = ""
        Dim DQCHStmt As String
        Dim DQCHLForm As String
        Dim LFlds() As String
        Dim LCntr As Integer

        On Error GoTo localerr

        retB = 0

        pOutReason = ""

        Dim RunNo As Integer
        Dim WasDone As String

        Call fnDebug("Write Done Array Entered " & pFFN & "/" & MarkDoneINactiveBol & "++" & pFnPrefix)

        If MarkDoneINactiveBol Then
            WriteDoneArray = True
            GoTo returnwdax
        End If

        Call fnDebug("Write Done Array Continue ")

        On Error GoTo localerr

        If pIDAR Is Nothing Then
            pOutReason = "Write Done Array Error (is nothing) - there is no Done Ctl array to write " & Ern & " " & Erd
            GoTo returnwdax
        End If

        If pFFN <> "" Then

            FFN = pFFN

            ' The prefix goes in front of the last path segment, and any file that already has the
            ' prefixed name is deleted first. A path without a backslash gets no prefix.
            sAR = Split(pFFN, "\")
            sarCnt = UBound(sAR)
            If sarCnt > 0 Then
                If pFnPrefix <> "" Then
                    sAR(sarCnt) = pFnPrefix & sAR(sarCnt)
                    FFN = Join(sAR, "\")
                    If My.Computer.FileSystem.FileExists(FFN) Then
                        Kill(FFN)
                    End If
                End If
            End If

            ' The backup is taken from pFFN, even when the new content goes to the prefixed file.
            If My.Computer.FileSystem.FileExists(pFFN) Then

                ' A missing or locked old backup does not stop the write, because errors are
                ' ignored while it is deleted.
                On Error Resume Next
                Kill(pFFN & "." & pFileExt)
                Ern = Err.Number
                Erd = Err.Description
                On Error GoTo localerr

                SysFileObj.CopyFile(pFFN, pFFN & "." & pFileExt, True)

            End If


            FreeFileOut = FreeFile()

            'From Orig Requestq file write process
            FileOpen(FreeFileOut, FFN, OpenMode.Output)
            Call fnDebug("Write Done Array opened" & FFN)

            RunNo = 0
            PrintLine(FreeFileOut, DoneCtlHdr.Replace(",", vbTab))
            RunNo += 1
            WasDone = ""
            ' Loops over the full capacity, not up to OrderDoneNdx, so unused slots are skipped
            ' only because their ID is empty or Nothing.
            Dim OutFFldCntr As Integer = UBound(pIDAR)
            For x = 0 To OutFFldCntr
                If pIDAR(x) <> "" Then
                    ReDim Flds(DCFldsMaxEn)
                    Flds(DCFldsCtlEn) = pIDAR(x)
                    Flds(DCFldsCtlToEn) = pIDToAR(x)
                    Flds(DCFldsDateTimeEn) = pDateTimeMarkedStrAR(x)
                    Flds(DCFldsTDEn) = pTrnsDateStrAR(x)
                    ' Boolean fields are written as their text, True or False, which GetDoneArray
                    ' reads back by the first letter.
                    Flds(DCFldsImportedEn) = pNotImportedBolAR(x)
                    Flds(DCFldsRefNoEn) = pRefNoAR(x)
                    Flds(DCFldsIsPaymentEn) = pIsPaymentBolAR(x)
                    Flds(DCFldsTrnTypeEn) = pTrnsTypeStrAR(x)
                    Flds(DCFldsTxnIDEn) = pTxnIDAR(x)
                    Flds(DCFldsListIDEn) = pListIDAR(x)
                    Flds(DCFldsOtherIDEn) = pOtherIdFldAR(x)
                    ' Not applies to the parenthesised test. So a row is written when no date
                    ' filter is set or its marked time is not a date; otherwise it is written only
                    ' when the marked time is later than pIgnoreDateOver.
                    If Not (IsDate(pDateTimeMarkedStrAR(x)) AndAlso pIgnoreDateOver <> DateTime.MinValue) OrElse
                        CDate(pDateTimeMarkedStrAR(x)) > pIgnoreDateOver Then
                        DQCHLForm = Join(Flds, vbTab)
                        ' Only a row identical to the one written just before it is dropped: rows
                        ' A, A, B, A are written as A, B, A.
                        If DQCHLForm <> WasDone Then
                            PrintLine(FreeFileOut, DQCHLForm)
                            RunNo += 1
                        End If
                        WasDone = Join(Flds, vbTab)
                    End If
                Else
                    If Not DQWCDNoValueSet Then
                        DQWCDNoValueSet = True
                        Call fnDebug("Done Ctl Record being removed  blank id ndx=" & x & Join(Flds, "|"))
                    End If
                End If
            Next
            WriteDoneArray = True
        End If

returnwdax:
        Call fnDebug("Write Done Array Exit " & FFN & " OutCntr=" & RunNo)

        ' The file is closed at the exit with errors ignored, so it is released on every path that
        ' opened it.
        On Error Resume Next
        If FreeFileOut > 0 Then
            FileClose(FreeFileOut)
            FreeFileOut = -3
        End If

        Exit Function
localerr:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Write Done Array Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        ' Error 70 is retried twice, after a two-second wait each time. On the third occurrence
        ' the user is asked; only Yes retries again, and any other answer leaves the file
        ' unwritten and returns. The counter is local, so each call starts at zero.
        If Ern = 70 Then 'permission denied - locked / can be fixed by outside person
            DQWCDErnCnt += 1
            If DQWCDErnCnt > 2 Then
                Msg = "The Done Ctl for store " & frmMain.cboStoreCurrent.Text & " is locked by another process " & vbNewLine & pFFN & vbNewLine & vbNewLine & Msg
                Msg = Msg & vbNewLine & "Hit Yes to return, No to Terminate or Cancel to not write the file "
                frmMain.lblMsg.Text = Msg
                Call DoErrorsNoReturn(Msg, "WARNING" & vbTab & Msg, "Hit Yes to retry, No to TERMINATE, Cancel to contiue without writing done ctl ", vbYesNoCancel, vbNo)
                If retB = vbYes Then
                    Resume
                End If
                Call fnDebug("Write Done Array - Not writting done " & Replace(Msg, vbNewLine, " "))
                Resume returnwdax
            Else
                frmMain.lblMsg.Text = Msg & " Retrying in 2 seconds "
                Call fnDebug((frmMain.lblMsg.Text))
                Call CommonM.Sleep(2000)
                Resume 'retry
            End If

        End If
        ' Any other error closes the output, is logged, and ends the call with the result as set
        ' so far.
        If FreeFileOut > 0 Then
            FileClose(FreeFileOut)
            FreeFileOut = -99
        End If

        Call fnDebug(Msg)
        Resume returnwdax

    End Function


    ''' <summary>
    ''' Sizes the main arrays when pWhich is empty and the x-prefixed arrays otherwise, always
    ''' resizing all eleven together. A non-zero pNew, or arrays that are still Nothing, resets the
    ''' count to 0 and recreates the arrays with upper bound pInitVal, losing every row. Otherwise
    ''' the arrays keep their rows and grow only when the count has reached the upper bound: with
    ''' 120 rows and upper bound 120 they grow to 220. With pForceReDim, the upper bound becomes
    ''' exactly the count.
    ''' </summary>
    Public Function CheckDoneBounds(Optional ByRef pNew As Integer = 0, Optional ByRef pInitVal As Integer = 20, Optional ByRef pIncrVal As Integer = 100, Optional ByRef pVal As Integer = -99, Optional ByRef pForceReDim As Boolean = False, Optional pWhich As String = "") As Boolean

        Dim TempVal As Integer
        Dim saveval As Integer

        On Error GoTo localerr

        Call fnDebug("Check Done Bounds Extry which=" & pWhich & " new=" & pNew & " InitVal=" & pInitVal & " Incr=" & pIncrVal & " val=" & pVal & " Force=" & pForceReDim, 7)
        If pVal > 0 Then
            saveval = pVal
        End If

        If pWhich = "" Then

            saveval = OrderDoneNdx
            TempVal = OrderDoneNdx
            If pVal > 0 Then
                TempVal = pVal
            End If

            If pNew <> 0 OrElse OrderDoneCtlAR Is Nothing Then
                OrderDoneNdx = 0

                TempVal = pInitVal

                ReDim OrderDoneCtlAR(TempVal)
                ReDim OrderDoneCtlToAR(TempVal)
                ReDim OrderDoneDateTimeMarkedStrAR(TempVal)
                ReDim OrderDoneTrnsDateStrAR(TempVal)
                ReDim OrderDoneRefNoAR(TempVal)
                ReDim OrderDoneTrnsTypeStrAR(TempVal)
                ReDim OrderDoneNotImportedBolAR(TempVal)
                ReDim OrderDoneIsPaymentBolAR(TempVal)
                ReDim OrderDoneTxnIDAR(TempVal)
                ReDim OrderDoneListIDAR(TempVal)
                ReDim OrderDoneOtherIDAR(TempVal)

            Else

                If pForceReDim OrElse saveval >= UBound(OrderDoneCtlAR) Then


                    TempVal = saveval + pIncrVal
                    If pForceReDim OrElse saveval > TempVal Then
                        TempVal = saveval
                    End If

                    ReDim Preserve OrderDoneCtlAR(TempVal)
                    ReDim Preserve OrderDoneCtlToAR(TempVal)
                    ReDim Preserve OrderDoneDateTimeMarkedStrAR(TempVal)
                    ReDim Preserve OrderDoneTrnsDateStrAR(TempVal)
                    ReDim Preserve OrderDoneRefNoAR(TempVal)
                    ReDim Preserve OrderDoneTrnsTypeStrAR(TempVal)
                    ReDim Preserve OrderDoneNotImportedBolAR(TempVal)
                    ReDim Preserve OrderDoneIsPaymentBolAR(TempVal)
                    ReDim Preserve OrderDoneTxnIDAR(TempVal)
                    ReDim Preserve OrderDoneListIDAR(TempVal)
                    ReDim Preserve OrderDoneOtherIDAR(TempVal)

                End If

            End If

        Else

            saveval = xOrderDoneNdx
            TempVal = xOrderDoneNdx
            If pVal > 0 Then
                TempVal = pVal
            End If

            If pNew <> 0 OrElse xOrderDoneCtlAR Is Nothing Then
                xOrderDoneNdx = 0

                TempVal = pInitVal

                ReDim xOrderDoneCtlAR(TempVal)
                ReDim xOrderDoneCtlToAR(TempVal)
                ReDim xOrderDoneDateTimeMarkedStrAR(TempVal)
                ReDim xOrderDoneTrnsDateStrAR(TempVal)
                ReDim xOrderDoneRefNoAR(TempVal)
                ReDim xOrderDoneTrnsTypeStrAR(TempVal)
                ReDim xOrderDoneNotImportedBolAR(TempVal)
                ReDim xOrderDoneIsPaymentBolAR(TempVal)
                ReDim xOrderDoneTxnIDAR(TempVal)
                ReDim xOrderDoneListIDAR(TempVal)
                ReDim xOrderDoneOtherIDAR(TempVal)

            Else

                If pForceReDim OrElse saveval >= UBound(xOrderDoneCtlAR) Then


                    TempVal = saveval + pIncrVal
                    If pForceReDim OrElse saveval > TempVal Then
                        TempVal = saveval
                    End If

                    ReDim Preserve xOrderDoneCtlAR(TempVal)
                    ReDim Preserve xOrderDoneCtlToAR(TempVal)
                    ReDim Preserve xOrderDoneDateTimeMarkedStrAR(TempVal)
                    ReDim Preserve xOrderDoneTrnsDateStrAR(TempVal)
                    ReDim Preserve xOrderDoneRefNoAR(TempVal)
                    ReDim Preserve xOrderDoneTrnsTypeStrAR(TempVal)
                    ReDim Preserve xOrderDoneNotImportedBolAR(TempVal)
                    ReDim Preserve xOrderDoneIsPaymentBolAR(TempVal)
                    ReDim Preserve xOrderDoneTxnIDAR(TempVal)
                    ReDim Preserve xOrderDoneListIDAR(TempVal)
                    ReDim Preserve xOrderDoneOtherIDAR(TempVal)

                End If

            End If

        End If


        If pWhich <> "" Then
            Call fnDebug("Check Done Bounds Exit which=" & pWhich, 7)
        End If

        CheckDoneBounds = True

        Exit Function

localerr:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Check Order Done Bounds Err=" & Ern & " " & Erd & " which=" & pWhich
        ' In testing mode the error returns True; otherwise it is shown as critical and the
        ' function returns False.
        If MyTesting Then
            Stop
            Return True
            Resume
        End If
        'There is no ErrorReturnHandler necessary since Abort Boolean Defaults to True
        Call DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & vbTab & vbTab & Msg)
        Exit Function


    End Function

    ''' <summary>
    ''' When pTo is non-empty, copies every main array into the x-prefixed set through
    ''' Support.CopyArray; when pTo is empty, copies the x set back into the main set. The row
    ''' counts OrderDoneNdx and xOrderDoneNdx are not copied, so the caller must set the matching
    ''' count. The function returns True even when nothing was copied; the outcome shows only in
    ''' pOutReason and the log.
    ''' </summary>
    Public Function DoneCtlCopies(ByVal pTo As String, Optional ByRef pOutReason As String = "") As Boolean

        Dim CHECKIT As Boolean

        On Error GoTo localerr

        pOutReason = ""

        If pTo <> "" OrElse pTo.ToUpper = "X" Then 'NOTE this is backwards - we see it OK here????????
            If OrderDoneCtlAR IsNot Nothing Then
                xOrderDoneCtlAR = Support.CopyArray(OrderDoneCtlAR)
                xOrderDoneCtlToAR = Support.CopyArray(OrderDoneCtlToAR)
                xOrderDoneDateTimeMarkedStrAR = Support.CopyArray(OrderDoneDateTimeMarkedStrAR)
                xOrderDoneTrnsDateStrAR = Support.CopyArray(OrderDoneTrnsDateStrAR)
                xOrderDoneRefNoAR = Support.CopyArray(OrderDoneRefNoAR)
                xOrderDoneTrnsTypeStrAR = Support.CopyArray(OrderDoneTrnsTypeStrAR)
                xOrderDoneNotImportedBolAR = Support.CopyArray(OrderDoneNotImportedBolAR)
                xOrderDoneIsPaymentBolAR = Support.CopyArray(OrderDoneIsPaymentBolAR)
                xOrderDoneTxnIDAR = Support.CopyArray(OrderDoneTxnIDAR)
                xOrderDoneListIDAR = Support.CopyArray(OrderDoneListIDAR)
                xOrderDoneOtherIDAR = Support.CopyArray(OrderDoneOtherIDAR)
            End If
        ElseIf xOrderDoneCtlAR IsNot Nothing Then
            OrderDoneCtlAR = Support.CopyArray(xOrderDoneCtlAR)
            OrderDoneCtlToAR = Support.CopyArray(xOrderDoneCtlToAR)
            OrderDoneDateTimeMarkedStrAR = Support.CopyArray(xOrderDoneDateTimeMarkedStrAR)
            OrderDoneTrnsDateStrAR = Support.CopyArray(xOrderDoneTrnsDateStrAR)
            OrderDoneRefNoAR = Support.CopyArray(xOrderDoneRefNoAR)
            OrderDoneTrnsTypeStrAR = Support.CopyArray(xOrderDoneTrnsTypeStrAR)
            OrderDoneNotImportedBolAR = Support.CopyArray(xOrderDoneNotImportedBolAR)
            OrderDoneIsPaymentBolAR = Support.CopyArray(xOrderDoneIsPaymentBolAR)
            OrderDoneTxnIDAR = Support.CopyArray(xOrderDoneTxnIDAR)
            OrderDoneListIDAR = Support.CopyArray(xOrderDoneListIDAR)
            OrderDoneOtherIDAR = Support.CopyArray(xOrderDoneOtherIDAR)
        Else
            pOutReason = "Invalid To " & pTo
            GoTo DoneCtlCopiesX
        End If

        CHECKIT = True

DoneCtlCopiesX:
        Call fnDebug("Done Ctl Copies exit " & CHECKIT & " " & pOutReason & " to=" & pTo)
        DoneCtlCopies = True

        Exit Function

localerr:
        Ern = Err.Number
        Erd = Err.Description
        pOutReason = "Done Ctl Copies Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Exit Function
            Resume
        End If
        Call DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & vbTab & vbTab & pOutReason)
        Resume DoneCtlCopiesX

    End Function

    ''' <summary>
    ''' Looks for the first store other than the current one whose cart text starts with the prefix
    ''' tested below. It then asks DoneCtlGetTxnID for that order in the set named by pWhich, which
    ''' is the x-prefixed set by default. Returns the row's ListID, with its TxnID in pOutTxnId and
    ''' its index in pOutRecordId. When no such store exists, it returns an empty string and a
    ''' reason.
    ''' </summary>
    Public Function DoneCtlGetListIdFromOrderID(ByVal pOrderId As String, Optional pWhich As String = "x", Optional ByRef pOutRecordId As Integer = -4, Optional ByRef pOutTxnId As String = "", Optional ByRef pOutReason As String = "") As String

        Dim I As Integer
        Dim ListID As String = ""

        retB = 0
        pOutReason = ""
        pOutRecordId = -29
        pOutTxnId = ""

        On Error GoTo localerr

        Dim AmazonStoreNdx As Short = -9
        For I = 0 To FormMain.cboStoreCurrent.Items.Count - 1
            If I <> ThisStoreNdx AndAlso FormStores.cboCart(I).Text.StartsWith("Amazon") Then
                AmazonStoreNdx = I
                Exit For
            End If
        Next

        If AmazonStoreNdx < 0 Then
            pOutReason = "Amazon store not found "
        Else
            ' With a non-empty pWhich, DoneCtlGetRecord searches the x arrays as they are and does
            ' not read that store's file. So the x arrays must already hold that store's rows, for
            ' example from GetDoneArrayForThisStore with a non-empty pWhich.
            pOutTxnId = DoneCtlGetTxnID(pOrderId, pOutRecordId, -3, "", ListID, "", "", AmazonStoreNdx, pWhich, pOutReason)
        End If

DoneCtlGetListIdFromOrderIDX:
        Call fnDebug("Done Ctl Get List Id From OrderID exit " & ListID & " " & pOutReason & " Order=" & pOrderId & " My Store Ndx=" & AmazonStoreNdx & " pOutRecordId:=" & pOutRecordId & " txnid=" & pOutTxnId)
        DoneCtlGetListIdFromOrderID = ListID

        Exit Function

localerr:
        Ern = Err.Number
        Erd = Err.Description
        pOutReason = "Done Ctl Get List Id From OrderID Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Exit Function
            Resume
        End If
        Call DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & vbTab & vbTab & pOutReason)
        Resume DoneCtlGetListIdFromOrderIDX

    End Function

    ''' <summary>
    ''' Returns the TxnID of one row and fills its type, ListID, transaction date and RefNo through
    ''' the ByRef outputs. It reads the main set when pWhich is empty and the x set otherwise. A
    ''' pRecordID of 0 or more is used as the row index directly, without checking that the row
    ''' holds pOrderID; otherwise DoneCtlGetRecord finds the row. An index outside the array returns
    ''' an empty string with a reason.
    ''' </summary>
    Public Function DoneCtlGetTxnID(ByVal pOrderID As String, Optional ByRef pOutRecordID As Integer = -3, Optional pRecordID As Integer = -3, Optional ByRef pOutTransType As String = "", Optional ByRef pOutListID As String = "", Optional ByRef pOutRefNo As String = "", Optional ByRef pOutTrnsDateStr As String = "", Optional pStoreNdx As Short = -33, Optional pWhich As String = "", Optional ByRef pOutReason As String = "") As String

        DoneCtlGetTxnID = ""
        retB = 0
        pOutReason = ""
        pOutTransType = ""
        pOutListID = ""
        pOutTrnsDateStr = ""
        pOutRefNo = ""
        pOutRecordID = -77

        On Error GoTo localerr

        If pRecordID > -1 Then
            pOutRecordID = pRecordID
        Else
            pOutRecordID = DoneCtlGetRecord(pOrderID, pStoreNdx, "", pWhich, pOutReason)
        End If

        If (pWhich = "" AndAlso OrderDoneTxnIDAR Is Nothing) OrElse (pWhich <> "" AndAlso xOrderDoneTxnIDAR Is Nothing) Then
            pOutReason = "Done control is nothing "
        ElseIf pWhich = "" Then
            If pOutRecordID > -1 Then
                If pOutRecordID < OrderDoneTxnIDAR.Length Then
                    DoneCtlGetTxnID = OrderDoneTxnIDAR(pOutRecordID)
                    pOutTransType = OrderDoneTrnsTypeStrAR(pOutRecordID)
                    pOutListID = OrderDoneListIDAR(pOutRecordID)
                    pOutTrnsDateStr = OrderDoneTrnsDateStrAR(pOutRecordID)
                    pOutRefNo = OrderDoneRefNoAR(pOutRecordID)
                Else
                    pOutReason = "Rec ID > size of array " & pOutRecordID & ">" & OrderDoneTxnIDAR.Length
                End If
            Else
                pOutReason = "pOut Record ID < 0 not found p Out Record ID=" & pOutRecordID & " order-id=" & pOrderID
            End If
        Else
            If pOutRecordID > -1 Then
                If pOutRecordID < xOrderDoneTxnIDAR.Length Then
                    DoneCtlGetTxnID = xOrderDoneTxnIDAR(pOutRecordID)
                    pOutTransType = xOrderDoneTrnsTypeStrAR(pOutRecordID)
                    pOutListID = xOrderDoneListIDAR(pOutRecordID)
                    pOutTrnsDateStr = xOrderDoneTrnsDateStrAR(pOutRecordID)
                    pOutRefNo = xOrderDoneRefNoAR(pOutRecordID)
                Else
                    pOutReason = "Rec ID > size of array " & pOutRecordID & ">" & xOrderDoneTxnIDAR.Length
                End If
            Else
                pOutReason = "pOut Record ID < 0 not found p Out Record ID=" & pOutRecordID & " order-id=" & pOrderID
            End If
        End If

DoneCtlGetTxnIDX:
        Call fnDebug("Done Ctl Get Txn ID Exit " & DoneCtlGetTxnID & " " & pOutReason & " InRec=" & pRecordID & " Out=" & pOutRecordID)

        Exit Function

localerr:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Done Ctl Get Txn ID Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume DoneCtlGetTxnIDX
        End If
        Call DoErrorsNoReturn(Msg)
        Resume DoneCtlGetTxnIDX

    End Function

    ''' <summary>
    ''' Finds the first row whose ID equals pOrderID exactly, or, when pOrderID is empty, whose
    ''' ListID equals pCustomerId. Array.IndexOf returns -1 when there is no such row. Unlike
    ''' IsItDoneForStore there is no range, case or type matching, so 105 is not found in a row 100
    ''' to 110. The main set is loaded on demand for pStoreNdx, while the x set is only searched.
    ''' Both keys empty, or a failed load, returns -3.
    ''' </summary>
    Public Function DoneCtlGetRecord(Optional pOrderID As String = "", Optional pStoreNdx As Short = -32, Optional pCustomerId As String = "", Optional pWhich As String = "", Optional ByRef pOutReason As String = "") As Integer

        Dim RecNdx As Integer = -3

        retB = 0
        pOutReason = ""

        If pOrderID = "" AndAlso pCustomerId = "" Then
            pOutReason = "OrderId and Customer Id are blank"
        ElseIf pWhich = "" Then
            If OrderDoneCtlAR Is Nothing Then
                Call fnDebug("Done Ctl Get Record order done is nothing getting it for store ndx=" & pStoreNdx)
                If Not GetDoneArrayForThisStore(pStoreNdx, "", pOutReason) Then
                    Call fnDebug("Done Ctl Get Record feailed to get array for this store " & pOutReason)
                    GoTo DoneCtlGetRecordX
                End If
            End If
            If pOrderID <> "" Then
                RecNdx = Array.IndexOf(OrderDoneCtlAR, pOrderID)
            Else
                RecNdx = Array.IndexOf(OrderDoneListIDAR, pCustomerId)
            End If
        Else
            If xOrderDoneCtlAR Is Nothing Then
                Call fnDebug("Done Ctl Get Record X order done is nothing  store ndx=" & pStoreNdx)
            End If
            If pOrderID <> "" Then
                RecNdx = Array.IndexOf(xOrderDoneCtlAR, pOrderID)
            Else
                RecNdx = Array.IndexOf(xOrderDoneListIDAR, pCustomerId)
            End If
        End If

DoneCtlGetRecordX:
        Call fnDebug("Done Ctl Get Record Exit " & RecNdx & " " & pOutReason & " Order=" & pOrderID & " Cust=" & pCustomerId & " which=" & pWhich)
        Return RecNdx

    End Function

End Module
