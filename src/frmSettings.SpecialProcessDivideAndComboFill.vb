Imports Interop.qbposfc4
Imports System.Windows.Forms
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class frmSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs after the per-line division: sends each queued AR request with its matching response
    ''' slot, and returns True when nothing needs doing.
    ''' </summary>
    Public Function DoSpecialProcessAfterQBDoB4Pos() As Boolean
        Dim iTrans As Short
        On Error GoTo vbErrHandler
        CommonM.fnDebug("Do Special Process After QB Do B4 POs Entered " & SpecialProcess)
        If SpecialProcess = "" Then
            DoSpecialProcessAfterQBDoB4Pos = True
            Exit Function
        End If
        On Error Resume Next
        ' An unallocated request array leaves without setting the result, so the caller gets False.
        If RequestMsgSetAR Is Nothing Then ' THIS IS NOT RIGHT
            Ern = Err.Number
            Erd = Err.Description
            On Error GoTo vbErrHandler
            If Ern <> 0 Then
                CommonM.fnDebug("Do Special Process After had problem with the Request Msg AR" & Ern & " " & Erd)
            End If
            Exit Function
        End If
        On Error GoTo vbErrHandler
        If Ern <> 0 Then
            CommonM.fnDebug("Do Special Process After had problem with the Request Msg AR (2)" & Ern & " " & Erd)
        End If
        ' Requests are sent only when DoSpecialLookUp found a positive count; a failed request
        ' does not stop the loop.
        If iNoOfTrans > -1 Then
            For iTrans = 0 To UBound(RequestMsgSetAR)
                If Not qbPOSDoRequest("Special Funct" & iTrans,, RequestMsgSetAR(iTrans), ResponseMsgSetAR(iTrans)) Then iTrans = iTrans
            Next
        End If
        DoSpecialProcessAfterQBDoB4Pos = True
        Exit Function
vbErrHandler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Special ProcessA fterQBDoB4Pos Err=" & Ern & " " & Erd
        ' In testing the debugger stops and Resume retries the failing statement.
        If MyTesting Then
            Stop : Resume
        End If
        Msg = "The Special Process has failed" & vbNewLine & vbNewLine & Msg
        ErrorLogHandling.DoErrorsNoReturnStd(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, pRetBDefault:=MsgBoxResult.No)
        ' The function result is never set on this path, so it returns False.
        If retB = MsgBoxResult.Cancel Then frmMain.lblMsg.Text = "Operation Canceled (DSP2275)"
    End Function
    ''' <summary>
    ''' Finds the row whose special value text equals SpecialProcess and records its index and
    ''' count. SpecialDoDiv depends on ThisSpecNdx and iNoOfTrans set here, so this must run first.
    ''' </summary>
    Private Function DoSpecialLookUp() As Boolean
        Dim iSpec As Short
        On Error GoTo vbErrHandler
        ThisSpecNdx = -9381
        iNoOfTrans = -9381
        For iSpec = 0 To txtSpecialValue.Count() - 1
            WhereAT = "SDPB4, iSpec for loop iSpec=" & iSpec & " out of " & txtSpecialValue.Count()
            If txtSpecialValue(iSpec).Text = SpecialProcess Then
                ThisSpecNdx = iSpec
                WhereAT = "SDPB4,  Doing it --- iSpec=" & iSpec & " out of " & txtSpecialValue.Count()
                ' Val reads the leading number, so "3" gives 3 and text with no leading digits
                ' gives 0. The Short assignment rounds a fraction, so 3.6 becomes 4.
                iNoOfTrans = CDbl(Val(SpecialProcess))
                If iNoOfTrans > 0 Then
                    ' With a positive count and this option checked, it returns before UseClass
                    ' and ARAccnt are loaded from the row.
                    If optSpecialProcessNoOfTransBasedOn1st(iSpec).Checked = True Then ' Is a valid number of templates 1st for all other for specific
                        DoSpecialLookUp = True
                        Exit Function
                    End If

                Else
                    iNoOfTrans = -9185 'Divide
                End If
                ' Reached for a non-positive count, or a positive one without the option, so the
                ' class and AR account always come from the matched row.
                UseClass = cboSpecClass(ThisSpecNdx).Text
                ARAccnt = cboSpecAccntAR(ThisSpecNdx).Text
                DoSpecialLookUp = True
                Exit Function
            End If
        Next

        CommonM.fnDebug("Do Special lookup Exit not found")

        ' No match still returns True, leaving ThisSpecNdx and iNoOfTrans at -9381.
        DoSpecialLookUp = True
        Exit Function

