Imports System.Net.Http
Imports System.Web
Imports System.Security.Cryptography
Imports System.Math
Imports Newtonsoft
Imports Newtonsoft.Json
Imports VelmeLor.CSCart.Helper
Imports VelmeLor.CSCart.Models
Imports VelmeLor.Core
Imports VelmeLor.DatabaseConnector
Imports AaaTeXAmazonSupportClass.Logging
Imports System.Threading.Thread
Imports WooCommerceNET
Imports WooCommerceNET.WooCommerce.v3
Imports WooCto = VelmeLor.WooCommerce

Partial Friend Class frmMain
    Inherits Form

    ''' <summary>
    ''' One next-number text box per transaction type; GetDocNum picks the box with DoingTrnsNdx and
    ''' parses its text as the next document number.
    ''' </summary>
    Public txtNextNo As List(Of TextBox)

#Region "ORDERS SALES - RECEIPT"
    ''' <summary>
    ''' Returns True when a document with reference pNo is found; pOutObj then holds that document
    ''' and the customer, date and total come back as strings through the ByRef outputs.
    ''' </summary>
    Public Function OrderQuerySub(ByRef pNo As Object, ByRef pOutObj As Object, ByRef pOutTypeStr As Object, ByRef pOutDate As String, ByRef pOutName As String, ByRef pOutAmt As String) As Boolean

        Dim rslt As Boolean
        Dim Idx As Integer
        Dim Subtotal As String
        Dim TotalTax As String
        Dim ShipAmt As String
        Dim InvAmt As String

        On Error GoTo DoErr1

        ' retB is cleared first because it is read after the dialog call below, so a value left
        ' over from an earlier dialog cannot look like the user's choice.
        retB = 0
        fnDebug("Order Query Sub Entered " & pNo, 5, False, True, True, False, False, 100000, 10000000)
        ' All outputs are cleared up front, so any path that does not find a document hands back
        ' empty values.
        pOutObj = Nothing
        pOutTypeStr = ""
        pOutDate = ""
        pOutName = ""
        pOutAmt = ""

        ' An empty reference number is refused with an info dialog; rslt is still False here, so
        ' the function returns False with cleared outputs.
        If pNo = "" Then
            Msg = "Order Query for refno = nil is not allowed"
            DoErrorsNoReturnStd(Msg, "INFO", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            If retB = MsgBoxResult.Cancel Then
                lblMsg.Text = "Operation Terminated (OOS1293)"
            End If
            Exit Function
        End If

        ' Only the sales receipt and sales order options run a query. With any other option, rslt
        ' stays False and the outputs stay empty.
        If optTempSalesReceiptIfPaid.Checked = True Then

        ElseIf optTempSalesReceipt.Checked = True Then
            pOutTypeStr = "SR"
            ' pNo is passed as the reference-number filter. The query also returns True when nothing
            ' matches, so only a receipt handed back counts as found.
            QBPOSCommon.SalesReceiptQuerySub("", pNo, "", "", "", "", "", "", "", Nothing, Nothing, True, 500, True, "", "", Nothing, pOutObj, "", "")
            rslt = pOutObj IsNot Nothing
        ElseIf optTempSalesOrder.Checked = True Then
            pOutTypeStr = "SO"
            ' Same pattern as the receipt branch, but the result is read from
            ' QBPOSCommon.SalesOrderRet.
            rslt = QBPOSCommon.SalesOrderQuerySub("", pNo, "", "", "", "", "", "", "", Nothing, Nothing, True, 500, True, "")
            If rslt Then
                pOutObj = QBPOSCommon.SalesOrderRet
            End If
        ElseIf optTempEstimate.Checked = True Then

        End If


        If rslt Then
            If Not IsNothing(pOutObj) Then
                ' pOutObj is late-bound, so the same member names work for both a sales receipt
                ' and a sales order; a missing member raises an error and jumps to DoErr1.
                pOutName = pOutObj.CustomerRef.FullName.getValue
                pOutDate = pOutObj.TxnDate.getValue
                Subtotal = ""
                TotalTax = ""
                ShipAmt = ""
                InvAmt = ""
                Dim Taxable As String = ""

                ' Any of these four totals may be absent on the document. Resume Next leaves that
                ' string empty instead of aborting, and Val of an empty string counts as zero in
                ' the sum.
                On Error Resume Next
                Subtotal = pOutObj.Subtotal.getValue
                TotalTax = pOutObj.TaxAmount.getValue
                Taxable = pOutObj.Tax1Total.getValue
                InvAmt = pOutObj.Tax2Total.getValue

                ' Normal error handling is restored, so failures after this point report through
                ' DoErr1 again.
                On Error GoTo DoErr1
                ' The total is Subtotal plus TaxAmount plus Tax1Total plus Tax2Total, rounded to
                ' cents. For example, Subtotal "100.00", TaxAmount "8.25" and two empty tax totals
                ' give 108.25, formatted as "108.25".
                D = Math.Round(Val(Subtotal) + Val(TotalTax) + Val(Taxable) + Val(InvAmt), 2)
                pOutAmt = Format(D, "0.00")

            ElseIf Idx > -1 Then

            End If

        End If

' Both the normal path and the error handler end here, so the exit is always logged with the final
' rslt.
Xit1:

        fnDebug("Order Query Sub Exit  " & rslt, 5, False, True, True, False, False, 100000, 10000000)
        Return rslt

DoErr1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Order Querry Sub Err=" & Ern & " " & Erd
        If MyTesting = True Then
            ' In testing mode the debugger stops, and Resume retries the line that failed.
            Stop : Resume
        End If
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        ' Outside testing, the error is reported and control returns through Xit1 with whatever
        ' rslt held when the error occurred.
        Resume Xit1

    End Function
#End Region


#Region "LINE ADD ITEMS"

    Public Function LineAddSalesTax(ByRef pCust As Object,
                         Optional ByRef pDate As Object = "",
                         Optional ByRef pItem As Object = "",
                         Optional ByRef pQty As String = "",
                         Optional ByRef pPrice As String = "",
                         Optional ByRef pAmt As String = "",
                         Optional ByRef pDesc As String = "",
                         Optional ByRef pDoTax As Boolean = True,
                         Optional ByRef pShipMethod As String = "",
                         Optional ByRef pTemplate As String = "",
                         Optional ByRef pRep As String = "",
                         Optional ByRef pClass As String = "",
                         Optional ByRef pClassListID As String = "",
                         Optional ByRef pPending As String = "",
                         Optional ByRef pGroup As Boolean = False,
                         Optional ByRef pServiceDate As String = "",
                         Optional ByRef pPONum As String = "",
                         Optional ByRef pMemo As String = "",
                         Optional ByRef pARAccnt As String = "",
                         Optional ByRef pListID As String = "",
                         Optional ByRef pRefNo As String = ""
                         ) As Boolean
        Return True
    End Function

    Function LineAddShippingHandling(ByRef pName As Object,
                         Optional ByRef pDate As Object = "",
                         Optional ByRef pItem As String = "",
                         Optional ByRef pQty As String = "",
                         Optional ByRef pPrice As String = "",
                         Optional ByRef pAmt As String = "",
                         Optional ByRef pDesc As String = "",
                         Optional ByRef pDoTax As Boolean = True,
                         Optional ByRef pShipMethod As String = "",
                         Optional ByRef pTemplate As String = "",
                         Optional ByRef pRep As String = "",
                         Optional ByRef pClass As String = "",
                         Optional ByRef pClassListID As String = "",
                         Optional ByRef pPending As String = "",
                         Optional ByRef pGroup As Boolean = False,
                         Optional ByRef pServiceDate As String = "",
                         Optional ByRef pPONum As String = "",
                         Optional ByRef pMemo As String = "",
                         Optional ByRef pARAccnt As String = "",
                         Optional ByRef pListid As String = "",
                         Optional ByRef pRefNo As String = "") As String

        Return True

    End Function

    Public Function LineAddSpecific(ByRef pName As String,
                             ByRef pType As String,
                             Optional ByRef pDate As String = "",
                             Optional ByRef pItem As String = "",
                             Optional ByRef pQty As String = "",
                             Optional ByRef pPrice As String = "",
                             Optional ByRef pAmt As String = "",
                             Optional ByRef pDesc As String = "",
                             Optional ByRef pDoTax As Boolean = True,
                             Optional ByRef pShipMethod As String = "",
                             Optional ByRef pTemplate As String = "",
                             Optional ByRef pRep As String = "",
                             Optional ByRef pClass As String = "",
                             Optional ByRef pClassListID As String = "",
                             Optional ByRef pPending As String = "",
                             Optional ByRef pGroup As Boolean = False,
                             Optional ByRef pServiceDate As String = "",
                             Optional ByRef pPONum As String = "",
                             Optional ByRef pMemo As String = "",
                             Optional ByRef pARAccnt As String = "",
                             Optional ByRef Listid As String = "",
                             Optional ByRef pRefNo As String = ""
                            ) As Boolean

    End Function


    Public Function LineAddDiscount(ByRef pCust As String,
                            Optional ByRef pDate As String = "",
                            Optional ByRef pItem As String = "",
                            Optional ByRef pQty As String = "",
                            Optional ByRef pPrice As String = "",
                            Optional ByRef pAmt As String = "",
                            Optional ByRef pDesc As String = "",
                            Optional ByRef pDoTax As Boolean = True,
                            Optional ByRef pShipMethod As String = "",
                            Optional ByRef pTemplate As String = "",
                            Optional ByRef pRep As String = "",
                            Optional ByRef pClass As String = "",
                            Optional ByRef pClassListID As String = "",
                            Optional ByRef pPending As String = "",
                            Optional ByRef pGroup As Boolean = False,
                            Optional ByRef pServiceDate As String = "",
                            Optional ByRef pPONum As String = "",
                            Optional ByRef pMemo As String = "",
                            Optional ByRef pARAccnt As String = "",
                            Optional ByRef pListID As String = "",
                            Optional ByRef pRefNo As String = ""
                           ) As Boolean
    End Function
#End Region

#Region "SET/GET NEXT DOC NO"
    ''' <summary>
    ''' Returns the next document number as a string, with UseDocNumPrefix added where shown. When
    ''' pSetNext is True and a next-number box is used, it returns that box's value plus one,
    ''' without the prefix.
    ''' </summary>
    Public Function GetDocNum(Optional ByRef pSetNext As Boolean = False) As String
        Dim ptr As Integer, iPntr, NCnt, sPntr, Ndx, Tpe As Integer
        Dim RtnStr As String, st As String
        Dim rslt As Boolean
        ' Static, so it keeps its value between calls on the same form. The missing-index warning
        ' below is therefore shown only once.
        Static cc As Boolean

        On Error GoTo DoErr1

        ' sLastOrder is loaded from the stored pgmFDocNum field only while it is still empty, so
        ' later calls keep advancing the value held in memory.
        If sLastOrder = "" Then
            GetFldIfThere(sLastOrder, pgmFDocNum, False, 0, rslt, Nothing, True)
        End If

        If chkUseCartsOrderNo.Checked = False Then
            ' Without cart order numbers, an empty next-number box or a thisPV below 7 means no
            ' number is assigned, and NewNumStr is cleared to match.
            If (DoingTrnsNdx > -1 AndAlso txtNextNo(DoingTrnsNdx).Text = "") OrElse thisPV < 7 Then
                NewNumStr = ""
                Return ""
            End If
        End If

        If DoingTrnsNdx > -1 Then
            If txtNextNo(DoingTrnsNdx).Text <> "" AndAlso thisPV >= 7 Then
                ' The box text is converted implicitly to a number. If the text is not numeric,
                ' the conversion raises an error and control goes to DoErr1.
                NewNumLng = txtNextNo(DoingTrnsNdx).Text
                NewNumStr = NewNumLng
                If pSetNext = True Then
                    ' With pSetNext, a box value of 1005 returns "1006", the value to store as the
                    ' following number.
                    L3 = NewNumLng + 1
                    NewNumStr = L3
                    RtnStr = NewNumStr
                    Return RtnStr
                End If
                RtnStr = NewNumStr
                ' Without pSetNext, a box value of 1005 with prefix "WEB" returns "WEB1005"; with
                ' an empty prefix it returns "1005".
                If NewNumStr <> "" AndAlso UseDocNumPrefix <> "" Then
                    RtnStr = UseDocNumPrefix & NewNumStr
                End If
                Return RtnStr
            End If
        Else
            ' This runs only when no transaction index is set. If the user cancels (retB = 2),
            ' Exit Function returns Nothing.
            If cc = False AndAlso DoingTrnsNdx < 0 Then
                If MyTesting = True Then
                    Stop
                End If
                cc = True
                Msg = "There was no transaction index set for the Transaction number " & DoingTrnsNdx
                DoErrorsNoReturnCancelStop(Msg, "WARNING" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                If retB = MsgBoxResult.Cancel Then
                    lblMsg.Text = "Operation Canceled (GDN08819)"
                    Exit Function
                End If
            End If
        End If


        ' Execution reaches this point when cart order numbers are in use or no transaction index is
        ' set, and the box path did not return. The value returned is sLastOrder before it is advanced.
        NewNumStr = sLastOrder
        NewNumLng = -9198
        If IsNumeric(NewNumStr) Then NewNumLng = Val(NewNumStr)
        ' A numeric sLastOrder is advanced by RefNoBaseLng for the next call. For example, "500"
        ' with a base of 1 returns "500" and leaves sLastOrder at "501". A non-numeric value is
        ' returned unchanged and never advances.
        If IsNumeric(sLastOrder) Then
            L2 = Val(sLastOrder) + RefNoBaseLng
            sLastOrder = L2
            NewNumLng = L2
        End If

        ' The prefix is applied only to a non-empty number, so an empty sLastOrder still returns
        ' an empty string.
        If NewNumStr <> "" AndAlso UseDocNumPrefix <> "" Then
            NewNumStr = UseDocNumPrefix & NewNumStr
        End If
        Return NewNumStr

DoErr1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Line Add qb OE Sales Tax err=" & Ern & " " & Erd
        If MyTesting = True Then
            ' In testing mode, the debugger stops and the failing line is retried.
            Stop : Resume
        End If
        ' After the report, no Resume follows and nothing has been assigned to the return value,
        ' so the function ends returning Nothing.
        DoErrorsNoReturnStd(Msg, "CRITICAL", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    End Function
#End Region
End Class
