Partial Module awsChannelAdvisorsStuff

    ''' <summary>
    ''' Closing tag of the list body, used as the search anchor in the Replace that inserts the
    ''' per-item block.
    ''' </summary>
    Private Const CAUpdateQtyAndPriceEndListCon As String = "</web:itemQuantityAndPriceList>"

    ''' <summary>
    ''' Reads the download option selected for ThisStoreNdx on FormWebDownload and turns it into
    ''' module state plus the ByRef flags. Options are tested in order: order list or range,
    ''' order-ID range, last order date, date range, no parameters. The function returns True only
    ''' when it reaches the end of that chain; every validation failure jumps to GetFilters2 with
    ''' the result left at its default.
    ''' </summary>
    Private Function GetParmFilters(ByRef DoingOrderIDs As Boolean, ByRef DoCaFile As Boolean, ByRef iFileNmsNO As Integer,
                                    ByRef MaxPages As Integer, ByRef DtGMT As Date,
                                    Optional ByRef pOutReason As String = "") As Object

        Dim i As Integer = 0
        Dim n As Integer = 0

        Dim CaPos As Integer = 0
        Dim CaDtStr As String = ""
        Dim CaTimeStr As String = ""
        Dim SDT As String = ""

        Dim GMTStr As String = ""
        Dim TimeBitGMT As String = ""
        Dim TimeBitGMTEndOfDay As String = ""

        On Error GoTo GetParmFiltersErr

        ' Cleared first so numbers from an earlier call cannot leak into this filter.
        CAInvoiceNoCnt = 0
        ReDim CAInvoiceNoAR(0)

        ' In the order option, the From box holds either "FILE:" plus a path or a comma-separated
        ' list of numbers.
        If FormWebDownload.optOrderRange(ThisStoreNdx).Checked Then
            SDT = FormWebDownload.txtFromOrder(ThisStoreNdx).Text

            DoingOrderIDs = True

            ' The prefix test ignores case. For example, "file:C:\o.txt" sets TheFFN to "C:\o.txt"
            ' and DoCaFile to True, and builds no array; the caller is left to handle the file.
            If UCase(Left(SDT, Len("FILE:"))) = "FILE:" Then
                TheFFN = Mid(SDT, Len("FILE:") + 1)
                DoCaFile = True 'SO Exit Sub, main skip
            Else

                ' For example, "1001, 1002,1003" splits into three entries, so the count is 3. The
                ' spaces are removed by the trim loop in the Else branch below.
                CAInvoiceNoAR = Split(SDT, ",")

                CAInvoiceNoCnt = UBound(CAInvoiceNoAR) + 1

                If (CAInvoiceNoCnt = 1) And IsNumeric(FormWebDownload.txtToOrder(ThisStoreNdx).Text) Then
                    L2 = Val(FormWebDownload.txtFromOrder(ThisStoreNdx).Text)
                    L3 = Val(FormWebDownload.txtToOrder(ThisStoreNdx).Text)
                    L4 = L3 - L2
                    ' A span over 100 is reported and the function exits through GetFilters2
                    ' without setting the True result.
                    If L4 > 100 Then

                        Msg = "Range over the max of 100, requested=" & L4 & " from=" & FormWebDownload.txtFromOrder(ThisStoreNdx).Text & " to=" & FormWebDownload.txtToOrder(ThisStoreNdx).Text
                        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                        GoTo GetFilters2

                    End If
                    ReDim CAInvoiceNoAR(L4)
                    CAInvoiceNoCnt = 0
                    For L1 = L2 To L3
                        SDT = L1
                        CAInvoiceNoAR(CAInvoiceNoCnt) = SDT
                        CAInvoiceNoCnt = CAInvoiceNoCnt + 1
                    Next
                Else
                    ' Removes the spaces that surround the commas in a typed list.
                    For CaPos = 0 To CAInvoiceNoCnt - 1
                        CAInvoiceNoAR(CaPos) = Trim(CAInvoiceNoAR(CaPos))
                    Next
                End If

            End If
        Else
            '---------------------------------------------------------
            '   Do range if checked
            '---------------------------------------------------------
            If FormWebDownload.optOrderRange(ThisStoreNdx).Checked Then
                DoingOrderIDs = True


                ' Both ends must be numeric. Otherwise the user sees a message box and the
                ' function exits with no True result.
                If (Not IsNumeric(FormWebDownload.txtFromOrder(ThisStoreNdx).Text)) Or (Not IsNumeric(FormWebDownload.txtToOrder(ThisStoreNdx).Text)) Then
                    Msg = "From /to Order Range not numeric"
                    MsgBox(Msg)
                    GoTo GetFilters2
                End If

                L1 = Val(FormWebDownload.txtFromOrder(ThisStoreNdx).Text)
                L2 = Val(FormWebDownload.txtToOrder(ThisStoreNdx).Text)

                ' A reversed range is rejected the same way, before the array is sized from L2 -
                ' L1.
                If L1 > L2 Then
                    Msg = "From > to "
                    MsgBox(Msg)
                    GoTo GetFilters2
                End If

                ' Worked example: From 500 To 503 gives ReDim(3), which is four slots. L3 keeps
                ' the start of 500 because L1 becomes the loop variable, slots 0..3 receive
                ' 500..503, and the count is 4.
                ReDim CAInvoiceNoAR(L2 - L1)
                L3 = L1

                For L1 = L1 To L2
                    CAInvoiceNoAR(L1 - L3) = L1
                Next

                CAInvoiceNoCnt = UBound(CAInvoiceNoAR) + 1
                CaPos = CaPos

            Else '-------------------------------------------------------------

                ' Same validation and filling as the order range, but it reads the order-ID
                ' From/To boxes.
                If FormWebDownload.optIDRange(ThisStoreNdx).Checked Then
                    DoingOrderIDs = True
                    If (Not IsNumeric(FormWebDownload.txtFromOrderID(ThisStoreNdx).Text)) Or (Not IsNumeric(FormWebDownload.txtToOrderID(ThisStoreNdx).Text)) Then
                        Msg = "From /to OrderID Range not numeric"
                        MsgBox(Msg)
                        GoTo GetFilters2
                    End If

                    L1 = Val(FormWebDownload.txtFromOrderID(ThisStoreNdx).Text)
                    L2 = Val(FormWebDownload.txtToOrderID(ThisStoreNdx).Text)

                    If L1 > L2 Then
                        Msg = "From > to "
                        MsgBox(Msg)
                        GoTo GetFilters2
                    End If

                    ReDim CAInvoiceNoAR(L2 - L1)
                    L3 = L1

                    For L1 = L1 To L2
                        CAInvoiceNoAR(L1 - L3) = L1
                    Next

                    CAInvoiceNoCnt = UBound(CAInvoiceNoAR) + 1
                    CaPos = CaPos

                Else '-------------------------------------------------------------
                    '---------------------------------------------------------
                    '   Need the start and end dates
                    '---------------------------------------------------------
                    If FormWebDownload.optLastOrderDate(ThisStoreNdx).Checked Then
                        ' The start of the window is the picker date plus the picker time, joined
                        ' with "T" by GetDateTimeDBFormat.
                        SDT = Format(FormWebDownload.dtpFromLast(ThisStoreNdx).Value, "yyyy-MM-dd")
                        '  'N.B.  We are getting Mountain Time here, really want the GMT (NOW)
                        CaTimeStr = Format(FormWebDownload.dtpFromLastTime(ThisStoreNdx).Value, "HH:mm:ss")
                        ReDim CADatesAR(1)
                        CADatesAR(0) = GetDateTimeDBFormat(SDT, CaTimeStr, "T")
                        SDT = Today
                        CaTimeStr = TimeOfDay

                        ' DtGMT is handed back to the caller holding the current UTC clock
                        ' value.
                        DtGMT = DateTime.UtcNow

                        ' Converting the Date to a String uses the current culture. The text is
                        ' then split at the first space into a date part and a time part.
                        GMTStr = DtGMT

                        CaPos = InStr(GMTStr, " ")

                        ' At exactly midnight the default Date-to-String conversion omits the
                        ' time. With no space found, TimeBitGMT stays empty and the whole string
                        ' is treated as the date.
                        If CaPos > 0 Then
                            TimeBitGMT = Trim(Mid(GMTStr, CaPos + 1))
                            GMTStr = Trim(Left(GMTStr, CaPos - 1))
                        End If

                        CADatesAR(1) = GetDateTimeDBFormat(GMTStr, TimeBitGMT, "T")
                        CADoingStatuesUpdateDate = True
                        CADoingStatus = True
                        CAInvoiceNoCnt = 1
                        ' A high page cap so paging continues through all results in the window.
                        MaxPages = 31999

                    Else
                        If FormWebDownload.optDateRange(ThisStoreNdx).Checked Then
                            ReDim CADatesAR(1)
                            TimeBitGMT = "00:00:00"
                            ' Only the date part before "T" is kept for the start. The end carries
                            ' 23:59:59, so the whole final day falls inside the window.
                            CADatesAR(0) = Split(GetDateTimeDBFormat(Format(FormWebDownload.dtpFrom(ThisStoreNdx).Value, "yyyy-MM-dd"), TimeBitGMT, "T"), "T")(0)
                            TimeBitGMT = "23:59:59"
                            CADatesAR(1) = GetDateTimeDBFormat(Format(FormWebDownload.dtpTo(ThisStoreNdx).Value, "yyyy-MM-dd"), TimeBitGMT, "T")
                            CAInvoiceNoCnt = 1
                            MaxPages = 31999
                        Else
                            ' With no parameters, a large count and page cap are set to fetch
                            ' everything.
                            If FormWebDownload.optNoParms(ThisStoreNdx).Checked Then


                                '----------------------------------------

                                CAInvoiceNoCnt = 9999
                                MaxPages = 30999 'Just get the whole thing
                            Else
                            End If

                        End If


                    End If

                End If

            End If

        End If
        ' Reached only when no validation jump happened. This is the only place the result becomes
        ' True.
        GetParmFilters = True

GetFilters2:
        ' Runs on every exit that passes through this label, so a positive file number from the
        ' caller is always closed here.
        If (iFileNmsNO > 0) Then FileClose(iFileNmsNO)

        ' Trace line with the result and the reason.
        fnDebug("Get Parm Filters Exit " & GetParmFilters & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000) 'True = Display halt Console Wait False = don';'( display halt, continue on.

        Exit Function
' Error handler. Error 70 is "Permission denied", which the message presents as a file held by
' another process.
GetParmFiltersErr:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get Parm Filters Err=" & Ern & " " & Erd

        If Ern = 70 Then
            Msg = "Output file is being held by another process. Please free it then hit Yes." & vbCrLf & Msg & x & TheFN & x
            DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)

            ' Yes retries the failing statement. Otherwise the controls are re-enabled, file 5 is
            ' closed and the function exits through GetFilters2.
            If retB = vbYes Then Resume
            frmWebDownLoad.SetCtls(True)
            FileClose(5)
            Resume GetFilters2
        End If

        ' While testing, the debugger stops and the statement is retried.
        If MyTesting Then
            Stop
            Resume
        End If

        ' Error 52 is "Bad file name or number". Yes retries; any other answer falls through to
        ' the exit label.
        If Ern = 52 Then
            Msg = "File processing error - script may not have worked." & vbCrLf & Msg & x & TheFN & x
            fnDebug("Channel Advisors SOAP Processing " & RegPage, 5, False, True, True, False, False, 100000, 10000000)
            DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
            If retB = vbYes Then Resume
        End If

        If (Ern = 5) And (InStr(LCase(Erd), "not a legal oleaut date") > 0) Then
            Resume Next
        End If

        ' All remaining errors continue at GetFilters2, where the file is closed and the result
        ' stays at its default.
        Resume GetFilters2
    End Function
    ''' <summary>
    ''' Builds the SOAP template into the caller's XMLRequest. The ByRef parameter hides the module
    ''' field of the same name. A store-specific XML file, when one is found, replaces the built-in
    ''' text entirely. MyAction can be changed from the list action to the single-item action, and
    ''' that choice picks the template.
    ''' </summary>
    Private Sub CAGETInventoryXMLStuff(ByRef MyAction As String, ByRef XMLRequest As String)

        Dim iStartPost As Integer

        Dim fn As String = ""
        Dim bitAt As String = ""
        Dim TheFName As String = ""

        '----------------------------------------------------
        '  Items are direct under top node
        '----------------------------------------------------

        If Not FormCartDefaults.chkCAMultiSendItemsPerRequest.Checked Then
            ' With multi-send per request off, the caller's "…List" action becomes the single-item
            ' action, so the check below chooses the single template.
            MyAction = "UpdateInventoryItemQuantityAndPrice"
        End If

        ' TheFName comes back non-empty only when a store XML file is found. That file's text is
        ' then used as it stands.
        fn = GetFileNameFromStore(SQLPath, "XML", TheFName)

        CAAccnt = GetAuthCode(frmMain.txtAuthCode(ThisStoreNdx).Text, -2, -4, "")

        If TheFName <> "" Then
            ' Reads the whole file as an ASCII text stream (TristateFalse) through the Scripting
            ' FileSystemObject.
            With SysFileObj.GetFile(TheFName).OpenAsTextStream(Scripting.IOMode.ForReading, Scripting.Tristate.TristateFalse)
                XMLRequest = .ReadAll
                .Close()
            End With
        Else


            ' The list template carries only the credential and account placeholders and an empty
            ' itemQuantityAndPriceList element.
            If MyAction.EndsWith("List") Then
                XMLRequest = "<?xml version=""1.0"" encoding=""utf-8""?><soapenv:Envelope xmlns:soapenv = ""http://schemas.xmlsoap.org/soap/envelope/"" xmlns:web = ""http://api.channeladvisor.com/webservices/""> <soapenv:Header>" & vbCrLf & "<web:APICredentials>" _
      & "  " & vbCrLf & "<web:DeveloperKey>%DevlKeyKW%</web:DeveloperKey>" _
      & "  <web:Password>%DevlPwdKW%</web:Password>" _
      & "  </web:APICredentials>" _
      & "  " & vbCrLf & "</soapenv:Header>" & vbCrLf & vbCrLf & "<soapenv:Body>" & vbCrLf & "<web:UpdateInventoryItemQuantityAndPriceList>" & vbCrLf _
      & "<web:accountID>%AccntIdKW%</web:accountID>" & vbCrLf _
      & "<web:itemQuantityAndPriceList>" & vbCrLf _
      & "</web:itemQuantityAndPriceList>" & vbCrLf _
      & "</web:UpdateInventoryItemQuantityAndPriceList>" & vbCrLf _
            & "</soapenv:Body></soapenv:Envelope>"
            Else
                ' The single-item template holds placeholders for the SKU, distribution centre,
                ' quantity and update type inside one itemQuantityAndPrice element.
                XMLRequest = "<?xml version=""1.0"" encoding=""utf-8""?><soapenv:Envelope xmlns:soapenv = ""http://schemas.xmlsoap.org/soap/envelope/"" xmlns:web = ""http://api.channeladvisor.com/webservices/""> <soapenv:Header>" & vbCrLf & "<web:APICredentials>" _
           & "  " & vbCrLf & "<web:DeveloperKey>%DevlKeyKW%</web:DeveloperKey>" _
           & "  <web:Password>%DevlPwdKW%</web:Password>" _
           & "  </web:APICredentials>" _
           & "  " & vbCrLf & "</soapenv:Header>" & vbCrLf & vbCrLf & "<soapenv:Body>" & vbCrLf & "<web:UpdateInventoryItemQuantityAndPrice>" & vbCrLf _
           & "<web:accountID>%AccntIdKW%</web:accountID>" & vbCrLf _
           & "<web:itemQuantityAndPrice>" & vbCrLf _
           & "<web:Sku>%item%</web:Sku>" & vbCrLf _
           & "<web:DistributionCenterCode>%distcenter%</web:DistributionCenterCode>" & vbCrLf _
           & "<web:Quantity>%qtyoh%</web:Quantity>" & vbCrLf _
           & "<web:UpdateType>%QtyUpdateType%</web:UpdateType>" & vbCrLf _
           & "</web:itemQuantityAndPrice>" & vbCrLf _
           & "</web:UpdateInventoryItemQuantityAndPrice>" & vbCrLf _
           & "</soapenv:Body></soapenv:Envelope>"

            End If

                '-----------------------------------------------
                '  Ths little bit gets rid of EndList and adds the loop around it for multiples
                XMLRequest = Replace(XMLRequest, CAUpdateQtyAndPriceEndListCon, "" _
                   & "<web:InventoryItemQuantityAndPrice>" & vbCrLf _
                   & "<web:Sku>%item%</web:Sku>" & vbCrLf _
                   & "<web:DistributionCenterCode>%distcenter%</web:DistributionCenterCode>" & vbCrLf _
                   & "<web:QuantityInfo>" & vbCrLf _
                   & "<web:UpdateType>%QtyUpdateType%</web:UpdateType>" & vbCrLf _
                   & "<web:Total>%qtyoh%</web:Total>" & vbCrLf _
                   & "</web:QuantityInfo>" & vbCrLf _
                   & "</web:InventoryItemQuantityAndPrice>" & vbCrLf _
                   & "</web:itemQuantityAndPriceList>")


        End If
    End Sub

    ''' <summary>
    ''' Sends one item's quantity/price update. The method resets the output counters, makes sure
    ''' the password is loaded, builds and fills the template, then calls
    ''' ChanneldAdvisorDoUpload1ItemStuff once per store pass. It returns False with the reason
    ''' "Item Blank" for an empty item and False when the helper sets retB to 2. Otherwise it
    ''' returns True after the loop.
    ''' </summary>
    Public Function ChannelAdvisorDoUpload1Item(ByVal pItem As String, ByVal pItemChangedPtr As Integer,
                                                Optional ByVal pQtyStr As String = "", Optional ByVal pCostStr As String = "",
                                                Optional ByRef pOutResponse As String = "", Optional ByRef pOutMessage As String = "",
                                                Optional ByRef pOutIssuedCnt As Integer = 0, Optional ByRef pOutSucceededCnt As Integer = 0,
                                                Optional ByRef pOutFailedCnt As Integer = 0,
                                                Optional ByRef pOutInXMLHTTPObjAR As MSXML2.XMLHTTP() = Nothing,
                                                Optional ByVal pFirstTimePerIntegratorStore As Boolean = True,
                                                Optional ByRef pOutScheduledStr As String = "",
                                                Optional ByRef pOutReason As String = "") As Boolean

        Dim RespAR() As String

        Dim CaPos As Integer = 0
        Dim i As Integer = 0
        Dim n As Integer = 0
        Dim CaDtStr As String = ""
        Dim CaTimeStr As String = ""
        Dim SDT As String = ""
        Dim GMTStr As String = ""
        Dim TimeBitGMT As String = ""
        Dim TimeBitGMTEndOfDay As String = ""

        ' Starts as the list action. CAGETInventoryXMLStuff may switch it to the single-item
        ' action.
        Dim MyAction As String = "UpdateInventoryItemQuantityAndPriceList"
        Dim CAXml As String = ""
        Dim XMLStr As String = ""

        On Error GoTo DoUpload1ItemErr

        ' Cleared so a leftover retB of 2 from an earlier call cannot trigger the early abort.
        retB = 0
        pOutReason = ""
        pOutIssuedCnt = 0
        pOutFailedCnt = 0
        pOutSucceededCnt = 0
        pOutScheduledStr = ""

        StoreName = FormMain.cboStoreCurrent.Text

        If pItem = "" Then
            pOutReason = "Item Blank"
        Else
            If CApswd = "" Then
                ChannelAdvisorHouseKeeper(-4, Nothing)
            End If

            CAGETInventoryXMLStuff(MyAction, XMLStr)
            XMLRequest = XMLStr

            ' The item and quantity are stored in shared globals just before keyword replacement,
            ' because CAReplaceKWs receives only the template.
            QBPOSCommon.Item = pItem
            QtyStr = pQtyStr

            CAXml = CAReplaceKWs(XMLRequest)

            Dim ItemQueued As Boolean = False
            Dim FirstTimeThisItem As Boolean = True

            ' Block sending needs thisPV of 8 or more, the option ticked, and a positive
            ' items-per-block count.
            Dim MultiPerRequest As Boolean = thisPV >= 8 AndAlso FormCartDefaults.chkCAMultiSendItemsPerRequest.Checked AndAlso Val(FormCartDefaults.txtCAItemsPerBlock.Text) > 0
            Dim MultiUpdates As Boolean = FormCartDefaults.chkCAMultiSendItemUpdates.Checked AndAlso Val(FormCartDefaults.txtCAItemsRequests.Text) > 0
            ' Example: with a block size of 5, position 4 gives 4+1>=5, so the block is sent. It
            ' is also sent near the end of ItemChangedALUAR: with a length of 12, pointer 10 fails
            ' 10<12-2.
            Dim SendBlockNow As Boolean = MultiPerRequest AndAlso (XMLItemsForItemQtyUpdateNdx + 1 >= Val(FormCartDefaults.txtCAItemsPerBlock.Text) OrElse Not (pItemChangedPtr < ItemChangedALUAR.Length - 2))
            ' Equals MultiPerRequest only when thisPV is 9 or more and MultiUpdates is set;
            ' otherwise False. The Boolean is stored as the text "True" or "False".
            Dim MultiUpdatesStr As String = If(thisPV >= 9 AndAlso MultiUpdates, MultiPerRequest, False)

            ' StoreCnt is the highest store index, and MultiStoreActive also needs thisPV of 8 or
            ' more and IsQBPOSMultiStore.
            Dim StoreCnt As Integer = FormQBPOSStoresToSites.grpPOSSStore.Count - 1
            Dim MultiStoreActive As Boolean = FormQBPOSStoresToSites.chkPOSStoresToSiteActive.Checked AndAlso thisPV >= 8 AndAlso IsQBPOSMultiStore

            If MultiStoreActive Then
                CaPos = CaPos
            Else
                StoreCnt = 0
            End If

            ' After this assignment the loop below runs once, for StoreLoopNdx 0 only.
            StoreCnt = 0

            For StoreLoopNdx As Integer = 0 To StoreCnt
                CaPos = CaPos
                Dim StoreDone As Boolean = False

                ' The helper gets every flag and the ByRef counters and responses. A False return
                ' with retB = 2 skips the True result; any other False moves on to the next pass.
                If Not ChanneldAdvisorDoUpload1ItemStuff(MultiPerRequest, pFirstTimePerIntegratorStore, FirstTimeThisItem, MultiUpdates, MultiUpdatesStr, ItemQueued, SendBlockNow, pItem, CAXml, pOutResponse, pQtyStr, pOutSucceededCnt, pOutIssuedCnt, pOutFailedCnt, pOutScheduledStr, RespAR, MyAction, pOutMessage, pOutInXMLHTTPObjAR, pOutReason) Then
                    If retB = 2 Then
                        GoTo DoUpload1ItemExit
                    End If
                End If
            Next

            ' Set after the loop even when a pass returned False without retB = 2.
            ChannelAdvisorDoUpload1Item = True
            CaPos = CaPos
        End If

