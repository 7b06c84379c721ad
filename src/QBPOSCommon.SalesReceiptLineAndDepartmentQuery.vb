Option Strict Off
Option Explicit On
Imports System.Math
Imports Interop.qbposfc4
Imports System.Runtime.InteropServices
Imports System.ComponentModel

Partial Module QBPOSCommon

    'Common QBPOS items

    'these may be subject to change

    'Add data for a Sales Receipt lineitem    
    Function SalesReceiptLineAddSub(ByRef pName As String, Optional ByRef pDate As String = "", Optional ByRef pItem As String = "", Optional ByRef pQty As String = "", Optional ByRef pPrice As String = "", Optional ByRef pAmt As String = "", Optional ByRef pDesc As String = "", Optional ByRef pDesc2 As String = "", Optional ByRef pDoTax As Boolean = True, Optional ByRef pShipMethod As String = "", Optional ByRef pRep As String = "", Optional ByRef pTemplate As String = Nothing, Optional ByRef pClass As String = "", Optional ByRef pClassListID As String = "", Optional ByRef pLineClass As String = "", Optional ByRef pLineClassListID As String = "", Optional ByRef pGroup As Boolean = False, Optional ByRef pPONum As String = "", Optional ByRef pMemo As String = "", Optional ByRef pListID As String = "", Optional ByRef pCFAR() As String = Nothing, Optional pPending As String = "", Optional pServiceDate As String = "", Optional pOffSet As Short = 0, Optional pItemListID As String = "", Optional pAddToTender As Boolean = True, Optional ByRef pOutReason As String = "") As Boolean
        Dim F As String
        Dim GotTax As Boolean
        Dim Ndx As Integer
        Dim AmtD As Double
        Dim QtyD As Double
        Dim LocAmt As String
        Dim bGotDesc As Boolean
        Dim LocItem As String

        ' Builds one receipt line. It makes sure a receipt header exists, appends a line, and
        ' fills the descriptions, quantity, item ListID and price. It can then add a tender for
        ' the line amount, followed by any custom fields. Success returns True. Failure paths
        ' return Nothing, which the Boolean result reads as False, and they leave the cause in
        ' pOutReason.
        AmtD = 0.0#
        QtyD = 0.0#
        LocAmt = ""
        bGotDesc = False
        ' The line's item ListID defaults to the module-level ThisItemListID, and a non-empty
        ' pItemListID overrides it; if both are empty the line fails at the ListID check further
        ' down.
        LocItem = ThisItemListID
        If pItemListID <> "" Then
            LocItem = pItemListID
        End If

