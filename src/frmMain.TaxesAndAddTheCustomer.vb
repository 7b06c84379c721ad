#Region "Imports"
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Scripting
Imports Interop.qbposfc4
Imports System.Reflection
Imports System.Web
Imports org.phprpc.client
Imports System.Data.OleDb
Imports ADODB
#End Region ' Imports

Partial Class frmMain
    Inherits System.Windows.Forms.Form
#Disable Warning BC42105 ' Function doesn't return a value on all code paths. Are you missing a 'Return' statement?
#Disable Warning BC42105 ' Function doesn't return a value on all code paths. Are you missing a 'Return' statement?
#Disable Warning BC42105 ' Function doesn't return a value on all code paths. Are you missing a 'Return' statement?
#Disable Warning BC42105 ' Function doesn't return a value on all code paths. Are you missing a 'Return' statement?

    Public optCustLastAndFirst As List(Of RadioButton)

    ''' <summary>
    ''' Returns True only by reaching BypassUsingTax; every GoTo ExitFunction leaves it False. Tax
    ''' amounts accumulate into the shared dTotalTaxSetIn4Line, which this function never resets, so
    ''' it adds to whatever total an earlier step left there.
    ''' </summary>
    Private Function DoTaxes(Optional ByRef pOutReason As String = "") As Boolean
        Dim dTxWhere As Double, ndx As Int32, ndx2 As Int32, strTaxable As String, lhTaxAccntName As String
        Dim s16 As Integer
        Dim myItemName As String, ItemDesc As String, sSolditem As String, ItemQty As String, ItemPrice As String
        Dim ItemTaxCode As String, ItemSalesTaxAmt As String, TaxLineID As String, EditSeq As String
        Dim CommentLine As String
        Dim chTaxGrp As String, TaxName As String, SalesTaxName As String
        Dim iSTNdx As Int16
        Dim sTWAmt As String
        Dim sTmpTaxAmt As String

        ' Clears the shared prompt answer so the vbCancel check further down sees only answers
        ' given during this call.
        CommonM.retB = 0
        pOutReason = ""

        CommonM.fnDebug("Do Taxes Entered use Cust Tax Category=" & Taxes.useCustTaxCategory & " Use Tax Category=" & Taxes.UseTaxCategory)

        Dim sTmp As String, sTmp2 As String, sTmp3 As String, sTmp4 As String
        bGoodAll = True
        ' Fetches the order amount. Val then takes only the leading numeric text, so "12.50x"
        ' becomes 12.5 and non-numeric text becomes 0 rather than raising an error.
        CommonHeadingsM.GetIfThere(CommonM.TheAmt, CommonHeadingsM.TheNdxAR, CommonHeadingsM.pgmFAmt, CommonM.Flds, False, 0, True, False, True)
        CommonM.TheAmt = CommonM.GetAmt(CommonHeadingsM.pgmFAmt)
        CommonM.TheAmtDbl = CDbl(Val(CommonM.TheAmt))
        ' For osCommerce the three tax fields are not read, so the total is only the carried-over
        ' value before the exchange-rate step.
        If CartProfile = "osCommerce" Then
        Else
            'This is not used for osCommerce
            CommonHeadingsM.GetIfThere(QBPOSCommon.AmtStr, CommonHeadingsM.TheNdxAR, CommonHeadingsM.pgmFAmt, CommonM.Flds, False, 0, True, False, True)
            QBPOSCommon.AmtStr = CommonM.GetAmt(CommonHeadingsM.pgmFAmt)

            '9/10/03 Air water etc are referenced by the tax 1 as set up. These taxes are ignored for goods-on-line
            CommonHeadingsM.GetFldIfThere(sTmp, CommonHeadingsM.pgmFSalesTax)
            sTmp = CommonM.GetAmt(CommonHeadingsM.pgmFSalesTax)
            ' bGoodAll is cleared by any of the three fields' FixVal checks. The check at the
            ' validation step below relies on that flag.
            dTotalTaxSetIn4Line += CommonM.FixVal(sTmp, bGood)
            If Not bGood Then bGoodAll = False

            CommonHeadingsM.GetFldIfThere(sTmp2, CommonHeadingsM.pgmFSalesTax2)
            sTmp2 = CommonM.GetAmt(CommonHeadingsM.pgmFSalesTax2)
            dTotalTaxSetIn4Line += CommonM.FixVal(sTmp2, bGood, False)
            If Not bGood Then bGoodAll = False

            CommonHeadingsM.GetFldIfThere(sTmp3, CommonHeadingsM.pgmFSalesTax3)
            sTmp3 = CommonM.GetAmt(CommonHeadingsM.pgmFSalesTax3)
            dTotalTaxSetIn4Line += CommonM.FixVal(sTmp3, bGood)
            If Not bGood Then bGoodAll = False
            ' A failed numeric check shows the prompt, then always leaves with False, whatever the
            ' user answers.
            If Not bGoodAll Then
                pOutReason = "Invalid sales Tax - not numeric, rec#=" & CommonM.InCnt
                ErrorLogHandling.DoErrorsNoReturn(pOutReason, "ERROR" & vbTab & CommonM.InCntWorkingOn & vbTab & pOutReason, "Click YES to continue, NO to terminate", vbYesNo, vbNo, False, False, True, vbOK)
                GoTo ExitFunction
            End If
        End If

        ' Converts to base currency. Example: taxes 3.00 + 1.50 + 0 with a rate of 1.2 give 4.50 ×
        ' 1.2 = 5.40.
        dTotalTaxSetIn4Line = dTotalTaxSetIn4Line * ThisXRateToBaseDbl

        ' The exclusion check runs only for a ChannelAdvisors order that has a marketplace, with
        ' the ignore option ticked and non-blank ignore text.
        If CartProfile = "ChannelAdvisors" Then
            If CommonM.TheMarketPlace <> "" Then
                If FormCartDefaults.chkCAMarketPlaceIgnoreTaxFor.Checked Then
                    If Trim(FormCartDefaults.txtCAMarketPlaceIgnoreTax.Text) <> "" Then
                        If Taxes.IsTaxExcluded(pOutReason) Then
                        End If
                    End If
                End If
            End If
        End If

        CommonM.D = Taxes.GetTaxAmt

        ' The converted tax goes into the tender total before any choice about posting it as a
        ' line, so the tender includes tax in every branch.
        TotalTransTenderAmt += dTotalTaxSetIn4Line

        sTmp2 = "B"
        SetTaxStuff(sTmp2)
        CommonM.WhereAT = "DTB - before sales tax"
        If dTotalTaxSetIn4Line > 0 Then
            ' Snapshots the tax options into shared flags that other code reads.
            CommonM.B = FormSettings.chkQBOEUseTaxItems(ThisCompanyNdx).Checked
            CommonM.B1 = FormSettings.optTaxLetQBCalculateCheckWarning.Checked
            CommonM.B2 = FormSettings.optTaxLetQBCalculate.Checked
            ' When the point-of-sale system is set to calculate tax itself, no tax line is posted
            ' and the function still returns True.
            If FormSettings.optTaxLetQBCalculate.Checked OrElse FormSettings.optTaxLetQBCalculateCheckWarning.Checked OrElse FormSettings.optTaxLetQBCalculateCheckWarning.Checked Then
                GoTo BypassUsingTax
            End If
            ' Posts the tax as its own item line, rounded to cents (5.404 becomes 5.40). Zeroing
            ' the total afterward keeps a later step from posting it twice.
            If FormSettings.chkTaxIsItem.Checked Then
                ThisItemListID = TheItemTaxListID
                If Not LineAdd(useCustNm, , FormSettings.cboTaxCategory.Text, , , Math.Round(dTotalTaxSetIn4Line, 2), TheItemTaxDesc, , , Template, Associate, UseClass, , mMarkPending, bTaxIsGroup, , , , ARAccnt, , , TheItemTaxListID, , pOutReason) Then GoTo ExitFunction
                iAddedLines += 1
                dTotalTaxSetIn4Line = 0
            Else
                'not tax is Item
            End If
        ElseIf dTotalTaxSetIn4Line > 0 AndAlso PaySalesTax < 0 Then
            pOutReason = "Tax collected (" & dTotalTaxSetIn4Line & ") in Order but no sales tax setup in QuickBooks Point Of Sale®, rec#=" & CommonM.InCnt - 1
            ErrorLogHandling.DoErrorsNoReturn(pOutReason, "WARNING" & vbTab & CommonM.InCntWorkingOn & vbTab & pOutReason, "Click YES to continue, NO to terminate, Cancel to STOP ", vbYesNoCancel, vbNo, False, False, True, vbOK)
            If CommonM.retB = vbCancel Then GoTo ExitFunction
        ElseIf dTotalTaxSetIn4Line = 0 Then
            Taxes.useCustTaxCategory = FormSettings.cboNonTaxItem.Text
            Taxes.UseTaxCategory = FormSettings.cboNonTaxItem.Text
            QBPOSCommon.CustTaxCategory = FormSettings.cboNonTaxItem.Text

        End If

BypassUsingTax:
        DoTaxes = True

ExitFunction:
        ' Runs on both the success and failure paths, logging the result, the reason and the
        ' remaining total.
        CommonM.fnDebug("Do Taxes Exit " & DoTaxes & " " & pOutReason & " d Total Taxes=" & dTotalTaxSetIn4Line & " PayTax=" & CInt(PaySalesTax))
    End Function

    ''' <summary>
    ''' Ignores its argument and always reports success.
    ''' </summary>
    Function DoSubTotal(ByVal sDiscPCHold) As Boolean
        DoSubTotal = True
    End Function

    ''' <summary>
    ''' The name comes from pLName/pFName, or else from useCustLastNm, or else is split from
    ''' useCustNm. Duplicate names count as success; other failures prompt to retry, skip or stop.
    ''' Runtime errors go to problem, which returns False unless success was already set.
    ''' </summary>
    Public Function AddTheCustomer(Optional ByRef pLName As String = "", Optional pFName As String = "", Optional ByRef pWhere As String = "A", Optional ByRef pOutReason As String = "") As Boolean
        Dim s As String, sFN As String
        Dim ndx As Int16, cNdx As Int16, sNdx As Int16, ndx2 As Int16, ndx3 As Int16, sTmp As String
        Dim startOfFN As Integer

        On Error GoTo problem
        Dim sTName As String, TName As String
        sTName = useCustLastNm
        If pLName <> "" Then sTName = pLName
        If pFName <> "" Then sFN = pFName


        CommonM.fnDebug("Add The Customer Entered " & sTName & "/" & sFN & "//" & useCustNm)
        CommonM.WhereAT = "ATC - b4 add cust "

        If CommonM.MyTesting Then
        End If
        ' A last name alone is split. "Smith, John" loses all spaces ("Smith,John") and gives last
        ' "Smith", first "John". "John A Smith" gives last "Smith", first "John A".
        If sTName <> "" AndAlso sFN = "" Then
            TName = Replace(Replace(Replace(sTName, "    ", " "), "   ", " "), "  ", " ")
            If TName.Contains(",") Then
                sAR = Split(Replace(TName, " ", ""), ",")
                If sAR.Length > 1 Then
                    sTName = sAR(0)
                    sAR(0) = ""
                    ' Join adds a space after the emptied first slot; Trim removes it.
                    sFN = Join(sAR).Trim
                End If
            Else
                sAR = Split(TName, " ")  ' since no comma see if can split it
                If sAR.Length > 1 Then
                    sTName = sAR(sAR.Length - 1)
                    sAR(sAR.Length - 1) = ""
                    sFN = Trim(Join(sAR))
                End If
            End If
        End If

        ' For a customer type, only a debug note is written, and only when chkAddMethods is
        ' ticked.
        If CustType <> "" Then
            TName = UCase(CustType)
            ndx = CustomerTypeCollection.Count
            If Me.chkAddMethods.Checked Then
                CommonM.fnDebug("Stop here to try an QBPOSCommonLib call to add to customer type table.  Keep trying this until success")
            End If
        End If

        'sTName = "" is true when customer name field is a combined name (typical in csv file) so this "tries" to break up the paid name maybe to first name + last name
        If (sTName = "" AndAlso sFN = "") AndAlso optCustLastAndFirst(ThisStoreNdx).Checked Then
            TName = Trim(Replace(Replace(useCustNm, "   ", " "), "  ", " ")) 'trim spaces off front and end
            s = ""
            If Not MakeCustomerFirstLastName(TName, sFN, sTName, s) Then
ProblemOnFix:
                'problem terminating - no longer do this.  leave the name as them all in one field
            End If


SkipFix:
            ' A name still blank here is refused. Cancel also stops the run and resets the
            ' controls. Every answer returns False.
            If sTName = "" AndAlso sFN = "" Then
                CommonM.Msg = "Cannot add a blank customer name"
                ErrorLogHandling.DoErrorsNoReturnStd(CommonM.Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", vbYesNoCancel, vbNo, False, False, True, vbOK)
                If retB = vbCancel Then
                    Me.lblMsg.Text = "Operation Stopped (ATC9391A)"
                    SetCtls(True)
                End If
                pOutReason = Me.lblMsg.Text
                GoTo ExitFunction
            End If
        End If

        Dim sCustDefaultType As String, sStrReason As String, sTmpDue As String, sTmpBal As String

        sCustDefaultType = ""
        CommonM.B = FormSettings.chkDontSetCustomerTaxCodeIfTaxAmt.Checked
        sTmpDue = ""
        sTmpBal = ""

        ' Rounding first means a tax of 0.004 counts as 0.
        CommonM.D = Math.Round(Taxes.GetTaxAmt, 2)

        ' With the first new-customer tax option set, both defaults stay empty. Otherwise they
        ' hold the text "True" or "False" from the Boolean results.
        If FormSettings.optTaxesNewCust(0).Checked Then
            'do nothing
        Else
            If CommonM.D > 0 Then
                sCustDefaultType = CBool(True)
            Else
                sCustDefaultType = CBool(False)
            End If
            sTmpDue = (CommonM.D <> 0)
        End If

        'Be careful - on different computer source can change if not setup
CustAdd:
        ' CustAdd is also the target of the retry answer below, so a failed add can be repeated
        ' any number of times.
        If QBPOSCommon.CustomerAddSubComHdr(sTName, sFN, , CustomerNewName, TheCustomerListID, , CustomerRet, False, sCustDefaultType, "", "", "", sTmpDue, pOutReason) Then ' see if solves runtime err 424 here
            CommonM.WhereAT = "ATC - aft add cust 123"
            ' Keeps the in-memory customer list and arrays in step with the newly added record.
            CustomerCollection.Add(QBPOSCommon.CustomerRet)

            '8/19/05 - make new customer appear in CboAR (this is not used since we have QBPOS 5.2 with customerCollection. Only adding this way for old progra version qbpos 5.1.7

            QBPOSCommon.CheckCustomerBounds(False, 500, 100, QBPOSCommon.cNdx + 10)

            '7/8/11 should do this so logic is referred to it in future.  new feature in QuickBooks 2011 see if solves problem of not adding new customer when 2011 runs on SBS 2008 
            'NOTE - if checking something like this for an orderID you normally get it from array field, cart type, and ordernbr.  see CheckOrderBounds. And you get the ndx here or elsewhere so that the order array can be loaded.
            'In uses cases like this you are validating that a particular indx or other property is in your array and therefore cat refer to the array properties

            QBPOSCommon.CopyCustomerObjToAR(QBPOSCommon.CustomerRet, True, True)
            QBPOSSetVal(QBPOSCommon.CustomerRet.TaxCategory, Taxes.useCustTaxCategory)
            ThisCustomerListID = QBPOSCommon.CustomerRet.ListID.GetValue

            CommonM.WhereAT = "ATC - b4 add custom custom flds 04 27 06"
            'put the custom fields in BUT we dont have listid yet since it is an add - does not give you the listId in the customer set created in QBPOSCommon.CustomerAda
            'so we have to use CQFB to get the listid and ONLY succeed here so we can update the row with the custom fields.  In other words customfldsAR(....HasCustom) should be false for success because all
            'we updated was the field from the array.

            If Len(QBPOSCommon.ListID) = 0 Then
                ErrorLogHandling.WriteErr("Listid is blank", True)
                pOutReason = "Listid is blank"
                GoTo ExitFunction
            End If
            ' The loop runs to UBound - 1, so the last slot of the name array is never visited.
            ' Pairs with an empty name or value are skipped.
            For ndx = 0 To CShort(UBound(CustomFldNames4CustomersCboAR) - 1)
                If Len(QBPOSCommon.CustomFldNames4CustomersCboAR(ndx)) > 0 AndAlso Len(CustomFldValues4CustomersCboAR(ndx)) > 0 Then
                    If Len(QBPOSCommon.ListID) = 0 Then
                        Msg = "Pgm err Add The Customer requireslListId " & CommonM.InCnt - 1
                        pOutReason = Msg
                        ErrorLogHandling.DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & CommonM.Msg, "Click YES to continue, NO to terminate", vbYesNo, vbNo, False, False, True, vbOK)
                    Else
                        ' On success, the cached value for this customer is updated as well, but
                        ' only when ThisCustomerNdx is a valid index (not -1).
                        If Not QBPOSCommon.DataExtModSub(QBPOSCommon.CustomFldNames4CustomersCboAR(ndx), QBPOSCommon.CustomFldValues4CustomersCboAR(ndx), QBPOSCommon.ListID, 1, CType(5, ENListDataExtType), "0", "") Then
                            'a problem done in sub and a DoErrors may be thrown
                        Else  ' do this to make cached version of database in memory in sync to reuse data
                            'this code added 12 26pm 9/29/10 to allow retrieval of custom fields without filtering out stored in db
                            If ThisCustomerNdx > -1 Then
                                CustomerCustomFldValuesAR(ndx, ThisCustomerNdx) = CustomFldValues4CustomersCboAR(ndx)
                            End If
                        End If
                    End If
                End If
            Next

            ' Fills TheName only when it is blank, so an existing order name is kept.
            If TheName = "" Then TheName = sTName  ' 8/11/07 - needed for the order that way on get uncommitted order info the DoTaxes will work when sTName is true

            '8/19/05 Not useing custom field table anymore for add cust so skip it
            ErrorLogHandling.WriteLog("INFO" & vbTab & CommonM.InCntWorkingOn & vbTab & TheRefNo & vbTab & sTName & vbTab & "Customer Added" & vbTab & "Listid=" & vbTab & CustomerListIDAR(QBPOSCommon.cNdx - 1))

' The duplicate branch jumps back here and then continues to the success assignment after the If
' block.
Custom2:

Set1:
        ElseIf retB = vbCancel Then
            GoTo ExitFunction
        ElseIf CustomerNewName = "" Then
        ElseIf StatusCode = 3100 AndAlso (InStr(LCase(StatusMessage), "already in use") > 0) OrElse (InStr(StatusMessage, "already exists. QuickBooks message:") > 0) Then
            Me.lblMsg.Text = "Customer already exists - not added again"
            pOutReason = "Customer alredy exists"
            AddTheCustomer = True

            GoTo Custom2
        Else
            Msg = "Failure to add customer " & vbNewLine & Msg
            ' From "... Enumerated value Xyz not found", sNdx lands just after the prefix, ndx3 at
            ' " not found", and Mid extracts "Xyz".
            If QBPOSCommon.StatusMessage.StartsWith("Node TaxCategory") Then
                ' If you use QuickBooks Point of Sale, look to see if you can add the listed tax location if necessary
                sNdx = InStr(QBPOSCommon.StatusMessage, "Enumerated value ")
                If sNdx > 0 Then
                    sNdx = sNdx + Len("Enumerated value ")
                    ndx3 = InStr(sNdx, QBPOSCommon.StatusMessage, " not found")
                    If ndx3 > 0 Then
                        sTmp = Mid(QBPOSCommon.StatusMessage, sNdx, ndx3 - sNdx).Trim
                        If Not aaaBase.bClipBoardDisabled Then
                            ' Clipboard errors are caught locally. The first failure sets
                            ' bClipBoardDisabled, so later failures skip the clipboard.
                            On Error Resume Next
                            System.Windows.Forms.Clipboard.Clear()
                            System.Windows.Forms.Clipboard.SetText(sTmp)
                            CommonM.Ern = Err.Number
                            CommonM.Erd = Err.Description
                            If CommonM.Ern Then
                                aaaBase.bClipBoardDisabled = True
                            Else
                                Msg = Msg & vbNewLine & "You can paste the tax location (" & sTmp & ") into QBPOS tax location"
                            End If
                            ' Restores the function's error handler after the local clipboard
                            ' handling.
                            On Error GoTo problem
                            Msg = Msg & vbNewLine & vbNewLine & "Program may need to be restarted after tax location hasd been added "
                        End If
                    End If
                End If
            End If


            ' A default of -99 is passed, which matches none of the answers tested below.
            ErrorLogHandling.DoErrorsNoReturnStd(Msg, "ERROR", "Click YES to attempt Retry, NO to Skip adding customer, Cancel to STOP importing ", vbYesNoCancel, CType(-99, MsgBoxResult), False, False, True, vbOK)
            ' Skipping returns False and records the reason, so the caller can tell a skip from a
            ' stop.
            If retB = vbNo Then
                pOutReason = "User Skipped"
                GoTo ExitFunction
            End If

            If retB = vbCancel Then
                Me.lblMsg.Text = "Operation Terminated (333)"
                SetCtls(True)
                pOutReason = Me.lblMsg.Text
            ElseIf retB = vbYes Then
                GoTo CustAdd
            End If
            ' Cancel, or any answer other than Yes, leaves with False.
            GoTo ExitFunction

        End If

        AddTheCustomer = True

ExitFunction:
        CommonM.fnDebug("Add the customer exit " & AddTheCustomer & " " & pOutReason)
        Exit Function
' Error handler: it logs the error with the WhereAT marker, which shows the last step reached.
problem:
        CommonM.Ern = Err.Number
        CommonM.Erd = Err.Description
        CommonM.Msg = "Add The Customer Err=" & CommonM.Ern & " " & CommonM.Erd & " " & CommonM.WhereAT
        ' In testing mode, Stop breaks into the debugger and Resume re-runs the failing statement.
        If CommonM.MyTesting Then
            Stop
            Resume
        End If
        ' Writes the last request XML to the debug log when there is one, to help find the failing
        ' call.
        If Not QBPOSCommon.RequestMsgSet Is Nothing Then
            CommonM.fnDebug(QBPOSCommon.RequestMsgSet.ToXMLString)
        Else
            CommonM.fnDebug("Add the Customer - Request Msg Set is nothing")
        End If
        pOutReason = Msg
        ErrorLogHandling.DoErrorsNoReturn(Msg, "INFO" & vbTab & CommonM.InCntWorkingOn & vbTab & vbTab & CommonM.Msg, "Click YES to continue, NO to terminate", vbYesNo, vbNo, False, False, True, vbOK)
        ' Resume clears the error and leaves through ExitFunction. The result is whatever was set
        ' before the error, normally False.
        Resume ExitFunction
    End Function


End Class
#Enable Warning BC42105 ' Function doesn't return a value on all code paths. Are you missing a 'Return' statement?
#Enable Warning BC42105 ' Function doesn't return a value on all code paths. Are you missing a 'Return' statement?
#Enable Warning BC42105 ' Function doesn't return a value on all code paths. Are you missing a 'Return' statement?
#Enable Warning BC42105 ' Function doesn't return a value on all code paths. Are you missing a 'Return' statement?