vbErrHandler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Special LookUp Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop : Resume
        End If
        Msg = "DO Special Lookup failed" & vbNewLine & vbNewLine & Msg
        ErrorLogHandling.DoErrorsNoReturnStd(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, pRetBDefault:=MsgBoxResult.No)
        If retB = MsgBoxResult.Cancel Then frmMain.lblMsg.Text = "Operation Canceled (DSP2275B)"

    End Function
    ''' <summary>
    ''' Has no body, so it always returns False.
    ''' </summary>
    Public Function DoSpecialProcessB4QBDo() As Boolean
    End Function
    Public Function SpecialDoDiv(ByRef pWhichTrans As String, ByRef piLine As Short, ByRef pMyItem As String, ByRef pmNoOfTrans As Short, ByRef pOutQtyNewDbl As Double, ByRef pOutRateNewDbl As Double)
        Dim i, FirstSig, RightZeros As Integer
        Dim Tmp As String = ""
        On Error GoTo vbErrHandler

        If pWhichTrans = "O" Then
            ' For the "O" transaction, shipping, tax-category and non-first lines are zeroed
            ' instead of divided. Amount is used when present, otherwise Rate.
            If pMyItem = frmMain.cboItemShipping.Text OrElse pMyItem = cboTaxCategory.Text OrElse piLine > 0 Then
                If TheLineAdd.Amount IsNot Nothing Then
                    If iNoOfTrans > -1 Then QBPOSSetVal(TheLineAdd.Amount, 0)
                Else
                    If iNoOfTrans > -1 Then QBPOSSetVal(TheLineAdd.ORRatePriceLevel.Rate, 0)
                End If
                CommonM.fnDebug("Do Special Process After B4 QB Do Shipping/tax  ")
                Exit Function
            End If
        End If
        WhereAT = "SDPB4, for pILine 111111  DoDiv " & piLine
        ' The selected row's option picks quantity division over rate-and-amount division.
        If optSpecialProcDivideQty(ThisSpecNdx).Checked Then ' Divide the quanity
            WhereAT = "SDPB4, for pILine 111333  Doing Calc "

            QBPOSGetVal(TheLineAdd.Quantity, Tmp, False, False)
            D = Val(Tmp)
            ' A zero or blank quantity is skipped, leaving pOutQtyNewDbl unchanged.
            If D <> 0 Then
                If iNoOfTrans > 0 Then
                    D = D / iNoOfTrans
                Else
                    D = D / pmNoOfTrans
                End If
                ' Rounded to a whole number, so 10 split over 3 writes "3" while pOutQtyNewDbl
                ' keeps 3.333....
                Tmp = Support.Format(D, "0")
                If piLine = 0 Then
                    If iNoOfTrans > -1 Then QBPOSSetVal(TheLineAdd.Quantity, Tmp)
                Else
                    If iNoOfTrans > -1 Then QBPOSSetVal(TheLineAdd.Quantity, "0")
                End If
                pOutQtyNewDbl = D
            End If
        Else
            WhereAT = "SDPB4, for pILine 22222 DoDiv " & piLine
            QBPOSGetVal(TheLineAdd.ORRatePriceLevel.Rate, Tmp, False, False)
            If Tmp <> "" Then 'rate
                D = Val(Tmp)
                If D <> 0 Then
                    If iNoOfTrans > 0 Then
                        D = D / iNoOfTrans
                    Else
                        D = D / pmNoOfTrans
                    End If
                    ' Five decimals, then trailing zeros are trimmed back toward the point: 10 / 4
                    ' gives "2.50000", and the loop stops at i = 3, leaving "2.5".
                    Tmp = Support.Format(D, "0.00000")
                    FirstSig = InStr(Tmp, "."c)
                    RightZeros = 0

                    For i = Len(Tmp) To FirstSig Step -1
                        If Mid(Tmp, i, 1) <> "0" Then Exit For
                    Next
                    Tmp = Strings.Left(Tmp, If(i = FirstSig, i - 1, i))
                    If piLine = 0 Then
                        If iNoOfTrans > -1 Then QBPOSSetVal(TheLineAdd.ORRatePriceLevel.Rate, Tmp)
                    Else
                    End If
                    pOutRateNewDbl = D
                End If
            End If ' rate
            ' The amount is divided independently of the rate. Example: 100 over 3 gives 33.3333,
            ' which is written as "33.33" and stored in SpecLineAmtNewDbl as 33.33.
            QBPOSGetVal(TheLineAdd.Amount, Tmp, False, False)
            If Tmp <> "" Then
                D = Val(Tmp)
                If D <> 0 Then
                    If iNoOfTrans > 0 Then
                        D = D / iNoOfTrans
                    Else
                        D = D / pmNoOfTrans
                    End If
                    Tmp = Support.Format(D, "0.00")
                    If piLine = 0 Then
                        If iNoOfTrans > -1 Then QBPOSSetVal(TheLineAdd.Amount, Tmp)
                    Else

                    End If
                    SpecLineAmtNewDbl = Math.Round(D, 2)
                End If
            End If
        End If
        WhereAT = "SDPB4, for pILine RETURN  DoDiv " & piLine
        Exit Function
vbErrHandler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Special Do Div Err Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop : Resume
        End If
        ErrorLogHandling.DoErrorsNoReturnStd(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, pRetBDefault:=MsgBoxResult.No)
        If retB = MsgBoxResult.Cancel Then frmMain.lblMsg.Text = "Operation Canceled (DSP2275)"

    End Function
    ''' <summary>
    ''' Resets both tax combos to a leading blank entry. An entry is preselected only when exactly
    ''' one non-blank item follows the blank (count 2).
    ''' </summary>
    Public Function PopulateTaxCBOs() As Boolean
        On Error GoTo vbErrHandler
        cboTaxCategory.Items.Clear()
        cboTaxCategory.Items.Add("") ' Adding a blank item to the combo
        cboNonTaxItem.Items.Clear()
        cboNonTaxItem.Items.Add("")
        If ItemSalesTaxCollection IsNot Nothing Then
            Dim count As Integer = ItemSalesTaxCollection.Count()
        End If

        If cboNonTaxItem.Items.Count() = 2 Then
            cboNonTaxItem.SelectedIndex = 1 'default to a tax

        End If
        If cboTaxCategory.Items.Count() = 2 Then
            cboTaxCategory.SelectedIndex = 1 'default to a tax

        End If


        Return True

vbErrHandler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Populate Tax CBOs Err=" & Ern & " " & Erd
        If MyTesting Then
            ' In testing, Resume Next skips the failing statement; otherwise the error is logged
            ' and the function returns False.
            Stop : Resume Next
            Resume
        End If
        CommonM.fnDebug(Msg)
        Return False
    End Function

    Public Function PopulateCboRep() As Boolean
        Dim TMsg, Config, State As String
        On Error GoTo vbErrHandler
        ' Exit Function here returns False, so the caller sees False when there is no sales-rep
        ' collection and True otherwise.
        If SalesRepCollection Is Nothing Then Exit Function
        Return True

vbErrHandler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "frm Settings Populate CBO Rep Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop : Resume
        End If
        ' Reports the error; the result stays False.
        ErrorLogHandling.DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True)
    End Function
    Private Sub PopulateCboTemplate(Optional ByRef pType As String = "",
                                                Optional ByRef pActive As Boolean = True)
        ' nOT DOING THIS ANYMORIE
    End Sub

End Class
