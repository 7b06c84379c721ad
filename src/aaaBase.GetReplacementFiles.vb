Partial Module aaaBase

    ''' <summary>
    ''' Title-cases a name. The first letter after the start or after any of space, period, hyphen,
    ''' apostrophe or comma is upper-cased, and every other letter is lower-cased. For example
    ''' "o'brien-SMITH jr." becomes "O'Brien-Smith Jr.". The length is never changed, because the
    ''' Mid statement replaces one character at a time. The work is done on a String copy, and that
    ''' copy is what is returned.
    ''' </summary>
    Public Function NameConform(ByRef pName As Object) As String
        ' Preloads the return value so that the early exit on an empty string hands back the input
        ' as given.
        NameConform = pName
        Dim Lx, SLen As Short
        Dim FirstChar As Boolean
        Dim pLName, pFName As String
        Dim s As String
        Dim t As String

        t = "Name Conform function entered " & pName
        fnDebug(t, 5, False, True, True, False, False, 100000, 10000000L)

        s = pName
        If Len(s) = 0 Then Exit Function

        FirstChar = True
        ' FirstChar is True at the start and after each separator. Separators themselves are left
        ' untouched and keep FirstChar set, so runs like ". " or leading punctuation still
        ' capitalise the next letter.
        For Lx = 1 To Len(s)
            If FirstChar Then
                If Mid(s, Lx, 1) = " " Or
                        Mid(s, Lx, 1) = "." Or
                        Mid(s, Lx, 1) = "-" Or
                        Mid(s, Lx, 1) = "'" Or
                    Mid(s, Lx, 1) = "," Then
                    'udpdated 12/15/14 to add , test
                    'Skip first char check
                Else
                    FirstChar = False
                    Mid(s, Lx, 1) = UCase(Mid(s, Lx, 1))
                End If
            Else
                If Mid(s, Lx, 1) = " " Or Mid(s, Lx, 1) = "." Or Mid(s, Lx, 1) = "-" _
                        Or Mid(s, Lx, 1) = "'" _
                    Or Mid(s, Lx, 1) = "," Then
                    'udpdated 12/15/14 to add , test
                    'Skip -- name contains "Smith-Jones"
                    FirstChar = True
                Else
                    FirstChar = False
                    Mid(s, Lx, 1) = LCase(Mid(s, Lx, 1))
                End If
            End If
        Next Lx

        t = "Name Conform function exit " & s
        fnDebug(t, 5, False, True, True, False, False, 100000, 10000000L)
        Return s
    End Function

    ''' <summary>
    ''' Loads every replacement table whose checkbox on frmMain is ticked, in a fixed order. Any
    ''' GetReplFile failure returns False at once, so tables later in the order stay unloaded. Items
    ''' are loaded and checked against Point of Sale before the countries to transaction-type
    ''' tables, so a Cancel on the item warning also skips those later tables. Returns True only
    ''' when every step completes.
    ''' </summary>
    Public Function GetReplacementFiles() As Boolean
        GetReplacementFiles = False
        Dim ItemOK As Boolean
        Dim s As String
        Dim Lx As Integer
        Dim Ix, y As Short
        Dim Str As String

        On Error GoTo errH

        s = "Get rep files "
        fnDebug(s, 5, False, True, True, False, False, 100000, 10000000L)

        With frmMain
            ' Cleared up front so the missing-item warning below fires only when the item check
            ' actually recorded misses.
            Str = ""
            If frmMain.chkReplaceAssociate.Checked = True Then
                s = "Associate"
                If GetReplFile(s, RepAssociateFndAR, RepAssociateAR, RepAssociateNdx,
                        0, Nothing, Nothing, "", Nothing, "", Nothing, -3, "") = False Then GoTo exitH
            End If
            If frmMain.chkReplaceCashier.Checked = True Then
                s = "Cashier"
                If GetReplFile(s, RepCashierFndAR, RepCashierAR, RepCashierNdx,
                        0, Nothing, Nothing, "", Nothing, "", Nothing, -3, "") = False Then GoTo exitH
            End If
            If frmMain.chkReplaceTerms.Checked = True Then
                s = "Terms"
                If GetReplFile(s, RepTermsFndAR, RepTermsRepAR, RepTermsNdx,
                        0, Nothing, Nothing, "", Nothing, "", Nothing, -3, "") = False Then GoTo exitH
            End If
            If frmMain.chkReplaceItems.Checked = True Then
                s = "Item"
                If GetReplFile(s, RepItemFndAR, RepItemAR, RepItemNdx,
                            0, RepItemQtyAR, RepItemTempAR, RepItemFFN, RepItemRecsAR, ItemRepRec1, RepItemCondAR, -3, "") = False Then GoTo exitH

                ' Each replacement item is checked in upper case against the first ItemXndx names
                ' in ItemXFNAR. Blank entries and names already there are skipped, so only new
                ' names reach the Point of Sale query.
                For Lx = 0 To RepItemNdx - 1
                    s = UCase(RepItemAR(Lx))
                    If s = "" Then
                        GoTo nexti
                    End If
                    For Ix = 0 To ItemXndx - 1
                        If s = UCase(ItemXFNAR(Ix)) Then GoTo nexti
                    Next Ix

                    ' The Point of Sale lookup happens only when the setting is ticked; otherwise
                    ' unknown items pass without a check or a warning.
                    If frmSettingsBase.chkItemsInRepFile.Checked Then
                        Dim IvRet As Interop.qbposfc4.IItemInventoryRet
                        Dim IvAdd As Object
                        Dim ItemType As Interop.qbposfc4.ENItemType

                        '3/1/13 update
                        ItemOK = QBPOSItemQuerySub(-9999, "", "", "", "", "", "", "", "", "", "", "", "", "", False, True, 100,
                                            IvRet, IvAdd, ItemType, "", Nothing, False, False,
                                            -9999, False, RepItemAR(Lx), 0, Interop.qbposfc4.ENMatchNumericCriterion.mncEqual,
                                            "", "", -4, "", "", "0", "", "", "", "",
                                            "", "", "", "", False, Nothing, "")


                        ' A found item is added through frmMain so later lookups see it. A missing
                        ' one is appended with its 1-based record number, e.g. index 2 is reported
                        ' as "Rep Rec#3".
                        If ItemOK Then
                            .AddItemToARandCollection(RepItemAR(Lx), IvAdd, ItemType, -4, True, Nothing, "", "")
                            IvAdd = Nothing
                        Else
                            Str = Str & RepItemAR(Lx) & ", Rep Rec#" & (Lx + 1) & vbCrLf
                        End If
                        ' Released on every pass so the next query starts with no result held
                        ' over.
                        IvRet = Nothing

                    End If
