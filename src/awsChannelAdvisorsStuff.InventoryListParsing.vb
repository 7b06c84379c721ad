Partial Module awsChannelAdvisorsStuff
    ''' <summary>
    ''' Fetches the sales channel's inventory item list over SOAP and turns each returned item into
    ''' a tab-separated product record stored against the matching exported SKU for the current
    ''' store. The request template is stripped of its SKU-list placeholder, sent through
    ''' XMLSoapDoRequest, and the response is loaded into DocMain, narrowed to one node in DocMain2,
    ''' and then split item by item into Doc_Renamed. Each item is read by plain string search for
    ''' its tags. The record is written into SKUsProductDataAR at row ThisStoreNdx and the SKU's
    ''' column, growing both module arrays together when needed. Status labels on both forms are
    ''' updated, failures are logged or prompted, and the user can cancel through bStop.
    ''' </summary>
    Private Const CAInventoryServiceCon As String = "InventoryService.asmx"

    Private Function GetCAInventoryListAndParseIntoProductDataArray(pXMLNotUsed As String, ByRef SKUsInThisFileAR() As String, ByRef SKUInThisFileNdx As Integer, ByRef Doc_Renamed As MSXML2.DOMDocument40, ByRef DocMain As MSXML2.DOMDocument40, ByRef DocMain2 As MSXML2.DOMDocument40, ByRef DocMain3 As MSXML2.DOMDocument40, ByRef DocMain4 As MSXML2.DOMDocument40, ByRef XMLNodeMain As MSXML2.IXMLDOMNode, ByRef XMLNode2 As MSXML2.IXMLDOMNode, ByRef XMLNode5 As MSXML2.IXMLDOMNode, ByRef MyXMLRequest As String, ByRef ExtraOne As Integer, ByRef LimitPtr As Integer, ByRef iSKUs As Integer, ByRef NoMore As Boolean, Optional ByRef poutreason As String = "") As Integer
        ' Static, so the debug response file numbers keep counting across calls instead of
        ' restarting at 0.
        Static ix As Integer
        Dim e As Integer = 0
        Dim i As Integer = 0
        Dim I99 As Short
        Dim SKUIsThis As String = ""
        Dim XMLChunk As String = ""
        Dim ExpectedResponse As String = ""
        Dim ItemChunk As String = ""
        Dim XMLResponse As String = ""

        ' Any runtime error, including a missing node in the fixed DOM walk below, jumps to L4.
        On Error GoTo L4

        Dim CAInventoryRequest As String = ""
        MyXMLRequest = Replace(MyXMLRequest, CASKUListCon, "")
        CAInventoryRequest = CAReplaceKWs(MyXMLRequest)
        e = InStr(CAInventoryRequest, "eb:skuList>")
        If e > 0 Then
            ItemChunk = Mid(CAInventoryRequest, e, 350)
        End If

        ' LimitPtr is shown one-based, so the first request reads "# 1".
        FormWebDownload.lblMsg.Text = "Send Request for product info # " & CStr(LimitPtr + 1) & " for Interface " & FormMain.cboStoreCurrent.Text
        FormWebDownload.lblMsg.Refresh()
        FormMain.lblMsg.Text = FormWebDownload.lblMsg.Text
        FormMain.lblMsg.Refresh()

        ' When iSKUs is 0 no request is sent and the empty XMLResponse goes straight on to
        ' parsing.
        If iSKUs > 0 Then
            ' DoEvents lets the form handle a stop click before bStop is read. Reading it also
            ' resets it, and retB = 2 marks the run as cancelled for the caller.
            Application.DoEvents()
            If bStop Then
                bStop = False
                retB = 2
                frmWebDownLoad.lblMsg.Text = "Cancelled (GCAD001802)"
                poutreason = FormWebDownload.lblMsg.Text
                GoTo ExitHere
            End If
            If True Then
                Dim pXMLReq As String = CAInventoryRequest
                Dim pXMLReqData As String = ""
                Dim pAction As String = "GetInventoryItemList"
                Dim pController As String = CAInventoryServiceCon
                Dim XMLDebug As Boolean = True
                Dim SaveReq As Boolean = True
                Dim xxHTTP As MSXML2.XMLHTTP = Nothing
                If Not XMLSoapDoRequest(pXMLReq, XMLResponse, pXMLReqData, NoMore, pAction, pController, ExpectedResponse, XMLDebug, SaveReq, xxHTTP, -5, 0, 0, 0, -5, "", True, False, poutreason) Then
                    ' retB = 2 here means the user cancelled during the request, so no error
                    ' prompt is shown.
                    If retB = 2 Then GoTo ExitHere
                    ' Takes the text from just after "<h1" up to the next "<" as the server's
                    ' heading. For "<h1>Bad Request</h1>" at position 1, e becomes 4 and i becomes
                    ' 16, giving ">Bad Request".
                    e = InStr(XMLResponse, "<h1")
                    ExpectedResponse = ""
                    If e > 0 Then
                        e += 3
                        i = InStr(e, XMLResponse, "<")
                        If i > 0 Then ExpectedResponse = Mid(XMLResponse, e, i - e)
                    End If

                    Msg = "Failure to download products - Invalid Request " & ExpectedResponse & " " & poutreason
                    ' Msg keeps the heading as received. The label gets Msg followed by a copy of
                    ' the heading with line breaks and tabs turned into spaces.
                    ExpectedResponse = Replace(Replace(Replace(Replace(ExpectedResponse, x, " "), vbCr, " "), vbLf, " "), vbTab, " ")
                    frmMain.lblMsg.Text = Msg & ExpectedResponse
                    ' A Cancel answer sets retB to 2 and stops the run. Any other answer logs the
                    ' failure and returns -2 through ErrorOut.
                    DoErrorsNoReturnCancelStop(FormMain.lblMsg.Text, "ERROR" & vbTab & FormMain.lblMsg.Text, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                    If retB = MsgBoxResult.Cancel Then
                        frmMain.lblMsg.Text = "Cancelled (GCAID001620) " & Msg
                        FormWebDownload.lblMsg.Text = FormMain.lblMsg.Text
                        poutreason = FormMain.lblMsg.Text & " " & poutreason
                        GoTo ExitHere
                    End If
                    fnDebug("GCILAPIPDA, Invalid   i is not valid " & CStr(e), 5, False, True, True, False, False, 100000, 10000000L)
                    If e > SKUsProductDataAR.GetLength(1) - 1 Then
                        e = e
                    End If
                    GoTo ErrorOut
                End If
            End If
        End If

        ExpectedResponse = XMLResponse
        If MyTesting Then
            XMLDeb(ExpectedResponse, False, "", "ItemListResponse" & CStr(ix) & ".XML", "")
            ix = ix + 1
        End If
        ' On a parse failure the xsi:nil="true" attributes are removed and the load is retried
        ' once. A second failure logs a warning and exits with the result still 0, so only
        ' poutreason shows the problem.
        DocMain.loadXML(XMLResponse)
        If Not DocMain.parseError Is Nothing Then
            If DocMain.parseError.errorCode Then
                XMLResponse = Replace(XMLResponse, "xsi:nil=""true""", "")
                DocMain.loadXML(XMLResponse)
                If Not DocMain.parseError Is Nothing Then
                    If DocMain.parseError.errorCode Then
                        poutreason = CartProfile & " XML Parsing error " & CStr(DocMain.parseError.errorCode) & " " & DocMain.parseError.reason
                        WriteLog("WARNING" & vbTab & vbTab & vbTab & poutreason, False, "", "", "", "", "", "")
                        GoTo ExitHere
                    End If
                End If
            End If
        End If

        ' Walks by position: the first child four times down from the envelope, then the third
        ' child. Any change in the response layout makes one of these items Nothing, and the
        ' member access then raises an error that ends at L4.
        XMLNodeMain = DocMain.getElementsByTagName("soap:Envelope").item(0).childNodes.item(0).childNodes.item(0).childNodes.item(0).childNodes.item(2)
        SKUIsThis = XMLNodeMain.nodeName
        DocMain2.loadXML(XMLNodeMain.xml)
        e = e
        DocMain3.loadXML(DocMain2.childNodes.item(0).xml)

        e = DocMain2.childNodes.item(0).childNodes.length
        ' Each child of the node's first element is one inventory item. Each is reparsed on its
        ' own, so one malformed item is logged and skipped without losing the rest.
        For Each XMLNode5 In DocMain2.childNodes.item(0).childNodes
            XMLChunk = XMLNode5.xml
            e = e
            Doc_Renamed.loadXML(XMLChunk)
            If Not Doc_Renamed.parseError Is Nothing Then
                If Doc_Renamed.parseError.errorCode Then
                    poutreason = CartProfile & " Doc_Renamed XML Parsing error " & CStr(Doc_Renamed.parseError.errorCode) & " " & Doc_Renamed.parseError.reason
                    SKUIsThis = Doc_Renamed.xml
                    XMLChunk = DocMain2.xml
                    If MyTesting Then
                        XMLDeb(Doc_Renamed.xml, False, "", "", "")
                    End If
                    WriteLog("WARNING" & vbTab & vbTab & vbTab & poutreason & " " & SKUIsThis & x & XMLChunk, False, "", "", "", "", "", "")
                    GoTo FindNextNode
                End If
            End If
            e = e
            e = Doc_Renamed.childNodes.length
            ' The optional fields are cleared for every node, so a tag missing from this item
            ' leaves that field blank rather than carrying over the previous item's value.
            For I99 = 0 To Doc_Renamed.childNodes.length - 1
                MPN = ""
                ASin = ""
                UPC = ""
                ISBN = ""
                ProductTaxCode = ""
                XMLNode2 = Doc_Renamed.childNodes.item(I99)
                SKUIsThis = XMLNode2.xml
                e = InStr(SKUIsThis, "<Sku>")
                If e = 0 Then
                    fnDebug("Get CA Inventory SKU tag not found ", 5, False, True, True, False, False, 100000, 10000000L)
                    GoTo FSKUFoundAs
                End If
                ' Every field is read the same way: from just after the opening tag to the next
                ' "<", with newline, CR, LF and tab removed and the result trimmed. For "<Sku>
                ' AB-1" & vbLf & "</Sku>" this gives "AB-1". A self-closing tag such as "<Sku/>"
                ' counts as not found.
                e = e + Len("<Sku>")
                i = InStr(e, SKUIsThis, "<")
                If i = 0 Then
                    fnDebug("Get CA Inventory Data Ending < not found ", 5, False, True, True, False, False, 100000, 10000000L)
                    GoTo ItemListParsed
                End If
                Item = Trim(Replace(Replace(Replace(Replace(Mid(SKUIsThis, e, i - e), x, ""), vbLf, ""), vbCr, ""), vbTab, ""))
                e = e
                ' Sku and Cost are required. Without either, the rest of the node is skipped,
                ' while MPN, ASIN, UPC, ISBN and tax code are optional and only logged when
                ' absent.
                e = InStr(SKUIsThis, "<Cost>")
                If e = 0 Then
                    fnDebug("Get CA Inventory Cost tag not found ", 5, False, True, True, False, False, 100000, 10000000L)
                    GoTo FSKUFoundAs
                End If
                e = e + Len("<Cost>")
                i = InStr(e, SKUIsThis, "<")
                If i = 0 Then
                    fnDebug("Get CA Inventory Data Ending < not found ", 5, False, True, True, False, False, 100000, 10000000L)
                    GoTo ItemListParsed
                End If
                CostStr = Trim(Replace(Replace(Replace(Replace(Mid(SKUIsThis, e, i - e), x, ""), vbLf, ""), vbCr, ""), vbTab, ""))

                e = e
                e = InStr(SKUIsThis, "<MPN>")
                If e = 0 Then
                    fnDebug("Get CA Inventory Data MPN not found ", 5, False, True, True, False, False, 100000, 10000000L)
                Else
                    e = e + Len("<MPN>")
                    i = InStr(e, SKUIsThis, "<")
                    If i = 0 Then
                        fnDebug("Get CA Inventory Data MPN Ending < not found ", 5, False, True, True, False, False, 100000, 10000000L)
                    Else
                        MPN = Trim(Replace(Replace(Replace(Replace(Mid(SKUIsThis, e, i - e), x, ""), vbLf, ""), vbCr, ""), vbTab, ""))
                    End If
                End If

                e = InStr(SKUIsThis, "<UPC>")
                If e = 0 Then
                    fnDebug("Get CA Inventory Data UPC not found ", 5, False, True, True, False, False, 100000, 10000000L)
                Else
                    ' Unlike the other optional fields, a UPC with no closing "<" skips the rest
                    ' of the node, so ASIN, ISBN and tax code stay blank.
                    e = e + Len("<UPC>")
                    i = InStr(e, SKUIsThis, "<")
                    If i = 0 Then
                        fnDebug("Get CA Inventory Data UPC Ending < not found ", 5, False, True, True, False, False, 100000, 10000000L)
                        GoTo ItemListParsed
                    End If
                    UPC = Trim(Replace(Replace(Replace(Replace(Mid(SKUIsThis, e, i - e), x, ""), vbLf, ""), vbCr, ""), vbTab, ""))
                    ' A 12-digit numeric UPC gets a leading zero to make 13 digits, so
                    ' "012345678905" becomes "0012345678905". Other lengths are kept as read.
                    If Len(UPC) = 12 AndAlso IsNumeric(UPC) Then
                        UPC = "0" & UPC
                    End If
                End If

                e = InStr(SKUIsThis, "<ASIN>")
                If e = 0 Then
                    fnDebug("Get CA Inventory Data ASIN not found ", 5, False, True, True, False, False, 100000, 10000000L)
                Else
                    e = e + Len("<ASIN>")
                    i = InStr(e, SKUIsThis, "<")
                    If i = 0 Then
                        fnDebug("Get CA Inventory Data ASIN Ending < not found ", 5, False, True, True, False, False, 100000, 10000000L)
                    Else
                        ASin = Trim(Replace(Replace(Replace(Replace(Mid(SKUIsThis, e, i - e), x, ""), vbLf, ""), vbCr, ""), vbTab, ""))
                    End If
                End If

                e = InStr(SKUIsThis, "<ISBN>")
                If e = 0 Then
                    fnDebug("Get CA Inventory Data ISBN not found ", 5, False, True, True, False, False, 100000, 10000000L)
                Else
                    e = e + Len("<ISBN>")
                    i = InStr(e, SKUIsThis, "<")
                    If i = 0 Then
                        fnDebug("Get CA Inventory Data ISBN Ending < not found ", 5, False, True, True, False, False, 100000, 10000000L)
                    Else
                        ISBN = Trim(Replace(Replace(Replace(Replace(Mid(SKUIsThis, e, i - e), x, ""), vbLf, ""), vbCr, ""), vbTab, ""))
                    End If
                End If

                e = InStr(SKUIsThis, "<ProductTaxCode>")
                If e = 0 Then
                    fnDebug("Get CA Inventory Data ProductTaxCode not found ", 5, False, True, True, False, False, 100000, 10000000L)
                Else
                    e = e + Len("<ProductTaxCode>")
                    i = InStr(e, SKUIsThis, "<")
                    If i = 0 Then
                        fnDebug("Get CA Inventory Data ProductTaxCode Ending < not found ", 5, False, True, True, False, False, 100000, 10000000L)
                    Else
                        ProductTaxCode = Trim(Replace(Replace(Replace(Replace(Mid(SKUIsThis, e, i - e), x, ""), vbLf, ""), vbCr, ""), vbTab, ""))
                    End If
                End If
ItemListParsed:
            Next
FindNextNode:
            Dim SKU2 As String = UCase(Item)
            ' Array.IndexOf finds an exact, case-sensitive match to start from. If there is none,
            ' the scan starts at 0 and the loop below matches case-insensitively through UCase.
            Dim J As Integer = Array.IndexOf(SKUsInThisFileAR, Item)
            If J < 0 Then J = 0
            If J >= 100 Then
                e = e
            End If
            If Item = "DD 1165-970 -53MM" OrElse Item = "AZNK 8062-226-49" OrElse Item = "AZ5700/S-1L1YY-57MM" Then
                e = e
            End If
            XMLChunk = CostStr & MPN & ASin & UPC & ISBN & ProductTaxCode
            If XMLChunk = "" Then
                e = e
            End If
            ' Only the first SKUInThisFileNdx entries are searched, and the first case-insensitive
            ' match from J onward is the only one updated.
            For J = J To SKUInThisFileNdx - 1
                If SKU2 = UCase(SKUsInThisFileAR(J)) Then

                    ' Grows the SKU dimension past J with 100 spare columns. With 50 columns and J
                    ' = 60, i = 60 + 50 + 100 = 210, so both arrays get upper bound 210.
                    If J > SKUsProductDataAR.GetLength(1) - 1 Then
                        i = J + SKUsProductDataAR.GetLength(1) + 100
                        ReDim Preserve SKUsProductDataAR(SKUsProductDataAR.GetLength(0) - 1, i)
                        ReDim Preserve SKUsAttributeDataAR(SKUsAttributeDataAR.GetLength(0) - 1, i)
                    End If

                    ' The record is Cost, MPN, ASIN, UPC, ISBN and ProductTaxCode joined by tabs,
                    ' in that order. It is written only into the ThisStoreNdx row, leaving other
                    ' stores' data for this SKU untouched.
                    If SKUsProductDataAR(ThisStoreNdx, J) <> CostStr & vbTab & MPN & vbTab & ASin & vbTab & UPC & vbTab & ISBN & vbTab & ProductTaxCode Then
                        If SKUsProductDataAR(ThisStoreNdx, J) <> "" Then
                            e = e
                        End If
                        SKUsProductDataAR(ThisStoreNdx, J) = CostStr & vbTab & MPN & vbTab & ASin & vbTab & UPC & vbTab & ISBN & vbTab & ProductTaxCode
                    End If
                    If SKUsProductDataAR(ThisStoreNdx, J) = "" Then
                        e = e
                        SKUsProductDataAR(ThisStoreNdx, J) = CostStr & vbTab & MPN & vbTab & ASin & vbTab & UPC & vbTab & ISBN & vbTab & ProductTaxCode
                    Else
                        e = e
                    End If
                    GoTo FSKUFoundAs

                End If
            Next
            e = e
FSKUFoundAs:
        Next
        ' 0 means every item node was processed. The early exits for a parse failure or
        ' cancellation also leave 0, so callers check poutreason and retB as well.
        GetCAInventoryListAndParseIntoProductDataArray = 0
        GoTo ExitHere

ErrorOut:
        ' -2 is returned only after a failed request that the user did not cancel.
        GetCAInventoryListAndParseIntoProductDataArray = -2
ExitHere:
        ' Every exit except the error-70 path passes here, so the final result and reason are
        ' always written to the debug log.
        fnDebug("Get CA Inventory Attr Do Parse Product Data Entire Exit " & CStr(GetCAInventoryListAndParseIntoProductDataArray) & " " & poutreason, 5, False, True, True, False, False, 100000, 10000000L)
        Exit Function

L4:
        ' Ern and Erd are captured first, because the prompts and Resume that follow clear Err.
        Ern = Err.Number : Erd = Err.Description
        Msg = "Get CA Inventory Attr Do Parse Product Data Entire Err=" & CStr(Ern) & " " & Erd
        ' Error 70 is VB's permission-denied error. Answering Yes (retB = 6) resumes the same
        ' failing statement. Any other answer leaves the function with its result unchanged.
        If Ern = 70 Then
            Msg = "Output file is being held by another process. Please free it then hit Yes." & vbCrLf & Msg & x & Fn & x
            DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
            If retB = MsgBoxResult.Yes Then Resume
            Exit Function
        End If
        If MyTesting Then
            ' In testing, execution breaks into the debugger and then retries the failing
            ' statement.
            Stop
            Resume
        End If
        poutreason = Msg
        DoErrorsNoReturnStd(Msg, "CRITICAL", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        ' Resume ExitHere clears the error state and still logs the exit. The result keeps
        ' whatever value it had before the error.
        Resume ExitHere
    End Function
End Module
