Option Strict Off
Option Explicit On

Imports Interop
Imports Microsoft.VisualBasic.Compatibility

Partial Module QBPOSCommon

#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
    ''' <summary>
    ''' Walks every response in the set and passes each one that has status 0, a non-null Detail and
    ''' the company-query response type to ParseCompanyRet, along with Country. Responses with a
    ''' nonzero status are only logged, and any other response type is ignored. If the set or its
    ''' list is Nothing, it returns silently and no module state changes.
    ''' </summary>
    Public Sub ParseCompanyQueryRs(ByVal ResponseMsgSet As qbposfc4.IMsgSetResponse, ByVal Country As String)
        ' Any runtime error in this sub jumps to Err_Renamed, including errors raised inside
        ' ParseCompanyRet that its own Try does not catch.
        On Error GoTo Err_Renamed
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
        Dim I As Integer
        Dim WidthMsg As String

        WidthMsg = "Parse Company QueryRs Entered "

        fnDebug(WidthMsg)
        If (ResponseMsgSet Is Nothing) Then
            Exit Sub
        End If

        ResponseList = ResponseMsgSet.ResponseList
        If ResponseList Is Nothing Then
            Exit Sub
        End If

        'if we sent only 1 request, there should be only 1 response in the list,
        'this assumes only 1 request was sent
        For I = 0 To ResponseList.Count - 1 Step 1
            ' Response, ResponseType and CompanyRet are module fields, so after the loop they hold
            ' the values from the last response examined, not a copy per iteration.
            Response = ResponseList.GetAt(I)
            WidthMsg = "QBPOSTrace Response " & vbTab & CStr(Response.StatusCode) & " " & Response.StatusMessage
            fnDebug(WidthMsg, 39)

            'check the response.status code. 0 is good
            If (Response.StatusCode <> 0) Then
                'can do error checking here with the status message, but this is not necessary now
            Else
                If (Not Response.Detail Is Nothing) Then
                    ResponseType = Response.Type.GetValue
                    If ResponseType = qbposfc4.ENResponseType.rtCompanyQueryRs Then
                        ' Storing the detail in the module field matters because the tax-record
                        ' section of ParseCompanyRet reads CompanyRet directly rather than its
                        ' parameter.
                        CompanyRet = (Response.Detail)
                        ParseCompanyRet(CompanyRet, Country)
                    End If
                End If
            End If
        Next
        Exit Sub

