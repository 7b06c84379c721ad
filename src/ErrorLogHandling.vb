Imports System.Math
Imports System.IO

''' <summary>
''' Shared log state lives in program globals. File number 122 is the Err log, 123 the All log and
''' 124 the Trns log, and ErrLogOpened records whether they are open. The DoErrors family writes
''' through WriteErr into 122 and 123, and leaves the user's answer in the shared retB for callers
''' to test.
''' </summary>
Module ErrorLogHandling
    Public bAnyTransErrs As Boolean
    ''' <summary>
    ''' At open time the commas are turned into tabs and this text is appended to the header line
    ''' after the 17 named columns.
    ''' </summary>
    Public ErrLogHdr As String = "Severity,InputRecord#,ID/Item/Name,Msg"
    ''' <summary>
    ''' The values run from Sev=0 to InterfaceType=15 and match the literal indices that FillData
    ''' and OpenErrLog use. Max=16 matches the ReDim bound of both arrays.
    ''' </summary>
    Public Enum ErrLog

        Sev
        RecNo
        RefNo
        Order

        Name
        Item
        Qty
        UPC
        ItemNo
        Title
        Attr
        Size

        Amt
        Msg
        InterfaceName
        InterfaceType

        Max
    End Enum
    ''' <summary>
    ''' Filled only when the log is opened while closed, then joined into the header line.
    ''' </summary>
    Public ErrLogHdrAR() As String
    ''' <summary>
    ''' Rebuilt by each FillData call and joined by WriteErr into one tab-separated row, so its
    ''' column order must match ErrLogHdrAR.
    ''' </summary>
    Public ErrLogFlds() As String
    ''' <summary>
    ''' ReDim(16) gives 17 slots (0 to 16). Slots 7, 8 and 16 are never set and stay Nothing. Join
    ''' writes them as empty strings, so every row keeps the same column positions as the header.
    ''' </summary>
    Private Sub FillData(pSev as String, pMsg as String)
        'Severity,InputRecord#, Reference #, Order #, Name, Item, Qty, UPC, ItemNo/ID, ItemTitle, Attribute, Size, Amount, Message, Interface Name, Interface Type
        ReDim ErrLogFlds(16)
        ErrLogFlds(0) = pSev
        ' The message column must not contain line breaks or tabs, or it would split the row.
        ' vbCrLf is replaced first so that a CR+LF pair becomes one space, not two: "a" & vbCrLf &
        ' "b" becomes "a b".
        ErrLogFlds(13) = Replace(Replace(Replace(Replace(pMsg, vbCrLf, " "), Chr(9), " "), vbCr, " "), vbLf, " ")
        ' The record counter is grouped by thousands, so 12345 is written as "12,345" and 0 as
        ' "0".
        ErrLogFlds(1) = Format(InCntWorkingOn, "#,###,##0")
        ErrLogFlds(5) = Item
        ErrLogFlds(6) = QtyStr
        ErrLogFlds(9) = ItemTitle
        ErrLogFlds(4) = TheName
        ErrLogFlds(12) = TheAmt
        ErrLogFlds(10) = TheAttribute
        ErrLogFlds(11) = TheSize
        ErrLogFlds(2) = TheRefNo
        ErrLogFlds(3) = OrderIDStr
        ' Both interface columns read the main form's combo boxes, so ThisStoreNdx must be a valid
        ' index into cboCart whenever a row is filled.
        ErrLogFlds(14) = FormMain.cboStoreCurrent.Text
        ErrLogFlds(15) = FormMain.cboCart(ThisStoreNdx).Text
    End Sub

    ''' <summary>
    ''' Closes all three logs and clears ErrLogOpened. A later OpenErrLog("APPEND") keeps TheErrFN
    ''' and so reopens the same files, while "OUTPUT" builds new names.
    ''' </summary>
    Public Sub CloseErrLog()
        fnDebug("Closing Err Log", 5, False, True, True, False, False, 100000, 10000000L)
        FileClose(122)
        FileClose(123)
        FileClose(124)
        ErrLogOpened = False
    End Sub
    ''' <summary>
    ''' pHow must be "OUTPUT", which creates or truncates the files, or "APPEND", which adds to
    ''' them. With pAddDateTime the three names get "_" plus a date-time suffix. In testing they
    ''' stay fixed as Err.Log, All.log and Trns.log, so each OUTPUT run overwrites them.
    ''' </summary>
    Public Sub OpenErrLog(Optional ByRef pHow As Object = "OUTPUT", Optional ByRef pOldLog As Boolean = True, Optional ByRef pAddDateTime As Boolean = True)
        On Error GoTo L0
        Dim TmpS1 As Object
        Dim TmpS1A As Object
        Dim TmpS3 As Object
        fnDebug("Open Err Log Entered " & pHow & " " & pOldLog & " " & pAddDateTime, 5, False, True, True, False, False, 100000, 10000000L)
        TmpS3 = ""

        If MyTesting = False Then

            If pAddDateTime = True _
             Then TmpS3 = "_" & GetDateTimeString(Nothing, Nothing, Nothing, Nothing)
        End If


        ' New names are built on the first call, or for a non-APPEND open while the log is closed.
        ' An APPEND after an earlier open keeps the earlier names, so an implicit reopen from
        ' WriteErr or DoErrors continues the same files.
        If (TheErrFN = "") OrElse (UCase(pHow) <> "APPEND" AndAlso ErrLogOpened = False) Then
            TheErrFN = "Err" & TmpS3 & ".Log"
            ' LogPath is prefixed with no separator added, so it must already end with one.
            TheErrFFN = LogPath & TheErrFN

            TheErrAllFn = "All" & TmpS3 & ".log"
            TheErrTrnsFn = "Trns" & TmpS3 & ".log"
            TheErrAllFFn = LogPath & TheErrAllFn
            TheErrTrnsFFn = LogPath & TheErrTrnsFn
        End If

        TmpS1 = ""
        ' The first header column labels the timestamp that WriteErr puts at the start of every
        ' row.
        TmpS1 = "DateTime" & Chr(9)

        ' When the log is already open nothing is reopened or written; only the ErrorB4LogOpen
        ' check below still runs.
        If ErrLogOpened = False Then


            ReDim ErrLogHdrAR(16)
            ErrLogHdrAR(0) = "Severity"
            ErrLogHdrAR(1) = "InputRecord#"

            ErrLogHdrAR(4) = "Name"
            ErrLogHdrAR(5) = "Item"
            ErrLogHdrAR(6) = "Qty"
            ErrLogHdrAR(7) = "UPC"
            ErrLogHdrAR(8) = "ItemNo"

            ErrLogHdrAR(10) = "Attribute"
            ErrLogHdrAR(11) = "Size"

            ErrLogHdrAR(13) = "Message"
            ErrLogHdrAR(12) = "Amount"

            ErrLogHdrAR(2) = "Reference #"
            ErrLogHdrAR(3) = "Order #"

            ErrLogHdrAR(14) = "Interface Name"
            ErrLogHdrAR(15) = "Interface Type"

            ErrLogHdrAR(9) = "ItemTitle"

            ' Join over 17 slots ends with the empty slot 16, so the line ends in a tab and the
            ' first ErrLogHdr name starts its own column. After four more tabs come the open mode,
            ' cAppName, AppVer and the program folder.
            TmpS1A = TmpS1 & Join(ErrLogHdrAR, vbTab) _
                & Replace(ErrLogHdr, ",", vbTab) _
                & vbTab & vbTab & vbTab & vbTab _
                & pHow _
                & " Err Log Bld " _
                & cAppName & " " & AppVer _
                & " " & My.Application.Info.DirectoryPath

            If UCase(pHow) = "OUTPUT" Then
                If OsIsVista And MyTesting Then fnDebug("VistaMsg: TheErrFFN=" & TheErrFFN, 5, False, True, True, False, False, 100000, 10000000L)
                ' TheFFN is set before each FileOpen so that the handler at L0 can name the file
                ' that failed.
                TheFFN = TheErrFFN
                FileOpen(122, TheErrFFN, OpenMode.Output)
                PrintLine(122, TmpS1A)
                TheFFN = TheErrAllFFn
                FileOpen(123, TheErrAllFFn, OpenMode.Output)
                PrintLine(123, TmpS1A)
                TheFFN = TheErrTrnsFFn
                FileOpen(124, TheErrTrnsFFn, OpenMode.Output)
                PrintLine(124, TmpS1A)
                ErrLogOpened = True
            Else
                If UCase(pHow) = "APPEND" Then
                    TheFFN = TheErrFFN
                    FileOpen(122, TheErrFFN, OpenMode.Append)

                    TheFFN = TheErrAllFFn
                    FileOpen(123, TheErrAllFFn, OpenMode.Append)
                    TheFFN = TheErrTrnsFFn
                    FileOpen(124, TheErrTrnsFFn, OpenMode.Append)
                    ' The header line is written again on every append open, which marks each
                    ' resumed session inside the same files.
                    PrintLine(122, TmpS1A)
                    PrintLine(123, TmpS1A)
                    PrintLine(124, TmpS1A)
                    ErrLogOpened = True
                Else
                    ' Any other pHow leaves ErrLogOpened False, so the callers that write next
                    ' skip the file write.
                    retB = MyMsgBox("Program err - invalid log open " & pHow, MsgBoxStyle.Critical, cAppName, Nothing, Nothing, Nothing)
                End If
            End If
        End If
        ' WriteErr is called only after ErrLogOpened is True, so it does not try to open the log
        ' again. The flag is cleared so the note appears once.
        If ErrLogOpened AndAlso ErrorB4LogOpen Then
            WriteErr("INFO" & vbTab & "Errors before log open check debug file")
            ErrorB4LogOpen = False
        End If
        Return
