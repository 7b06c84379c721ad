Imports ADODB
Imports System.IO

Imports VelmeLor.QBPOSCommon
Imports VelmeLor.CommonM
Imports VelmeLor.frmMain
Imports VelmeLor.CommonAPI
Imports VelmeLor.CommonHeadingsM
Imports VelmeLor.ErrorLogHandling
Imports VelmeLor.MeDataAccess
Imports VelmeLor.QBPOSDataAccess
Imports VelmeLor.QBPOSEntryPoints
Imports VelmeLor.CartWiseCustMatchingM
Imports VelmeLor.ConfigurationSettingsM
Imports VelmeLor.ProductUpdate
Imports VelmeLor.OtherDataAccess

Imports System.Windows.Forms

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Radio buttons that pick which ship-method text becomes the shipping item. Index 0 keeps the
    ''' final ship method. Index 1 uses the raw cart value, 2 the value after weight handling, 3 the
    ''' value after replacement and 4 the item returned by the replacement table.
    ''' </summary>
    Public optShipMethodAsItem As List(Of RadioButton)
    ''' <summary>
    ''' Indexed by ThisStoreNdx; when the current store's box is checked, the chosen item text is
    ''' used as is and is not matched against the item list.
    ''' </summary>
    Public chkUseItemCodeInCart4ShipItem As List(Of CheckBox)

    ''' <summary>
    ''' Returns True on success; on a trapped error the result stays False, because the handler
    ''' never sets it.
    ''' </summary>
    Private Function DoCartRecAdjustsments() As Boolean

        Dim ITcntr As Short
        Dim ITcnt As Short
        Dim recsread As Short
        Dim i As Short
        Dim s As Short

        Dim DirFName As String
        Dim FileName As String
        Dim LookForFile As String
        Dim FileFoundM As Boolean
        Dim FoundDir As Boolean
        Dim y As String
        Dim ShipMethod As String
        Dim ShipAmt As String
        Dim FndExch As String
        Dim s1 As String
        Dim sN As String
        Dim sX As String
        Dim sU As String
        Dim MapFnd As String
        Dim MapNdx As Short
        Dim MapRep As String

        Dim itm As Object
        Dim sFld As Object
        Dim UpdCustL As Boolean
        Dim UpdTroubleL As Boolean
        Dim lIsNumericL As Boolean
        Dim v As String

        Dim fieldsOK As Boolean
        Dim UpCase As Boolean
        Dim HitMissing As Boolean

        Dim mssg As String

        On Error GoTo ErrorHandler

        ' Only the PDGCART profile changes the record; every other profile returns True with the
        ' record as it is.
        Select Case CartProfile
            Case "PDGCART"
                y = ""
                ' Reads the transaction date field of the current record into s1; an empty or
                ' absent date leaves nothing to convert.
                GetIfThere(s1, TheNdxAR, pgmFTrnsDate, nxtFlds, True, 0, True, False, True)
                If s1 <> "" Then
                    ' Converts the cart's date text to the global date form and writes it back to
                    ' the same field, so later steps read the converted value.
                    sN = PDGDate2GlbDate(s1, y)
                    PutIfThere(sN, TheNdxAR, pgmFTrnsDate, nxtFlds, 0)
                End If
        End Select

        DoCartRecAdjustsments = True
        Exit Function

' In testing mode, Stop breaks into the debugger and Resume retries the failing line; otherwise
' the error is reported and the function falls through, returning False.
ErrorHandler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Cart Rec Adjustments err=" & Ern & " " & Erd & " " & WhereAT
        If MyTesting = True Then
            Stop
            Resume
        End If
        ErrorLogHandling.DoErrorsNoReturn(Msg, "ERROR" & vbTab & InCnt, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    End Function
    ''' <summary>
    ''' Every call returns True, and the cart item is left as it is.
    ''' </summary>
    Private Function DoCartItemAdjustsments(ByRef pOffSet As Object) As Boolean

        Dim ITcntr As Short
        Dim ITcnt As Short
        Dim recsread As Short
        Dim i As Short
        Dim s As Short

        Dim DirFName As String
        Dim FileName As String
        Dim LookForFile As String
        Dim FileFoundM As Boolean
        Dim FoundDir As Boolean
        Dim y As String
        Dim ShipMethod As String
        Dim ShipAmt As String
        Dim FndExch As String
        Dim s1 As String
        Dim sN As String
        Dim sX As String
        Dim sU As String
        Dim MapFnd As String
        Dim MapNdx As Short
        Dim MapRep As String

        Dim itm As Object
        Dim sFld As Object
        Dim UpdCustL As Boolean
        Dim UpdTroubleL As Boolean
        Dim lIsNumericL As Boolean
        Dim v As String

        Dim fieldsOK As Boolean
        Dim UpCase As Boolean
        Dim HitMissing As Boolean

        Dim mssg As String

        On Error GoTo ErrorHandler

        DoCartItemAdjustsments = True
        Exit Function