' Keeps the error number and text in Ern and Erd and builds Msg from them, so the same text
' reaches both the debugger path and CloseWmsg.
Err_Renamed:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Parse Company Query Sub Err=" & Ern & " " & Erd
        ' When MyTesting is on, Stop breaks into the debugger and Resume retries the failing
        ' statement, so CloseWmsg is reached only when testing is off.
        If MyTesting = True Then
            Stop
            Resume
        End If
        CloseWmsg(Msg)
    End Sub

    ''' <summary>
    ''' Copies the company details into module fields in this order: file name, company name, sample
    ''' flag, address, data extensions, then tax records and their default tax codes. pOutReason is
    ''' cleared on entry and set to the error text only when an exception is caught.
    ''' ParseCompanyQueryRs does not pass it, so that caller never sees the reason.
    ''' </summary>
    Private Sub ParseCompanyRet(ByVal pCompanyRet As qbposfc4.ICompanyRet, ByVal pCountry As String, Optional ByRef pOutReason As String = "")

        Call InitEnumsM()

        Dim FirstValSAR As Integer = 0
        Dim CurrValSAR As Integer = 0
        Dim I As Integer = 0
        Dim Name As String = ""
        Dim GroupName As String = ""
        Dim POSTaxCode As String = ""
        Dim POSTaxcodeListID As String = ""
        Dim QBTaxGroup As String = ""
        Dim QBTaxReg As String = ""
        pOutReason = ""
        Dim WidthMsg As String
        Try

            WidthMsg = "Parse Company Ret Entered "

            fnDebug(WidthMsg)
            ' WhereAT is set to a stage label before each section, so the last label written shows
            ' how far parsing got.
            WhereAT = "PCR, Enter "
            ' An early exit here skips the exit trace at the bottom, as the later early exits also
            ' do.
            If pCompanyRet Is Nothing Then Exit Sub

            Call QBPOSGetVal(pCompanyRet.QuickBooksCompanyFile, QBFinCompanyFileNameCurr)

            ' A missing company name is treated as critical. The message is shown on
            ' frmMain.lblMsg and through DoErrorsNoReturn, and the sub then returns, so no sample
            ' flag, address or tax data is read.
            If Not pCompanyRet.CompanyName Is Nothing Then
                QBCompanyName = pCompanyRet.CompanyName.GetValue
                FirstValSAR = FirstValSAR
            Else
                Msg = "The QBPOS Company Name was not returned by QBPOS. This is likely to be a QBPOS problem " & vbCrLf & "that may resolve itself by restarting this program. You may want to hit No and restart the program."

                frmMain.lblMsg.Text = Msg

                Call DoErrorsNoReturn(Msg, "CRITICAL" & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton1, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
                Exit Sub
            End If


            ' When the flag is not returned, IsSampleCompany keeps whatever value it already had.
            If Not pCompanyRet.IsSampleCompany Is Nothing Then
                IsSampleCompany = pCompanyRet.IsSampleCompany.GetValue
            End If


            WhereAT = "PCR, Before Cust ar"

            WhereAT = "PCR, Addr "
            If Not pCompanyRet.Address Is Nothing Then
                Call QBPOSGetVal(pCompanyRet.Address.Street, CompanyAddr1)
                Call QBPOSGetVal(pCompanyRet.Address.CityStateZIP, CompanyCity)
                ' For example, "Springfield, IL 62704" splits into "Springfield" and " IL 62704",
                ' and CompanyCity becomes "Springfield". The guard leaves CompanyCity unchanged if
                ' the split yields no elements.
                sAR = Split(CompanyCity, ",")
                sarCnt = UBound(sAR)
                If Not (sarCnt < 0) Then CompanyCity = sAR(0)
            End If

            WhereAT = "PCR, Data Ext "
            ' Each data-extension entry is read into the locals dxn, dxt and dxv only. Nothing is
            ' kept once the loop moves on.
            If Not pCompanyRet.DataExtRetList Is Nothing Then
                Dim dxr As qbposfc4.IDataExtRet
                Dim dxn As String
                Dim dxv As String
                Dim dxt As qbposfc4.ENDataExtType

                For iDx As Integer = 0 To pCompanyRet.DataExtRetList.Count - 1
                    dxr = pCompanyRet.DataExtRetList.GetAt(iDx)
                    If Not dxr.OwnerID Is Nothing Then
                        dxn = dxr.OwnerID.GetValue()
                    End If
                    dxn = dxr.DataExtName.GetValue()
                    dxt = dxr.DataExtType.GetValue()
                    Call QBPOSGetVal(dxr.DataExtValue, dxv)
                Next

            End If


            ' Each tax record can replace the default tax codes, so when several records qualify
            ' the last one in the list wins.
            If Not CompanyRet.TaxRecordList Is Nothing Then
                For iDx As Integer = 0 To CompanyRet.TaxRecordList.Count - 1

                    Dim TaxRecord As qbposfc4.ITaxRecord

                    TaxRecord = CompanyRet.TaxRecordList.GetAt(iDx)

                    ' Name, GroupName, POSTaxCode and D are shared with the rate loop below, which
                    ' overwrites them. The default-code decision must therefore happen before that
                    ' loop runs.
                    Name = TaxRecord.TaxCategoryListID.GetValue
                    GroupName = TaxRecord.TaxCategory.GetValue
                    Call QBPOSGetVal(TaxRecord.POSTaxCode, POSTaxCode)
                    Call QBPOSGetVal(TaxRecord.POSTaxCodeListID, POSTaxcodeListID)
                    Call QBPOSGetVal(TaxRecord.TaxPercent, D)
                    ' For example, code "Tax" with percent 0.0 becomes
                    ' DefaultNonTaxableSalesTaxCode, while "Tax" with 8.25 becomes
                    ' DefaultTaxableSalesTaxCode. An empty code leaves both defaults at their
                    ' current values, which start as "Non" and "Local Sales Tax".
                    If POSTaxCode <> "" AndAlso D = 0.0 Then
                        DefaultNonTaxableSalesTaxCode = POSTaxCode
                    ElseIf POSTaxCode <> "" Then
                        DefaultTaxableSalesTaxCode = POSTaxCode
                    End If

                    ' Reads each rate's percent, name, agency, group and low/high range into D,
                    ' Name, GroupName, POSTaxCode, D1 and D2. Each rate overwrites the previous
                    ' one, and none of these values is stored elsewhere.
                    If Not TaxRecord.TaxRateList Is Nothing Then
                        For jDx As Integer = 0 To TaxRecord.TaxRateList.Count - 1
                            Dim TaxRate As qbposfc4.ITaxRate
                            TaxRate = TaxRecord.TaxRateList.GetAt(jDx)

                            D = TaxRate.TaxPercent.GetValue
                            Name = TaxRate.TaxRateName.GetValue
                            ' TaxRateagency is reached through late binding on CObj, which Option
                            ' Strict Off allows. It is resolved at run time, and a missing member
                            ' raises an exception that the Catch below handles.
                            GroupName = CObj(TaxRate).TaxRateagency.GetValue
                            POSTaxCode = TaxRate.QBTaxGroup.GetValue

                            D1 = TaxRate.TaxLowRange.GetValue
                            D2 = TaxRate.TaxHighRange.GetValue

                        Next
                    End If
                    FirstValSAR = FirstValSAR

                Next
            End If
        Catch ex As Exception
            ' Builds the reason from Err.Number and the exception message, adding the inner
            ' exception's message when there is one.
            pOutReason = "Parse Company Ret  Err=" & Err.Number & " " & ex.Message
            If Not ex.InnerException Is Nothing Then pOutReason = pOutReason & " " & ex.InnerException.Message

            If MyTesting Then Stop
            ' Shows the reason together with InCntWorkingOn and TheName, then passes it to
            ' CloseWmsg. Execution then continues to the exit trace.
            DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton1, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            CloseWmsg(pOutReason)

        End Try

        ' Reached after both a normal finish and a caught exception, but not after the early Exit
        ' Sub statements above.
        WidthMsg = "Parse Company Ret Exit"

        fnDebug(WidthMsg)
    End Sub


    Public DefaultDepartmentListID As String = ""
    Public DepartmentName As String = ""
    Public DepartmentCode As String = ""
    Public DepartmentListID As String = ""

    Public QBPOSXMLDesc1Ndx As Short = 0
    Public QBPOSXMLDesc2Ndx As Short = 0
    ''' <summary>
    ''' Separator string placed between parts of a connection description.
    ''' </summary>
    Public QBPOSConnStrDlm As String = " - "

    ''' <summary>
    ''' Declared with upper bound 20, so it holds 21 elements, indexes 0 to 20.
    ''' </summary>
    Public DescAR(20) As String
    Public MaxDataExtents As Integer = 20
    Public TheSRFromLookUp As qbposfc4.ISalesReceiptRet = Nothing

    Public QBPOSOpenConnString As String = ""

    Public ItemFindNameMaxLen As Short = 0
    ''' <summary>
    ''' Upper bound 8, so it holds nine values, indexes 0 to 8.
    ''' </summary>
    Public TenderDblAR(8) As Double
    Public ThisQBFileMaxMajSht As Short = 0
    Public ThisQBFileMaxMinSht As Short = 0
    Public Desc As String = ""
    Public Desc2 As String = ""

    Public ShipMethod As String = ""
    Public CustType As String = ""
    Private iRefCnt As Short = 0
    Private iRefMax As Short = 100
    Public UseCustomerType As String = ""
    Public TheCustomerListID As String = ""
    Public PaySalesTax As Short = 0
    Public bTaxIsGroup As Boolean = False
    ''' <summary>
    ''' These tax-code defaults apply until ParseCompanyRet replaces them. It only ever changes
    ''' DefaultTaxableSalesTaxCode and DefaultNonTaxableSalesTaxCode, never the name fields.
    ''' </summary>
    Public DefaultNonTaxableSalesTaxCodeName As String = "No Sales Tax"
    Public DefaultTaxableSalesTaxCode As String = "Local Sales Tax"
    Public DefaultNonTaxableSalesTaxCode As String = "Non"
    Public DefaultTaxableSalesTaxName As String = "Local Sales Tax"
    Public CustomerExemptTaxCategory As String = "Exempt"

    Public Email As String = ""
    Public bQBLineDEsNotSupported As Boolean = True


    Public City As String = ""
    Public State As String = ""
    Public PostalCode As String = ""
    Public CustomerNewName As String = ""
    Public CustomerFirstNameNew As String = ""

    Public Associate As String = ""
    Public Cashier As String = ""

    Public PromoCode As String = ""
    Public Cust1ListID As String = ""             'Customer List ID
    Public Cust1Name As String = ""


    Public Doing As String = ""
    Public cAppName As String = "VelmeLor"
    Public IterationSupportedBol As Boolean = True
    Public QBCompanyFileNameCurr As String = ""
    Public QBCompanyFileNameCurr2 As String = ""
    ''' <summary>
    ''' Set by ParseCompanyRet from the company's file field in the company query response.
    ''' </summary>
    Public QBFinCompanyFileNameCurr As String = ""
    ''' <summary>
    ''' Both Country and QBCountry start as the US constant declared at the top of the module.
    ''' </summary>
    Public Country As String = US
    Public QBCompFile As String = ""
    Public QBCountry As String = US
    Public bCanDoCC As Boolean = False
    Public bQBsupportLineDEs As Boolean = False
    Public IncludeRetElNOTSupported As Boolean = False
    Public UsePriceStr As String = ""
    Public AmtStr As String = ""

    ''' <summary>
    ''' Set by ParseCompanyRet only when the response includes the sample-company flag.
    ''' </summary>
    Public IsSampleCompany As Boolean = False
    Public IsPractice As Boolean = False

    Public ThisVendorListID As String = ""

    Public TheShippingItemListID As String = ""
    Public TheShippingItemDesc As String = ""

    Public TheItemTaxDesc As String = ""
    Public TheItemOtherDesc As String = ""
    Public TheItemAnotherDesc As String = ""
    Public TheItemDiscountDesc As String = ""
    Public TheItemLineDiscountDesc As String = ""


    Public ShippingItemXNdx As Integer = -29191

    ''' <summary>
    ''' Upper bound 1, so it holds two elements.
    ''' </summary>
    Public ItemNameIfListID(1) As String
    Public TheItemHandlingListID As String = ""
    Public TheItemFeesListID As String = ""
    Public TheItemDiscountListID As String = ""
    Public TheItemOtherListID As String = ""
    Public TheItemAnotherListId As String = ""
    Public TheItemDonationsListID As String = ""
    Public TheItemTaxListID As String = ""

    Public TheItemLineDiscountListID As String = ""

    Public ItemALUMaxLen As Short = 0
    Public ItemUPCMaxLen As Short = 0
    Public ItemDescMaxLen As Short = 0
    Public ItemNoMaxLen As Short = 0
    Public ItemFN As String = ""
    Public VendorCode                  As String = ""
    Public VendorListID                As String = ""
    Public ItemTitle As String = ""
    Public TheALU As String = ""
    Public ItemOption As String = ""
    Public TheSize As String = ""
    Public TheSizeOrginalB4Repl As String = ""
    Public TheAttribute As String = ""
    Public TheAttributeOrginalB4Repl As String = ""
    Public UseTheSizeForItemName As String = ""
    Public UseTheAttributeForItemName As String = ""
    Public UseTheSizeForItemSA As String = ""
    Public UseTheAttributeForItemSA As String = ""

    Public ItemListID         As String = ""
    Public ItemNo       As String = ""             'Item no
    Public ItemALU            As String = ""             'Item ALU
End Module