' Shared exit for the early abort and for the error handler's Resume.
DoUpload1ItemExit:
        If Not ChannelAdvisorDoUpload1Item Then
            CaPos = CaPos
        End If

        ' Trace line with the result, the reason and the response.
        fnDebug("Channel Addvisor Do Upload 1 Item Exit " & ChannelAdvisorDoUpload1Item & " " & pOutReason & " resp=" & pOutResponse, 5, False, True, True, False, False, 100000, 10000000)

        Exit Function

DoUpload1ItemErr:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Channel Advisor Do Upload 1 Item err=" & Ern & " " & Erd

        ' Error 70: Yes retries the failing statement, while any other answer returns False at
        ' once.
        If Ern = 70 Then
            Msg = "Output file is being held by another process. Please free it then hit Yes." & vbCrLf & Msg & x & Fn & x
            DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
            If retB = vbYes Then Resume
            Return False
        End If

        ' While testing, the debugger stops, retB is set to 2 and False is returned.
        If MyTesting Then
            Stop
            retB = 2
            Return False
            Resume
        End If

        ' Other errors record the message as the reason, report it as critical, and resume at the
        ' exit with the result still False.
        pOutReason = Msg
        DoErrorsNoReturnStd(Msg, "CRITICAL", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

        Resume DoUpload1ItemExit
    End Function
End Module
