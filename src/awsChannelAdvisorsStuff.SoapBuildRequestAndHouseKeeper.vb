Imports System.Xml
Imports Newtonsoft.Json.Linq
Imports org.phprpc
Imports System.IO
Imports System.Data.OleDb
Imports System.Web
Imports Microsoft.Office.Interop
Imports System.Drawing.Printing

Partial Module awsChannelAdvisorsStuff
#Region "ChannelAdvisorSoapInterface"

    ''' <summary>
    ''' Returns True when the reply reports success. It walks each block that runs from pStatusTag
    ''' to its closing tag, reads the ClientOrderIdentifier and OrderID values, and checks for a
    ''' true result in the block. After each block it also checks the whole reply. If the reply
    ''' holds no such block at all, the loop never runs and the result is False with "Not Found -
    ''' Fall thru".
    ''' </summary>
    Public Function ChannelAdvisorCheckResponse(ByVal pReason As String _
            , Optional ByRef pOutSyncResultsAR() As String = Nothing _
            , Optional ByVal pStatusTag As String = "<SetOrdersExportStatusResult>" _
            , Optional ByRef pOutReason As String = "" _
            ) As Boolean
        'aaabase
        'WhereAThandler

        On Error GoTo ChannelAdvisorCheckResponseerr
        Dim lpos As Integer
        Dim l2pos As Integer
        Dim rtnState As Boolean
        Dim aChar As String
        Dim lTemp As String

        ' Outputs and the shared retB flag are reset first, so a caller reusing its variables
        ' never sees values from an earlier call.
        pOutSyncResultsAR = Nothing
        retB = 0
        pOutReason = ""
        WhereAT = "CACR, XMLSoapDoRequest ok "

        ' Existing FPK markers are removed first, then CR and LF are each turned into FPK, so line
        ' breaks end up as the only FPK markers.
        lTemp = Replace(Replace(Replace(pReason, FPK, ""), vbCr, FPK), vbLf, FPK)

        ' The closing tag is made by putting XMLSoapStatEndTag in place of the opening "<" of
        ' pStatusTag.
        Dim lEndStatusTag As Object = Replace(pStatusTag, "<", XMLSoapStatEndTag)
        Dim lTotalCnt, lTotalPtr, lp1 As Integer
        Dim lResultsText As String = Nothing

        ' HowMany counts how often the status tag appears in the reply, and that count bounds the
        ' loop; a count of zero skips the loop entirely.
        lTotalCnt = HowMany(pReason, pStatusTag, lResultsText, True)
        lTotalPtr = 0
        lp1 = 1
        ' lp2 starts at -99 and is copied into lp1 at the end of each pass, so it sets where the
        ' next pass's tag searches begin.
        Dim lp2 As Object = -99
        Dim lpos1 As Integer = 1
        Dim ldat As String = lTemp

        Dim lBegTag As String = "<ClientOrderIdentifier>"
        Dim lEndTag As String = "</ClientOrderIdentifier>"
        Dim lOrderIDBegTag As String = "<OrderID>"
        Dim lOrderIDEndTag As String = "</OrderID>"

        Dim lOrderNo As String = ""
        Dim lCADocId As String = ""

        For lTotalPtr = 0 To lTotalCnt - 1 'lTotalPtr
            lOrderNo = ""
            lCADocId = ""
            ' The search begins at lpos1; if no further status tag is found, the loop exits early.
            lpos1 = InStr(lpos1, pReason, pStatusTag)
            If lpos1 > 0 Then
                lpos = InStr(lpos1, pReason, lEndStatusTag)
                ' With no closing tag, the block is taken to run to the end of the reply.
                If lpos <= 0 Then lpos = Len(pReason)
                ' The length covers the opening tag through the closing tag. For example, a start
                ' at 10, a closing tag found at 50 and a closing tag 32 characters long give 50 +
                ' 32 - 10 = 72 characters, which is positions 10 to 81.
                ldat = Mid$(pReason, lpos1, lpos + Len(lEndStatusTag) - lpos1)
                lpos = InStr(ldat, "<ResultData><boolean>")
                If lpos > 0 Then
                    ' Only the first character after the boolean tag is kept, for example "t" from
                    ' "true".
                    aChar = Mid$(ldat, lpos + Len("<ResultData><boolean>"), 1)
                End If
                ' GetTagData pulls the order identifiers out of this block only, starting at lp1.
                lResultsText = GetTagData(ldat, lBegTag, lp1, "<", ">", 0, lp2, 0)
                lOrderNo = lResultsText
                lResultsText = GetTagData(ldat, lOrderIDBegTag, lp1, "<", ">", 0, lp2, 0)
                lCADocId = lResultsText

                lpos = InStr(lp1, ldat, lBegTag)
                lpos = lpos + Len(lEndTag)

                If lTotalCnt > 1 Then
                    l2pos = Array.IndexOf(OrderSyncClientIDs111AR, aChar)
                    l2pos = Array.IndexOf(OrderIDSyncAR, aChar)
                End If

                ' These block checks are case-sensitive: a lowercase "t" after the boolean tag, or
                ' an exact <Success>true</Success>, marks success and sets the download form's
                ' message to OK.
                If InStr(ldat, "<ResultData><boolean>t") > 0 Then
                    frmWebDownLoad.lblMsg.Text = "OK"
                    rtnState = True
                ElseIf ldat.Contains("<Success>true</Success>") Then
                    frmWebDownLoad.lblMsg.Text = "OK"
                    rtnState = True
                End If
            Else
                Exit For
            End If
            ' The whole reply is normalised on every pass: FPK, CR, LF and tabs are removed and
            ' everything is upper-cased, so the boolean checks ignore case and line breaks.
            lTemp = UCase(Replace(Replace(Replace(Replace(pReason, FPK, ""), vbCr, ""), vbLf, ""), vbTab, ""))

            l2pos = InStr(lTemp, "<BOOLEAN>FALSE")
            ' TRUE anywhere in the reply wins over FALSE. Because the whole reply is rechecked on
            ' each pass, this check can overturn a result set from a single block.
            If InStr(lTemp, "<BOOLEAN>TRUE") > 0 Then
                rtnState = True
            ElseIf InStr(lTemp, "<BOOLEAN>FALSE") > 0 Then
                rtnState = False
                ' On a FALSE reply the full raw reply is logged at debug level 5 before the reason
                ' is set.
                fnDebug("Channel Advisors check response Reason=" & pReason, 5, False, True, True, False, False, 100000, 10000000L)
                pOutReason = CAExportFlagOffCon
            Else
                l2pos = l2pos
            End If
            lp1 = lp2
            lpos1 = lpos1 + Len(pStatusTag)
        Next lTotalPtr
        l2pos = l2pos
        ' Every False result ends here; this text is used only when no reason was set inside the loop.
        If rtnState = False AndAlso pOutReason = "" Then
            pOutReason = "Not Found - Fall thru"
        End If
        Return rtnState
' The error text includes WhereAT as a marker of where the failure happened. Under MyTesting,
' execution stops and Resume retries the failing line. Otherwise the error is logged as critical
' and the function ends returning False.
ChannelAdvisorCheckResponseerr:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Channel Advisor Check Response Err=" & CStr(Ern) & " " & Erd & " " & WhereAT
        If MyTesting = True Then
            Stop
            Resume
        End If
        Msg = "Error occurred attempting to add an item" & vbCrLf & Msg
        ErrorLogHandling.DoErrorsNoReturnStd(Msg, "CRITICAL", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    End Function

    ''' <summary>
    ''' Loads shared Channel Advisor settings into module-wide state: the API version, the
    ''' credentials for the chosen store, fresh SOAP tag arrays, SKU arrays, the size and attribute
    ''' name lists, and an optional item-add XML template. Any exception is caught, its message and
    ''' any inner message go into pOutReason, it is logged, and the result is False.
    ''' CAXMLSoapBuildRequest calls this when CApswd is empty.
    ''' </summary>
    Public Function ChannelAdvisorHouseKeeper(Optional ByVal pStoreNdx As Short = UNDEFNDX _
        , Optional ByRef pOutReason As String = Nothing _
        ) As Boolean
        'aaabase
        'WhereAThandler
        'frmstores

        Dim lSizeCntMax As Short = 0
        Dim lTaxFilePath As String = ""
        Dim lCAItemAddXMLFileNm As String = ""
        Dim rtnState As Boolean
        Dim lStoreNdx As Short

        lStoreNdx = pStoreNdx

        pOutReason = ""
        Try
            StoreName = aaaBase.FormMain.cboStoreCurrent.Text

            ChannelAdvVersion = "v3"

            ' When the settings combo has text, it is lowercased and the digits after the first
            ' character become the number, so "V6" gives "v6" and 6. An empty combo means v6.
            If aaaBase.FormSettings.cboAPIVersionCA.Text <> "" Then
                ChannelAdvVersion = LCase(frmSettings.cboAPIVersionCA.Text)
                ChennelAvdVersionNo = Val(Mid$(ChannelAdvVersion, 2))
            Else
                ChannelAdvVersion = "v6"
                ChennelAvdVersionNo = 6
            End If

            ' A negative index, such as the UNDEFNDX default, falls back to the current store.
            If lStoreNdx < 0 Then lStoreNdx = ThisStoreNdx

            CApswd = "YOUR_CA_DEVELOPER_PASSWORD"
            CAMyAccnt = CAKeyPOS 'mynumb
            ' The account ID is taken from that store's auth-code text box through GetAuthCode.
            CAAccnt = GetAuthCode(frmMain.txtAuthCode(lStoreNdx).Text, -2, lStoreNdx, "")

            If MyTesting = True Then
                Stop
                CAAccnt = "YOUR_CA_ACCOUNT_ID"
            End If

            ' These are re-created without Preserve on every call, giving 31 cleared slots (0 to
            ' 30). CAXMLSoapBuildRequest later fills slots 11 and 12.
            ReDim XMLSoapTagsValsAR(30), XMLSoapTagsReqBolAR(30), XMLSoapTagsAR(30)

            lSizeCntMax = 100 'will cover most data files
            ' The SKU arrays are allocated only when missing, one row per store with 101 slots
            ' each, so data already loaded survives repeated housekeeping calls.
            If SKUsAllAR Is Nothing Then
                ReDim SKUsAllAR(MaxStores, lSizeCntMax)
            End If
            If SKUsProductDataAR Is Nothing Then
                ReDim SKUsProductDataAR(MaxStores, lSizeCntMax)
                ReDim SKUsAttributeDataAR(MaxStores, lSizeCntMax)
                ReDim SKUsAllNdxAR(MaxStores)
                ReDim SKUsAttributeNdxAR(MaxStores)
            End If

            ' The size and attribute names always come from ThisStoreNdx, whatever pStoreNdx says,
            ' and are split on semicolons.
            SizeNamesAR = Split(aaaBase.FormStoresAdvanced.txtSizeNames(ThisStoreNdx).Text, ";")

            AttrNamesAR = Split(aaaBase.FormStoresAdvanced.txtAttrNames(ThisStoreNdx).Text, ";")
            CAAttrsAR = Split(aaaBase.FormCartDefaults.txtCAAttributes.Text, ";")

            lCAItemAddXMLFileNm = "ChannelAdvisorsItemAddXML.xml"
            ' The template is replaced only when the file exists under XMLPath; otherwise
            ' CAItemAddXML keeps its earlier value.
            If My.Computer.FileSystem.FileExists(XMLPath & lCAItemAddXMLFileNm) = True Then
                CAItemAddXML = My.Computer.FileSystem.ReadAllText(XMLPath & lCAItemAddXMLFileNm)
                fnDebug("Channel Advisor Housekeeper - new item add xml from file " & lCAItemAddXMLFileNm & vbCrLf & CAItemAddXML, 5, False, True, True, False, False, 100000, 10000000L)
            End If

            rtnState = True

        Catch ex As Exception
            pOutReason = "Channel Advisor House Keeper Err=" & ex.Message
            If ex.InnerException IsNot Nothing Then pOutReason = pOutReason & " " & ex.InnerException.Message

            If MyTesting = True Then Stop
            ErrorLogHandling.DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & CStr(InCntWorkingOn) & vbTab & TheName & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        End Try
        ' The exit is logged on both the success and the failure path, together with the reason.
        fnDebug("Channel Advisor House Keeper exit " & rtnState & " Reason=" & pOutReason, 5, False, True, True, False, False, 100000, 10000000L)
        Return rtnState
    End Function

    ''' <summary>
    ''' Performs the same version, credential, tag-array, SKU-array and name-list setup as
    ''' ChannelAdvisorHouseKeeper. It leaves out the store name, the item-add template and the
    ''' exception handling, and returns True whenever it completes.
    ''' </summary>
    Public Function ChannelAdvisorHouseKeeperOld(Optional ByVal pStoreNdx As Short = UNDEFNDX) As Boolean
        'aaabase
        'WhereAThandler
        'frmstores

        Dim lSizeCntMax As Short = 0
        Dim lStoreNdx As Short

        lStoreNdx = pStoreNdx

        ChannelAdvVersion = "v3"

        If FormSettings.cboAPIVersionCA.Text <> "" Then
            ChannelAdvVersion = LCase(frmSettings.cboAPIVersionCA.Text)
            ChennelAvdVersionNo = Val(Mid$(ChannelAdvVersion, 2))
        Else
            ChannelAdvVersion = "v6"
            ChennelAvdVersionNo = 6
        End If

        If lStoreNdx < 0 Then lStoreNdx = ThisStoreNdx

        CApswd = "YOUR_CA_DEVELOPER_PASSWORD"
        CAMyAccnt = CAKeyPOS 'mynumb
        CAAccnt = GetAuthCode(frmMain.txtAuthCode(lStoreNdx).Text, -2, lStoreNdx, "")

        ReDim XMLSoapTagsValsAR(30), XMLSoapTagsReqBolAR(30), XMLSoapTagsAR(30)

        lSizeCntMax = 100 'will cover most data files
        If SKUsAllAR Is Nothing Then
            ReDim SKUsAllAR(MaxStores, lSizeCntMax)
        End If
        If SKUsProductDataAR Is Nothing Then
            ReDim SKUsProductDataAR(MaxStores, lSizeCntMax)
            ReDim SKUsAttributeDataAR(MaxStores, lSizeCntMax)
            ReDim SKUsAllNdxAR(MaxStores)
            ReDim SKUsAttributeNdxAR(MaxStores)
        End If

        SizeNamesAR = Split(aaaBase.FormStoresAdvanced.txtSizeNames(ThisStoreNdx).Text, ";")

        AttrNamesAR = Split(aaaBase.FormStoresAdvanced.txtAttrNames(ThisStoreNdx).Text, ";")
        CAAttrsAR = Split(aaaBase.FormCartDefaults.txtCAAttributes.Text, ";")

        Return True
    End Function

    ''' <summary>
    ''' Builds the GetOrderList SOAP envelope as a string. It fills the header template with key,
    ''' password and account, then adds criteria: detail level; then either export state and date
    ''' filters (when pDoOrderIds is False) or an order ID list; then status filters, paging and the
    ''' closing tags. An empty string comes back when verification fails or an error is handled.
    ''' </summary>
    Private Function CAXMLSoapBuildRequest(Optional ByRef pDoOrderIds As Boolean = True _
            , Optional ByRef pDoStatus As Boolean = False _
            , Optional ByRef pDoPages As Boolean = True _
            , Optional ByRef pPageSize As String = "999" _
            , Optional ByRef pPageNo As String = "1" _
            , Optional ByRef pOrderIDAR() As String = Nothing _
            , Optional ByRef pShippingStatus As String = CAOrderStatusNoChange _
            , Optional ByRef pCheckoutStatus As String = CAOrderStatusNoChange _
            , Optional ByRef pPaymentStatus As String = CAOrderStatusNoChange _
            , Optional ByRef pCreateDatesAR() As String = Nothing _
            , Optional ByRef pStatusUpdateDatesAR() As String = Nothing _
            , Optional ByRef pDoStatusUpdateDates As Boolean = False _
             , Optional ByRef pOutReason As String = "" _
            ) As String
        'aaabase
        'WhereAThandler
        'frmstores

        On Error GoTo caxmlsoapdlerr

        Dim l2Data As String = ""
        Dim l2Pos As Short = 0
        Dim lTPos As Short = 0
        Dim lDataPtr As Short = 0
        Dim lAttrPtr As Short = 0
        Dim lStoreNdx As Short = 0
        Dim lDevKey As String = ""
        Dim lDevPwd As String = ""
        Dim lAccntNo As String = ""
        Dim lSql As String = ""

        Dim lFilters As String = ""
        Dim DoStatusFlag As Boolean = True
        Dim lbuff As String = ""
        Dim SoapMessage As String = ""
        Dim SoapPayload As String = ""

        Dim lShippingStatus As String
        Dim lPaymentStatus As String
        Dim lCheckoutStatus As String

        retB = 0
        pOutReason = ""
        fnDebug("CA XML Soap Build Request Entered ", 5, False, True, True, False, False, 100000, 10000000L)

        lShippingStatus = CAOrderStatusNoChange
        lPaymentStatus = CAOrderStatusNoChange
        lCheckoutStatus = CAOrderStatusNoChange

        ' An empty status argument falls back to CAOrderStatusNoChange.
        If pShippingStatus <> "" Then
            lShippingStatus = pShippingStatus
        End If
        If pPaymentStatus <> "" Then
            lPaymentStatus = pPaymentStatus
        End If
        If pCheckoutStatus <> "" Then
            lCheckoutStatus = pCheckoutStatus
        End If

        ' An empty CApswd triggers setup through ChannelAdvisorHouseKeeper. With max security
        ' enabled, each store's user is then verified once, and success is remembered in
        ' StoreUserVerifiedAR so later calls skip the check.
        If CApswd = "" Then
            ChannelAdvisorHouseKeeper()
            lStoreNdx = ThisStoreNdx
            lDevPwd = DecodePSWD(FormStores.txtPW(lStoreNdx).Text)
            CAAccnt = GetAuthCode(frmMain.txtAuthCode(ThisStoreNdx).Text, -2, UNDEFNDX, "")
            ' The array is grown, keeping its contents, so that ThisStoreNdx is a valid index
            ' before it is read.
            If ThisStoreNdx >= UBound(StoreUserVerifiedAR) Then ReDim Preserve StoreUserVerifiedAR(ThisStoreNdx)
            If aaaBase.FormSpecial.chkMaxSecurityUserPwd.Checked = True Then
                If Not StoreUserVerifiedAR(ThisStoreNdx) Then
                    If ChannelAdvisorGetAuthListByProfileID(lDevPwd, lbuff, lStoreNdx, False) = False Then
                        FormStores.lblMsg.Text = " Auth Verified Failed " & lbuff
                        pOutReason = FormStores.lblMsg.Text
                        ' A failed verification leaves retB at 2 and jumps to alldone, so the
                        ' caller gets an empty payload.
                        retB = 2 'VERIFY FAILED, NO ORDERS DOWNLOADED - Error
                        GoTo alldone
                    End If
                    StoreUserVerifiedAR(ThisStoreNdx) = True
                End If
            End If

        End If

        ' The decoded password is cleared once it is no longer needed, and the function result
        ' starts empty.
        lDevPwd = "" : CAXMLSoapBuildRequest = ""

        'Dates here are to be ranges, and always have been, never a specific date.

        CACreateDateStart = "2000-01-01"
        ' These default create-date bounds stand when the caller passes no dates. The end bound,
        ' today's GMT date, also ends a range for which only a start date is passed.
        CACreateDateEnd = Format(DateTime.UtcNow, "yyyy-MM-dd")
        CACreateTimeStart = "00:00:00"
        CACreateTimeEnd = "23:59:59"

        If pCreateDatesAR IsNot Nothing Then
            ' UBound is run under Resume Next so an unusable array skips the dates instead of
            ' entering the error handler. One element sets only the start date; two or more set
            ' the end date as well.
            On Error Resume Next
            lTPos = UBound(pCreateDatesAR)
            Ern = Err.Number : Erd = Err.Description
            On Error GoTo caxmlsoapdlerr
            If Ern = LNOERROR Then
                CACreateDateStart = pCreateDatesAR(0)
                If UBound(pCreateDatesAR) > 0 Then
                    CACreateDateEnd = pCreateDatesAR(1)
                End If
            End If
        End If

        lTPos = 11
        ' Slot 11 holds the start value. A date without CADateTimeSep gets the start time
        ' appended, so "2000-01-01" becomes "2000-01-01", then CADateTimeSep, then "00:00:00".
        If InStr(CACreateDateStart, CADateTimeSep) = 0 Then
            XMLSoapTagsValsAR(lTPos) = CACreateDateStart & CADateTimeSep & CACreateTimeStart
        Else
            XMLSoapTagsValsAR(lTPos) = CACreateDateStart
        End If

        l2Pos = InStr(CACreateDateEnd, CADateTimeSep)
        lTPos = 12
        ' Slot 12 holds the end value in the same way, with "23:59:59" appended when no separator
        ' is present.
        If l2Pos = 0 Then
            XMLSoapTagsValsAR(lTPos) = CACreateDateEnd & CADateTimeSep & CACreateTimeEnd
        Else
            XMLSoapTagsValsAR(lTPos) = CACreateDateEnd
        End If

        SoapMessage = Replace(Replace(Replace(SoapChannelAdvisorGetOrderList1, DevlKeyKW, CAKey) _
            , DevlPwdKW, CApswd) _
            , AccntIdKW, CAAccnt)

        'Criteria begin
        SoapMessage = SoapMessage & XMLSoapGetOrderCriteriaStartTag

        ' A detail level picked in settings replaces CADetailLevel; otherwise its current value is
        ' kept.
        If frmSettings.cboCADetailLevel.Text <> "" Then
            CADetailLevel = frmSettings.cboCADetailLevel.Text
        End If
        SoapMessage = SoapMessage & Replace(SoapGetOrderDetailLevel _
                    , "%detailLevel%", CADetailLevel)
        'In doing this, do not allow another attribute, or the xml will get white star and not work...

        If Not pDoOrderIds Then
            ' When the store's ignore-flag box is ticked, the export-state element is left out and
            ' orders are not filtered by export state.
            If frmWebDownLoad.chkOrderFlagIgnore(ThisStoreNdx).Checked = True Then
                lTPos = lTPos 'Do not use the exportState
            Else
                SoapMessage = SoapMessage & Replace(SoapCAExportState, "%exportstate%", CAExportState)
            End If

            lFilters = SoapGetOrderDateFilters
            If pCreateDatesAR IsNot Nothing Then
                ' The create-date filter is added only when dates were passed and slot 11 is
                ' non-empty and does not start with "T00:00:00".
                If XMLSoapTagsValsAR(11) <> "" AndAlso XMLSoapTagsValsAR(11).StartsWith("T00:00:00") = False Then 'Don't bother with all orders, those with no time
                    lFilters = Replace(lFilters, "%createDateTimeBegin%", XMLSoapTagsValsAR(11))
                    lFilters = Replace(lFilters, "%createDateTimeEnd%", XMLSoapTagsValsAR(12))
                    SoapMessage = SoapMessage & lFilters
                    lTPos = lTPos
                End If 'Orders Date Range
            End If
            lFilters = SoapGetStatusUpdateFilters
            ' The status-update filter needs the flag and a non-empty array whose first element is
            ' set. Element 1 is read as the end, so the array needs at least two elements.
            If Not pStatusUpdateDatesAR Is Nothing AndAlso pStatusUpdateDatesAR.Length > 1 AndAlso pStatusUpdateDatesAR(0) IsNot Nothing AndAlso pDoStatusUpdateDates Then
                lFilters = Replace(lFilters, "%statusUpdateTimeBegin%", pStatusUpdateDatesAR(0))
                lFilters = Replace(lFilters, "%statusUpdateTimeEnd%", pStatusUpdateDatesAR(1))
                SoapMessage = SoapMessage & lFilters
                lTPos = lTPos
            End If 'Status Update Date Range
            lFilters = ""
        Else
            lFilters = ""
            Dim lIDsAR As String() = pOrderIDAR
            ' A Nothing array counts as no IDs. A single
            ' empty element counts as no IDs, and then no ID list is added.
            l2Pos = If(lIDsAR Is Nothing, -1, UBound(lIDsAR))
            If l2Pos = 0 AndAlso lIDsAR(0) = "" Then
                l2Pos = -1
            End If
            If l2Pos > -1 And pDoOrderIds Then
                For lDataPtr = 0 To l2Pos
                    ' Trimming writes back into the caller's array because lIDsAR refers to the
                    ' same array. Blank IDs are skipped, so {" 101", "", "102"} gives two ord:int
                    ' elements.
                    lIDsAR(lDataPtr) = Trim(lIDsAR(lDataPtr))
                    If lIDsAR(lDataPtr) <> "" Then
                        lFilters = lFilters & SoapGetOrderNoStartTag & lIDsAR(lDataPtr) & "</ord:int>" & vbCrLf
                    End If
                Next lDataPtr
                ' The template's "%%" receives the ID elements, and the ID list is then closed
                ' explicitly.
                SoapMessage = SoapMessage & Replace(SoapGetOrderListOrders, "%%", lFilters)
                SoapMessage = SoapMessage & "</ord:OrderIDList>" & vbCrLf
                lTPos = lTPos
            End If
        End If

        ' DoStatusFlag is set True and never changed, so the payment, shipping and checkout status
        ' filters are always added.
        If DoStatusFlag = True Or pDoStatus = True Then
            SoapMessage = SoapMessage & Replace(Replace(Replace(SoapGetOrderStatusFilters, CAPaymentStatusKW, lPaymentStatus) _
                , CAShippingStatusKW, lShippingStatus) _
                , CACheckoutStatusKW, lCheckoutStatus)
        End If

        ' Page number and size are inserted as strings; the defaults ask for page 1 with up to 999
        ' orders.
        If pDoPages Then
            SoapMessage = SoapMessage & Replace(Replace(SoapGetOrderPages, "%pageNo%", pPageNo), "%pageSize%", pPageSize)
        End If

        ' The closing tags are added in the reverse order of the opening ones: criteria, then
        ' operation, then body and envelope.
        SoapMessage = SoapMessage & XMLSoapGetOrderCriteriaEndTag
        SoapMessage = SoapMessage & GetOrderListEndTag
        SoapMessage = SoapMessage & "</soapenv:Body>" & _
                        "</soapenv:Envelope>"
        SoapPayload = SoapMessage

' Success, failed verification and handled errors all arrive here. SoapPayload is non-empty only
' if the full build finished.
alldone:

        SoapMessage = ""

        Return SoapPayload
caxmlsoapdlerr:
        Ern = Err.Number : Erd = Err.Description
        pOutReason = "CA XML Soap Build Request" & CStr(Ern) & " " & Erd

        ' For error 70 the user is prompted with Yes/No/Cancel. If retB is vbYes afterwards, the
        ' failing line is retried; otherwise control skips to alldone and an empty payload is
        ' returned.
        If Ern = 70 Then
            'It's usually this (another app sitting on log file)
            pOutReason = "Output file is being held by another process. Please free it then hit Yes." & vbCrLf & Msg & NL2 & Fn & NL2
            ErrorLogHandling.DoErrorsNoReturn(pOutReason, "INFO" & vbTab & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
            If retB = vbYes Then Resume
            Resume alldone
        End If
        ' Under MyTesting, execution stops and retries the line. Otherwise the error is logged as
        ' critical and an empty payload is returned.
        If MyTesting = True Then
            Stop
            Resume
        Else
            ErrorLogHandling.DoErrorsNoReturnStd(pOutReason, "CRITICAL", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            Resume alldone
        End If
    End Function
#End Region 'ChannelAdvisorSoapInterface

End Module
