Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class frmSettings
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Accepts a blank end position or a number from 0 to 99, checked by frmMain.CheckNumerics; the
    ''' trimmed text is written back to the box before any check.
    ''' </summary>
    Private Sub txtPickFldEndPos_Validating(eventSender As Object, eventArgs As System.ComponentModel.CancelEventArgs) Handles txtPickFldEndPos.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim Index As Short = txtPickFldEndPos.GetIndex(eventSender)
        Dim ErrMsg As String = ""

        ' ##################################################
        '      Validate FIld End in the form
        ' ##################################################

        ' Make General Changes to Text upon change
        txtPickFldEndPos(Index).Text = Trim(txtPickFldEndPos(Index).Text)
        ' Blank means the field is not used, so it is accepted without the numeric check.
        If txtPickFldEndPos(Index).Text = "" Then Exit Sub

        If Not MainComplete Then Exit Sub

        If Not frmMain.CheckNumerics(txtPickFldEndPos(Index).Text, 0, 99, False, False, True, ErrMsg) Then
            MsgBox("Not valid - must be numeric and between 0 - 99 , Error=" & ErrMsg)
            Cancel = True
            eventArgs.Cancel = Cancel
        End If
    End Sub

    ''' <summary>
    ''' Builds one message with a CRLF-terminated line for each bad field; an empty result means
    ''' every field passed. A field whose start or end is filled while the other is blank gets the
    ''' "end position is blank" line; in the delimited or Excel branch a blank end counts only for
    ''' Desc. In the fixed-width branch, start "12" with end "5" gives Val 12 &gt; 5, so
    ''' "&lt;label&gt; start &lt; end position" is added. The delimited branch compares the end with
    ''' itself and adds nothing, as Desc's end box there is a length (PickTicketsWrite), not a column.
    ''' </summary>
    Private Function PickCheckFldsValidate() As String
        Dim i As Short

        On Error GoTo PickCheckFldsValidateErr

        PickCheckFldsValidate = ""
        ' Option 0 is fixed width, where both start and end positions matter.
        If optPickFtype(0).Checked Then
            For i = 0 To txtPickFldEndPos.Count - 1
                If txtPickFldOrder(i).Text <> "" And txtPickFldEndPos(i).Text = "" Then
                    PickCheckFldsValidate = PickCheckFldsValidate & lblPickFldOrder(i).Text & " end position is blank " & vbCrLf
                ElseIf txtPickFldOrder(i).Text = "" And txtPickFldEndPos(i).Text <> "" Then
                    PickCheckFldsValidate = PickCheckFldsValidate & lblPickFldOrder(i).Text & " end position is blank " & vbCrLf
                ElseIf txtPickFldEndPos(i).Text <> "" And txtPickFldEndPos(i).Text <> "" Then
                    If Val(txtPickFldOrder(i).Text) > Val(txtPickFldEndPos(i).Text) Then
                        PickCheckFldsValidate = PickCheckFldsValidate & lblPickFldOrder(i).Text & " start < end position " & vbCrLf
                    End If
                End If
            Next i
        Else
            ' Delimited or Excel layout (options 1 and 2), where the end box is hidden for all but
            ' the Desc field.
            For i = 0 To txtPickFldEndPos.Count - 1
                If lblPickFldOrder(i).Text = "Desc" And txtPickFldOrder(i).Text <> "" And txtPickFldEndPos(i).Text = "" Then
                    PickCheckFldsValidate = PickCheckFldsValidate & lblPickFldOrder(i).Text & " end position is blank " & vbCrLf
                ElseIf txtPickFldOrder(i).Text = "" And txtPickFldEndPos(i).Text <> "" Then
                    PickCheckFldsValidate = PickCheckFldsValidate & lblPickFldOrder(i).Text & " end position is blank " & vbCrLf
                ElseIf txtPickFldEndPos(i).Text <> "" And txtPickFldEndPos(i).Text <> "" Then
                    On Error GoTo PickCheckFldsValidateErr
                    If Val(txtPickFldEndPos(i).Text) > Val(txtPickFldEndPos(i).Text) Then
                        PickCheckFldsValidate = PickCheckFldsValidate & lblPickFldOrder(i).Text & " start < end position " & vbCrLf
                    End If
                End If
            Next i
        End If


        Exit Function

