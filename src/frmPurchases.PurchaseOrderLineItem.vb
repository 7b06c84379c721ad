Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports System.Data.Common
Imports System.Diagnostics
Imports System.Drawing.Printing
Imports Interop.qbposfc4
Imports System.Management
Imports System.Math
Imports System.Runtime.InteropServices
Imports VelmeLor.aaaBase
Imports VelmeLor.AaaAmazonModule
Imports VelmeLor.CommonM
Imports VelmeLor.CommonTBsM
Imports VelmeLor.dbConn
Imports VelmeLor.frmMain
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6


Partial Friend Class frmPurchases
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds the current downloaded order line to a QuickBooks POS purchase order. It applies the
    ''' custom-field filter, picks the vendor and cost, builds the reference number, and then adds
    ''' the line under one of four grouping modes. It returns True when the line is handled or
    ''' deliberately skipped. It returns False when the user aborts, when a header or line builder
    ''' fails, or when an error reaches the handler.
    ''' </summary>
    Public Function DoPurchaseOrderLineItem() As Boolean
        Dim e As Short, t As String, x As String, y As String
        ' Ndx is not assigned here, so it stays 0 and every settings control array below is read
        ' at element 0, the same element used directly by the (0) indexes.
        Dim Ndx As Short
        Dim refNo As String, poDate As String, shipToName As String, itemCost As String
        Dim fdVendor As String, itemVendor As String, vendorName As String
        Dim itemCostVal As Double
        Dim poRefNo As String, poAmount As String

        ' Any runtime error jumps to the handler at L3, which reports it and leaves the function
        ' returning its default False.
        On Error GoTo L3

        fnDebug("Do Purchase Order Line Item =" & Item & "/" & ThisItemNdx, 5, False, True, True, False, False, 100000, 10000000)

        poDate = ""
        ' With the "no PO" option selected, the line counts as handled and nothing is built or
        ' sent.
        If optPONone(Ndx).Checked = True Then
            DoPurchaseOrderLineItem = True
            Exit Function
        End If
        itemCost = ""
        itemCostVal = 0

        ' poDate stays empty unless the "date below" option is chosen, and that empty value is
        ' what the header builders then receive.
        If optPODateBelow(0).Checked = True Then
            poDate = dtpPO(0).Value
        End If

        ' An empty item name has nothing to order, so it is treated as success rather than an
        ' error.
        If Item = "" Then
            DoPurchaseOrderLineItem = True
            Exit Function
        End If

        shipToName = ""
        ' shipToName is filled only when ship-to-customer is checked. The later DoCommonAddr calls
        ' run only when that box is checked and this name is still empty.
        If chkPOShipToCustomer(0).Checked = True Then
            shipToName = useCustNm
        End If

        ' A negative ThisItemNdx means the item was not resolved earlier. The loop falls back to a
        ' case-insensitive scan of the first ItemXndx names; for example, Item "abc" matches "ABC"
        ' and jumps to ItemFound with the index set.
        If ThisItemNdx < 0 Then
            Msg = "Item X Ndx not set, cannot create purchase order Item=" & Item & " trying to create a Purchase order line item"
            fnDebug("Do Purhase Order Line Item " & Msg, 5, False, True, True, False, False, 100000, 10000000)

            t = UCase(Item)
            For e = 0 To ItemXndx - 1
                If t = UCase(ItemXFNAR(e)) Then
                    ThisItemNdx = e
                    GoTo ItemFound
                End If
            Next e
            ' When the scan finds nothing, the user is asked how to continue. retB = 2 aborts with
            ' False; any other answer returns True, so the run goes on without a PO for this line.
            DoErrorsNoReturnStd(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            If retB = MsgBoxResult.Cancel Then
                frmMain.lblMsg.Text = "Operation Aborted (DPO0176)"
                Exit Function
            End If
            DoPurchaseOrderLineItem = True
            Exit Function
        End If
ItemFound:
        t = ItemXFNAR(ThisItemNdx)

        '*** Check to see if Item should have a PO created
        '** Check for the custom field to see it is is = to the specified value
        If (cboCFItemPOCreate(Ndx).Text <> "" And optPOCreateIfCFNone(Ndx).Checked = False) Then
            For e = 0 To UBound(ItemXCustomFldNamesAR, 1)
                If cboCFItemPOCreate(Ndx).Text = ItemXCustomFldNamesAR(e, ThisItemNdx) Then
                    '******* GOT the fld to check it 
                    t = txtPOCreate(Ndx).Text
                    x = ItemXCustomFldValuesAR(e, ThisItemNdx)
                    If txtPOCreate(Ndx).Text = ItemXCustomFldValuesAR(e, ThisItemNdx) Then
                        If (optPOCreateIfCFNe(Ndx).Checked = True) Then
                            '*** if = then No, if not= then YES
                            If chkPOCFItemExclude(Ndx).Checked = True Then
                                GoTo DoCreatePO
                            End If
                            GoTo L2
                        Else                                                                            '*** if <> then NO Dont create PO, if = then YES
                            If chkPOCFItemExclude(Ndx).Checked = True Then
                                GoTo L2
                            End If
                            GoTo DoCreatePO
                        End If
                    Else
                        If (optPOCreateIfCFNe(Ndx).Checked = True) Then
                            '*** if = then No, if not= then YES
                            If chkPOCFItemExclude(Ndx).Checked = True Then
                                GoTo L2
                            End If
                            GoTo DoCreatePO
                        Else                                                                            '*** if <> then NO Dont create PO, if = then YES
                            If chkPOCFItemExclude(Ndx).Checked = True Then
                                GoTo DoCreatePO
                            End If
                            GoTo L2
                        End If
                    End If

                End If
            Next e

            ' Reached when the chosen field is not on this item. With the not-equal option, a
            ' checked exclude box skips the line and an unchecked one falls through to create it.
            ' With the equals option, only a checked exclude box creates the PO.
            If (optPOCreateIfCFNe(Ndx).Checked = True) Then
                If chkPOCFItemExclude(Ndx).Checked = True Then
                    GoTo L2
                End If
            Else
                If chkPOCFItemExclude(Ndx).Checked = True Then
                    GoTo DoCreatePO
                End If
                GoTo L2
            End If
        End If
DoCreatePO:

        '******* NOW Get the Vendor on the Item on this Purchase, in order to create the PURCHASE ORDER for thet VENDOR
        itemCost = ItemXOrderCostAR(ThisItemNdx)
        itemCostVal = Val(itemCost)
        If itemCostVal = 0 Then
            itemCost = ""
        End If

        '*** First see if Vendor has been defined for just this Item
        t = UCase(ItemXFNAR(ThisItemNdx))
        ' fdVendor receives whatever GetIfThere returns for the vendor heading of the current row
        ' in Flds.
        GetIfThere(fdVendor, TheNdxAR, CommonHeadingsM.pgmFVendor, Flds, False, 0, True, False, True)

        itemVendor = ItemXVendorAR(ThisItemNdx)

        ' Vendor precedence: a vendor combo entry other than the preferred-vendor placeholder
        ' wins, then the non-empty order-row vendor, then the item's own vendor.
        vendorName = itemVendor
        If fdVendor <> "" Then
            vendorName = fdVendor
        End If
        If (cboVendor(Ndx).Text <> "" And cboVendor(Ndx).Text <> "--- Use Prefered Vendor --") Or (vendorName = "" And chkPOuseVendorIfBlank(Ndx).Checked = True And cboVendor(Ndx).Text <> "--- Use Prefered Vendor --") Then
            vendorName = cboVendor(Ndx).Text
        End If
        ' With no vendor resolved and "don't create if no vendor" checked, the line is skipped but
        ' still reported as handled.
        If vendorName = "" And chkPODontIfNoVendor(Ndx).Checked = True Then
            DoPurchaseOrderLineItem = True
            Exit Function
        End If

        '****************** NOW HAVE The VENDOR code,here we have to create the corect purchase order 

        ReDim CFLineDataPOsAR(50)
        ' The custom-field line data is reset to 51 empty slots with a count of 0 on every call,
        ' before being passed to the line builder.
        CFLineDataNdx = 0

        ' -616 is a not-found sentinel. The loop then searches the POVNdx cached vendors without
        ' regard to case.
        ThisPOVendorNdx = -616

        t = UCase(vendorName)
        For e = 0 To POVNdx - 1
            If (t = UCase(POVendorsAR(e))) Then
                ThisPOVendorNdx = e
                Exit For
            End If
        Next e

        ' For an unknown vendor, e equals POVNdx after the loop, so the new vendor is appended
        ' there. For example, with "ACME" and "BOLT" cached and vendor "Cog", slot 2 is filled and
        ' POVNdx becomes 3. The three parallel arrays are always regrown to POVNdx + 5 so they
        ' stay the same length as the vendor list.
        If ThisPOVendorNdx < -1 Then
            '******* NOW we Know we must add an ENTRY to the Purchases order lists ( all the arrays that they are in) 
            If POVNdx > UBound(POVendorsAR, 1) Then
                ReDim Preserve POVendorsAR(POVNdx + 5)
            End If
            ReDim Preserve RequestMsgSetPOAR(POVNdx + 5)
            ReDim Preserve ResponseMsgSetPOAR(POVNdx + 5)
            ReDim Preserve PurchaseOrderAddAR(POVNdx + 5)
            POVendorsAR(e) = vendorName
            RequestMsgSetPOAR(e) = QBPOSSessionManager.CreateMsgSetRequest(qbMajSht, qbMinSht)
            ' The new message set is emptied so that every request for this vendor goes into one
            ' set. OnError stop makes the POS halt that set at its first failing request.
            RequestMsgSetPOAR(e).ClearRequests()   ' ( so Every thing is on ONE REQUEST
            RequestMsgSetPOAR(e).Attributes.OnError = (ENRqOnError.roeStop)
            ThisPOVendorNdx = e
            POVNdx = e + 1

            ' On this first sighting of a vendor only the cache slot is created. The function
            ' returns True without adding this line.
            Return True     '**** MEANING DON'T Do the work NOW just set up
        End If

        '***** We are USING a chached Purchase Order add for each vendor

        '**** DEcide PO REF nO
        GetFldIfThere(refNo, CommonHeadingsM.pgmFDocNum, False, 0, False, Nothing, True)

        If optPORefLeftQBPick(Ndx).Checked = True Then
            refNo = ""
        ElseIf optPORefIsWebPONum(Ndx).Checked = True Then
            GetFldIfThere(refNo, CommonHeadingsM.pgmFPONum, False, 0, False, Nothing, True)
        ElseIf optPORefIsWebNO(Ndx).Checked = True Then
            refNo = TheRefNo
        End If

        '***** at this point refNo = the default start of the ref # if user specified
        If txtPORefSuffix(Ndx).Text <> "" And refNo <> "" Then
            If chkPORefPrefix(Ndx).Checked = True Then
                refNo = txtPORefSuffix(Ndx).Text & refNo
            Else
                refNo = refNo & txtPORefSuffix(Ndx).Text
            End If
        End If

        If chkPORefAddnn(Ndx).Checked = True And refNo <> "" Then
            t = ""
            If txtPORefnnNo(Ndx).Text <> "" Then
                t = CStr(aaaBase.PurchaseOrderNNN)
                e = Val(txtPORefnnNo(Ndx).Text)
                ' A width greater than 1 zero-pads the counter with a mask of that many zeros; for
                ' example, width 3 and counter 7 give "007".
                If (e > 1) Then
                    t = VB6.Format(aaaBase.PurchaseOrderNNN, New String("0"c, e))
                End If
            End If
            refNo = refNo & CStr(aaaBase.PurchaseOrderNNN) & t
        End If

        '* at this point we have a peudo ref#, which is good for when we get the actual ref# from QB when we create the po
        If frmMain.txtNextNo(4).Text <> "" Then
            '*** if user do it then just take the one that they have in. no matter if increment or not.
            refNo = frmMain.txtNextNo(4).Text
            L3 = Val(refNo) + 1
            frmMain.txtNextNo(4).Text = CStr(L3)
        End If

        ' In one-PO-per-order mode all lines share RequestMsgSetPO and PurchaseOrderAdd. A request
        ' set whose XML is no longer than MinReqLen holds no request yet, so a header is added and
        ' the line counter restarts at 1.
        If optPOAs1PerOrder(Ndx).Checked = True Then

            If Len(RequestMsgSetPO.ToXMLString) <= MinReqLen Then

                '========= New purchase order
                PurchaseOrderNNN = 1
                If Not PurchaseOrderAddSubComHdr(PurchaseOrderAdd, TheNdxAR, Flds, RequestMsgSetPO, vendorName, Nothing,
                                            refNo, chkPOToBePrinted(0).Checked,
                                            shipToName, poDate, Nothing, "", cboTemplatePurchases(0).Text,
                                            cboClassPurchases(0).Text,
                                            "Open",
                                            "", "") Then
                    Exit Function
                End If

            End If
            ' Once the PO holds more than one line, the customer on the last line item is compared
            ' with this line's customer. A different non-empty customer raises a warning, and
            ' Cancel (retB = 2) returns False.
            e = CObj(PurchaseOrderAdd).ORPurchaseOrderItemAddList.count
            If (e > 1) Then
                QBPOSGetValFN(CObj(PurchaseOrderItemAdd).CustomerRef, t)
                If (t <> "" And t <> useCustNm) Then
                    Msg = "Purchase order line customer is not the same Cust=" & t & " / " & useCustNm
                    DoErrorsNoReturnStdCancel(Msg, "WARNING", "Click YES to continue, NO to terminate, Cancel to STOP ",
                        MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, False, Nothing)
                    If (retB = MsgBoxResult.Cancel) Then
                        frmMain.lblMsg.Text = "Operation Canceled (IDOOLI284)"
                        Exit Function
                    End If
                End If
            End If
            If Not PurchaseOrderItemAddSubComHdr(PurchaseOrderAdd, "", itemCost, CFLineDataPOsAR, useCustNm, False, "", "Open", "", "") Then
                Exit Function
            End If


        ElseIf optPOAs1PerVendorPerDownload(Ndx).Checked = True Then

            '======== PO has to be created for the first time
            If Len(RequestMsgSetPOAR(ThisPOVendorNdx).ToXMLString) <= MinReqLen Then

                '========= This is a NEW PO so start the NNN count from one
                PurchaseOrderNNN = 1

                If Not PurchaseOrderAddSubComHdr(PurchaseOrderAddAR(ThisPOVendorNdx), TheNdxAR, Flds,
                                            RequestMsgSetPOAR(ThisPOVendorNdx), vendorName, Nothing,
                                        refNo, chkPOToBePrinted(0).Checked,
                                        shipToName, poDate, Nothing, "", cboTemplatePurchases(0).Text,
                                        cboClassPurchases(0).Text,
                                        "Open",
                                        "", "") Then
                    Exit Function
                End If

            End If

            '===== SWAP PO to here
            'ThisPOVendorNdx is where all an order for that vendor is is put (regardlless of vendor). but a single PO puts all vendors in the same PO
            PurchaseOrderAdd = PurchaseOrderAddAR(ThisPOVendorNdx)

            If Not PurchaseOrderItemAddSubComHdr(PurchaseOrderAddAR(ThisPOVendorNdx), "", itemCost, CFLineDataPOsAR, useCustNm, False, "", "Open", "", "") Then
                Exit Function
            End If
        ElseIf optPOAs1PerVendPerOrd(Ndx).Checked = True Then

            '*** PO per order per vendor
            If Len(RequestMsgSetPOAR(ThisPOVendorNdx).ToXMLString) <= MinReqLen Then
                '========= This is a NEW PO so start the NNN count from one
                PurchaseOrderNNN = 1
                '========= New POs header
                If Not PurchaseOrderAddSubComHdr(PurchaseOrderAddAR(ThisPOVendorNdx), TheNdxAR, Flds,
                                            RequestMsgSetPOAR(ThisPOVendorNdx), vendorName, Nothing,
                                            refNo,
                                            chkPOToBePrinted(0).Checked,
                                            shipToName, poDate, Nothing, "", cboTemplatePurchases(0).Text,
                                            cboClassPurchases(0).Text,
                                            "Open",
                                            "", "") Then
                    Exit Function
                End If
            End If
            PurchaseOrderAdd = PurchaseOrderAddAR(ThisPOVendorNdx)

            '**** NEW PO for this Vendor for THIS Order so need the lineitem 
            If Not PurchaseOrderItemAddSubComHdr(PurchaseOrderAddAR(ThisPOVendorNdx), "", itemCost, CFLineDataPOsAR, useCustNm, False, "", "Open", "", "") Then
                Exit Function
            End If

        ElseIf optPOAs1PerLineItem(Ndx).Checked = True Then
            '******* Each line item of each order gets its own purchase order

            '========= New purchase order
            PurchaseOrderAddSubComHdr(PurchaseOrderAdd, TheNdxAR, Flds, RequestMsgSetPO, vendorName, Nothing,
                                       refNo, chkPOToBePrinted(0).Checked,
                                       "", "", Nothing, "", cboTemplatePurchases(0).Text,
                                            cboClassPurchases(0).Text,
                                            "Open",
                                            "", "")

            '**** Create The Vendor line item for this sales lone
            If Not PurchaseOrderItemAddSubComHdr(PurchaseOrderAdd, "", itemCost, CFLineDataPOsAR, useCustNm, False, "", "Open", "", "") Then
                Exit Function
            End If

            If chkPOShipToCustomer(0).Checked = True And shipToName = "" Then
                DoCommonAddr(PurchaseOrderAdd, True, Nothing, Nothing, False, "")
            End If

            ' After a successful send, counter 19 is incremented and the first response is read
            ' with errors suppressed, so any missing field leaves its value empty or
            ' PurchaseOrderRet as Nothing. Two INFO log lines are written, and the second embeds
            ' the first line's text.
            If qbPOSDoRequest("PO each", True, RequestMsgSetPO, ResponseMsgSetPO, False, True, Nothing, True, True, True, False, "") Then
                TheCountsAR(19) = TheCountsAR(19) + 1
                t = ""
                PurchaseOrderRet = Nothing
                On Error Resume Next
                PurchaseOrderRet = ResponseMsgSetPO.ResponseList.GetAt(0)
                QBPOSGetVal(CObj(PurchaseOrderRet).RefNumber, poRefNo, False, False)
                QBPOSGetVal(CObj(PurchaseOrderRet).TotalAmount, poAmount, False, False)
                y = PurchaseOrderRet.TxnID.GetValue()
                On Error GoTo L3
                If PurchaseOrderRet IsNot Nothing Then
                    x = "Trns (Purchase Order) Added RefNo=" & poRefNo & ", Name=" & TheName & ", Cust=" & TheName & ", Amt=" & poAmount
                    t = "INFO" & vbTab & InCntWorkingOn & vbTab & poRefNo & vbTab & x & New String(ControlChars.Tab, 5) & "TxnID=" & vbTab & y
                    WriteLog(t, False, "", "", "", "", "", "")
                    t = "INFO" & vbTab & InCntWorkingOn & vbTab & t & vbTab & x & New String(ControlChars.Tab, 5) & "TxnID=" & vbTab & y
                    WriteLog(t, False, "", "", "", "", "", "")
                End If
            End If

            ' In per-line mode True is returned whether or not the send succeeded.
            DoPurchaseOrderLineItem = True
            Exit Function

        End If

        ' In the grouped modes the common address is applied to the current PO after every line
        ' when ship-to-customer is checked but no customer name was captured.
        If chkPOShipToCustomer(0).Checked = True And shipToName = "" Then
            DoCommonAddr(PurchaseOrderAdd, True, Nothing, Nothing, False, "")
        End If
' Target for lines the custom-field filter rejects, which count as handled without a PO line.
L2:

        Return True

' The handler records the error. Under MyTesting it breaks into the debugger and Resume retries
' the failing statement; otherwise it shows the error and falls out returning False.
L3:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Purchase Stuff Err=" & Ern & " " & Erd
        If MyTesting Then
            Debugger.Break()
            Resume
        End If
        Msg = "Error in creating purchase order" & vbCrLf & Msg
        DoErrorsNoReturnStd(10, Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    End Function

    ''' <summary>
    ''' Keeps one-PO-per-download and ship-to-customer from being selected together for the same
    ''' settings index. Events are ignored until MainComplete is set and while dh is set; dh is
    ''' raised for the duration so nested CheckedChanged events from the uncheck below return early.
    ''' </summary>
    Private Sub optPOAs1PerVendorPerDownload_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optPOAs1PerVendorPerDownload.CheckedChanged
        If eventSender.Checked Then
            Dim Index As Short = optPOAs1PerVendorPerDownload.GetIndex(eventSender)
            If Not MainComplete Then Exit Sub
            If dh Then Exit Sub
            dh = True
            ' When both are selected, the user is told they cannot be combined and the radio
            ' button is cleared and focused, leaving ship-to-customer as it was.
            If optPOAs1PerVendorPerDownload(Index).Checked And chkPOShipToCustomer(Index).Checked Then
                Msg = "1 PO per download is mutually exclusive with PO Ship To Customer "
                MyMsgBox(Msg, Nothing, "", Nothing, Nothing, Nothing)
                optPOAs1PerVendorPerDownload(Index).Checked = False
                optPOAs1PerVendorPerDownload(Index).Focus()
            End If
            dh = False
        End If
    End Sub
End Class
