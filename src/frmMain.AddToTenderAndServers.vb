Imports System.Xml
Imports System.IO

Imports Newtonsoft.Json
Imports Newtonsoft.Json.Serialization
Imports Newtonsoft.Json.Linq
Imports Interop.qbposfc4

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form
#Region "    Declares, Etc."

#End Region
#Region "Partial Declarations"
    Dim QtyStr As String

#End Region
#Region "Tenders"

    ''' <summary>
    ''' Returns True only when the receipt type name, with its last three characters dropped, is
    ''' "SalesReceipt", or when pForceIt is set; a zero amount returns False with a reason. The
    ''' tender kind is resolved in this order: the sentinel values, then the PaymentMethod text,
    ''' then a check number, then the form's temporary tender buttons or pTenderType. Exactly one
    ''' tender line of that kind is then appended for pAmt.
    ''' </summary>
    Function AddToTender(pAddObj As Object, ByVal pAmt As Double,
            Optional ByVal pTenderType As ENTenderType = ENTenderType.qbPOSENoTender, Optional ByVal pForceIt As Boolean = False,
            Optional ByRef pOutReason As String = "") As Boolean
        'assume its not ok
        Dim TndrType As Short = 0
        Dim CrdCardName As String = ""
        Dim PaymentMethodStr As String = ""
        Dim CardTyp As String
        Dim CheckNum As String
        Dim SalesReceiptStr As String
        Dim TenderType As ENTenderType

        ' Cleared first so that the caller only sees a reason set during this call.
        pOutReason = ""
        Call fnDebug("Add To Tender Entered amt=" & pAmt & " type=" & pTenderType.ToString & " force=" & pForceIt)
        TenderType = pTenderType
        ' Every runtime error from here on jumps to SysErr, which may resume at the next statement
        ' rather than leave the function.
        On Error GoTo SysErr
        retB = 0
        ' A zero amount appends no tender. AddToTender is still unset, so the function returns
        ' False with the reason "Amount 0".
        If pAmt = 0 Then
            pOutReason = "Amount 0 "
            GoTo ExitFunction
        End If
        If UseSalesReceiptType = CType(1, ENSalesReceiptType) Then
        End If

        ' Strings.Left cuts off the last three characters, so a type string such as
        ' "SalesReceiptAdd" becomes "SalesReceipt" for the test further down.
        SalesReceiptStr = pAddObj.type.getasstring()
        SalesReceiptStr = Strings.Left(SalesReceiptStr, Len(SalesReceiptStr) - 3)
        ' The sentinel -994 in either the tender type or the receipt type forces an account tender
        ' with a negative amount. For example, 25 becomes -25, and an amount that is already
        ' negative is left as it is.
        If TenderType = CType(-994, ENTenderType) Or UseSalesReceiptType = CType(-994, ENSalesReceiptType) Then
            TenderType = ENTenderType.qbPOSETenderAccount
            If pAmt > 0 Then
                pAmt = -pAmt
            End If
        ElseIf TenderType = CType(-888, ENTenderType) Or UseSalesReceiptType = CType(-888, ENSalesReceiptType) Then
            ' With the sentinel -888, an account tender for the negated amount goes onto
            ' SalesReceiptAdd first. The payment method text then picks a second tender kind. The
            ' tests run in order: insurance, check/cheque/money order, cash, giftcert, giftcard.
            ' So "Cash or Check" resolves to check, because check is tested before cash.
            TenderAccountAdd = SalesReceiptAdd.TenderAccountAddList.append
            TenderAccountAdd.TenderAmount.setvalue(-pAmt)
            TenderType = ENTenderType.qbPOSENoTender
            PaymentMethodStr = PaymentMethod
            If PaymentMethod.ToLower.Contains("insurance") Then
                TenderType = ENTenderType.qbPOSETenderCheck
            ElseIf PaymentMethod.ToLower.Contains("check") OrElse PaymentMethod.ToLower.Contains("cheque") OrElse
                    PaymentMethod.ToLower.Contains("money order") Then
                TenderType = ENTenderType.qbPOSETenderCheck
            ElseIf PaymentMethod.ToLower.Contains("cash") Then
                TenderType = ENTenderType.qbPOSETenderCash
            ElseIf PaymentMethod.ToLower.Contains("giftcert") Then
                TenderType = ENTenderType.qbPOSETenderGiftCertificate
            ElseIf PaymentMethod.ToLower.Contains("giftcard") Then
                TenderType = ENTenderType.qbPOSETenderGiftCard
            End If
        End If
        ' Any negative tender value still left at this point, such as a sentinel, is collapsed to
        ' no tender before the fallbacks run.
        If Not (TenderType > -1) Then
            TenderType = ENTenderType.qbPOSENoTender
        End If
        ' If nothing has been resolved yet, the caller's requested type is used as the tender
        ' type.
        If TenderType = ENTenderType.qbPOSENoTender Then
            TenderType = pTenderType
        End If

        'get check info
        CheckNum = ""
        ' A non-empty check number forces a check tender, unless the additional setting at index 2
        ' in lstOptsAddtlSettings is checked.
        GetFldIfThere(CheckNum, pgmFCheckNum)
        If CheckNum <> "" AndAlso Not lstOptsAddtlSettings.GetItemChecked(2) Then
            TenderType = ENTenderType.qbPOSETenderCheck
        End If

        ' Still no tender: a checked temporary tender button or pTenderType decides, in the order
        ' credit card, cash, check, account. Deposit and the two gift kinds can only come from
        ' pTenderType.
        If TenderType = ENTenderType.qbPOSENoTender Then
            If optTempTenderCreditCard.Checked OrElse pTenderType = ENTenderType.qbPOSETenderCreditCard Then
                TenderType = ENTenderType.qbPOSETenderCreditCard
            ElseIf optTempTenderCash.Checked OrElse pTenderType = ENTenderType.qbPOSETenderCash Then
                TenderType = ENTenderType.qbPOSETenderCash
            ElseIf optTempTenderCheck.Checked OrElse pTenderType = ENTenderType.qbPOSETenderCheck Then
                TenderType = ENTenderType.qbPOSETenderCheck
            ElseIf optTempTenderAccnt.Checked OrElse pTenderType = ENTenderType.qbPOSETenderAccount Then
                TenderType = ENTenderType.qbPOSETenderAccount
            ElseIf pTenderType = ENTenderType.qbPOSEnoTenderCustDeposit Then
                TenderType = ENTenderType.qbPOSEnoTenderCustDeposit
            ElseIf pTenderType = ENTenderType.qbPOSETenderGiftCertificate Then
                TenderType = ENTenderType.qbPOSETenderGiftCertificate
            ElseIf pTenderType = ENTenderType.qbPOSETenderGiftCard Then
                TenderType = ENTenderType.qbPOSETenderGiftCard
            End If
        End If
        ' Any other receipt type appends nothing and returns False, unless pForceIt overrides the
        ' check.
        If SalesReceiptStr = "SalesReceipt" OrElse pForceIt = True Then
            If TenderType = ENTenderType.qbPOSETenderCreditCard Then
                TenderCreditCardAdd = pAddObj.TenderCreditCardAddList.Append
                TenderCreditCardAdd.TenderAmount.setvalue(pAmt)

                ' The card name is the payment method when one is set; otherwise it falls back to
                ' the text typed in txtTenderCreditCardType.
                PaymentMethodStr = PaymentMethod
                If PaymentMethodStr = "" Then
                    PaymentMethodStr = txtTenderCreditCardType.Text         'retrieve type part of core tender
                End If
                QBPOSSetVal(TenderCreditCardAdd.CardName, PaymentMethodStr)
            ElseIf TenderType = ENTenderType.qbPOSETenderCash Then
                TenderCashAdd = pAddObj.TenderCashAddList.Append
                TenderCashAdd.TenderAmount.setvalue(pAmt)
            ElseIf TenderType = ENTenderType.qbPOSETenderCheck Then
                TenderCheckAdd = pAddObj.TenderCheckaddList.Append
                TenderCheckAdd.TenderAmount.setvalue(pAmt)
                QBPOSSetVal(TenderCheckAdd.CheckNumber, CheckNum)
            ElseIf TenderType = ENTenderType.qbPOSETenderAccount Then
                ' Account, deposit and gift tenders are appended to the SalesReceiptAdd field
                ' rather than to pAddObj. Credit card, cash and check tenders go on pAddObj.
                TenderAccountAdd = SalesReceiptAdd.TenderAccountAddList.append
                TenderAccountAdd.TenderAmount.setvalue(pAmt)
            ElseIf TenderType = ENTenderType.qbPOSEnoTenderCustDeposit Then
                TenderDepositAdd = SalesReceiptAdd.TenderDepositAddList.append
                TenderDepositAdd.TenderAmount.setvalue(pAmt)
            ElseIf TenderType = ENTenderType.qbPOSETenderGiftCertificate Then
                ' Both gift lists are cast to ITenderDepositAdd, so they reuse the
                ' TenderDepositAdd variable to set the amount.
                TenderDepositAdd = CType(SalesReceiptAdd.TenderGiftAddList.append, ITenderDepositAdd)
                TenderDepositAdd.TenderAmount.setvalue(pAmt)
            ElseIf TenderType = ENTenderType.qbPOSETenderGiftCard Then
                TenderDepositAdd = CType(SalesReceiptAdd.TenderGiftCardAddList.append, ITenderDepositAdd)
                TenderDepositAdd.TenderAmount.setvalue(pAmt)
            End If
            ' True is set for any receipt that passes the type test, even when no branch above
            ' matched a tender kind.
            AddToTender = True
        End If
        TndrType = 8
ExitFunction:
        Call fnDebug("Add To Tender exit " & AddToTender & " " & pOutReason & " amt=" & pAmt & " type=" & TenderType & " pType=" & pTenderType &
                     " Method=" & PaymentMethod & " CkNo=" & CheckNum)
        Exit Function
SysErr:
        ' Saves the error number and text before any further call can reset Err.
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Add To Tender Err=" & Ern & " " & Erd
        ' When MyTesting is set, the debugger breaks and Resume runs the failing statement again.
        If MyTesting = True Then
            Debugger.Break()
            Resume
        End If
        ' Error 438 (the object does not support the property or method) and -2147220725 are
        ' skipped with Resume Next, so processing goes on with the next statement.
        If Err.Number = -2147220725 Or Ern = 438 Then
            Resume Next
        End If
        ' All other errors are reported to the user, then the function leaves through ExitFunction
        ' with whatever AddToTender holds at that moment.
        DoErrorsNoReturnStd(Msg, ErrorToString(), "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No,
                            False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume ExitFunction
    End Function

#End Region
#Region "Main"
    'Must debug.assert(disconnect on the qbpos dll)
    Private Sub cboServers_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboServers.SelectedIndexChanged
        ' Passes the newly selected server text to DOChangedServer.
        DOChangedServer(cboServers.Text)
    End Sub
    Function DOChangedServer(pServer As String) As Boolean
        Dim tTxt As String = ""
        Dim tTxt1 As String = ""
        Dim LocServerPath As String = ""

        ' Selections made before MainComplete is set, for example while the form is still loading
        ' the list, are ignored.
        If Not MainComplete Then
            'somethiong strange,but no interest
        Else
            tTxt = ""
            Call fnDebug("Do Servers Selected Index Changed Entered ", 5, False, True, True, False, False, 100000, 10000000L)
            tTxt = pServer
            If tTxt = "" Then
                tTxt = "look for QBPOS servers "
            End If
            ' The switch only goes ahead after the user confirms; answering No returns False with
            ' the current connection untouched.
            retB = MsgBox("Confirm changing of QB POS Server/Company file to " & pServer, MsgBoxStyle.YesNo) 'require stup first,may not happen anyway
            If retB = MsgBoxResult.No Then
                Return False
            End If
            ' The current session is closed before the new one opens. An empty server name first
            ' runs a new server lookup through GetNewServers.
            Call QBPOSClose("")
            If pServer = "" Then
                GetNewServers("")
            End If
            Call QBPOSOpen("", True, False, "", "")
            Call fnDebug("Do Servers Selected Index Changed Exit", 5, False, True, True, False, False, 100000, 10000000L)
        End If
    End Function

    Private Sub cmdStore2CA_Click(sender As Object, e As EventArgs) Handles cmdStore2CA.Click
        Dim LocNdx As Short = 0

        Dim WebPage As String = ""
        ' Clicks made before MainComplete are ignored.
        If Not MainComplete Then
            'somethiong strange,but no interest
            Exit Sub
        End If
        Call fnDebug("cmd Interface 2 CA Entered ", 5, False, True, True, False, False, 100000, 10000000L)
        LocNdx = LocNdx
        ' Reads the linker form's load count, last page and visibility into shared variables
        ' before the form is shown.
        L = frmChannelAdvisorLinker.CALinkerLoadCnt
        WebPage = frmChannelAdvisorLinker.CALinkerLoadLast
        B2 = FormChannelAdvisorLinker.Visible
        ' The linker form is shown modally only when its Logical_Form_Load returns True.
        If frmChannelAdvisorLinker.Logical_Form_Load() Then
            frmChannelAdvisorLinker.ShowDialog()
        End If
        Call fnDebug("cmd Interface 2 CA exit ", 5, False, True, True, False, False, 100000, 10000000L)
    End Sub
    Private Sub DoWoo(Optional ByRef pOutReason As String = "")
        Dim NewOrdNdx As Integer
        Dim WcName As String = ""
        Dim StoreId As String = ""
        Dim TransId As String = ""
        Dim DoOrdId As String = ""
        Dim CustEmail As String = ""
        Dim BillingInfo As String = ""
        Dim ShippingInfo As String = ""
        Dim j As Newtonsoft.Json.Linq.JArray = Nothing
        Dim t As Newtonsoft.Json.Linq.JToken = Nothing
        Dim o As Newtonsoft.Json.Linq.JObject = Nothing
        Dim LocKey As String = "YOUR_KEY"
        Dim LockSecret As String = "YOUR_SECRET"
        Dim LocVerNo As String = ""
        Dim LocProDesc As String = ""
        Dim LocPrice As String = ""
        Dim EageOrCA As Boolean
        Dim LocItem As String = ""
        Dim oShippingReturned As JObject = Nothing
        Dim oBillingReturned As JObject = Nothing
        Dim ShippingFlat As Boolean
        Try
            ' Disables the form's controls and resets the current store to index 0 before the
            ' variation lookup runs.
            SetCtls(False)
            ThisStoreNdx = 0
            Dim ProdName As String = ""
            Dim ProdDesc As String = ""
            Dim VariationId As Integer = -99
            Item = "000SamTest5"
            VariationId = 50050
            VariationId = -44
            Item = "000SamTest9Single"
            ' Looks up the variations for fixed product and variation ids. The name, price and
            ' quantity parameters are passed in as WcName, PriceStr and QtyStr.
            Dim VariationRows As Dictionary(Of String, String) = WCGetProductVariations("352163", "1063995", Nothing, WcName, PriceStr, QtyStr, pOutReason)
            ' A Nothing or empty result ends the sub without an error.
            If VariationRows Is Nothing OrElse VariationRows.Count = 0 Then
                Exit Sub
            End If
        Catch ex As Exception
            ' Builds the reason from the error number and exception message, adding the inner
            ' exception's message when there is one.
            pOutReason = "Do Woo Err=" & Err.Number & " " & ex.Message
            If ex.InnerException IsNot Nothing Then
                pOutReason &= " " & ex.InnerException.Message
            End If
            If MyTesting Then Debugger.Break()
            DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & pOutReason,
                             "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True,
                             MsgBoxResult.Ok, True, Nothing)
            Exit Sub
        End Try
        Exit Sub
    End Sub

    ''' <summary>
    ''' Sends a stock quantity of 8 for Item to the current store and reports the result in lblMsg
    ''' and the log. The button stays disabled while the upload runs.
    ''' </summary>
    Private Sub cmdTest_Click(sender As Object, e As EventArgs) Handles cmdTest.Click
        Dim rs As Object
        Dim LocNdx As Integer
        Dim WcName As String = ""
        Dim StoreId As String = ""
        Dim TransId As String = ""
        Dim DoOrdId As String = ""
        Dim CustEmail As String = ""
        Dim ItemNdx As Integer = 0
        Dim TestAns As String = ""
        Dim Goofy As String = ""
        Dim OutReason As String = ""
        Dim curURL As String = ""
        Dim Schema As String = ""
        Dim TheSubActionType As String = ""

        LocNdx = ThisStoreNdx + 1
        cmdTest.Enabled = False
        If MyTesting Then Debugger.Break()
        Item = "XKURSION-5274"
        Item = "LorveTorKit1"

        Try
            If Not SureDoneDoUpload1Item(Item, "8", "", TestAns, Goofy, True, aaaBase.FormWebUpload.cboItemQtyUpdateNotFoundErrorLvl.Text, True,
                            True, OutReason) Then
                ' When retB equals vbCancel, the failure message and the log entry are skipped.
                If retB = vbCancel Then
                    GoTo EndRt
                End If
                ' The failure message records the item, the quantity, the store and the extra text
                ' returned in Goofy.
                OutReason = "Item " & Item & ", Qty=" & "8" & " for Store=" & aaaBase.FormMain.cboStoreCurrent.Text & " Inventory updated FAILED " & Goofy
                CommonM.LabelUpdate(lblMsg, OutReason, True, False, 5)
                WriteLog(lblMsg.Text, False, "", "", "", "", "", "")
                If retB = vbCancel Then
                    GoTo EndRt
                End If
            Else
                lblMsg.Text = "Item " & Item & ", Qty=" & "8" & " for Store=" & aaaBase.FormMain.cboStoreCurrent.Text & " Inventory updated "
                WriteLog(lblMsg.Text, False, "", "", "", "", "", "")
            End If
        Catch ex As Exception
            ' Builds the error reason, including the inner exception message when present. The
            ' controls are then re-enabled and the sub returns.
            OutReason = "xxx Err=" & Err.Number & " " & ex.Message
            If ex.InnerException IsNot Nothing Then
                OutReason &= " " & ex.InnerException.Message
            End If
            If MyTesting Then Debugger.Break()
            DoErrorsNoReturn(OutReason, "CRITICAL" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & OutReason,
                             "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True,
                             MsgBoxResult.Ok, True, Nothing)
            SetCtls(True)
            Exit Sub
        End Try
        ' Both the cancel path and the normal path fall through to here, where the button is
        ' enabled again.
        GoTo EndNorm
EndRt:
EndNorm:
        cmdTest.Enabled = True
    End Sub
#End Region
#Region "TEST"
    Private Sub txtBaseURL_DoubleClick(sender As Object, e As EventArgs)
        Dim curURL As String
        If ThisStoreNdx > -1 Then
            ' Applies only to a store whose cart combo text ends in "{ODBC}", for example
            ' "ShopDb{ODBC}". After the user confirms, the connection string dialog opens.
            If Strings.Right(cboCart(ThisStoreNdx).Text, Len("{ODBC}")) = "{ODBC}" Then
                retB = MsgBox("Invoke Connection String build?", MsgBoxStyle.YesNo)
                If retB = MsgBoxResult.No Then
                    Exit Sub
                End If
                curURL = txtCartPath(ThisStoreNdx).Text
                frmConnectionString.ShowDialog()
            End If
        End If
    End Sub
    Sub SetPractice()

    End Sub
    Private Sub chkQBPOSPractice_CheckedChanged(sender As Object, e As EventArgs) Handles chkQBPOSPractice.CheckedChanged
        ' The static locals keep the original colours from the first toggle onward, so switching
        ' practice mode off restores them.
        Static OS_COLOR As Object = Nothing
        Static PRAC_BORDER_COLOR As Object = Nothing
        Static PRAC_COLOR As Object = Nothing

        ' Practice mode sets IsPractice and turns the form red. Leaving practice mode restores the
        ' form colour captured on the first toggle.
        If chkQBPOSPractice.Checked = True Then
            If OS_COLOR Is Nothing Then OS_COLOR = Me.BackColor
            If PRAC_BORDER_COLOR Is Nothing Then PRAC_BORDER_COLOR = chkQBPOSPractice.BackColor
            IsPractice = True
            Me.BackColor = System.Drawing.Color.Red
        Else
            If OS_COLOR Is Nothing Then OS_COLOR = Me.BackColor
            If PRAC_BORDER_COLOR Is Nothing Then PRAC_BORDER_COLOR = chkQBPOSPractice.BackColor
            IsPractice = False
            Me.BackColor = OS_COLOR
        End If
    End Sub


    Private Sub chkReplaceClass_CheckedChanged(sender As Object, e As EventArgs) Handles chkReplaceClass.CheckedChanged
        ' Changes made before MainComplete is set are ignored.
        If Not MainComplete Then
            Return
        End If

    End Sub

    Private Sub chkReplaceItems_CheckedChanged(sender As Object, e As EventArgs) Handles chkReplaceItems.CheckedChanged
        If Not MainComplete Then
            Return
        End If

    End Sub

    Private Sub chkReplacePayMethod_CheckedChanged(sender As Object, e As EventArgs) Handles chkReplacePayMethod.CheckedChanged
        ' Ignored until the form has finished loading.
        If Not MainComplete Then
            Return
        End If

        If chkReplacePayMethod.Checked Then
            ' Loads the "PayMethod" replacement list into the match array, the replacement array
            ' and RepPMNdx. If the load fails, the sub returns early.
            If Not GetReplFile("PayMethod", RepPayMethodFndAR, RepPayMethodAR, RepPMNdx, 0, Nothing, Nothing, "", Nothing, "", Nothing, -3, "") Then
                Exit Sub
            End If
        Else
            ' Unchecking empties the replacement list: the index goes back to 0 and both arrays
            ' are reallocated with one element.
            RepPMNdx = 0
            ReDim RepPayMethodFndAR(0)
            ReDim RepPayMethodAR(0)
        End If

    End Sub

#End Region

End Class