nexti:
                Next Lx
            End If

            ' The warning is suppressed in the sample company. Only Cancel is acted on here; it
            ' stops loading with a False result and a status message.
            If Str <> "" And Not IsSampleCompany = True Then 'only if not in SC
                Msg = "The following lookup / replacement items were not found in QuickBooks Point Of Sale®" & vbCrLf & vbCrLf _
                    & Str & vbCrLf & vbCrLf _
                    & "In file " & RepItemFFN
                'NOTE: DoErrorsContinueStop exits this sub with my normal retB setup
                DoErrorsNoReturnCancelStop(Msg, "WARNING" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ",
                                           MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, False, Nothing)
                If retB = MsgBoxResult.Cancel Then
                    frmMain.lblMsg.Text = "Operation Canceled (GRF10003)"
                    GoTo exitH
                End If
            End If

            If frmMain.chkReplaceCountries.Checked = True Then
                s = "Countries"
                If GetReplFile(s, RepCountriesFndAR, RepCountriesAR, RepCountriesNdx,
                        0, Nothing, Nothing, "", Nothing, "", Nothing, -3, "") = False Then GoTo exitH
            End If

            If frmMain.chkReplaceOrderStatus.Checked = True Then
                s = "OrderStatus"
                If GetReplFile(s, RepOrderStatusFndAR, RepOrderStatusAR, RepOrderStatusNdx,
                        0, Nothing, Nothing, "", Nothing, "", Nothing, -3, "") = False Then GoTo exitH
            End If

            If frmMain.chkReplaceShipMethod.Checked = True Then
                s = "ShipMethod"
                If GetReplFile(s, RepShipMethodFndAR, RepShipMethodAR, RepSMNdx,
                        0, RepShipMethodItemAR, Nothing, "", Nothing, "", Nothing, -3, "") = False Then GoTo exitH
            End If

            If frmMain.chkReplaceTax.Checked = True Then
                s = "Tax"
                If GetReplFile(s, RepTaxFndAR, RepTaxAR, RepTNdx,
                        0, Nothing, Nothing, "", Nothing, "", Nothing, -3, "") = False Then GoTo exitH
            End If

            If frmMain.chkReplacePayMethod.Checked = True Then
                s = "PayMethod"
                If GetReplFile(s, RepPayMethodFndAR, RepPayMethodAR, RepPMNdx,
                        0, Nothing, Nothing, "", Nothing, "", Nothing, -3, "") = False Then GoTo exitH
            End If

            If frmMain.chkReplaceCustType.Checked = True Then
                s = "CustType"
                If GetReplFile(s, RepCustTypeFndAR, RepCustTypeAR, RepCTNdx,
                        0, Nothing, Nothing, "", Nothing, "", Nothing, -3, "") = False Then GoTo exitH
            End If

            If frmMain.chkReplaceItemOptions.Checked = True Then
                s = "ItemOption"
                If GetReplFile(s, RepItemOptionsFndAR, RepItemOptionsAR, RepItemOptionsNdx,
                        0, RepItemOptionsOptsAR, Nothing, "", Nothing, "", Nothing, -3, "") = False Then GoTo exitH
            End If

            If frmMain.chkReplaceSize.Checked = True Then
                s = "Size"
                If GetReplFile(s, RepSizesFndAR, RepSizesAR, RepSizesNdx,
                        0, RepSizesOptsAR, Nothing, "", Nothing, "", Nothing, -3, "") = False Then GoTo exitH
            End If

            If frmMain.chkReplaceAttribute.Checked = True Then
                s = "Attribute"
                If GetReplFile(s, RepAttributesFndAR, RepAttributesAR, RepAttributesNdx,
                        0, RepAttributesOptsAR, Nothing, "", Nothing, "", Nothing, -3, "") = False Then GoTo exitH
            End If
            If frmMain.chkReplaceStoreNo.Checked = True Then
                s = "StoreNo"
                If GetReplFile(s, RepStoreNoFndAR, RepStoreNoAR, RepStoreNoNdx,
                        0, RepStoreNoOptsAR, Nothing, "", Nothing, "", Nothing, -3, "") = False Then GoTo exitH
            End If
            If frmMain.chkReplaceTransType.Checked = True Then
                s = "TrnsType"
                If GetReplFile(s, RepTrnsTypeFndAR, RepTrnsTypeAR,
                                RepTrnsTypeNdx, 0, Nothing, Nothing, "", Nothing, "", Nothing, -3, "") = False Then GoTo exitH
            End If
        End With

        ' Reached only when every ticked table loaded and the item warning was not cancelled.
        GetReplacementFiles = True
        Exit Function