' Stores the error number and text in the shared Ern, Erd and Msg, shows them, and resets SkipSPLs
' and AnyErrsThisTransBol. The function then returns whatever message text it built before the
' error.
PickCheckFldsValidateErr:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Pick Check Flds Validate Err=" & Ern & " " & Erd
        ' With MyTesting on, Stop breaks into the debugger and Resume retries the failing
        ' statement.
        If MyTesting Then Stop : Resume
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        SkipSPLs = False
        AnyErrsThisTransBol = False
    End Function

    ''' <summary>
    ''' CheckedChanged fires for the button being cleared as well, so only the newly checked button
    ''' changes visibility.
    ''' </summary>
    Private Sub optPickFtype_CheckedChanged(eventSender As Object, eventArgs As System.EventArgs) Handles optPickFtype.CheckedChanged
        If eventSender.Checked Then
            Dim Index As Short = optPickFtype.GetIndex(eventSender)
            Dim i As Short

            Select Case Index
                Case 0 ' Fixed
                    ' Fixed width shows every end-position box.
                    For i = 0 To txtPickFldEndPos.Count - 1
                        txtPickFldEndPos(i).Visible = True
                        If txtPickFldEndPos(i).Text = "" Then
                            ' Dont have to do anything
                        End If
                    Next i
                Case 1, 2  ' Delimeted or excel Format
                    For i = 0 To txtPickFldEndPos.Count - 1
                        ' The field labelled "Desc" keeps its end box visible even in delimited or
                        ' Excel mode.
                        If lblPickFldOrder(i).Text <> "Desc" Then
                            txtPickFldEndPos(i).Visible = False
                        End If
                        If txtPickFldEndPos(i).Text = "" Then
                            ' Dont have to do anything
                        End If
                    Next i
            End Select
        End If
    End Sub
    Private Sub txtPickFolder_Validating(eventSender As Object, eventArgs As System.ComponentModel.CancelEventArgs) Handles txtPickFolder.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        ' ##################################################
        '      Validate Input Folder in the form
        ' ##################################################

        ' Make General Changes to Text upon change
        txtPickFolder.Text = Trim(txtPickFolder.Text)
        ' A blank folder is left blank, with no backslash added.
        If txtPickFolder.Text = "" Then Exit Sub

        If Not MainComplete Then Exit Sub

        ' The check runs against the text as typed, before the trailing backslash is added.
        If Not My.Computer.FileSystem.DirectoryExists(txtPickFolder.Text) Then
            MsgBox("Folder not found")
            Cancel = True
            eventArgs.Cancel = Cancel
        End If
        ' Adds the trailing backslash even when the folder was not found, so "C:\Pick" becomes
        ' "C:\Pick\".
        If Strings.Right(txtPickFolder.Text, 1) <> "\" Then txtPickFolder.Text = txtPickFolder.Text & "\"
    End Sub
    ''' <summary>
    ''' Checks a field's start position or column number, with the limit set by the file type chosen
    ''' in optPickFtype.
    ''' </summary>
    Private Sub txtPickFldOrder_Validating(eventSender As Object, eventArgs As System.ComponentModel.CancelEventArgs) Handles txtPickFldOrder.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim Index As Short = txtPickFldOrder.GetIndex(eventSender)
        Dim ErrMsg As String

        ' ##################################################
        '      Validate FIld Order in the form
        ' ##################################################

        Dim MaxOrder As Integer

        ' Make General Changes to Text upon change
        txtPickFldOrder(Index).Text = Trim(txtPickFldOrder(Index).Text)

        If Not MainComplete Then Exit Sub

        If txtPickFldOrder(Index).Text = "" Then Exit Sub

        ' Delimited or Excel files allow 0 to 9 and fixed width allows 0 to 99, so "12" passes for
        ' fixed width but fails for delimited (12 > 9).
        MaxOrder = 9
        If optPickFtype(0).Checked Then MaxOrder = 99

        If Not frmMain.CheckNumerics(txtPickFldOrder(Index).Text, 0, MaxOrder, False, False, True, ErrMsg) Then
            MsgBox("Not valid - must be numeric and between 0 - 99 for text files, 0 - 9 for others " & vbCrLf &
                   ", Error=" & ErrMsg)
            Cancel = True
            eventArgs.Cancel = Cancel
        End If
    End Sub
    Private Sub txtSpecialProcessingIncr_Validating(eventSender As Object, eventArgs As System.ComponentModel.CancelEventArgs) Handles txtSpecialProcessingIncr.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim Index As Short = txtSpecialProcessingIncr.GetIndex(eventSender)

        ' ##################################################
        '      Validate Special Processing incremements
        ' ##################################################

        ' Make General Changes to Text upon change
        txtSpecialProcessingIncr(Index).Text = Trim(txtSpecialProcessingIncr(Index).Text)

        If Not MainComplete Then Exit Sub

        If txtSpecialProcessingIncr(Index).Text = "" Then Exit Sub

        ' Only IsNumeric is applied, so values such as "1.5" or "-3" are accepted.
        If Not IsNumeric(txtSpecialProcessingIncr(Index).Text) Then
            MsgBox("Invalid value")
            Cancel = True
            eventArgs.Cancel = Cancel
        End If
    End Sub


    ''' <summary>
    ''' Applies the special-processing row to the transaction's shared settings. It returns False
    ''' when DoSpecialLookUp fails, when the user picks Cancel in a warning, or when an error is
    ''' trapped. A negative index changes nothing and still returns True.
    ''' </summary>
    Public Function DoSpecialProcessB4Dyna() As Boolean
        On Error GoTo MainErr

        Dim C As String

        If Not DoSpecialLookUp() Then
            Exit Function
        End If

        If aaaBase.ThisSpecNdx > -1 Then
            ' A transaction type beginning with "I" checks the temporary sales receipt option on
            ' frmMain and sets the template from the same row.
            If Strings.Left(cboSpecTrnsType(aaaBase.ThisSpecNdx).Text, 1) = "I" Then
                frmMain.optTempSalesReceiptIfPaid.Checked = True
                QBPOSCommon.Template = cboSpecTemplate(aaaBase.ThisSpecNdx).Text
            End If
            ' A blank AR account or class leaves the value already held on aaaBase unchanged.
            If cboSpecAccntAR(aaaBase.ThisSpecNdx).Text <> "" Then
                aaaBase.ARAccnt = cboSpecAccntAR(aaaBase.ThisSpecNdx).Text
            End If
            If cboSpecClass(aaaBase.ThisSpecNdx).Text <> "" Then
                aaaBase.UseClass = cboSpecClass(aaaBase.ThisSpecNdx).Text
            End If

            ' Terms text beginning with "--" is a keyword: "-- Blank --" clears the terms and "--
            ' Use Default --" is stored as-is. Any other "--" text raises a warning; plain text is
            ' copied unchanged, and blank text changes nothing.
            C = cboPayPlanCustomerTerms(aaaBase.ThisSpecNdx).Text
            If C <> "" Then
                If Strings.Left(C, Len("--")) = "--" Then
                    Select Case C
                        Case "-- Blank --"
                            C = ""
                            aaaBase.UseCustomerTerms = ""
                        Case "-- Use Default --"
                            aaaBase.UseCustomerTerms = C
                        Case Else
                            Msg = "Invalid Parameter for Customer terms " & C
                            DoErrorsNoReturnStdCancel(Msg, "WARNING", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                            ' When retB is 2 (Cancel), the function returns False and reports on
                            ' frmMain.lblMsg. Any other answer clears the terms and processing
                            ' continues.
                            If retB = MsgBoxResult.Cancel Then ' Cancel
                                frmMain.lblMsg.Text = "Operation Canceled (DSPBD0373)"
                                Exit Function
                            End If
                            aaaBase.UseCustomerTerms = ""
                    End Select
                Else
                    aaaBase.UseCustomerTerms = C
                End If

            End If
            ' Customer type follows the same keyword rules as terms, but its value is stored on
            ' QBPOSCommon.
            C = cboPayPlanCustomerType(aaaBase.ThisSpecNdx).Text
            If C <> "" Then
                If Strings.Left(C, Len("--")) = "--" Then
                    Select Case C
                        Case "-- Blank --"
                            C = ""
                            QBPOSCommon.UseCustomerType = C
                        Case "-- Use Default --"
                            QBPOSCommon.UseCustomerType = C
                        Case Else
                            Msg = "Invalid Parameter for Customer terms " & C
                            DoErrorsNoReturnStdCancel(Msg, "WARNING", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                            If retB = MsgBoxResult.Cancel Then ' Cancel
                                frmMain.lblMsg.Text = "Operation Canceled (DSPBD0375)"
                                Exit Function
                            End If
                            QBPOSCommon.UseCustomerType = ""
                    End Select
                Else
                    QBPOSCommon.UseCustomerType = C
                End If
            End If

            ' Unlike the combos, the prefix has no blank check: empty text reaches the Else branch
            ' and sets an empty prefix, while "INV-" gives UseDocNumPrefix "INV-".
            If Strings.Left(txtPayPlanTrnsNoPrefix(aaaBase.ThisSpecNdx).Text, Len("--")) = "--" Then
                Select Case txtPayPlanTrnsNoPrefix(aaaBase.ThisSpecNdx).Text
                    Case "-- Blank --"
                        QBPOSCommon.UseDocNumPrefix = ""
                    Case "-- Use Default --"
                        QBPOSCommon.UseDocNumPrefix = frmMain.txtTrnsNoPrefix(aaaBase.ThisStoreNdx).Text
                    Case Else
                        Msg = "Invalid Parameter for Trans Prefix " & txtPayPlanTrnsNoPrefix(aaaBase.ThisSpecNdx).Text
                        DoErrorsNoReturnStdCancel(Msg, "WARNING", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                        If retB = MsgBoxResult.Cancel Then ' Cancel
                            frmMain.lblMsg.Text = "Operation Canceled (DSPBD0375)"
                            Exit Function
                        End If
                        QBPOSCommon.UseDocNumPrefix = ""
                End Select
            Else
                QBPOSCommon.UseDocNumPrefix = txtPayPlanTrnsNoPrefix(aaaBase.ThisSpecNdx).Text
            End If

        End If

        DoSpecialProcessB4Dyna = True
        Exit Function
' Reached on any runtime error. The function returns False after the message, and Cancel also
' writes to frmMain.lblMsg.
MainErr:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Special Process B4 Dyna Err=" & Ern & " " & Erd
        If MyTesting Then Stop : Resume
        Msg = "The Special Process has failed" & vbCrLf & vbCrLf & Msg
        DoErrorsNoReturnStd(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        If retB = MsgBoxResult.Cancel Then ' Cancel
            frmMain.lblMsg.Text = "Operation Canceled (DSP2275)"
        End If
    End Function
    ''' <summary>
    ''' Sets only the AR account, class and receipt option from the matched row. An unmatched row
    ''' (negative index) is not treated as an error and returns True.
    ''' </summary>
    Function DoSpecialProcessB4SetUpOpts() As Boolean
        On Error GoTo MainErr

        ' Set before the lookup, so the option stays checked even when the lookup fails and the
        ' function returns False.
        frmMain.optTempSalesReceiptIfPaid.Checked = True ' By Default to prevent errors on delete of Temp Receipts when not paidin Full

        If Not DoSpecialLookUp() Then
            Exit Function
        End If
        If aaaBase.ThisSpecNdx < 0 Then
            Msg = "Special Ndx is negative (Not found)"
            DoSpecialProcessB4SetUpOpts = True
            Exit Function
        End If

        ' A blank combo leaves the existing aaaBase value unchanged, as in DoSpecialProcessB4Dyna.
        If cboSpecAccntAR(aaaBase.ThisSpecNdx).Text <> "" Then
            aaaBase.ARAccnt = cboSpecAccntAR(aaaBase.ThisSpecNdx).Text
        End If
        If cboSpecClass(aaaBase.ThisSpecNdx).Text <> "" Then
            aaaBase.UseClass = cboSpecClass(aaaBase.ThisSpecNdx).Text
        End If
        If Strings.Left(cboSpecTrnsType(aaaBase.ThisSpecNdx).Text, 1) = "I" Then
            frmMain.optTempSalesReceiptIfPaid.Checked = True
        End If

        DoSpecialProcessB4SetUpOpts = True
        Exit Function
MainErr:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Special Process B4SetUpOpts Err=" & Ern & " " & Erd
        If MyTesting Then Stop : Resume
        Msg = "The Special Process has failed" & vbCrLf & vbCrLf & Msg
        DoErrorsNoReturnStd(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        If retB = MsgBoxResult.Cancel Then ' Cancel
            frmMain.lblMsg.Text = "Operation Canceled (DSP2275)"
        End If
    End Function

    ''' <summary>
    ''' Computes the payment amount from the posted invoice's totals. It returns True at once when
    ''' SpecialProcess is empty.
    ''' </summary>
    Function DoSpecialProcessAfterQBDoB4Pay(ByRef pInvoiceRet As Object) As Boolean
        Dim i As Short
        Dim Taxline As String = ""
        Dim Subtotal As String = ""

        On Error GoTo MainErr
        fnDebug("Do Special Process After QB Do B4 POs Entered " & SpecialProcess, 5, False, True, True, False, False, 100000, 10000000)
        If SpecialProcess = "" Then
            DoSpecialProcessAfterQBDoB4Pay = True
            Exit Function
        End If

        ' The second On Error statement replaces the first, so errors from here on go to MainErr.
        On Error Resume Next
        On Error GoTo MainErr

        If aaaBase.ThisSpecNdx > -1 Then
            ' The payment amount is computed only when iNoOfTrans is negative.
            If iNoOfTrans < 0 Then
                QBPOSCommon.QBPOSGetVal(pInvoiceRet.TaxAmount, Taxline, False, False)
                QBPOSCommon.QBPOSGetVal(pInvoiceRet.Subtotal, Subtotal, False, False)

                ' Tax "7.50" plus subtotal "100.00" gives D2 = 107.5. With SpecFutureAmtsDbl = 60,
                ' D4 = 47.5, and UsePaymentAmtStr becomes "47.50".
                D2 = Val(Taxline) + Val(Subtotal)
                D4 = D2 - aaaBase.SpecFutureAmtsDbl
                aaaBase.UsePaymentAmtStr = Support.Format(D4, "0.00")

                ' D3 totals the first item amount, tax and shipping recorded on aaaBase, for
                ' comparison with D4.
                D3 = aaaBase.Spec1StItemAmtDbl + aaaBase.SpecTaxAmtDbl + aaaBase.dTotalShipping
                If Math.Abs(CDbl(D3 <> D4)) > 0.01 Then
                    i = i
                End If
            End If
        End If

        DoSpecialProcessAfterQBDoB4Pay = True
        Exit Function
' Any failure, including a late-bound property missing on pInvoiceRet, lands here and makes the
' function return False.
MainErr:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Special ProcessA fterQBDoB4Pos Err=" & Ern & " " & Erd
        If MyTesting Then Stop : Resume
        Msg = "The Special Process has failed" & vbCrLf & vbCrLf & Msg
        DoErrorsNoReturnStd(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        If retB = MsgBoxResult.Cancel Then ' Cancel
            frmMain.lblMsg.Text = "Operation Canceled (DSP2275)"
        End If
    End Function
End Class