' VB errors 70 (permission denied) and 75 (path/file access) are treated as a locked file. Yes
' retries the failed statement through Resume, and No calls CloseEnd. Any other error goes to
' CloseWmsg, which shows the message and ends the program outside testing.
L0:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Open Err Log err=" & Ern & " " & Erd
        If Ern = 70 OrElse Ern = 75 Then
            Msg = TheFFN & " is held by another process, retry?"
            retB = MyMsgBox(Msg, MsgBoxStyle.YesNo, cAppName, Nothing, Nothing, Nothing)
            If retB = vbNo Then CloseEnd()
            Resume
        End If
        If MyTesting Then Stop : Resume
        CloseWmsg(Msg)
    End Sub

    ''' <summary>
    ''' Each optional value replaces the matching global only when it is non-empty. pDoingTrns is
    ''' applied after pTrns, so it wins when both are given. An empty reference falls back to
    ''' OrderIDStr.
    ''' </summary>
    Public Sub WriteLog(ByRef pMsg As String, Optional ByRef pDisplay As Boolean = True, Optional pAmtStr As String = "", Optional pName As String = "", Optional pRefNo As String = "" _
         , Optional pDoingTrns As String = "", Optional pDate As String = "", Optional pTrns As String = "")
        Dim iLoop, I, J, K, L, bx As Integer
        Dim TmpS As String = "", TmpSS As String = ""
        Dim iSev As Integer
        Dim pMsg2, pName2, pAmtStr2, pRefNo2 As String
        Dim pDate2 As String
        Dim sDoingTrns As String
        On Error GoTo L0

        pName2 = TheName
        pAmtStr2 = TheAmt
        pRefNo2 = TheRefNo
        pDate2 = TheDate
        sDoingTrns = DoingTrns
        If pTrns <> "" Then sDoingTrns = pTrns
        If pName <> "" Then pName2 = pName
        If pAmtStr <> "" Then pAmtStr2 = pAmtStr
        If pRefNo <> "" Then pRefNo2 = pRefNo
        If pRefNo2 = "" Then pRefNo2 = OrderIDStr
        If pDoingTrns <> "" Then sDoingTrns = pDoingTrns
        If pDate <> "" Then pDate2 = pDate

        ' The line reaches the error log only when Log Changes is checked and thisPV is at least
        ' 5. Otherwise it goes to the debug output only.
        If (frmMain.chkLogChanges.Checked = True) Then
            If (thisPV >= 5) Then WriteErr(pMsg, pDisplay) Else fnDebug(pMsg, 5, False, True, True, False, False, 100000, 10000000L)
        Else
            fnDebug(pMsg, 5, False, True, True, False, False, 100000, 10000000L)
        End If

        With frmImportResults

            If frmSpecial.chkResultsDisplayDisabled.Checked = False Then

                ' sAR is shared with WriteErr, which overwrites it. The split is therefore done
                ' after the WriteErr call above, not before.
                sAR = Split(pMsg, vbTab)
                sarCnt = UBound(sAR)
                ' A message with no tab has a single field and never reaches the results view.
                If sarCnt > 0 Then
                    L = sarCnt
                    ' Fields are scanned from last to first, and a message whose first field is
                    ' not "INFO" leaves on the first pass. The first field that holds " ADDED" or
                    ' " CHANGED" picks the tab. For example, "INFO" & vbTab & vbTab & vbTab &
                    ' "Item Widget added" matches at J=3 and, because it contains "ITEM", selects
                    ' tab 2.
                    For J = L To 0 Step -1
                        If sAR(0) = "INFO" Then
                            TmpS = UCase(sAR(J))
                        Else
                            Exit Sub
                        End If
                        If InStr(TmpS, " ADDED") > 0 OrElse InStr(TmpS, " CHANGED") > 0 Then
                            If InStr(TmpS, "TRANS ") > 0 OrElse InStr(TmpS, "TRNS ") > 0 Then
                                iSev = 0
                            ElseIf InStr(TmpS, "CUSTOMER A") > 0 OrElse InStr(TmpS, "CUSTOMER C") > 0 OrElse InStr(TmpS, "CUSTOMER M") > 0 Then
                                iSev = 1
                            ElseIf InStr(TmpS, "ITEM") > 0 Then
                                iSev = 2
                            Else
                                iSev = 3
                            End If
                            Exit For
                        End If
                    Next J
                    ' When the loop finds no match it ends with J at -1. A match in field 0 also
                    ' leaves J at 0. In both cases nothing is shown.
                    If J > 0 Then
                        Select Case iSev
                            Case 0

                                .DoViewAddTrans(sAR(0), pName2, pRefNo2, pAmtStr2, pDate2, sDoingTrns, vbTab & vbTab _
                                  & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab _
                                    & vbTab & vbTab & vbTab & pMsg)
                            Case 1

                                ' The customer and item rows take their type text from the caption
                                ' of the tab page they belong to.
                                .DoViewAddCustomers(sAR(0), pName2, pRefNo2, pAmtStr2, pDate2, .SSTab1.TabPages(iSev).Text, vbTab & vbTab _
                                    & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab _
                                    & vbTab & vbTab & vbTab & pMsg)
                            Case 2

                                ' Items show the global Item rather than the resolved name.
                                .DoViewAddItems(sAR(0), Item, pRefNo2, pAmtStr2, pDate2, .SSTab1.TabPages(iSev).Text, vbTab & vbTab _
                                    & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab _
                                    & vbTab & vbTab & vbTab & pMsg)
                            Case 3
                                ' The type is the tab caption unless the message has a fifth
                                ' field. The name comes from sAR(2) when there are at least three
                                ' fields, and otherwise from the resolved name.
                                TmpSS = .SSTab1.TabPages(iSev).Text
                                If UBound(sAR) > 3 Then TmpSS = sAR(4)
                                TmpS = pName2
                                If UBound(sAR) > 1 Then TmpS = sAR(2)

                                .DoViewAddOther(sAR(0), TmpS, pRefNo2, pAmtStr2, pDate2, TmpSS, vbTab & vbTab _
                                    & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab _
                                    & vbTab & vbTab & vbTab & pMsg)
                            Case Else
                                TmpSS = "MethodElse"
                                If UBound(sAR) > 3 Then TmpSS = sAR(4)

                                .DoViewAddOther(sAR(0), sAR(2), pRefNo2, pAmtStr2, pDate2, TmpSS, vbTab & vbTab _
                                    & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab _
                                    & vbTab & vbTab & vbTab & pMsg)
                        End Select
                    End If
                End If
            End If
        End With
        Exit Sub
' Outside testing, a failure here is reported as CRITICAL through DoErrorsNoReturn. DoErrors
' always shows a box for CRITICAL, whatever the stop options say.
L0:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Write Log Err=" & Ern & " " & Erd
        If MyTesting Then Stop : Resume
        DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & vbTab & vbTab & Msg)
    End Sub
    ''' <summary>
    ''' After one failure, the static bWriteErrError makes every later call return at once for the
    ''' rest of the run. sLastCompanyFile remembers the company file name seen on the previous call.
    ''' </summary>
    Public Sub WriteErr(ByRef pMsg As String, Optional ByRef pDisplay As Boolean = True)
        Dim Msg2, I, J, K, L, bx As Integer
        Dim TmpS1, TmpS2, TmpOrderID As String
        Dim sDateTime As String
        Static sLastCompanyFile As String
        Static bWriteErrError As Boolean
        If bWriteErrError Then Exit Sub
        On Error GoTo L0
        fnDebug("Write Err Entered " & pMsg, 5, False, True, True, False, False, 100000, 10000000L)
        ' The probe on Flds runs under Resume Next, so an undimensioned Flds only skips the order
        ' ID lookup. It also overwrites the shared Ern and Erd.
        On Error Resume Next
        J = UBound(Flds)
        Ern = Err.Number
        Erd = Err.Description
        On Error GoTo L0
        If Ern = 0 Then GetFldIfThere(TmpOrderID, pgmFOrderID, False, 0, False, Nothing, True)
        ' The tab after "Order ID=" is turned into a space further down, before the row is
        ' printed.
        If TmpOrderID <> "" Then TmpOrderID = " Order ID=" & Chr(9) & TmpOrderID

        TmpS1 = Replace(pMsg, vbCrLf, vbTab)

        TmpS2 = ""

        sDateTime = Now.ToString("yyyy-MM-dd HH:mm:ss")


        ' The log is opened lazily in APPEND mode. If no names exist yet, new ones are built and
        ' the files are created.
        If (ErrLogOpened = False) Then
            OpenErrLog("APPEND")
        End If
        ' The severity is the first tab field of the message. An empty message gives an empty
        ' severity.
        sAR = Split(pMsg, vbTab)
        TmpS1 = "INFO"
        If sAR.Length > 0 Then TmpS1 = sAR(0)

        FillData(TmpS1, pMsg)


        If (ErrLogOpened = True) Then

            ' The note is logged only when the company file name differs from the previous call,
            ' because sLastCompanyFile is updated before the note is written.
            If (sLastCompanyFile <> (QBCompanyFileNameCurr)) AndAlso QBCompanyFileNameCurr <> "" Then
                sLastCompanyFile = QBCompanyFileNameCurr
                WriteLog("INFO" & vbTab & vbTab & vbTab & "Now using QB Company File Name=" & vbTab & QBCompanyFileNameCurr, True)
            End If


            ' WriteLog can reach WriteErr again and refill the shared ErrLogFlds with the
            ' company-file note. Refilling here puts this message's fields back before the row is
            ' printed.
            FillData(TmpS1, pMsg)


            ' The last column repeats the message plus the order ID, with CR, LF and tabs all made
            ' spaces.
            TmpOrderID = Replace(Replace(Replace(Replace(pMsg & TmpOrderID, vbCrLf, " "), vbCr, " "), vbLf, " "), vbTab, " ")

            ' Rows go to the Err and All logs only. Apart from its header lines, file 124 is never
            ' written in this module.
            PrintLine(122, sDateTime & vbTab & Join(ErrLogFlds, vbTab) & vbTab & TmpOrderID)
            PrintLine(123, sDateTime & vbTab & Join(ErrLogFlds, vbTab) & vbTab & TmpOrderID)
        End If

        sLastCompanyFile = QBCompanyFileNameCurr

        Exit Sub
' In testing the debugger stops and the call returns. Otherwise the error is shown once and all
' later writes are suspended.
L0:

        Ern = Err.Number
        Erd = Err.Description
        Msg = "Write Err had an error, Err=" & Ern & " " & Erd
        If MyTesting Then Stop : Exit Sub : Resume
        bWriteErrError = True
        MsgBox(Msg & vbCrLf & vbCrLf & "Writing of errors suspended")
    End Sub
    ''' <summary>
    ''' pMsg and pErrCode are ByRef, so the caller's variables come back with record details
    ''' appended and an empty code set to "ERROR". For example, pMsg "Bad qty" with record 12 and
    ''' name X is logged as "ERROR", 12, X, the reference and "Bad qty", followed by "Rec#=12,
    ''' Name=X ".
    ''' </summary>
    Public Function DoErrorsNoReturnStd(ByRef pMsg As String, Optional ByRef pErrCode As String = "" _
        , Optional ByRef pMsgYesNo As String = "Click YES to continue, NO to terminate" _
        , Optional ByRef pVbYesNo As MsgBoxStyle = MsgBoxStyle.YesNo _
        , Optional ByRef pTermOn As MsgBoxResult = MsgBoxResult.No _
        , Optional ByRef pForce As Boolean = False, Optional ByRef pUseMyBox As Boolean = False _
        , Optional ByRef pDoDontAsk As Boolean = True, Optional ByRef pRetBDefault As MsgBoxResult = MsgBoxResult.Ok _
        , Optional ByRef pSetSkip As Boolean = True, Optional ByRef pForm As Form = Nothing) As Boolean
        Dim pMsgFile As String

        ' retB is reset so that a value left by an earlier prompt is not read as this call's
        ' answer.
        retB = 0

        pMsg += vbCrLf _
          & "Rec#=" & InCntWorkingOn & ", Name=" & TheName & " "
        If pErrCode = "" Then pErrCode = "ERROR"
        pMsgFile = pErrCode & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & TheRefNo & vbTab & pMsg

        Return DoErrorsNoReturn(pMsg, pMsgFile, pMsgYesNo, pVbYesNo, pTermOn, pForce _
        , pUseMyBox, pDoDontAsk, pRetBDefault _
        , pSetSkip, pForm)

    End Function
    ''' <summary>
    ''' The prompt text in pTrmMsg is built before the record details are appended, so the dialog
    ''' shows the message and pMsgYesNo without Rec#.
    ''' </summary>
    Public Function DoErrorsNoReturnStd2(ByVal pMsg As String _
       , ByVal pErrCode As String _
        , Optional ByVal pMsgYesNo As String = "Click YES to continue, NO to terminate, Cancel to STOP " _
        , Optional ByVal pVbYesNo As MsgBoxStyle = MsgBoxStyle.YesNoCancel _
        , Optional ByVal pTermOn As MsgBoxResult = MsgBoxResult.No _
        , Optional ByVal pForce As Boolean = False, Optional ByVal pUseMyBox As Boolean = False _
        , Optional ByVal pDoDontAsk As Boolean = True, Optional ByVal pRetBDefault As MsgBoxResult = MsgBoxResult.Ok _
        , Optional ByVal pSetSkip As Boolean = True, Optional ByRef pForm As Form = Nothing _
        , Optional ByRef pOutReason As String = "") As Boolean
        Dim pTrmMsg As String
        Dim pMsgFile As String
        Dim retBL As Boolean
        Dim DoRet As Boolean
        ' like DoErrorsNoReturnStd except one can specify the fields
        ' pMsg is the log file msg and pMsgYesNo is a short portion of the msg being output
        ' and pMsgFile is the msg advising of the issue in a 'code message' that allows all activities
        ' with the same issue to be grouped and aggregated in a report

        pTrmMsg = pMsg & vbCrLf & pMsgYesNo
        On Error GoTo L0
        retB = 0

        pMsg += vbCrLf _
        & "Rec#=" & InCntWorkingOn & ", Name=" & TheName & ", Ref#=" & TheRefNo
        If pErrCode = "" Then pErrCode = "ERROR"
        FillData(pErrCode, pMsg)
        ' The file line begins with this message's fields from FillData, followed by the
        ' code, record, name, reference and message.
        pMsgFile = Join(ErrLogFlds, vbTab) _
            & vbTab & pErrCode _
            & vbTab & InCntWorkingOn _
            & vbTab & TheName _
            & vbTab & TheRefNo _
            & vbTab & pMsg

        ' Only the first pass counts the error, because pCountErrs is Not retBL. If the user picks
        ' pTermOn and then declines to terminate, the box is shown again. The loop ends on any
        ' other answer, leaving that answer in retB.
        Do
            retBL = DoErrors(pTrmMsg, pVbYesNo, Replace(pMsgFile, vbCrLf, " ") _
                             , pForce, pUseMyBox, pDoDontAsk, Not retBL, MsgBoxResult.Ok, pSetSkip, pForm)
            If retB = pTermOn Then
                retB = MyMsgBox("Are you sure your want to terminate the program?", MsgBoxStyle.YesNo, "", Nothing, Nothing, Nothing)
                If retB = vbYes Then CloseEnd()
                retBL = True
            Else
                Exit Do
            End If
        Loop
        Return retBL
' On a failure the reason is returned in pOutReason, and the result is the unassigned DoRet, which
' is False.
L0:

        Ern = Err.Number
        Erd = Err.Description
        pOutReason = "Do Errors No Return New Standard Err=" & Ern & " " & Erd

        Return DoRet

    End Function

    ''' <summary>
    ''' Returns True only when a message box was shown. The severity is the first tab field of
    ''' Msg2File, and retB ends up holding either the user's answer or pRetBDefault.
    ''' </summary>
    Public Function DoErrors(ByVal Msg2user As String, Optional ByVal Vb As Object = MsgBoxStyle.OkOnly, Optional ByVal Msg2File As String = "" _
        , Optional ByVal pForce As Boolean = False, Optional ByVal pUseMyBox As Boolean = False _
    , Optional ByVal pDoDontAsk As Boolean = True, Optional ByVal pCountErrs As Boolean = True _
    , Optional ByVal pRetBDefault As Object = MsgBoxResult.Ok _
    , Optional ByVal pSetSkip As Boolean = True, Optional ByRef pForm As Form = Nothing) As Boolean
        Dim DoErr As Boolean
        Dim SevToRet As Object

        Dim J, K, L As Integer
        Dim LogMsg, TmpS3, TmpSev As Object
        Dim TmpAR, Tmp1 As Object
        Dim TmpPWindow As Object
        fnDebug("Do Errors Entered " & Msg2user & " " & WhereAT, 5, False, True, True, False, False, 100000, 10000000L)


        With frmMain
            retB = 0
            SevToRet = ""
            TmpSev = Split(Msg2File, vbTab)
            Tmp1 = UBound(TmpSev)
            If Tmp1 >= 0 Then SevToRet = TmpSev(0)

            ' Counting matches a case-insensitive four-letter prefix, so "ERROR" and "error" add
            ' to TheCountsAR(0) and "WARNING" to TheCountsAR(1). INFO and CRITICAL are not
            ' counted.
            If pCountErrs Then
                If (UCase(Left(Msg2File, 4)) = "ERRO") Then TheCountsAR(0) += 1 Else _
                    If (UCase(Left(Msg2File, 4)) = "WARN") Then TheCountsAR(1) += 1
            End If

            LogMsg = Replace(Msg2File, vbCrLf, vbTab)
            ' In testing, an "=" right after the first tab is treated as a program error, and the
            ' program ends.
            If MyTesting Then
                Tmp1 = InStr(Msg2File, vbTab)
                If Tmp1 > 0 And Mid(LogMsg, Tmp1 + 1, 1) = "=" Then
                    Msg = CStr(False)
                    fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000L)
                    MyMsgBox("Pgm Error " & Msg, Nothing, "", Nothing, Nothing, Nothing)
                    CloseEnd()
                End If
            End If

            If ErrLogOpened = False Then OpenErrLog("APPEND")

            If ErrLogOpened = True Then
                WriteErr(Replace(Msg2File, vbCrLf, vbTab), False)
            Else
                fnDebug("Error log closed and msg =" & Msg2File, 5, False, True, True, False, False, 100000, 10000000L)
                MyMsgBox("Error log closed and msg =" & Msg2user, Nothing, "", Nothing, Nothing, pForm)
            End If

            retB = pRetBDefault

            ' The severity must match exactly, in capitals. Anything else, such as "ERRORX", gets
            ' level 0. Such a line is still counted as an error above, but only pForce or Stop On
            ' All will show it.
            iErrLvl = 0
            If (SevToRet = "CRITICAL") Then
                iErrLvl = 10
            ElseIf (SevToRet = "ERROR") Then
                ' An ERROR also sets the shared SkipSPLs unless the caller passes pSetSkip False.
                If pSetSkip Then SkipSPLs = True
                iErrLvl = 9
            ElseIf (SevToRet = "WARNING") Then
                iErrLvl = 6
            ElseIf (SevToRet = "INFO") Then
                iErrLvl = 2
            End If

            ' AnyErrsThisTransBol is only ever set here, never cleared, so it stays True once any
            ' message reaches iThreshIsErr.
            If (iErrLvl >= iThreshIsErr) Then AnyErrsThisTransBol = True

            retB = pRetBDefault
            ' A box is shown when pForce is set, Stop On All is checked or the severity is
            ' CRITICAL. Otherwise the chosen stop level decides. For example, a WARNING (level 6)
            ' under Stop On Error needs level 9, so no box appears and retB stays Ok.
            If pForce OrElse .optStopOnAll.Checked OrElse SevToRet = "CRITICAL" _
                       OrElse (.optStopOnInfo.Checked AndAlso ((SevToRet = "ERROR") OrElse (SevToRet = "WARNING") OrElse (SevToRet = "INFO") OrElse iErrLvl >= 2)) _
                       OrElse (.optStopOnWarning.Checked AndAlso (((SevToRet = "ERROR") OrElse (SevToRet = "WARNING")) Or (iErrLvl >= 6))) _
                       OrElse (.optStopOnError.Checked AndAlso ((SevToRet = "ERROR") OrElse (iErrLvl >= 9))) Then
                DoErr = True
                retB = MyMsgBox(Msg2user, Vb, cAppName & " " & SevToRet, Nothing, Nothing, Nothing)
            End If
        End With
        Return DoErr
    End Function
    ''' <summary>
    ''' The line built here is passed as DoErrorsNoReturnStd's error code. That method prefixes it
    ''' again with record details, but its first field, and so the severity, is still pErrCode.
    ''' Cancel is not pTermOn, so it ends the loop and is left in retB for the caller.
    ''' </summary>
    Public Function DoErrorsNoReturnStdCancel(ByVal pMsg As String _
        , Optional ByVal pErrCode As String = "" _
        , Optional ByVal pMsgYesNo As String = "Click YES to continue, NO to terminate, Cancel to STOP " _
        , Optional ByVal pVbYesNo As MsgBoxStyle = MsgBoxStyle.YesNoCancel _
        , Optional ByVal pTermOn As MsgBoxResult = MsgBoxResult.No _
        , Optional ByVal pForce As Boolean = False, Optional ByVal pUseMyBox As Boolean = False _
        , Optional ByVal pDoDontAsk As Boolean = True, Optional ByVal pRetBDefault As MsgBoxResult = MsgBoxResult.Ok _
        , Optional ByVal pSetSkip As Boolean = True, Optional ByRef pForm As Form = Nothing) As Boolean
        Dim pMsgFile As String

        retB = 0

        pMsg += vbCrLf _
        & "Rec#=" & InCntWorkingOn & ", Name=" & TheName & ", Ref#=" & TheRefNo
        If pErrCode = "" Then pErrCode = "ERROR"
        pMsgFile = pErrCode & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & TheRefNo & vbTab & pMsg

        Return DoErrorsNoReturnStd(pMsg _
            , pMsgFile _
            , pMsgYesNo _
            , pVbYesNo _
            , pTermOn _
            , pForce _
            , pUseMyBox _
            , pDoDontAsk _
            , pRetBDefault _
            , pSetSkip _
            , pForm)
    End Function
    ''' <summary>
    ''' Same as DoErrorsNoReturnStd except that the arguments are ByVal, so the caller's message and
    ''' code are left unchanged.
    ''' </summary>
    Public Function DoErrorsNoReturnStdOld(ByVal pMsg As String _
        , ByVal pErrCode As String, Optional ByVal pMsgYesNo As String = "Click YES to continue, NO to terminate" _
        , Optional ByVal pVbYesNo As MsgBoxStyle = MsgBoxStyle.YesNo, Optional ByVal pTermOn As MsgBoxResult = MsgBoxResult.No _
        , Optional ByVal pForce As Boolean = False, Optional ByVal pUseMyBox As Boolean = False _
        , Optional ByVal pDoDontAsk As Boolean = True, Optional ByVal pRetBDefault As MsgBoxResult = MsgBoxResult.Ok _
        , Optional ByVal pSetSkip As Boolean = True, Optional ByRef pForm As Form = Nothing) As Boolean
        'the function version of DoErrorsNoReturnStd
        ' Used when needing an error that will not terminate your program but that might be importent to know about.
        ' is just for errors
        Dim pMsgFile As String

        retB = 0

        pMsg += vbCrLf _
          & "Rec#=" & InCntWorkingOn & ", Name=" & TheName & " "
        If pErrCode = "" Then pErrCode = "ERROR"
        pMsgFile = pErrCode & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & TheRefNo & vbTab & pMsg

        Return DoErrorsNoReturn(pMsg, pMsgFile, pMsgYesNo, pVbYesNo, pTermOn, pForce _
        , pUseMyBox, pDoDontAsk, pRetBDefault _
        , pSetSkip, pForm)

    End Function
    ''' <summary>
    ''' Same file line as DoErrorsNoReturnStdOld, but the default box offers Cancel, which returns
    ''' to the caller through retB.
    ''' </summary>
    Public Function DoErrorsNoReturnCancelStop(ByVal pMsg As String, Optional ByVal pErrCode As String = "" _
     , Optional ByVal pMsgYesNo As String = "Click YES to continue, NO to terminate, Cancel to STOP " _
        , Optional ByVal pVbYesNo As MsgBoxStyle = MsgBoxStyle.YesNoCancel, Optional ByVal pTermOn As MsgBoxResult = MsgBoxResult.No _
        , Optional ByVal pForce As Boolean = False, Optional ByVal pUseMyBox As Boolean = False _
        , Optional ByVal pDoDontAsk As Boolean = True, Optional ByVal pRetBDefault As MsgBoxResult = MsgBoxResult.Ok _
        , Optional ByVal pSetSkip As Boolean = True, Optional ByRef pForm As Form = Nothing) As Boolean
        ' Used when needing an error that will not terminate your program but that might be importent to know about.
        ' is just for errors

        Dim pMsgFile As String

        retB = 0

        pMsg += vbCrLf _
          & "Rec#=" & InCntWorkingOn & ", Name=" & TheName & " "
        If pErrCode = "" Then pErrCode = "ERROR"
        pMsgFile = pErrCode & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & TheRefNo & vbTab & pMsg


        Return DoErrorsNoReturn(pMsg, pMsgFile, pMsgYesNo, pVbYesNo, pTermOn, pForce, pUseMyBox, pDoDontAsk, pRetBDefault _
        , pSetSkip, pForm)

    End Function
    ''' <summary>
    ''' pMsg1 plus pMsgYesNo is what the user sees, and pMsg2 is what gets logged. The result is
    ''' whether the last pass showed a box. The caller reads the answer from retB.
    ''' </summary>
    Public Function DoErrorsNoReturn(ByVal pMsg1 As String, Optional ByVal pMsg2 As String = "" _
          , Optional ByVal pMsgYesNo As String = "Click YES to continue, NO to terminate" _
        , Optional ByVal pVbYesNo As MsgBoxStyle = MsgBoxStyle.YesNo, Optional ByVal pTermOn As MsgBoxResult = MsgBoxResult.No _
        , Optional ByVal pForce As Boolean = False, Optional ByVal pUseMyBox As Boolean = False _
        , Optional ByVal pDoDontAsk As Boolean = True, Optional ByVal pRetBDefault As MsgBoxResult = MsgBoxResult.Ok _
        , Optional ByVal pSetSkip As Boolean = True, Optional ByRef pForm As Form = Nothing) As Boolean
        Dim DoErr, retBL As Boolean
        'Msg To User : Msg before the YesNo
        'Msg To File : Msg after the YesNo and used first for the logging of the error in the error log case

        retB = 0

        retBL = False

        fnDebug("Do Errors No Return Entered " & pMsg2, 5, False, True, True, False, False, 100000, 10000000L)


        Do
            ' Line breaks become tabs before logging, and any lone CR or LF becomes a space, so
            ' one message stays one row.
            pMsg2 = Replace(Replace(Replace(Replace(pMsg2, vbCrLf, vbTab), vbCr & vbLf, " "), vbCr, " "), vbLf, " ")
            DoErr = DoErrors((pMsg1 & vbCrLf & pMsgYesNo), pVbYesNo, pMsg2 _
, pForce, pUseMyBox, pDoDontAsk, Not retBL, MsgBoxResult.Ok, pSetSkip, pForm)
            If retB = pTermOn Then
                retB = MyMsgBox("Are you sure your want to terminate the program?", MsgBoxStyle.YesNo, "", Nothing, Nothing, Nothing)
                If retB = vbYes Then CloseEnd()
                retBL = True
            Else
                Exit Do
            End If
        Loop
        Return DoErr
    End Function
    ''' <summary>
    ''' Builds the tab layout that WriteLog's results view reads. For example, code INFO, row 3,
    ''' name X, type "Item" and message "added" give "INFO", "3", "X", "" and "Item added ref#=R1".
    ''' The last field matches " ADDED" and "ITEM", so it lands on tab 2.
    ''' </summary>
    Public Function WriteLogFormated(ByVal pName As String, Optional ByVal pRefNo As String = "" _
        , Optional ByVal pRow As Short = 0, Optional ByRef pMsg As String = "", Optional ByVal pType As Object = "" _
        , Optional ByVal pErrCode As String = "INFO", Optional ByVal pListID As String = "" _
        , Optional ByVal pTxnID As String = "", Optional ByVal pEditSequence As String = "" _
        , Optional ByVal pDisplay As Boolean = False) As Boolean
        Dim J, I, L, bx, bxx As Integer
        Dim TmpMsg, TmpKey, TmpS As String

        TmpKey = ""
        If pListID <> "" Then TmpKey = "ListID=" & pListID _
        Else If pTxnID <> "" Then TmpKey = "TxnIDID=" & pListID
        TmpMsg = pErrCode & vbTab & CStr(pRow) & vbTab & pName & vbTab & vbTab & pType & " " & pMsg & " ref#=" & pRefNo

        ' Always returns True, whatever WriteLog did.
        WriteLog(TmpMsg, pDisplay)
        Return True
    End Function

    ''' <summary>
    ''' Falls back to the shared Msg when no text is passed. After the critical box the program
    ''' ends, except in testing, where the debugger stops instead.
    ''' </summary>
    Public Sub CloseWmsg(Optional ByRef pMsg As String = "")
        Dim TmpMsg As Object

        TmpMsg = Msg
        If pMsg <> "" Then TmpMsg = pMsg

        fnDebug("Close w msg " & TmpMsg & ", inCnt = " & InCnt, 5, False, True, True, False, False, 100000, 10000000L)

        'Provide a simple string message to the user
        MyMsgBox(TmpMsg, MsgBoxStyle.Critical, cAppName, Nothing, Nothing, Nothing)

        If MyTesting Then Stop Else CloseEnd()

    End Sub


End Module
