#Region "Imports"

Imports System.ComponentModel
Imports System.Drawing
Imports System.Linq
Imports System.Management
Imports System.Net.Http
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports System.Web
Imports System.Windows.Forms
Imports System.Xml.XPath
Imports Interop
Imports Newtonsoft.Json
Imports Interop.qbposfc4    ' Ensure you have properly referenced QuickBooks Point of Sale Interop in Solution Explorer
Imports org.phprpc.client
Imports System.Net.Mail

#End Region


Partial Module QBPOSCommon

#Region "Receipt Functions"

    ''' <summary>
    ''' Adds one imported order line to a receipt or sales order built through pAddObj and returns
    ''' True when the line was added or deliberately skipped. The return value starts as False, so a
    ''' GoTo to the exit label returns False unless an earlier step set it to True. pOutReason is
    ''' cleared on entry and then holds why a line was skipped or failed.
    ''' </summary>
    Private Function ReceiptItemAddComHdr(ByRef pAddObj As ISalesReceiptAdd,
                                                 Optional ByRef pDesc As String = "",
                                                 Optional ByRef pDescOnly As Boolean = False,
                                                 Optional ByRef pGroup As Boolean = False,
                                                 Optional ByRef pDoTax As Boolean = True,
                                                 Optional ByRef pOffSet As Object = 0,
                                                 Optional ByRef pItem As String = "",
                                                 Optional ByRef pCFAR() As String = Nothing,
                                                 Optional ByVal pTendType As Interop.qbposfc4.ENTenderType = CType(-1, Interop.qbposfc4.ENTenderType),
                                                 Optional ByRef pOutReason As String = "") As Boolean
        ReceiptItemAddComHdr = False    ' assume failure
        ' Processes a line item of a sales order common to pos sales rec and qbpos sales order

        Dim pGStr1 As String = ""
        Dim pGStr2 As String = ""
        Dim pi As Short = 0
        Dim pSQty As String = ""
        Dim pSPrice As String = ""
        Dim pGStr As String = ""
        Dim pSAmt As String = ""

        Dim pGStr4 As String = ""
        Dim pGStr5 As String = ""
        Dim pItemStr As String = ""
        Dim pItemObj As ISalesReceiptItemAdd
        Dim pSDate As String = ""

        Dim pD1 As Double = 0
        Dim pQty As Double = 0

        Dim pi2 As Short = 0

        Dim pSku As String = ""
        Dim pTyp As String = ""
        ' The tender type passed to AddToTender defaults to -1 cast to ENTenderType when the
        ' caller gives none.
        Dim pType As ENTenderType = pTendType

        On Error GoTo ReceiptItemAddComHdrErr

        ' wDesc starts as the shared Desc value and is changed below only by pDesc or ItemTitle.
        Dim wDesc As String = Desc

        pOutReason = ""
        ' For version 2 settlement receipt types, a line whose amount-type field reads ITEMFEES is
        ' skipped but still returns True, so the caller treats it as handled.
        If CartProfile = "AmazonSettlement" Then
            If ThisStoreVersion = "2" Then
                If UseSalesReceiptType = enAmazonSettlement2 OrElse UseSalesReceiptType = enItemizedAmazonSettlement2 Then
                    GetFldIfThere(pGStr2, pgmFAmountType, True, 0, B3, Nothing, True)
                    If pGStr2 = "ITEMFEES" Then
                        pOutReason = "Fees Ignored "
                        ReceiptItemAddComHdr = True
                        GoTo ReceiptItemAddComHdrExit
                    End If
                    pGStr2 = ""
                End If
            End If
        End If

        ' The transaction type string is read once here and its first six characters later pick
        ' the sales order or sales receipt item list.
        pTyp = pAddObj.Type.GetAsString

        Dim wDescInLine As Boolean = False
        ' A caller-supplied description replaces the shared Desc. Otherwise Desc is joined from
        ' three description fields with spaces and trimmed only at the ends, so "Blue", "" and
        ' "XL" give "Blue  XL" before RemoveTags runs.
        If pDesc <> "" Then
            Desc = pDesc
            wDesc = pDesc
            wDescInLine = True
        Else
            GetFldIfThere(pGStr2, pgmFDesc, False, CShort(pOffSet), False, Nothing, True)
            GetFldIfThere(pGStr4, pgmFDesc12, False, CShort(pOffSet), False, Nothing, True)
            GetFldIfThere(pGStr5, pgmFDesc13, False, CShort(pOffSet), False, Nothing, True)
            Desc = Trim(pGStr2 & " " & pGStr4 & " " & pGStr5)
            Desc = RemoveTags(Desc, True, True, Nothing, True, True, True)
        End If
        ' This look up is in reverse order. This code has to come after we get the description values above.
        ' Also same reason for Qbpos Sales order adds 
        pItemStr = ""
        ' The item key is taken from pItem first, then from the shared Item, and otherwise from
        ' the inventory item fields joined with colons.
        If pItem <> "" Then
            pItemStr = pItem
        Else
            If Item <> "" Then
                pItemStr = Item
                pGStr4 = Item
            Else

                GetFldIfThere(pGStr2, pgmFInvItem, False, 0, False, Nothing, True)

                pGStr4 = pGStr2


                ' Each non-empty field from pgmFInvItem2 through pgmFInvItemF is appended after a
                ' colon. For example, "Shirts", "Red", "" and "L" give "Shirts:Red:L".
                For pi2 = pgmFInvItem2 To pgmFInvItemF
                    GetFldIfThere(pGStr2, pi2, False, 0, False, Nothing, True)
                    If Len(pGStr2) > 0 Then
                        pGStr4 = pGStr4 & ":" & pGStr2
                    End If
                Next pi2
                ' Only one colon is trimmed from each end. An empty first field gives ":Red",
                ' which becomes "Red".
                If Right(pGStr4, 1) = ":" Then
                    pGStr4 = Left(pGStr4, Len(pGStr4) - 1)
                End If
                If Left(pGStr4, 1) = ":" Then
                    pGStr4 = Mid(pGStr4, 2)
                End If

                pItemStr = pGStr4

            End If
        End If
        pGStr2 = GetAmt(pgmFLineAmt, Nothing, CShort(pOffSet), False, 0, "", "")
        pGStr4 = CStr(Val(FixAmt(pGStr2, False, True)))
        pGStr2 = GetAmt(pgmFAddToExtPrice1, Nothing, CShort(pOffSet), False, 0, "", "")
        pGStr4 = CStr(CDbl(pGStr4) + Val(FixAmt(pGStr2, False, True)))
        pGStr2 = GetAmt(pgmFAddToExtPrice2, Nothing, CShort(pOffSet), False, 0, "", "")
        pGStr4 = CStr(CDbl(pGStr4) + Val(FixAmt(pGStr2, False, True)))
        pGStr2 = GetAmt(pgmFAddToExtPrice3, Nothing, CShort(pOffSet), False, 0, "", "")
        pGStr4 = CStr(CDbl(pGStr4) + Val(FixAmt(pGStr2, False, True)))
        pGStr4 = CStr(Math.Round(Val(pGStr4), 2))
        pSPrice = ""
        pSAmt = ""
        pD1 = 0

        ' A unit price is built only when the price column is mapped: the line price plus the
        ' three add-to-each amounts. For example, 12.5 plus 1.25 gives pSPrice "13.75".
        If TheNdxAR(pgmFLinePrice) > -1 Then

            GetFldIfThere(pGStr2, pgmFLinePrice, False, CShort(pOffSet), False, Nothing, True)
            pGStr2 = GetAmt(pgmFLinePrice, Nothing, CShort(pOffSet), False, 0, "", "")
            D2 = Val(FixAmt(pGStr2, False, True))
            pGStr2 = GetAmt(pgmFAddToEachPrice1, Nothing, CShort(pOffSet), False, 0, "", "")
            D2 += Val(FixAmt(pGStr2, False, True))
            pGStr2 = GetAmt(pgmFAddToEachPrice2, Nothing, CShort(pOffSet), False, 0, "", "")
            D2 += Val(FixAmt(pGStr2, False, True))
            pGStr2 = GetAmt(CShort(pgmFAddToEachPrice3), Nothing, CShort(pOffSet), False, 0, "", "")
            D2 += Val(FixAmt(pGStr2, False, True))

            pGStr5 = pGStr4 ' because the price field isn't OK to use!

            If UseSalesReceiptType = enSalesReceiptAsSalesOrder OrElse UseSalesReceiptType = enAmazonSettlement2 Then
            End If


            ' set the amount variable
            pSPrice = Format(D2, "0.00")
        End If

        ' now the extended amount
        WhereAT = "SOLASCH, 55555 "
        If TheNdxAR(pgmFLineAmt) > -1 Then
            pGStr5 = "" ' <- there may not be antying in the cell
            pGStr2 = GetAmt(pgmFLineAmt, Nothing, CShort(pOffSet), False, 0, pGStr5, pOutReason)
            D2 = Val(FixAmt(pGStr2, False, True))
            pGStr2 = GetAmt(pgmFAddToExtPrice1, Nothing, CShort(pOffSet), False, 0, "", "")
            D2 += Val(FixAmt(pGStr2, False, True))
            pGStr2 = GetAmt(pgmFAddToExtPrice2, Nothing, CShort(pOffSet), False, 0, "", "")
            D2 += Val(FixAmt(pGStr2, False, True))
            pGStr2 = GetAmt(pgmFAddToExtPrice3, Nothing, CShort(pOffSet), False, 0, "", "")
            D2 += Val(FixAmt(pGStr2, False, True))
            If UseSalesReceiptType = enSalesReceiptAsSalesOrder OrElse UseSalesReceiptType = enAmazonSettlement2 Then
            End If

            If pGStr5 <> "" Then pSAmt = Format(D2, "0.00")
            pD1 = Val(pSAmt)
        End If
        pGStr4 = pSAmt   ' override if its bad!
        ' pD1 holds the amount later used for the tender. It is the extended amount when that
        ' amount is positive, and otherwise it is still 0.
        If Val(pGStr4) > 0 Then pD1 = Val(pGStr4) ' and then ths

        ' For itemized version 2 settlements, no item is added unless this is a description-only
        ' line. Only the extended amount goes into the transaction tender total.
        If UseSalesReceiptType = enItemizedAmazonSettlement2 AndAlso Not pDescOnly Then
            ' don't add line items
            pOutReason = "No Items on refunds "
            TotalTransTenderAmt += Val(pSAmt)
        Else

            ' AndAlso binds before OrElse, so the line is skipped as a success when Desc is empty
            ' and either pDescOnly is set or the shared Item is also empty.
            If pDescOnly = True AndAlso Desc = "" OrElse (Desc = "" AndAlso Item = "") Then
                GoTo ReceiptItemAddComHdrOK  ' just skip this line because there is no desc
            End If

            ' Sales order lists are reached through CObj, so the call is late bound because
            ' pAddObj is typed as a receipt add. Any other type shows an error dialog and returns
            ' False.
            If Left(pTyp, 6) = "SalesO" Then
                pItemObj = CObj(pAddObj).SalesOrderItemAddList.Append
            ElseIf Left(pTyp, 6) = "SalesR" Then
                pItemObj = pAddObj.SalesReceiptItemAddList.Append
            Else
                Msg = "Invalid Transaction Type (OLCH123)"
                pOutReason = Msg

                DoErrorsNoReturnStd(Msg, ErrorToString(), "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

                GoTo ReceiptItemAddComHdrExit

            End If

            ' Description-only lines set only Desc1 and return True, with no quantity, price, tax
            ' or tender.
            If pDescOnly Then
                QBPOSSetVal(pItemObj.Desc1, Desc, True, "", QBPOSXMLDesc1AR, QBPOSXMLDesc1Ndx, True)
                ReceiptItemAddComHdr = True
                GoTo ReceiptItemAddComHdrExit
            End If

            ' Only the part of the service date field before the first space is kept, so a date
            ' followed by a time is cut to the date.
            GetFldIfThere(pGStr2, pgmFServiceDate, False, CShort(pOffSet), False, Nothing, True)
            pi = CShort(InStr(pGStr2, " "))
            If pi > 0 Then pGStr2 = Trim(Left(pGStr2, pi - 1))
            pSDate = pGStr2

            If ItemTitle <> "" Then wDesc = ItemTitle

            If pGroup Then

            Else
                ' The lookup must hand back an index from 0 to 9. Otherwise the store into
                ' wLookUpAR raises, and the error handler fails the line.
                Dim wLookUpNdx As Short = 0
                Dim wLookUpStr As String = ""
                Dim wLookUpAR(9) As String
                wLookUpNdx = -1111
                wLookUpStr = QBPOSGetItemLookUPValue(Nothing, wLookUpNdx)
                wLookUpAR(wLookUpNdx) = pItemStr

                ' Items with inventory line type already set it automatically
                Select Case wLookUpNdx
                    ' The lookup index decides which item field carries pItemStr: ALU, Desc1,
                    ' Desc2 or UPC. The description goes into a Desc field only when
                    ' QBPOSXMLDesc1Ndx is 0.
                    Case ENPOSIL.enOLItemNumber
                        QBPOSSetVal(pItemObj.ALU, pItemStr, False, "", Nothing, 0, True)
                        If QBPOSXMLDesc1Ndx = 0 Then QBPOSSetVal(pItemObj.Desc1, wDesc, False, "", Nothing, 0, True)
                    Case ENPOSIL.enOLOtherSKU
                        'SHOULD CREATE A CUST FIELD FOR THIS
                        QBPOSSetVal(pItemObj.Desc1, pItemStr, False, "", QBPOSXMLDesc1AR, QBPOSXMLDesc1Ndx, True)
                        If Desc2 = "" Then
                            If QBPOSXMLDesc1Ndx = 0 Then QBPOSSetVal(pItemObj.Desc2, wDesc, False, "", Nothing, 0, True)
                        Else
                            If QBPOSXMLDesc1Ndx = 0 Then QBPOSSetVal(pItemObj.Desc2, Desc2, False, "", Nothing, 0, True)
                        End If
                    Case ENPOSIL.enOLOtherSKU4
                        QBPOSSetVal(pItemObj.Desc2, pItemStr, False, QBPOSXMLDesc2Con, QBPOSXMLDesc2AR, QBPOSXMLDesc2Ndx, True)
                    Case ENPOSIL.enOLUPC
                        ' A non-empty shared UPC replaces the item key before it is written to the
                        ' UPC field.
                        If UPC <> "" Then pItemStr = UPC
                        QBPOSSetVal(pItemObj.UPC, pItemStr, False, "", Nothing, 0, True)
                        If QBPOSXMLDesc1Ndx = 0 Then QBPOSSetVal(pItemObj.Desc1, wDesc, False, "", Nothing, 0, True)
                    Case Else
                        If QBPOSXMLDesc1Ndx = 0 Then QBPOSSetVal(pItemObj.Desc1, wDesc, False, "", Nothing, 0, True)
                End Select

                If pItemStr = "" Then

                Else


                    ' Quantity is set only when an item key exists. POS sales orders always get
                    ' "1", and version 2 settlements use QtyDbl. Other settlements turn an empty
                    ' value into "1" and make a negative one positive, so "-2" becomes "2".
                    GetFldIfThere(pGStr, pgmFLineQty, False, CShort(pOffSet), False, Nothing, True)
                    D4 = Val(pGStr)
                    If UseSalesReceiptType = enQBPOSSalesOrder Then
                        pGStr = "1"
                    ElseIf UseSalesReceiptType = enAmazonSettlement2 OrElse UseSalesReceiptType = enItemizedAmazonSettlement2 Then

                        If CartProfile = "AmazonSettlement" AndAlso ThisStoreVersion = "2" Then
                            D4 = QtyDbl ' pQty
                            pGStr = CStr(QtyDbl) 'pQty
                        Else
                            If pGStr = "" Then
                                pGStr = "1" ' <- well still need to have some value!
                            Else
                                If D4 < 0 Then D4 = Math.Abs(D4) : pGStr = Format(D4, "0.####")
                            End If
                        End If
                    End If
                    pQty = Val(pGStr)
                    ' An empty quantity counts as 1 for the price fallback, but the empty string
                    ' is still what is written to Qty.
                    If pGStr = "" Then pQty = 1
                    QBPOSSetVal(pItemObj.Qty, pGStr, False, "", Nothing, 0, True)
                    If UseSalesReceiptType = enAmazonSettlement2 Then
                    End If
                    ' set the amount variable
                    If pD1 = 0 Then
                        ' Without an extended amount, the tender amount is the unit price times
                        ' quantity, rounded to cents. For example, 3.33 times 3 gives 9.99.
                        pD1 = Math.Round(Val(pSPrice) * pQty, 2)
                    Else
                    End If
                End If


                GetFldIfThere(pGStr2, pgmFLineClass, False, 0, False, Nothing, True)

                ' ListID is set from ThisItemListID on every non-group line, whichever lookup
                ' field was used above.
                pItemObj.ListID.SetValue(ThisItemListID)

                pGStr5 = ""

                If pSDate <> "" Then
                    CObj(pItemObj).ServiceDate.setvalue(pSDate)
                End If

                GetFldIfThere(pGStr2, pgmFItemIsTaxable, True, 0, False, Nothing, True)
                ' The item is treated as taxable when the taxable field reads Y, T or 1.
                If pGStr2 = "Y" OrElse pGStr2 = "T" OrElse pGStr2 = "1" Then

                    CObj(pItemObj).TaxCode.SetValue(DefaultTaxableSalesTaxCode)
                End If

                If UseSalesReceiptType = enQBPOSSalesOrder Then
                    If MyTesting Then
                    End If
                    ' POS sales orders clear both price and amount, so none of the price branches
                    ' below writes a value for them.
                    pSPrice = pSAmt
                    pSPrice = ""
                    pSAmt = ""
                ElseIf UseSalesReceiptType = enAmazonSettlement2 Then
                End If

                ' ExtendedPrice is written whenever an extended amount exists. Price is written
                ' only when there is a unit price and no extended amount.
                If pSPrice <> "" AndAlso pSAmt <> "" Then
                    QBPOSSetVal(pItemObj.ExtendedPrice, Format(Val(pSAmt), "0.00"), False, "", Nothing, 0, True)
                ElseIf pSPrice = "" AndAlso pSAmt <> "" Then
                    ' Price was 0 but extend price still worked
                    QBPOSSetVal(pItemObj.ExtendedPrice, Format(Val(pSAmt), "0.00"), False, "", Nothing, 0, True)
                ElseIf pSPrice <> "" AndAlso pSAmt = "" Then
                    QBPOSSetVal(pItemObj.Price, Format(Val(pSPrice), "0.00"), False, "", Nothing, 0, True)
                ElseIf pSPrice = "" AndAlso pSAmt = "" Then
                    pi = pi
                End If

                ' pD1 is still 0 here when no item key was given or when price times quantity was
                ' 0. The tender then uses the unit price alone.
                If pD1 = 0 Then
                    TotalTransTenderAmt += Val(pSPrice)
                    D = Val(pSPrice)

                    If UseSalesReceiptType = enAmazonSettlement2 Then
                        D = D
                    End If

                    ' TotalTransTenderAmt grows either way, but a tender is added for each item
                    ' only when that option is checked on the main form.
                    If FormMain.chkTendorForEachItem.Checked Then
                        My.Forms.frmMain.AddToTender(pAddObj, D, pType, False, "")
                    End If
                Else
                    TotalTransTenderAmt += pD1 ' <- I cannot auto tender amounts using the tax for receipts because it includes tax and might that is not in QB
                    D = pD1 '  <- so I did after code forundTran and put it back to add tender for each item

                    If UseSalesReceiptType = enAmazonSettlement2 Then
                        If D > 0 Then
                        End If
                    End If

                    If FormMain.chkTendorForEachItem.Checked Then
                        FormMain.AddToTender(pAddObj, D, pType, False, "") ' <- I cannot auto tender amounts using the tax for receipts because it includes tax and might that is not in QB ' now can
                    End If

                End If

                'Experiment !!!!
                If FormSettings.chkTaxDoLineSetNonTax.Checked Then
                    ' When the line-level option is on, pDoTax is set and PaySalesTax is at least
                    ' 0, the line's tax code is set to the default non-taxable code.
                    If pDoTax AndAlso PaySalesTax > -1 Then
                        QBPOSSetVal(CObj(pItemObj).SalesTaxCodeRef.FullName, DefaultNonTaxableSalesTaxCode, False, "", Nothing, 0, True)
                    End If
                End If

            End If

            ' Custom field values in pCFAR are added to group and non-group lines alike, unless
            ' line custom fields are flagged as unsupported.
            If bQBLineDEsNotSupported Then
                ' DoErrors BUT DO NOTHING so it is SKIPPED
            Else
                If Not IsNothing(pCFAR) Then
                    DEAddSub(pItemObj, pCFAR)
                End If
            End If

        End If

' The success path falls through only from the end of the line handling or through the skip GoTo.
ReceiptItemAddComHdrOK:
        ReceiptItemAddComHdr = True ' setting successful property return code
        GoTo ReceiptItemAddComHdrExit

ReceiptItemAddComHdrFail:
        ReceiptItemAddComHdr = False

' Every exit except the error handler's Resume passes through here, so each result and reason is
' written to the debug log.
ReceiptItemAddComHdrExit:  ' entry MUST be set for this block to work
        fnDebug("Receipt Item Add Com Hdr exit " & CStr(ReceiptItemAddComHdr) & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000L)

        Exit Function

ReceiptItemAddComHdrErr:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Order Line Com Hdr Err=" & Ern & " " & Erd
        If MyTesting Then Stop : Resume
        ' Only the two listed error numbers resume at the next statement, which skips the failing
        ' property and keeps building the line. All other errors show the dialog and return False.
        If Err.Number = -2147220725 Or Ern = ErrFunctionNotSupported438 Then
            Resume Next
        End If

        pOutReason = Msg

        DoErrorsNoReturnStd(Msg, ErrorToString(), "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

        Resume ReceiptItemAddComHdrFail
    End Function

#End Region


End Module