' Same handler shape as the record adjustment: debugger retry in testing mode, otherwise the error
' is reported and the result is False.
ErrorHandler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Cart Item Adjustments err=" & Ern & " " & Erd & " " & WhereAT
        If MyTesting = True Then
            Stop
            Resume
        End If
        ErrorLogHandling.DoErrorsNoReturn(Msg, "ERROR" & vbTab & InCnt, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    End Function

    ''' <summary>
    ''' Applies the configured description replacements row by row to the running text, so a row
    ''' sees the output of the rows before it. Each row's find text may hold several alternatives
    ''' split by the separator character. The result is trimmed after each hit and at the end.
    ''' </summary>
    Public Function DoReplace(ByRef pS As String) As String

        Dim ITcntr As Short
        Dim ITcnt As Short
        Dim recsread As Short
        Dim i As Short
        Dim s As Short

        Dim DirFName As String
        Dim FileName As String
        Dim LookForFile As String
        Dim FileFoundM As Boolean
        Dim FoundDir As Boolean
        Dim y As String
        Dim ShipMethod As String
        Dim ShipAmt As String
        Dim FndExch As String
        Dim s1 As String
        Dim sN As String
        Dim sX As String
        Dim sU As String
        Dim MapFnd As String
        Dim MapNdx As Short
        Dim MapRep As String

        Dim itm As Object
        Dim sFld As Object
        Dim UpdCustL As Boolean
        Dim UpdTroubleL As Boolean
        Dim lIsNumericL As Boolean
        Dim v As String

        Dim fieldsOK As Boolean
        Dim UpCase As Boolean
        Dim HitMissing As Boolean

        Dim mssg As String

        On Error GoTo ErrorHandler

        sX = pS
        Dim s1C As String = ""

        With FormSettings
            ' An empty separator box falls back to ";", so "Free~Ship;FS" yields the two
            ' alternatives "Free Ship" and "FS".
            Dim RepSep = .txtReplaceSepChar.Text
            If RepSep = "" Then
                RepSep = ";"
            End If

            ' When thisPV is below 7, the method exits before any replacement and returns Nothing,
            ' not the input text.
            If thisPV < 7 Then Exit Function

            ' Empty input returns an empty string at once.
            If pS = "" Then Return ""

            sU = pS
            ITcnt = .txtReplaceFnd.Count

            For i = 0 To .txtReplaceFnd.Count - 1
                ' Split returns one element when the separator is absent, so a row without it is
                ' treated as a single alternative.
                Dim sAR = Split(.txtReplaceFnd.Item(i).text, RepSep)
                Dim UBsAR As Short = UBound(sAR)
                Dim sARcntr As Short = 0
                While sARcntr <= UBsAR

                    ' "~" stands for a space in find text, letting leading or trailing spaces be
                    ' configured; "Free~Ship" searches for "Free Ship".
                    s1 = Replace(sAR(sARcntr), "~", " ")
                    s1C = s1
                    If s1 <> "" Then

                        If s1 <> "" Then
                            ' Rows whose enable box is unchecked are skipped, whatever their find
                            ' text.
                            If .chkReplaceDesc(i).Checked Then
                                Dim MatchCase As Boolean = .chkReplaceMatchCase(i).Checked
                                Dim LeftMost As Boolean = .chkReplaceLeftMost(i).Checked
                                sX = sU
                                ' Without match case, both the alternative and a copy of the text
                                ' are upper-cased for the search, while sU keeps its original case
                                ' for output.
                                If MatchCase = False Then
                                    s1C = UCase(s1C)
                                    sX = UCase(sX)
                                End If
                                ' The left-most test compares the start of the text with the
                                ' current split alternative, with "~" already turned into a space.
                                Dim s2 As String = s1
                                If MatchCase = False Then
                                    s2 = UCase(s2)
                                End If
                                If LeftMost Then
                                    If Strings.Left((sX), Len(s2)) = s2 Then
                                        s2 = .cboReplaceWith(i).text
                                        s = 1
                                        ' s is 1, so the first Len(s1) characters are replaced:
                                        ' "FS Standard" with find "FS" and replacement "Free
                                        ' Shipping" gives "Free Shipping Standard".
                                        y = Strings.Left(sU, s - 1) & s2 & Mid(sU, s + Len(s1))
                                        sX = y
                                        sU = Trim(y)
                                    End If
                                Else
                                    ' Anywhere mode: a positive InStr position means the
                                    ' alternative occurs in the search copy, and only then is the
                                    ' replacement applied.
                                    s = InStr((sX), (s1C))
                                    If s > 0 Then
                                        s2 = .cboReplaceWith(i).text
                                        ' Tokens are expanded only when the replacement text
                                        ' starts with "{"; "{NL}Note" becomes a newline followed
                                        ' by "Note", but "Note{NL}" stays literal.
                                        If Strings.Left(s2, 1) = "{" Then
                                            ' {TAB},\t,{CR},\r,{LF},\n,{NL},\r\n
                                            s2 = Replace(s2, "{TAB}", vbTab)
                                            s2 = Replace(s2, "{CR}", vbCr)
                                            s2 = Replace(s2, "{LF}", vbLf)
                                            s2 = Replace(s2, "{NL}", vbNewLine)
                                        End If
                                        ' Replace swaps every occurrence in the running text, not
                                        ' just the first one found.
                                        y = Trim(Replace(sU, s1, s2, 1, -1, If(MatchCase, CompareMethod.Binary, CompareMethod.Text)))
                                        sX = y
                                        sU = y
                                    End If
                                End If
                            End If
                        End If
                    End If
                    sARcntr += 1
                End While
            Next i
            ' Runs after all rows, so replacement text may introduce the two-character sequences
            ' \n, \l, \r and \t that are handled here.
            If .chkReplaceStandardCtlChrsWithSpace.Checked Then
                ' "Line1\nLine2" becomes "Line1 Line2"; this option wins when both boxes are
                ' checked.
                sU = Trim(Replace(Replace(Replace(Replace(sU, "\n", " "), "\l", " "), "\r", " "), "\t", " "))
            ElseIf .chkReplaceStandardCtlChrsWithCtlChars.Checked Then
                ' Turns the same sequences into real control characters: \n becomes CR+LF, \l LF,
                ' \r CR and \t a tab.
                sU = Replace(Replace(Replace(Replace(sU, "\n", vbCrLf), "\l", vbLf), "\r", vbCr), "\t", vbTab)
            End If
            DoReplace = Trim(sU)
        End With
        Exit Function

' Reports at INFO level; after the report the function returns Nothing, not the input text.
ErrorHandler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Replace Load Err=" & Ern & " " & Erd
        If MyTesting = True Then
            Stop
            Resume
        End If
        ErrorLogHandling.DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

    End Function
    ''' <summary>
    ''' Gift-message version of the description replacement, using the gift rows. Each row's find
    ''' text is one literal (no separator splitting and no "~" handling), results are not trimmed,
    ''' and no \n or \t post-processing is done.
    ''' </summary>
    Public Function DoGiftReplace(ByRef pS As Object) As String

        Dim ITcntr As Short
        Dim ITcnt As Short
        Dim recsread As Short
        Dim i As Short
        Dim s As Short

        Dim DirFName As String
        Dim FileName As String
        Dim LookForFile As String
        Dim FileFoundM As Boolean
        Dim FoundDir As Boolean
        Dim y As String
        Dim ShipMethod As String
        Dim ShipAmt As String
        Dim FndExch As String
        Dim s1 As String
        Dim sN As String
        Dim sX As String
        Dim sU As String
        Dim MapFnd As String
        Dim MapNdx As Short
        Dim MapRep As String

        Dim itm As Object
        Dim sFld As Object
        Dim UpdCustL As Boolean
        Dim UpdTroubleL As Boolean
        Dim lIsNumericL As Boolean
        Dim v As String

        Dim fieldsOK As Boolean
        Dim UpCase As Boolean
        Dim HitMissing As Boolean

        Dim mssg As String

        On Error GoTo ErrorHandler

        Dim sX1 = ""

        With FormSettings


            sX1 = ""

            ' Below 7 on thisPV, or with empty input at the next check, the method returns
            ' Nothing.
            If thisPV < 7 Then Exit Function
            sX = pS
            If sX = "" Then Exit Function
            sN = pS
            ITcnt = .txtGiftReplaceFnd.Count
            ' Rows run in order on the running text sN, so a later row can match text produced by
            ' an earlier one.
            For i = 0 To .txtGiftReplaceFnd.Count - 1

                s1 = .txtGiftReplaceFnd.Item(i).Text
                If s1 <> "" Then

                    If s1 <> "" Then
                        If .chkGiftReplaceDesc(i).Checked Then
                            Dim MatchCase As Boolean = .chkGiftReplaceMatchCase(i).Checked
                            Dim LeftMost As Boolean = .chkGiftReplaceLeftMost(i).Checked
                            sX = sN
                            If MatchCase = False Then
                                s1 = UCase(s1)
                                sX = UCase(sX)
                            End If
                            ' The left-most test uses the row's full find text, case-folded unless
                            ' match case is checked.
                            Dim s2 As String = .txtGiftReplaceFnd.Item(i).Text
                            If MatchCase = False Then
                                s2 = UCase(s2)
                            End If
                            ' Left-most mode replaces the first Len(s1) characters of sN, keeping
                            ' the rest; an unmatched prefix leaves sN unchanged.
                            If LeftMost Then
                                If Strings.Left((sX), Len(s2)) = s2 Then
                                    s2 = .cboGiftReplaceWith(i).Text
                                    s = 1
                                    y = Strings.Left(sN, s - 1) & s2 & Mid(sN, s + Len(s1))
                                    sX = y
                                    sN = y
                                End If
                            Else
                                ' The search uses the folded copies; the replacement below runs on
                                ' sN, which keeps its original case.
                                s = InStr((sX), (s1))
                                If s > 0 Then
                                    s2 = .cboGiftReplaceWith(i).Text
                                    If Strings.Left(s2, 1) = "{" Then
                                        ' {TAB},\t,{CR},\r,{LF},\n,{NL},\r\n
                                        s2 = Replace(s2, "{TAB}", vbTab)
                                        s2 = Replace(s2, "{CR}", vbCr)
                                        s2 = Replace(s2, "{LF}", vbLf)
                                        s2 = Replace(s2, "{NL}", vbNewLine)
                                    End If
                                    y = Replace(sN, s1, s2, 1, -1, If(MatchCase, CompareMethod.Binary, CompareMethod.Text))
                                    sX = y
                                    sX1 = y
                                    sN = y
                                End If
                            End If
                        End If
                    End If
                End If
            Next i
            ' Returns the text after all enabled rows, untrimmed, so spaces from replacements are
            ' kept.
            DoGiftReplace = sN
            Exit Function

        End With
        Exit Function

' Same INFO-level report as the description replacement; on error the function returns Nothing.
ErrorHandler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Gift Replace Load Err=" & Ern & " " & Erd
        If MyTesting = True Then
            Stop
            Resume
        End If
        ErrorLogHandling.DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

    End Function
    ''' <summary>
    ''' Builds the ship method text and records it at three stages (from cart, after weight, after
    ''' replacement). It then picks the source for the shipping item and matches it against the
    ''' eligible item list, warning and falling back to the default item when none matches. Returns
    ''' True when done, and False when the user cancels or an error is trapped.
    ''' </summary>
    Private Function DoShipMethodItemStuff() As Boolean

        Dim ITcntr As Short
        Dim ITcnt As Short
        Dim recsread As Short
        Dim i As Short
        Dim s As Short

        Dim DirFName As String
        Dim FileName As String
        Dim LookForFile As String
        Dim FileFoundM As Boolean
        Dim FoundDir As Boolean
        Dim y As String
        Dim ShipMethod1 As String
        Dim ShipAmt As String
        Dim FndExch As String
        Dim s1 As String
        Dim sN As String
        Dim sX As String
        Dim sU As String
        Dim MapFnd As String
        Dim MapNdx As Short
        Dim MapRep As String

        Dim itm As Object
        Dim sFld As Object
        Dim UpdCustL As Boolean
        Dim UpdTroubleL As Boolean
        Dim lIsNumericL As Boolean
        Dim v As String

        Dim fieldsOK As Boolean
        Dim UpCase As Boolean
        Dim HitMissing As Boolean

        Dim mssg As String

        On Error GoTo ErrorHandler

        ' A False result from the map option parsing does not stop the method.
        If DoParseMapOptsData(pgmFShippingDetails, True, "") = False Then
        End If

        ' ShipMethod is not declared in this method (only ShipMethod1 is), so the text built here
        ' stays in the shared member after the call.
        GetFldIfThere(ShipMethod, pgmFShipMethod, False, 0, False, Nothing, True)
        ' Extra ship method fields are appended with single spaces; empty ones are skipped, so
        ' "UPS" and "Ground" give "UPS Ground".
        For i = pgmFShipMethod2 To pgmFShipMethod3
            GetFldIfThere(s1, i, False, 0, False, Nothing, True)
            If s1 <> "" Then
                ShipMethod = ShipMethod & " " & s1
            End If
        Next i

        ShipMethod = Trim(ShipMethod)
        ' Captured before any osCommerce, blanking or replacement step; option 1 uses this stage.
        ShipMethodFromCart = ShipMethod

        Select Case CartProfile
            Case "osCommerce"
                If DOoscOrderTotal(0, "") = False Then
                    ' When the osCommerce total step fails with retB set to 2, the method stops
                    ' here and returns False, leaving the shipping item unresolved.
                    If retB = 2 Then
                        Exit Function
                    End If
                End If
            Case Else
                'OK
        End Select
        ShipMethodAfterWgt = ShipMethod

        ' A negative index means the map has no ship method column; with chks(4) checked, the
        ' method is blanked and the message is logged.
        If TheNdxAR(pgmFShipMethod) < 0 Then
            If chks(4).Checked = True Then
                Msg = vbTab & "***** No Ship Method in MAP file, ship method set to blank"
                WriteErr(vbTab & Msg, True)
                ShipMethod = ""
            End If
        End If

        ' Reassigned after the blanking, so option 2 sees the blank rather than the pre-blank
        ' text.
        ShipMethodAfterWgt = ShipMethod

        Dim ShipItem2 As String = ""
        ' ShipItem2 is filled by MakeReplace only on this path, so option 4 has an item only when
        ' the replacement is enabled.
        If chkReplaceShipMethod.Checked Then
            Dim ShipMethod2 = ShipMethod
            ShipMethod1 = ShipMethod
            ' Colons are stripped before lookup; the original is kept in ShipMethod2 for the
            ' change check.
            ShipMethod = Replace(ShipMethod, ":", "")

            ShipMethod = MakeReplace(ShipMethod, RepShipMethodFndAR, RepShipMethodAR, RepSMNdx, RepShipMethodItemAR, ShipItem2, False, False, False, False, False, Nothing, "", "")
            ' The check is against the text before colon removal, so "UPS:Ground" with no matching
            ' rule still counts as changed ("UPSGround"): it is logged and written back to the
            ' field.
            If ShipMethod <> ShipMethod2 Then
                mssg = "Ship Method replaced " & vbTab & ShipMethod & vbTab & " was " & vbTab & ShipMethod1
                fnDebug(mssg, 5, False, True, True, False, False, 100000, 10000000)
                PutFldIfThere(ShipMethod, pgmFShipMethod, 0)
            End If
        End If

        ' Stored before the length cut below, so option 3 gets the full replaced text.
        ShipMethodAfterLU = ShipMethod

        ' The length limit applies only when not doing QBOE and ShipMethodMaxLen is positive; zero
        ' or less means no limit.
        If DoingQBOE = False Then
            If ShipMethodMaxLen > 0 Then
                ShipMethod = Strings.Left(ShipMethod, ShipMethodMaxLen)
            End If
        End If
        ' Everything up to ExitSMSetting runs only when chks(4) is checked; otherwise
        ' UseShipMethodItem is not set here, but the append step below still runs.
        If chks(4).Checked = True Then
            UseShipMethodItem = ShipMethod
            ' Options 1 to 3 get the parent prefix; options 0 and 4 never do.
            ShipMethod1 = cboItemsParentShipping.Text
            If ShipMethod1 <> "" Then
                ShipMethod1 = ShipMethod1 & ":"
            End If
            ' The options are tested in the order 0, 1, 3, 2, 4. Option 0 keeps the possibly
            ' truncated ShipMethod already assigned.
            If optShipMethodAsItem.Item(0).Checked Then
            ElseIf optShipMethodAsItem.Item(1).Checked Then
                UseShipMethodItem = ShipMethod1 & ShipMethodFromCart
            ElseIf optShipMethodAsItem.Item(3).Checked Then
                UseShipMethodItem = ShipMethod1 & ShipMethodAfterLU
            ElseIf optShipMethodAsItem.Item(2).Checked Then
                UseShipMethodItem = ShipMethod1 & ShipMethodAfterWgt
            ElseIf optShipMethodAsItem.Item(4).Checked Then
                ' An empty ShipItem2 keeps the value assigned before the options, the final
                ' ShipMethod.
                If ShipItem2 <> "" Then
                    UseShipMethodItem = ShipItem2
                End If
            End If
            fnDebug("Use Ship Method Item =" & UseShipMethodItem, 5, False, True, True, False, False, 100000, 10000000)
            ShipMethod1 = UCase(UseShipMethodItem)
            ' An empty chosen item skips matching and the warning, leaving UseShipMethodItem
            ' empty.
            If ShipMethod1 <> "" Then
                If chkUseItemCodeInCart4ShipItem(ThisStoreNdx).Checked = False Then
                    ' Comparison is case-insensitive. The first list entry that matches, exactly
                    ' or by last segment, ends the search, so an earlier sub-item match wins over
                    ' a later exact one.
                    For i = 0 To cboItemShipping.Items.Count - 1
                        sX = UCase(cboItemShipping.Items(i).ToString)
                        ' An exact match keeps UseShipMethodItem in the case it had, not the
                        ' list's case.
                        If sX = ShipMethod1 Then
                            If sX <> "" Then
                                GoTo ExitSMSetting
                            End If
                        End If
                        If sX <> "" Then
                            If chkMatchSubItemsToItems.Checked Then
                                ' Only the last colon segment is compared: "SHIPPING:UPS GROUND"
                                ' matches "UPS GROUND", and the list's full name "Shipping:UPS
                                ' Ground" is then used.
                                sAR = Split(sX, ":")
                                s = UBound(sAR)
                                sX = ""
                                If s > -1 Then
                                    sX = sAR(s)
                                End If
                                If ShipMethod1 = sX Then
                                    If sX <> "" Then
                                        UseShipMethodItem = cboItemShipping.Items(i).ToString
                                        GoTo ExitSMSetting
                                    End If
                                End If
                            End If
                        End If
                    Next i
                    If chkUseItemCodeInCart4ShipItem(ThisStoreNdx).Checked = False Then
                        If cboItemShipping.Text = "" Then
                            Msg = "Cart's Shipping Method/Item(" & UseShipMethodItem & ") not found in eligible items and no shipping item was set"
                        Else
                            Msg = "Cart's Shipping Method/Item(" & UseShipMethodItem & ") not found in eligible items, default (" & cboItemShipping.Text & ") used"
                        End If

                        ' The message notes whether a default exists; the user may continue,
                        ' terminate or cancel.
                        ErrorLogHandling.DoErrorsNoReturn(Msg, "WARNING" & vbTab & InCntWorkingOn & vbTab & CustNm & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                        ' With retB at 2, controls are re-enabled and the method returns False
                        ' with no item set.
                        If retB = MsgBoxResult.Cancel Then
                            lblMsg.Text = "Operation Canceled (AA33D)"
                            SetCtls(True)
                            Exit Function
                        End If
                        ' Falls back to the default item; this is an empty string when no default
                        ' is chosen, as the message above warns.
                        UseShipMethodItem = cboItemShipping.Text
                    End If
                End If
            End If

        End If
' Reached by the normal flow and by both match jumps, so matched items also get the suffix.
ExitSMSetting:

        With FormSettings
            If .optShipItemAppendNone.Checked = False Then
                ' The flag is set before the field is read and is never cleared here, so the
                ' suffix is appended at most once while it stays True.
                If DidShipAppend = False Then
                    DidShipAppend = True
                    GetFldIfThere(ShipMethod1, pgmFShipItemAppend, False, 0, False, Nothing, True)
                    If ShipMethod1 <> "" Then
                        ' Name mode concatenates directly ("UPS Ground" plus "2Day" gives "UPS
                        ' Ground2Day"); sub-item mode inserts ":" to give "UPS Ground:2Day".
                        If .optShipItemAppendName.Checked Then
                            UseShipMethodItem = UseShipMethodItem & ShipMethod1
                        ElseIf .optShipItemAppendSubItem.Checked Then
                            UseShipMethodItem = UseShipMethodItem & ":" & ShipMethod1
                        End If
                    End If
                End If
            End If
        End With

        DoShipMethodItemStuff = True
        Exit Function

' The handler does not set the result, so a trapped error returns False after the report.
ErrorHandler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Ship Method Item Stuff err=" & Ern & " " & Erd
        If MyTesting = True Then
            Stop
            Resume
        End If
        ErrorLogHandling.DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    End Function

    ''' <summary>
    ''' The result is whatever GetFldIfThere leaves in this function's result variable for the
    ''' attribute field at pOffSet; pOutErr is not assigned here.
    ''' </summary>
    Public Function GetAttribute(ByRef pOutErr As String, Optional ByRef pOffSet As Short = 0) As String

        Dim ITcntr As Integer
        Dim ITcnt As Integer
        Dim recsread As Integer
        Dim i As Integer
        Dim s As Integer

        Dim DirFName As String
        Dim FileName As String
        Dim LookForFile As String
        Dim FileFoundM As String
        Dim FoundDir As Boolean
        Dim y As String
        Dim ShipMethod As String
        Dim ShipAmt As String
        Dim FndExch As String
        Dim s1 As String
        Dim sN As String
        Dim sX As String
        Dim sU As String
        Dim MapFnd As String
        Dim MapNdx As Integer
        Dim MapRep As String

        GetFldIfThere(GetAttribute, pgmFAttribute, False, pOffSet, False, Nothing, True)

    End Function
    ''' <summary>
    ''' Same as GetAttribute, but reads the size field at pOffSet into the result variable.
    ''' </summary>
    Public Function GetSize(ByRef pOutErr As String, Optional ByRef pOffSet As Short = 0) As String

        Dim ITcntr As Integer
        Dim ITcnt As Integer
        Dim recsread As Integer
        Dim i As Integer
        Dim s As Integer

        Dim DirFName As String
        Dim FileName As String
        Dim LookForFile As String
        Dim FileFoundM As String
        Dim FoundDir As Boolean
        Dim y As String
        Dim ShipMethod As String
        Dim ShipAmt As String
        Dim FndExch As String
        Dim s1 As String
        Dim sN As String
        Dim sX As String
        Dim sU As String
        Dim MapFnd As String
        Dim MapNdx As Integer
        Dim MapRep As String

        GetFldIfThere(GetSize, pgmFSize, False, pOffSet, False, Nothing, True)

    End Function

End Class
