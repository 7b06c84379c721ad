Imports Interop.qbposfc4

Partial Public Class frmWebUpload
    Inherits System.Windows.Forms.Form


#Disable Warning IDE1006 ' Naming Styles
#Enable Warning IDE1006 ' Naming Styles

    ''' <summary>
    ''' Tests a text value against a comma-separated list of criteria with the operator pOp. Each
    ''' criterion is compared without regard to case through Like, so wildcard patterns such as
    ''' "AB*" match. For EQ, the first matching criterion makes the result True. For NE, the first
    ''' matching criterion leaves it False. If no criterion decides the result, NE gives True and
    ''' every other operator gives False. The result and the reason are written to the debug trace
    ''' on every path.
    ''' </summary>
    Private Function IsItemEligibleGeneric(ByVal pInput As String, ByVal pCriteria As String, ByVal pOp As String, Optional ByRef pOutReason As String = "") As Boolean
        Dim MidLoc As Integer = 0, MidLen As Integer = 0
        Dim CF As String = "", QbItemFldName As String = "", TblName As String = "", TestFldName As String = "", TestVal As String = ""
        ' Splitting "ABC,,X*" gives three criteria, "ABC", "" and "X*", and each one is tested in
        ' turn.
        Dim CriteriaAr() As String = Split(pCriteria, ",")
        Dim InputItem As String = pInput
        Dim Op As String = pOp
        On Error GoTo ErrHand
        For Each Crit As String In CriteriaAr
            ' An empty criterion matches only an empty input, and only under EQ. This case needs
            ' its own test because every later branch requires a non-empty input. With criteria
            ' "ABC," and an empty item value, the trailing empty entry makes the item eligible.
            If (Crit = "" AndAlso Crit = InputItem) AndAlso Op = "EQ" Then
                GoTo ExitFunc
            ElseIf Op = "EQ" AndAlso InputItem <> "" AndAlso InputItem.ToUpper Like Crit.ToUpper Then
                GoTo ExitFunc
            ElseIf Op = "NE" AndAlso InputItem <> "" AndAlso InputItem.ToUpper Like Crit.ToUpper Then
                GoTo NotEligible
            ElseIf Op = "LT" AndAlso InputItem <> "" AndAlso InputItem.ToUpper < Crit.ToUpper Then
                GoTo ExitFunc
            ElseIf Op = "LE" AndAlso InputItem <> "" AndAlso InputItem.ToUpper <= Crit.ToUpper Then
                GoTo ExitFunc
            ElseIf Op = "GT" AndAlso InputItem <> "" AndAlso InputItem.ToUpper > Crit.ToUpper Then
                GoTo ExitFunc
            ElseIf Op = "GE" AndAlso InputItem <> "" AndAlso InputItem.ToUpper >= Crit.ToUpper Then
                GoTo ExitFunc
            End If
        Next
        ' The empty NE branch drops through to ExitFunc, so an NE test with no matching criterion
        ' returns True. Every other operator with no deciding criterion goes to NotEligible and
        ' stays False.
        If Op = "NE" Then
        Else
            GoTo NotEligible
        End If
' ExitFunc falls straight into NotEligible. Both outcomes share the single trace line below.
ExitFunc:
        IsItemEligibleGeneric = True
NotEligible:
        fnDebug("Is Item Eligible Generic " & IsItemEligibleGeneric & " " & pOutReason & " In=" & pInput & " Criteria=" & pCriteria, 5, False, True, True, False, False, 100000, 10000000L)
        Exit Function