exitH:
        Exit Function

' Any runtime error lands here with the result still False from the start of the function.
errH:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get Repl Files err=" & Ern & " " & Erd
        ' In testing mode, execution breaks and Resume retries the statement that failed.
        If MyTesting = True Then Stop : Resume

        'NOTE: DoErrorsContinueStop exits this sub with my normal retB setup
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate",
                         MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

    End Function

    ''' <summary>
    ''' Rewrites a find/replace table to the file named by pRepTabName. Each line is the find entry,
    ''' a tab, the replacement and a trailing tab, e.g. "Net 30" and "N30" give "Net
    ''' 30&lt;tab&gt;N30&lt;tab&gt;". pTempAR must hold a flag for each of the pNdx entries, and
    ''' entries flagged True are left out. The result is True on every path, including after the
    ''' error handler runs.
    ''' </summary>
    Public Function RepUpdateFile(ByRef pFtype As String,  'i assume just for a "descriptioon"
                            ByRef pFndAR() As String,
                            ByRef pRepAR() As String,
                            ByRef pNdx As Short,
                            Optional ByRef pMaxLen As Short = 0,
                            Optional ByRef pTab3AR() As String = Nothing,
                            Optional ByRef pTempAR() As Boolean = Nothing,
                            Optional ByRef pRepTabName As String = "",
                            Optional ByRef pOpenHow As String = "Append",
                            Optional ByRef pRec1 As String = "" _
                            ) As Boolean
        RepUpdateFile = True

        Dim Lx As Integer
        Dim Ix As Integer
        Dim Uix As Integer
        Dim Jx As Integer
        Dim Sx As Integer
        Dim FileNbr, FileMax As Short
        Dim Str As String
        Dim s As String

        On Error GoTo errH
        RepUpdateFile = True

        ' With no file name nothing is written and the existing file is left as it was.
        If pRepTabName = "" Then Exit Function

        s = "Put Repl File Entry " & pRepTabName & " " & pOpenHow
        fnDebug(s, 5, False, True, True, False, False, 100000, 10000000L)

        With frmMain
            Ix = 0
            FileMax = 0
            ' The file is opened only when the first entry that will be written is reached. If
            ' pNdx is 0 or every entry is flagged in pTempAR, the old file is never opened and
            ' keeps its contents.
            For Lx = 0 To pNdx - 1
                If pTempAR(Lx) Then GoTo lxNxt
                Str = pFndAR(Lx) & vbTab & pRepAR(Lx) & vbTab
                If Ix = 0 Then
                    FileMax = FreeFile()
                    ' OpenMode.Output replaces the previous contents whatever pOpenHow says;
                    ' pOpenHow only appears in the debug text.
                    FileOpen(FileMax, pRepTabName, OpenMode.Output)
                    ' The header record is written once, before the first entry, and is counted in
                    ' Ix so the file is not reopened.
                    If pRec1 <> "" Then
                        PrintLine(FileMax, pRec1)
                        Ix = Ix + 1
                    End If
                End If
                PrintLine(FileMax, Str)
                Ix = Ix + 1
lxNxt:
            Next Lx
            ' FileMax stays 0 when nothing was written, so there is no handle to close.
            If FileMax <> 0 Then FileClose(FileMax)
        End With

        ' Lx is read after the loop has ended, so it equals pNdx, the number of entries scanned
        ' rather than the number written; for example, 5 entries with 2 flagged still log cnt=5.
        s = "Put Repl File Exit " & pRepTabName & ", cnt=" & Lx
        fnDebug(s, 5, False, True, True, False, False, 100000, 10000000L)

        RepUpdateFile = True

        Exit Function
errH:

        Ern = Err.Number
        Erd = Err.Description
        If MyTesting = True Then Stop : Resume
        ' Error 75 is the VB runtime path/file access error. The user is asked to release the
        ' file; Yes retries the failing statement through Resume, and No calls CloseEnd.
        If Ern = 75 Then
            retB = MsgBox("The files is being locked by another process. Release it then hit YES" & vbCrLf & pRepTabName, vbYesNo)
            If retB = MsgBoxResult.No Then
                CloseEnd()
            End If
            Resume
        End If
        ' Other errors are reported through DoErrorsNoReturn. The function result stays True from
        ' the earlier assignment.
        Msg = "Put Repl File err=" & Ern & " " & Erd
        DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate",
                         MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

    End Function

End Module