TryAgain:
        ' Any runtime error from here goes to ErrorHandler, which reports it and resumes at
        ' ProcEnd with the result still at its default False.
        On Error GoTo ErrorHandler

        ' retB is cleared so a stop value of 2 left by an earlier dialog is not mistaken for one
        ' raised during this call.
        retB = 0
        pOutReason = ""

        fnDebug("Sales Receipt Line Add Sub entered," & pName & "," & pDate & " listid=" & pListID & " Desc=" & pDesc & " Desc2=" & pDesc2)

        'setup the tran in QB pos
        If Doing <> "L" Then
            ' The header is set up with the name, date, memo, ListID, template, ship method, rep,
            ' class, PO number and the module's UseSalesReceiptType; when that fails, pOutReason
            ' keeps the reason set by SalesReceiptAddSub.
            If Not SalesReceiptAddSub(pName, pDate, pMemo, "", pListID, pTemplate, "", "", pShipMethod, pRep, pClass, pClassListID, "", "", "", "", "", "", "", Nothing, pPONum, "", UseSalesReceiptType, "", True, CType(6, ENTenderType), False, "", "", pOutReason) Then
                Return Nothing
            End If
        End If

        fnDebug("Sales Receipt Line Add Sub 2 entered," & pName & "," & pDate & " Add to Tender=" & pAddToTender)

        ' The new line is appended before any of the checks below, so every path past this point
        ' has already added a line to the receipt.
        SalesReceiptItemAdd = SalesReceiptAdd.SalesReceiptItemAddList.Append()

        F = pItem

        ' Val takes the leading numeric part, so "12.50" gives 12.5 and an empty or non-numeric
        ' string gives 0.
        AmtD = Val(pAmt)

        'determine if this item qty types must be supplied
        If ThisItemNdx > -1 Then 'there can be more than 1 type so check the list
            For Ndx = 0 To UBound(SupQtyTypesAR)
                If Len(SupQtyTypesAR(Ndx)) = 0 Then
                    Exit For
                End If
            Next
        End If

        'Create the line Description
        Dim S As String
        ' A non-empty pDesc is used as given. Otherwise Desc joins the trimmed fields pgmFDesc to
        ' pgmFDesc19, read by GetFldIfThere at pOffSet, with no separator. For example, "Blue "
        ' and " Shirt" become "BlueShirt".
        If pDesc <> "" Then
            Desc = pDesc
            bGotDesc = True
        Else
            'Else concatenate
            Desc = ""
            For Ndx = pgmFDesc To pgmFDesc19
                Call GetFldIfThere(S, Ndx, False, pOffSet)
                Desc = Desc & Trim(S)
            Next Ndx
        End If

        If pDesc2 <> "" Then
            Desc2 = pDesc2
            bGotDesc = True
        Else
            'Else concatenate
            Desc2 = ""
            ' Desc2 is built the same way from fields pgmFDesc2 to pgmFDesc29 when pDesc2 is
            ' empty.
            For Ndx = pgmFDesc2 To pgmFDesc29
                Call GetFldIfThere(S, Ndx, False, pOffSet)
                Desc2 = Desc2 & Trim(S)
            Next Ndx
        End If

        ' Tags are stripped from both descriptions whether they were supplied or assembled from
        ' fields.
        Desc = RemoveTags(Desc)
        Desc2 = RemoveTags(Desc2)

        ' With neither an item nor a ListID the call succeeds here, before any quantity, ListID or
        ' price is set on the appended line.
        If F = "" And pListID = "" Then
            Return True 'nothing to do here
        End If

        'set the qty
        D = Val(pQty)
        ' For receipt types 1 and 3 the quantity is reformatted with one to four decimals, so "2"
        ' becomes "2.0" and "1.23456" becomes "1.2346", and an empty pQty leaves Qty unset; other
        ' types pass pQty through unchanged.
        If ((UseSalesReceiptType = CType(1, ENSalesReceiptType)) Or (UseSalesReceiptType = CType(3, ENSalesReceiptType))) Then
            D = Val(pQty)
            If pQty <> "" Then
                QBPOSSetVal(SalesReceiptItemAdd.Qty, Format(D, "0.0###"))
            End If
        Else
            QBPOSSetVal(SalesReceiptItemAdd.Qty, pQty)
        End If

        QtyD = Val(pQty)

        ' LocAmt is always empty at this point, so any non-empty pAmt forces QtyD to 1.
        If (LocAmt = "" And pAmt <> "") Then
            QtyD = 1
        End If

        ' A missing item ListID is reported through the error dialog, copied into pOutReason, and
        ' the line ends with a False result.
        If LocItem = "" Then
            Msg = "Transactions needs an Item ListID and it is missing (SO)"
            DoErrorsNoReturn(Msg, "ERROR" & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            pOutReason = Msg
            Return Nothing
        End If

        SalesReceiptItemAdd.ListID.SetValue(LocItem)

        'set the Price   
        With SalesReceiptItemAdd
            ' pPrice is written only when pAmt is empty. A non-empty pAmt goes to ExtendedPrice
            ' and takes precedence over pPrice. When both are empty the result is False.
            If pPrice <> "" And pAmt = "" Then
                QBPOSSetVal(SalesReceiptItemAdd.Price, pPrice)
            Else

                If pAmt <> "" Then
                    QBPOSSetVal(SalesReceiptItemAdd.ExtendedPrice, pAmt)
                Else
                    Return False

                    If Right(pPrice, 1) = "%" Then
                    Else
                        QBPOSSetVal(SalesReceiptItemAdd.Price, pPrice)
                    End If
                End If

            End If
        End With

        'insert the line description
        QBPOSSetVal(SalesReceiptItemAdd.Desc1, Desc, False, "", QBPOSXMLDesc1AR, QBPOSXMLDesc1Ndx)    '09/13/16
        ' Desc1 and Desc2 are written with their own XML arrays and index fields; only Desc2 also
        ' passes the "desc2" constant.
        QBPOSSetVal(SalesReceiptItemAdd.Desc2, Desc2, False, QBPOSXMLDesc2Con, QBPOSXMLDesc2AR, QBPOSXMLDesc2Ndx)    '09/13/16

        GotTax = False

        'set the tax code
        If FormSettings.chkTaxDoLineSetNonTax.Checked Then
            GotTax = True
        End If

        ' Without pAmt, the tender amount is quantity times price rounded to two places, for
        ' example qty "2" and price "3.333" give 6.666 and then 6.67; with pAmt, AmtD stays
        ' Val(pAmt).
        If pAmt = "" Then
            AmtD = Round(QtyD * Val(pPrice), 2)
        End If

        'Add tender tran to the SO
        If AmtD <> 0 Then    'Add tender tran to the item if the amount is not zero
            ' A tender is only added for a non-zero amount when pAddToTender is True. If
            ' FormMain.AddToTender fails, pOutReason is replaced by a message naming the order,
            ' customer and record, and the result is False.
            If pAddToTender Then
                If Not FormMain.AddToTender(SalesReceiptAdd, AmtD, CType(2, ENTenderType), False, pOutReason) Then
                    pOutReason = "Unable to do tender on line for this order=" & OrderIDStr & " Name=" & TheName & " Record#=" & InCntWorkingOn
                    DoErrorsNoReturnCancelStop(pOutReason, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                    If retB = MsgBoxResult.Cancel Then Return Nothing
                    Return Nothing
                End If
            End If
        End If

        ' Custom fields reach the line only when pCFAR is supplied and line custom fields are not
        ' flagged as unsupported.
        If Not bQBLineDEsNotSupported And Not IsNothing(pCFAR) Then DEAddSub(SalesReceiptItemAdd, pCFAR)
        
        SalesReceiptLineAddSub = True

ProcEnd:

        ' Reached on both the normal and the error path, since ErrorHandler resumes here.
        fnDebug("Sales Receipt Item Add Sub exit " & SalesReceiptLineAddSub & " " & pOutReason)

        Exit Function

ErrorHandler:

        ' pOutReason ends as the "Unable to complete" text, a line break and the error number; Erd
        ' is not part of it.
        pOutReason = Err.Number
        Erd = Err.Description
        Msg = "Sales Receipt line Add Sub Err=" & Ern & " " & Erd
        If MyTesting Then Stop : Resume
        pOutReason = "Unable to complete SO Line Add " & vbCrLf & pOutReason
        DoErrorsNoReturnStd(pOutReason, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        ' When the dialog leaves retB at 2, the main form's status label shows the abort message;
        ' the function still returns False through ProcEnd.
        If retB = MsgBoxResult.Cancel Then
            frmMain.lblMsg.Text = "Operation aborted (SOLA38)"
        End If

        Resume ProcEnd

    End Function

    Function QBPOSDepartmentQuerySub(Optional pName As String = "", Optional ByVal pListID As String = "", Optional ByVal pCode As String = "", Optional ByRef pOutObj As IDepartmentRet = Nothing, Optional ByVal pReportErr As Boolean = False, Optional ByVal pUseIteration As Boolean = True, Optional ByVal pIterationMax As Short = 100, Optional ByRef pOutListID As String = "", Optional ByRef pCol As Collection = Nothing, Optional pDoCol As Boolean = False) As Boolean

        Dim RetVal As Boolean
        Dim I As Short, Ndx As Short
        Dim N As Short
        Dim X As Integer
        Dim S As String
        Dim T As String
        Dim iteratorSupportedBol As Boolean
        Dim XCrs As String
        Dim Offset As String
        Dim LenLine2 As Integer
        Dim SepPos As Integer
        Dim tagFn As String
        Dim ValueCopy As String
        Dim ValC As Integer
        Dim iterator As String
        Dim IDOut As String
        Dim CntAr As Short
        Dim C As Long
        Dim ndx3a As Integer

        On Error GoTo ErrorHandler

        fnDebug("QB POS Department Query Sub Entered " & pName)

        ' When pDoCol is set, pCol is emptied first so it ends up holding only this query's
        ' departments.
        If pDoCol = True Then
            CollectionClear(pCol)
        End If

        QBPOSOpen("", True, False, "", "")

        ' Clearing leaves the department query as the only request in the shared message set.
        RequestMsgSetD.ClearRequests()
        DepartmentQuery = RequestMsgSetD.AppendDepartmentQueryRq()

        ' Set the query filter
        If pListID = "" Then
            ' The name filter is applied only when no ListID is given, using match criterion 0.
            If pName <> "" Then
                QBPOSSetVal(DepartmentQuery.ORDepartmentNameFilters.DepartmentNameFilter.DepartmentName, pName)
                QBPOSSetVal(DepartmentQuery.ORDepartmentNameFilters.DepartmentNameFilter.MatchStringCriterion, 0)
            End If
        End If

        ' ListID and code are passed to QBPOSSetVal on every call, even when empty.
        QBPOSSetVal(DepartmentQuery.ListID, pListID)

        QBPOSSetVal(DepartmentQuery.ORDepartmentCodeFilters.DepartmentCodeFilter.DepartmentCode, pCode)


        iteratorSupportedBol = False

        ' Paging needs the global IterationSupportedBol, pUseIteration and a positive
        ' pIterationMax all together; any one of them turns it off.
        iteratorSupportedBol = IterationSupportedBol
        If pUseIteration = False Then iteratorSupportedBol = False
        If pIterationMax <= 0 Then iteratorSupportedBol = False

        'set the iterator if we have more to do
        If iteratorSupportedBol Then

            ' DoEvents lets the form register a stop request; a set bStop is cleared, retB becomes
            ' 2 and the query returns False.
            Application.DoEvents()

            If bStop Then
                bStop = False
                retB = 2
                Return Nothing
            End If

            ' If Ern is non-zero after requesting an iterator start, paging is turned off and a
            ' single unpaged request is sent; otherwise pIterationMax becomes the page size.
            Ern = 0 : DepartmentQuery.iterator.SetValue(ENiterator.itStart) : If Not Ern = 0 Then iteratorSupportedBol = False

            If Ern = 0 Then
                'set the Max element user wants. If the User wants is less than the QB supports then QB delivers them the number they want.
                DepartmentQuery.MaxReturned.SetValue(pIterationMax)
            Else
                iteratorSupportedBol = False
            End If

        End If

        'so it never comes out the same
        iterator = ""

        'X = 1 is the default before the 1st get the while should never stop the 1st time..In QB POS Generall you only get something back ever iteration fro Everythign else 10 times = the user wanted.. 
        X = 1
        ' X starts at 1 so the first request is always sent, and C counts departments across all
        ' pages.
        C = 0
        Do While X <> 0

            ResponseMsgSetD = Nothing
            fnDebug("QBPOSTrace Request " & vbTab & RequestMsgSetD.ToXMLString, 39, False, True, True)
            ' Only the first response of each reply is read, which matches the single request in
            ' the set.
            ResponseMsgSetD = QBPOSSessionManager.DoRequests(RequestMsgSetD)
            Response = ResponseMsgSetD.ResponseList.GetAt(0)
            fnDebug("QBPOSTrace Response " & vbTab & Response.StatusCode & " " & Response.StatusMessage, 39, False, True, True)

            'Store the code returned from processing a request
            StatusCode = Response.StatusCode
            StatusMessage = Response.StatusMessage
            StatusSeverity = Response.StatusSeverity
            Msg = Response.Type.GetAsString() & " Status: Code = " & StatusCode & ", Message = " & StatusMessage & ", Severity = " & StatusSeverity & vbCrLf

            DepartmentRetList = Response.Detail
            ResponseType = Response.Type.GetValue()

            If iteratorSupportedBol Then

                iterator = Response.iteratorID
                ' While paging, the loop keeps going until the remaining count reaches 0. For
                ' example, 250 departments at 100 per page give remaining counts of 150, 50 and
                ' then 0, which is three requests.
                X = Response.iteratorRemainingCount

            End If


            ' An error status returns False even if earlier pages already set pOutObj, pOutListID
            ' and pCol.
            If StatusCode > 0 Then Return Nothing


            ' A response with no detail ends the loop, and the result then depends on whether
            ' earlier pages returned anything.
            If DepartmentRetList Is Nothing Then
                Exit Do
            End If

            'get count in this response block
            CntAr = DepartmentRetList.Count

            'setup the item array for QBPOS to respond to
            For ndx3a = 0 To CntAr - 1
                ' Each department overwrites pOutObj and pOutListID, so they end up holding the
                ' last one returned, while pCol collects every department when pDoCol is set.
                C = C + 1
                DepartmentRet = DepartmentRetList.GetAt(ndx3a)
                pOutObj = DepartmentRet
                RetVal = True
                pOutListID = DepartmentRet.ListID.GetValue
                If pDoCol = True Then Call pCol.Add(DepartmentRet)
            Next ndx3a


            If iteratorSupportedBol Then

                Application.DoEvents()

                If bStop Then
                    bStop = False
                    retB = 2
                    Return Nothing
                End If

                iterator = Response.iteratorID
                X = Response.iteratorRemainingCount

                ' Each following page is a fresh request that continues the same iterator ID with
                ' the same page size, and it is set to continue on error.
                RequestMsgSetD.ClearRequests()  'we need to Clearing before we add another request even if it is the same
                RequestMsgSetD.Attributes.OnError = ENRqOnError.roeContinue
                DepartmentQuery = RequestMsgSetD.AppendDepartmentQueryRq()

                DepartmentQuery.iterator.SetValue(ENiterator.itContinue)
                DepartmentQuery.iteratorID.SetValue(iterator)
                DepartmentQuery.MaxReturned.SetValue(pIterationMax)

            Else
                ' Without paging, exactly one request is made.
                Exit Do
            End If

        Loop

        fnDebug("QB POS Department Query Sub Exit " & RetVal)

        ' RetVal is True only when at least one department was read.
        QBPOSDepartmentQuerySub = RetVal

        Exit Function

ErrorHandler:

        ' Errors are shown in a dialog, and the function returns its default False because no
        ' result is assigned on this path.
        Ern = Err.Number
        Erd = Err.Description
        Msg = "QB POS Department Query Sub Err=" & Ern & " " & Erd
        If MyTesting Then Stop : Resume
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

    End Function


    Function TrnsShippingLineAddSub(pObj As Object, pCust As Object, Optional pDate As Object = "", Optional pItem As Object = "", Optional pQty As Object = "", Optional pPrice As Object = "", Optional pAmt As Object = "", Optional pDesc As Object = "", Optional pDoTax As Object = True, Optional pPending As Object = "", Optional pShipMethod As Object = "", Optional pTemplate As Object = "", Optional pRep As Object = "", Optional pClass As Object = "", Optional pClassListID As Object = "", Optional pLineClass As Object = "", Optional pLineClassListID As Object = "", Optional pServiceDate As Object = "", Optional pGroup As Object = False, Optional pAccnt As Object = "") As Boolean
        ' Ignores all of its arguments and always returns True.
        Return True
    End Function


End Module