ErrHand:
        ' Ern, Erd and Msg are shared variables that hold the last error for the prompt below.
        Ern = Err.Number : Erd = Err.Description : Msg = "Is Item Eligible Vendor Code Err=" & Ern & " " & Erd
        ' In a single-line If, everything after Then is conditional, including the nested If. In
        ' testing mode the code breaks into the debugger, then retries the failing statement or
        ' skips it.
        If MyTesting Then Stop : If Ern = 438 Or Ern = -2147220725 Then Resume Next Else Resume
        ' Error 438 and the second listed code are skipped with Resume Next, so the loop continues
        ' past the statement that failed.
        If Ern = 438 Or Ern = -2147220725 Then Resume Next
        ' Any other error asks the user to continue, terminate or stop. The choice comes back
        ' through the shared retB.
        Call DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        ' A retB of 2 matches MsgBoxResult.Cancel. The status label then shows a cancel message.
        If retB = MsgBoxResult.Cancel Then lblMsg.Text = "Canceled (UpIIFFWU001533)"
        ' Resuming at NotEligible keeps the result as set so far, False unless True was already
        ' assigned, and still writes the trace.
        Resume NotEligible
    End Function


    ''' <summary>
    ''' Numeric form of the generic test, for item number and quantity. The result is a Boolean
    ''' boxed as Object. Every criterion must pass IsNumeric. Example: with criteria "5,10", EQ and
    ''' input 10, the second entry matches and the result is True. With NE and input 7, neither
    ''' entry matches, so the loop ends and the result is True.
    ''' </summary>
    Private Function IsItemEligibleGenericNum(ByVal pInput As Double, ByVal pCriteria As String, ByVal pOp As String, Optional ByRef pOutReason As String = "") As Object
        Dim MidLoc As Integer = 0, MidLen As Integer = 0
        Dim CF As String = "", QbItemFldName As String = "", TblName As String = "", TestFldName As String = "", TestVal As String = ""
        Dim CriteriaAr() As String = Split(pCriteria, ",")
        Dim InputItemStr As String = CStr(pInput)
        ' The result is set to False explicitly, so every jump to NotEligible returns False.
        IsItemEligibleGenericNum = False
        On Error GoTo ErrHand
        Dim Op As String = pOp
        For Each Crit As String In CriteriaAr
            ' One non-numeric entry prompts the user and ends the test as not eligible. Entries
            ' after it are not examined, even ones that would match.
            If Not IsNumeric(Crit) Then
                pOutReason = "Non numeric number testing for upload criteria data=" & Crit & " of " & pCriteria
                Call DoErrorsNoReturnCancelStop(pOutReason, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                GoTo NotEligible
            End If
            ' D is shared state. Val reads the leading number, so " 12" gives 12.
            D = Val(Crit)
            If Op = "EQ" AndAlso pInput = D Then
                GoTo ExitFunc
            ElseIf Op = "NE" AndAlso pInput = D Then
                GoTo NotEligible
            ElseIf Op = "LT" AndAlso pInput < D Then
                GoTo ExitFunc
            ElseIf Op = "LE" AndAlso pInput <= D Then
                GoTo ExitFunc
            ElseIf Op = "GT" AndAlso pInput > D Then
                GoTo ExitFunc
            ElseIf Op = "GE" AndAlso pInput >= D Then
                GoTo ExitFunc
            End If
        Next
        ' As in the text version, NE with no equal criterion falls into ExitFunc and returns True.
        If Op = "NE" Then
        Else
            GoTo NotEligible
        End If
ExitFunc:
        IsItemEligibleGenericNum = True
NotEligible:
        fnDebug("Is Item Eligible Generic " & IsItemEligibleGenericNum & " " & pOutReason & " In=" & pInput & " Criteria=" & pCriteria, 5, False, True, True, False, False, 100000, 10000000L)
        Exit Function
ErrHand:
        Ern = Err.Number : Erd = Err.Description : Msg = "Is Item Eligible Vendor Code Err=" & Ern & " " & Erd
        If MyTesting Then Stop : If Ern = 438 Or Ern = -2147220725 Then Resume Next Else Resume
        If Ern = 438 Or Ern = -2147220725 Then Resume Next
        Call DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        If retB = MsgBoxResult.Cancel Then lblMsg.Text = "Canceled (UpIIFFWU001533)"
        Resume NotEligible
    End Function


    ''' <summary>
    ''' Decides whether a changed item qualifies for web upload under a store's filter.
    ''' pItemChangedPtr indexes the parallel ItemChanged lists, which hold the item number,
    ''' descriptions, ALU, vendor fields and department. The store's operator and field name come
    ''' from the per-store combo boxes. The value list comes from StoreCriteriaStr and
    ''' StoreCritValsAR. pOutReason returns a short explanation, and the result is written to the
    ''' debug trace.
    ''' </summary>
    Public Function IsItemFlaggedForWebUpdateByEComm(ByVal pItemChangedPtr As Integer, ByRef QtyToUpdateStr As String, Optional ByVal pCustFldVal As String = "~~~~", Optional ByVal pStoreNdx As Integer = -3, Optional ByRef pOutReason As String = "") As Boolean
        Dim MidLoc As Integer = 0, MidLen As Integer = 0
        Dim CF As String = "", QbItemFldName As String = "", TblName As String = "", TestFldName As String = "", TestVal As String = "", Ps As String = ""
        Dim CriteriaAr() As String, Crit As String = "", Op As String = ""
        Dim ItemNo As Integer = 0, ITEMSPerPage As Integer = 0, PageCount As Integer = 0, PageNo As Integer = 0, ReadCnt As Integer = 0, TotalNoOfRecords As Integer = 0, Desc As String = "", ItemDesc As String
        On Error GoTo ErrHand
        ' retB is cleared so that a cancel left over from an earlier prompt is not read as this
        ' call's answer.
        retB = 0
        pOutReason = ""


        ' A negative store index, which is the default -3, selects the current store.
        If pStoreNdx < 0 Then pStoreNdx = ThisStoreNdx


        ' Trimmed and upper-cased, so " ne" and "NE" select the same operator.
        Dim StoreCriteriaOpStr As String = UCase(Trim$(cboInventoryCriteriaOp.Item(pStoreNdx).Text))
        Dim StoreCriteriaFldStr As String = cboInventoryCriteriaFld.Item(pStoreNdx).Text


        ' With no operator chosen for the store, every item qualifies, and the reason is "no op".
        If StoreCriteriaOpStr = "" Then
            IsItemFlaggedForWebUpdateByEComm = True : pOutReason = "no op"
            GoTo ExitFunc
        End If

        ItemNo = ItemChangedItemNoAR(pItemChangedPtr)
        Desc = ItemChangedDesc1AR(pItemChangedPtr)
        ' An empty value list means no filter, so the item qualifies.
        If StoreCriteriaStr = "" Then
            pOutReason = "No Criteria Time last moded=" & Ps
            IsItemFlaggedForWebUpdateByEComm = True
        Else
            Dim TestValue As String = "", TestValueStr As String = ""
            Dim IsNumericCriteria As Boolean = False, TestValueNum As Double = 0
            ' Field names are compared in upper case. The text fields load TestValue and the operator
            ' for the text test below. NUMBER and QTY run the numeric test at once and leave on failure.
            Select Case UCase$(StoreCriteriaFldStr)
                Case "ALU" : TestValue = ItemChangedALUAR(pItemChangedPtr) : TestValueStr = StoreCriteriaOpStr
                Case "ITEM NAME (DESC1)" : TestValue = ItemChangedDesc1AR(pItemChangedPtr) : TestValueStr = StoreCriteriaOpStr
                Case "DESC (DESC2)" : TestValue = ItemChangedDesc2AR(pItemChangedPtr) : TestValueStr = StoreCriteriaOpStr
                Case "NUMBER"
                    IsNumericCriteria = True : TestValueNum = Val(ItemChangedItemNoAR(pItemChangedPtr))
                    If (Not IsItemEligibleGenericNum(TestValueNum, StoreCriteriaStr, StoreCriteriaOpStr, pOutReason)) Then
                        GoTo NotEligible
                    End If
                Case "QTY"
                    ' QTY tests the caller's pending quantity string, not a stored item field. Val
                    ' turns "12.5" into 12.5 and a non-numeric string into 0.
                    IsNumericCriteria = True : TestValueNum = Val(QtyToUpdateStr)
                    If (Not IsItemEligibleGenericNum(TestValueNum, StoreCriteriaStr, StoreCriteriaOpStr, pOutReason)) Then
                        GoTo NotEligible
                    End If
                Case "VENDOR CODE" : TestValue = ItemChangedVendorCodeAR(pItemChangedPtr) : TestValueStr = StoreCriteriaOpStr
                Case "VENDOR COMPANY" : TestValue = ItemChangedVendorCompanyAR(pItemChangedPtr) : TestValueStr = StoreCriteriaOpStr
            End Select
            If TestValueStr <> "" Then
                IsNumericCriteria = True
                If Not IsItemEligibleGeneric(TestValue, StoreCriteriaStr, TestValueStr, pOutReason) Then
                    GoTo NotEligible
                End If
            End If
            ' Fields that are neither numeric nor a text field above are tested as custom fields, once
            ' for each non-empty value entry. The first entry for which IsItemEligibleByCFByEComm
            ' returns True makes the item qualify. Vendor fields and any field starting with Q have
            ' empty branches and decide nothing here.
            If Not IsNumericCriteria Then
                For Each Crit In StoreCritValsAR
                    If Crit <> "" Then
                        If StoreCriteriaFldStr.ToUpper.StartsWith("VENDOR CODE") Then
                        ElseIf StoreCriteriaFldStr.ToUpper.StartsWith("VENDOR COMPANY") Then
                        ElseIf StoreCriteriaFldStr.ToUpper.StartsWith("Q") Then
                        ElseIf StoreCriteriaFldStr.ToUpper.StartsWith("CUSTOM FIELD(") AndAlso StoreCriteriaFldStr.EndsWith(")") Then
                            ' The text between the parentheses is the custom field name. For
                            ' "Custom Field(Color)", ifrom is 14 and iTo is 19, so Mid takes 5
                            ' characters and gives "Color".
                            Dim ifrom As Integer = InStr(StoreCriteriaFldStr, "(") + 1
                            Dim iTo As Integer = InStr(StoreCriteriaFldStr, ")")
                            CF = Mid(StoreCriteriaFldStr, ifrom, iTo - ifrom)
                            If IsItemEligibleByCFByEComm(pItemChangedPtr, CF, -3, pOutReason) Then
                                IsItemFlaggedForWebUpdateByEComm = True : GoTo ExitFunc
                            End If
                        Else
                            ' Any other field name is passed on unchanged as the custom field
                            ' name.
                            CF = StoreCriteriaFldStr
                            If IsItemEligibleByCFByEComm(pItemChangedPtr, CF, -3, pOutReason) Then
                                IsItemFlaggedForWebUpdateByEComm = True : GoTo ExitFunc
                            End If
                        End If
                    End If
                Next
                If StoreCriteriaOpStr = "NE" Then
                    IsItemFlaggedForWebUpdateByEComm = True
                End If
                ' The log line is written whenever the loop ends without a custom field match.
                WriteLog("INFO" & vbTab & vbTab & Desc & " no=" & ItemNo & vbTab & vbTab & " item failed eligity on Interface settings " & StoreCriteriaOpStr & " " & StoreCriteriaStr, False, "", "", "", "", "", "")
            End If
            ' The department check runs only when the item has a department code. Here
            ' IsItemEligibleByDept is called with an empty second argument.
            If ItemChangedDeptCodeAR(pItemChangedPtr) <> "" Then
                Dim DeptCode As String = ItemChangedDeptCodeAR(pItemChangedPtr)
                If Not IsItemEligibleByDept(DeptCode, "") Then
                    IsItemFlaggedForWebUpdateByEComm = False : GoTo ExitFunc
                End If
            End If
            fnDebug("IIFFWU B4, fall thru ", 5, False, True, True, False, False, 100000, 10000000L)
            ' An item that passed the NUMBER, QTY or text field test falls through here and qualifies.
            If Not IsNumericCriteria Then GoTo ExitFunc
            IsItemFlaggedForWebUpdateByEComm = True
' NotEligible sits inside the Else block. A jump here skips the rest of it and returns whatever
' result has been assigned, False by default.
NotEligible:
        End If
' Every path, including error recovery, leaves through this single trace line, which shows the
' result, the reason and the item.
ExitFunc:
        fnDebug("Is Item Flagged for Web Update During Interfaces Exit " & IsItemFlaggedForWebUpdateByEComm & " " & pOutReason & " Item=" & Desc & " ItemNo=" & ItemNo & " Cv=" & pCustFldVal, 5, False, True, True, False, False, 100000, 10000000L)
        Exit Function
ErrHand:
        Ern = Err.Number : Erd = Err.Description : Msg = "Is Item Flagged for Web Update During Interfaces Err=" & Ern & " " & Erd
        If MyTesting Then Stop : If Ern = 438 Or Ern = -2147220725 Then Resume Next Else Resume
ErrHand2:
        If Ern = 438 Or Ern = -2147220725 Then Resume Next
        Call DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        If retB = MsgBoxResult.Cancel Then lblMsg.Text = "Canceled (UpIIFFWU001533)"
        ' After the prompt, control goes to ExitFunc, so the result stays as it was when the error
        ' occurred.
        Resume ExitFunc
    End Function
    ''' <summary>
    ''' Tests a quantity against the store's criteria values. A missing field name or missing value
    ''' text makes the quantity eligible, with the reason "no criteria". ResetExit sets True and
    ''' falls into ExitFunc, and the trace records the result either way.
    ''' </summary>
    Private Function isEligibleForQtyUploadOnQty(ByVal pQtyDbl As Double, Optional ByVal pStoreNdx As Integer = -3, Optional ByRef pOutReason As String = "") As Boolean
        Dim MidLoc As Integer = 0, MidLen As Integer = 0, ItemIdx As Integer = 0, CustFldCount As Integer = 0, RowCnt As Integer = 0
        Dim CF As String = "", QbItemFldName As String = "", TblName As String = "", TestFldName As String = "", TestVal As String = ""
        On Error GoTo ErrHand
        retB = 0
        pOutReason = ""
        If pStoreNdx < 0 Then pStoreNdx = ThisStoreNdx
        Dim StoreCriteriaFldStr As String = cboInventoryCriteriaFld.Item(pStoreNdx).Text
        Dim StoreCriteriaOpStr As String = UCase(Trim$(cboInventoryCriteriaOp.Item(pStoreNdx).Text))
        If StoreCriteriaFldStr = "" OrElse txtInventoryCriteriaVal.Item(pStoreNdx).Text = "" Then
            pOutReason = "no criteria"
            GoTo ResetExit
        End If
        ItemIdx = 0
        For Each Crit As String In StoreCritValsAR
            ' Val("") is 0, so an empty entry is compared as zero.
            D = Val(Crit)
            If StoreCriteriaOpStr = "EQ" Then
                If pQtyDbl = D Then
                    GoTo ResetExit
                End If
            ElseIf StoreCriteriaOpStr = "NE" Then
                If pQtyDbl = D Then
                    GoTo ExitFunc
                End If
            ElseIf StoreCriteriaOpStr = "LT" Then
                If pQtyDbl < D Then
                    GoTo ResetExit
                End If
            ElseIf StoreCriteriaOpStr = "LE" Then
                If pQtyDbl <= D Then
                    GoTo ResetExit
                End If
            ElseIf StoreCriteriaOpStr = "GT" Then
                If pQtyDbl > D Then
                    GoTo ResetExit
                End If
            ElseIf StoreCriteriaOpStr = "GE" Then
                If pQtyDbl >= D Then
                    GoTo ResetExit
                End If
            Else
                ItemIdx = ItemIdx
                fnDebug("Is eligible for Qty Upload On Qty else " & StoreCriteriaFldStr, 5, False, True, True, False, False, 100000, 10000000L)
            End If
        Next
        If StoreCriteriaOpStr = "NE" Then
            GoTo ResetExit
        End If

        ' A loop that finds no deciding entry ends here, and the result is False.
        GoTo ExitFunc
ResetExit:
        isEligibleForQtyUploadOnQty = True
ExitFunc:
        fnDebug("is Eligible For Qty Upload on Qty Exit " & isEligibleForQtyUploadOnQty & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000L)
        Exit Function
ErrHand:
        Ern = Err.Number : Erd = Err.Description : Msg = "is Eligible For Qty Upload On Qty Err=" & Ern & " " & Erd
        If MyTesting Then Stop : If Ern = 438 Or Ern = -2147220725 Then Resume Next Else Resume
ErrHand2:
        If Ern = 438 Or Ern = -2147220725 Then Resume Next
        ' This error path offers only Yes or No. It copies the message into pOutReason before
        ' resuming at ExitFunc.
        pOutReason = Msg : Call DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing) : Resume ExitFunc
    End Function

    ''' <summary>
    ''' Takes an SDK inventory item instead of an entry in the changed-item lists. It records "no
    ''' criteria" when the store has no filter, but it does not return early for that. It returns
    ''' True unless an error is raised, in which case it stays False after the prompt.
    ''' </summary>
    Private Function isEligibleForQtyUploadNotUsed(ByVal pItemRet As IItemInventoryRet, Optional ByVal pStoreNdx As Integer = -3, Optional ByRef pOutReason As String = "") As Boolean
        Dim MidLoc As Integer = 0, MidLen As Integer = 0, ItemIdx As Integer = 0, CustFldCount As Integer = 0, RowCnt As Integer = 0
        Dim CF As String = "", QbItemFldName As String = "", TblName As String = "", TestFldName As String = "", TestVal As String = ""
        On Error GoTo ErrHand
        retB = 0
        pOutReason = ""
        If pStoreNdx < 0 Then pStoreNdx = ThisStoreNdx
        Dim StoreCriteriaFldStr As String = cboInventoryCriteriaFld.Item(pStoreNdx).Text
        If StoreCriteriaFldStr = "" OrElse txtInventoryCriteriaVal.Item(pStoreNdx).Text = "" Then
            pOutReason = "no criteria"
        End If
        Dim TestVal2 As String = ""
        ' Only a field name beginning with "Vendor Code", matched case-sensitively, reads the
        ' vendor code through QBPOSGetVal.
        If StoreCriteriaFldStr.StartsWith("Vendor Code") Then
            QBPOSGetVal(pItemRet.VendorCode, TestVal2, False, False)
        End If

        isEligibleForQtyUploadNotUsed = True
ExitFunc:
        fnDebug("is Eligible For Qty Upload Exit " & isEligibleForQtyUploadNotUsed & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000L)
        Exit Function
ErrHand:
        Ern = Err.Number : Erd = Err.Description : Msg = "is Eligible For Qty Upload  Err=" & Ern & " " & Erd
        If MyTesting Then Stop : If Ern = 438 Or Ern = -2147220725 Then Resume Next Else Resume
ErrHand2:
        If Ern = 438 Or Ern = -2147220725 Then Resume Next
        pOutReason = Msg : Call DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing) : Resume ExitFunc
    End Function


End Class
