Partial Module awsChannelAdvisorsStuff

   ''' <summary>
   ''' Closes the GetOrderList element that SoapChannelAdvisorGetOrderList1 leaves open. It is
   ''' appended only after the orderCriteria block is complete.
   ''' </summary>
   Public Const GetOrderListEndTag As String = "</web:GetOrderList>"

   ''' <summary>
   ''' Each order number becomes "&lt;ord:int&gt;n&lt;/ord:int&gt;" on its own line.
   ''' </summary>
   Public Const SoapGetOrderNoStartTag As String = "<ord:int>"

   ''' <summary>
   ''' Every filter element sits between this start tag and its matching end tag.
   ''' </summary>
   Public Const XMLSoapGetOrderCriteriaStartTag As String = "<web:orderCriteria>"
   Public Const XMLSoapGetOrderCriteriaEndTag As String = "</web:orderCriteria>"

   ''' <summary>
   ''' These markers are embedded in SoapGetOrderStatusFilters and replaced there with the status
   ''' values.
   ''' </summary>
   Public Const CAPaymentStatusKW As String = "%PaymentStatus%"
   Public Const CAShippingStatusKW As String = "%CAShippingStatus%"
   Public Const CACheckoutStatusKW As String = "%CheckoutStatus%"

   ''' <summary>
   ''' Reads a store's cache file in three stages. The header line gives the column positions, the
   ''' first data line locates the size and attribute name columns, and every data line fills one
   ''' row of the three tables. The function returns True only after the whole file is read. If the
   ''' feature is disabled, the file is missing or an error occurs, it returns False with pOutReason
   ''' explaining why. A negative pStoreNdx means ThisStoreNdx.
   ''' </summary>
   Public Function ChannelAdvisorReadInvAttrCache(Optional pStoreNdx As Integer = -4, Optional ByRef pOutReason As String = "") As Boolean 'relies completely on the property factory for attr & siz names

      Const CrDbgHdr As String = "Channel Advisor Read InvAttr Cache"
      Dim FoundIt As Boolean
      Dim FF As Integer
      Dim j As Integer
      Dim jMax As Integer
      Dim inx As Integer
      Dim J1 As Integer
      Dim j2 As Integer
      Dim ItRec As String
      Dim ThisChar As String
      Dim ThisFld As String
      Dim myPathFN As String
      Dim FldNdxES() As Integer
      Dim invNo As Integer
      Dim attrNdx As Integer

      Dim HasProductDetails As Boolean

      On Error GoTo Errhand
      FoundIt = False
      ' Leaves before any file work when caching is off or the edition number is below 8.
      If Not FormSettingsBase.chkInterfaceCachingEnabled.Checked OrElse
         thisPV < 8 Then
         pOutReason =
            "Not enabled or supported in edition " & thisPV
         GoTo out
      End If
      ' The size and attribute name lists load for the store being read, splitting the text on ";". Only element
      ' 0 of each list is matched below.
      Dim xIx As Integer = pStoreNdx
      If xIx < 0 Then xIx = ThisStoreNdx 'this store
      SizeNamesAR = Split(FormStoresAdvanced.txtSizeNames(xIx).Text, ";")
      AttrNamesAR = Split(FormStoresAdvanced.txtAttrNames(xIx).Text, ";")
      FF = FreeFile()
      Dim InpRecCnt As Integer
      Dim ArCol As Integer
      Dim FlNmCol As String
      Dim TabHds() As String
      ' This default header list is replaced by the file's own header line before it is used.
      TabHds = Split("Inventory Number,Attribute1Name,Attribute1Value,Attribute2Name,Attribute2Value," &
         "ProductCost,MPN,ASIN,UPC,ISBN,ProductTaxCode,", ",")
      ' Tables are created on first use with 201 columns per store and grow in steps of 200 during
      ' the read.
      If SKUsAllAR Is Nothing Then
         ReDim SKUsAllAR(MaxStores, 200)
         ReDim SKUsAllNdxAR(MaxStores)
      End If
      If SKUsAttributeDataAR Is Nothing Then
         ReDim SKUsAttributeDataAR(MaxStores, 200)
         ReDim SKUsAttributeNdxAR(MaxStores)
      End If
      If SKUsProductDataAR Is Nothing Then
         ReDim SKUsProductDataAR(MaxStores, 200)
      End If
      ' Only the target store's row is blanked before loading, so data cached for other stores
      ' stays intact.
      For ArCol = 0 To SKUsAllAR.GetLength(1) - 1 'always zap if loading
         SKUsAllAR(xIx, ArCol) = ""
         SKUsAttributeDataAR(xIx, ArCol) = ""
         SKUsProductDataAR(xIx, ArCol) = ""
         SKUsAllNdxAR(xIx) = 0
         SKUsAttributeNdxAR(xIx) = 0
      Next
      SKUsAllNdxAR(xIx) = 0
      SKUsAttributeNdxAR(xIx) = 0

      ' The file name is CachePath, then the company name with "/" and "\" removed, then
      ' "_ChannelAdvisors_ItemCache_", the store's combo text and ".tdt". For example, company
      ' "A/B" and store "Main" give CachePath & "AB_ChannelAdvisors_ItemCache_Main.tdt".
      TheFFN = CachePath & Replace(Replace(QBCompanyName, "/", ""), "\", "") _
               & "_ChannelAdvisors_ItemCache_" & FormMain.cboStoreCurrent.Items(xIx).ToString _
               & ".tdt"

      If My.Computer.FileSystem.FileExists(TheFFN) = False Then
         pOutReason =
            "File not found " & TheFFN
         GoTo out
      End If
      ' The file is opened shared for reading. A file held by another program surfaces as error
      ' 75, which Errhand handles with a retry prompt.
      FileOpen(FF, TheFFN, OpenMode.Input, OpenAccess.Read, OpenShare.Shared)

      ItRec = LineInput(FF)
      InpRecCnt += 1
      If InpRecCnt = 1 Then ''remove annoying BOM cruft
         If ItRec <> "" Then If ItRec.StartsWith(ChrW(&HFEFF)) Then ItRec = Mid(ItRec, 2)
      End If
      ' The header is split on tabs. The comma split is used only when the tab split yields no
      ' elements.
      TabHds = Split(ItRec, vbTab) 'first line  - file headers
      ReDim FldNdxES(12)
      If TabHds.Length = 0 Then
         TabHds = Split(ItRec, ",")
         FlNmCol = ","
      Else
         FlNmCol = vbTab
      End If

      ' Maps header names to FldNdxES slots: 0 SKU, 1–4 attribute pairs, 5 MPN, 6 UPC, 7 ISBN, 8
      ' ASIN, 9 tax code, 10 cost. Slots 11 and 12 are set later from the first data line. A slot
      ' whose header is absent stays 0 and so reads the first column.
      For j = 0 To TabHds.Length - 1
         ThisChar = TabHds(j)
         Select Case ThisChar
            Case ""
               Continue For
            Case "Inventory Number"
               FldNdxES(0) = j
            Case "Attribute1Name"
               FldNdxES(1) = j
            Case "Attribute1Value"
               FldNdxES(2) = j
            Case "Attribute2Name"
               FldNdxES(3) = j
            Case "Attribute2Value"
               FldNdxES(4) = j
            Case "MPN"
               FldNdxES(5) = j
            Case "UPC"
               FldNdxES(6) = j
            Case "ASIN"
               FldNdxES(8) = j
            Case "ISBN"
               FldNdxES(7) = j
            Case "ProductTaxCode"
               FldNdxES(9) = j
            Case "ProductCost"
               FldNdxES(10) = j
            Case Else
               j = j
         End Select
      Next
      ' True when the MPN and UPC column positions add up to more than zero.
      HasProductDetails = FldNdxES(5) + FldNdxES(6) > 0
      invNo = SKUsAllNdxAR(xIx)
      attrNdx = SKUsAttributeNdxAR(xIx)
      Do While EOF(FF) = False
         ItRec = LineInput(FF)
         InpRecCnt += 1
         Flds = Split(ItRec, FlNmCol)
         ' On the first data line, the column whose text matches the first size name
         ' (case-insensitive) is stored as j+1 in slot 11, and the attribute name column likewise
         ' in slot 12. The slot therefore points at the value column just after the name column.
         ' For example, "Size" found in column 3 gives slot 11 = 4, so the name is read from
         ' Flds(3) and the value from Flds(4).
         If InpRecCnt = 2 Then 'find sizes 
            For j = 0 To Flds.Length - 1
               If UCase(Flds(j)) = UCase(SizeNamesAR(0)) Then
                  FldNdxES(11) = j + 1
               Else
                  If UCase(Flds(j)) = UCase(AttrNamesAR(0)) Then FldNdxES(12) = j + 1
               End If
            Next
         End If
         ' When the row index reaches capacity, all stores' columns grow by 200. For example, 201
         ' columns with invNo 201 become 401. ReDim Preserve may change only this last dimension.
         If invNo >= SKUsAllAR.GetLength(1) Then
            ReDim Preserve SKUsAllAR(MaxStores, invNo + 200)
            ReDim Preserve SKUsProductDataAR(MaxStores, invNo + 200)
            ReDim Preserve SKUsAttributeDataAR(MaxStores, invNo + 200)
         End If
         If attrNdx >= SKUsAttributeDataAR.GetLength(1) Then
            ReDim Preserve SKUsAttributeDataAR(MaxStores, attrNdx + 200)
         End If
         SKUsAllAR(xIx, invNo) = CAFldAt(Flds, FldNdxES(0))
         ' Stores the attribute pair and then the size pair, each as name TAB value followed by
         ' the "|||" separator.
         SKUsAttributeDataAR(xIx, invNo) =
            CAFldAt(Flds, FldNdxES(12) - 1) & vbTab & CAFldAt(Flds, FldNdxES(12)) & CAAttrSepCon &
            CAFldAt(Flds, FldNdxES(11) - 1) & vbTab & CAFldAt(Flds, FldNdxES(11)) & CAAttrSepCon
         ' Product details are stored only when the MPN column is past column 0. They are
         ' tab-joined in the order cost, MPN, ASIN, UPC, ISBN, tax code.
         If FldNdxES(5) > 0 Then
            SKUsProductDataAR(xIx, invNo) =
            CAFldAt(Flds, FldNdxES(10)) & vbTab & CAFldAt(Flds, FldNdxES(5)) & vbTab & CAFldAt(Flds, FldNdxES(8)) & vbTab & CAFldAt(Flds, FldNdxES(6)) & vbTab &
            CAFldAt(Flds, FldNdxES(7)) & vbTab & CAFldAt(Flds, FldNdxES(9))
         End If
         ' Both counters advance once per data line, so after the loop they hold the same row
         ' count.
         invNo += 1
         attrNdx += 1
      Loop
      If invNo <> attrNdx Then
         j = j
      End If
      ' Rows 0 to count-1 are now valid for this store; any rows past the count hold blanks from
      ' the reset above.
      SKUsAllNdxAR(xIx) = invNo
      SKUsAttributeNdxAR(xIx) = attrNdx
      j = j
      FoundIt = True
out:
      ' Setting FF to -3 after closing stops a second close if this exit path is reached again.
      If FF > 0 Then
         FileClose(FF)
         FF = -3
      End If
      fnDebug(CrDbgHdr & " Exit " & FoundIt & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000L)
      Return FoundIt
Errhand:
      ' Errors jump here. Error 75 is treated as a file held by another program, and every other
      ' error is reported as critical before resuming at out with False.
      Ern = Err.Number
      Erd = Err.Description
      Msg = CrDbgHdr & "t Err=" & Ern _
            & " " & Erd
      If MyTesting AndAlso Ern <> 75 Then
         Stop
         Resume
      End If
      If Ern = 75 Then
         Msg =
            "File is held by another program. Please close the other program" & x & x &
            TheFFN & x & x & Msg
         DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ",
                                    MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok,
                                    False, Nothing)
         ' When retB holds vbYes, the failing statement runs again; otherwise the error falls
         ' through to the critical report.
         If retB = vbYes Then Resume
      End If
      pOutReason = Msg
      DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate",
                       MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
      Resume out

   End Function

   ''' <summary>
   ''' Returns the field at pNdx, or "" when the row has no such field.
   ''' </summary>
   Private Function CAFldAt(pFlds() As String, pNdx As Integer) As String
      If pFlds Is Nothing OrElse pNdx < 0 OrElse pNdx > UBound(pFlds) Then Return ""
      Return pFlds(pNdx)
   End Function

   ''' <summary>
   ''' Initializes the credentials and tag arrays, then builds a request in order-ID mode with no
   ''' IDs. That request carries only the detail level, the status filters and page 1 with page size
   ''' "999". frmMain is shown afterwards.
   ''' </summary>
   Public Function XMLSoapMain() As Boolean
      XMLSoapHouseKeeper()

      Dim SingleOrders As Boolean = True
      Dim SingleOrderNo As String = "999"
      Dim pageNumber As String = "1"
      Dim singleOrderAR() As String = Nothing
      Dim pShippingStatus As String = "NoChange"
      Dim pCheckoutStatus As String = "NoChange"
      Dim pPaymentStatus As String = "NoChange"
      Dim pCreateDatesAR() As String = Nothing
      Dim pStatusUpdateDatesAR() As String = Nothing
      Dim pDoStatusUpdateDates As Object = False 'False = do not add updates times yet

      XMLSoapBuildRequest(SingleOrders, False, True, SingleOrderNo, pageNumber, singleOrderAR, pShippingStatus,
                          pCheckoutStatus, pPaymentStatus, pCreateDatesAR, pStatusUpdateDatesAR, pDoStatusUpdateDates)
      frmMain.Show()

   End Function

   ''' <summary>
   ''' Assembles the request in a fixed order: header, accountID, then orderCriteria containing the
   ''' detail level, then either date filters or an order ID list, then status filters and paging.
   ''' The envelope is closed last. An empty status argument falls back to "NoChange".
   ''' </summary>
   Public Function XMLSoapBuildRequest(Optional ByRef pDoOrderIds As Boolean = True, Optional ByRef pDoStatus As Boolean = False, Optional ByRef pDoPages As Boolean = True, Optional ByRef pPageSize As String = "999", Optional ByRef pPageNo As String = "1", Optional ByRef pOrderIDAR() As String = Nothing, Optional ByRef pShippingStatus As String = "NoChange", Optional ByRef pCheckoutStatus As String = "NoChange", Optional ByRef pPaymentStatus As String = "NoChange", Optional ByRef pCreateDatesAR() As String = Nothing, Optional ByRef pStatusUpdateDatesAR() As String = Nothing, Optional ByRef pDoStatusUpdateDates As Object = False) As String
      '--- input criteria is in XMLSoapTagsReqBolAR & XMLSoapTagsValAR()
      Dim j As Integer
      Dim jMax As Integer
      Dim ix As Integer
      Dim J1 As Integer
      Dim j2 As Integer
      Dim ss As String
      Dim Soaprec As String = ""
      Dim CriteriaInpRec As String = ""
      Dim ThisTagFld As String = ""
      Dim ThisTagVal As String = ""
      Dim Statusds As String = ""
      Dim StatusUpds As String = ""
      Dim Flds() As String

      On Error GoTo Errhand

      Dim ShippingStatus As String = "NoChange"
      Dim PaymentStatus As String = "NoChange"
      Dim CheckoutStatus As String = "NoChange"

      If pShippingStatus <> "" Then ShippingStatus = pShippingStatus
      If pPaymentStatus <> "" Then PaymentStatus = pPaymentStatus
      If pCheckoutStatus <> "" Then CheckoutStatus = pCheckoutStatus


      ' Makes sure the password and tag arrays exist before they are used.
      If CApswd = "" Then XMLSoapHouseKeeper(-4)

      ' CAAccnt is recomputed from frmMain's auth code for the current store on every call,
      ' replacing the value the housekeeper set.
      CAAccnt = GetAuthCode(frmMain.txtAuthCode(ThisStoreNdx).Text, -2,
                                                    -4,
                                                    "")
      Soaprec = ""

      XMLSoapBuildRequest = ""

      '----Create/Invoice dates
      CACreateDateStart = "2000-01-01"
      ' The default end, today's GMT date, also ends a range for which only a start date is passed.
      CACreateDateEnd = Format(DateTime.UtcNow, "yyyy-MM-dd")
      CACreateTimeStart = "00:00:00"
      CACreateTimeEnd = "23:59:59"
      ' Dates the caller passes replace the defaults; one element sets only the start date.
      If IsNothing(pCreateDatesAR) = False Then
         CACreateDateStart = pCreateDatesAR(0)
         If UBound(pCreateDatesAR) > 0 Then CACreateDateEnd = pCreateDatesAR(1)
      End If

      ' Slots 11 and 12 hold the start and end the date filter reads; a date without its "T" time
      ' gets the start or end time, e.g. "2000-01-01T00:00:00".
      ix = 11 '1st date
      XMLSoapTagsValsAR(ix) = CACreateDateStart & If(InStr(CACreateDateStart, "T") = 0, "T" & CACreateTimeStart, "")
      ix = 12
      XMLSoapTagsValsAR(ix) = CACreateDateEnd & If(InStr(CACreateDateEnd, "T") = 0, "T" & CACreateTimeEnd, "")

      Soaprec = Replace(Replace(Replace(SoapChannelAdvisorGetOrderList1,
         "%DevlKeyKW%", CAKey),
         "%DevlPwdKW%", CApswd),
         "%AccntIdKW%", CAAccnt)
      Soaprec &= XMLSoapGetOrderCriteriaStartTag
      Soaprec &= Replace(SoapGetOrderDetailLevel, "%detailLevel%", CADetailLevel)

      ' Date mode: the create-date filter is added only when pCreateDatesAR is passed, with the
      ' window from slots 11 and 12.
      If pDoOrderIds = False Then

         '----Date filters
         StatusUpds = SoapGetOrderDateFilters
         If IsNothing(pCreateDatesAR) = False Then
            If XMLSoapTagsValsAR(11) <> "" Then
               StatusUpds = Replace(StatusUpds,
                  "%createDateTimeBegin%", XMLSoapTagsValsAR(11))
               StatusUpds = Replace(StatusUpds,
                  "%createDateTimeEnd%", XMLSoapTagsValsAR(12))
               Soaprec &= StatusUpds
               j = j
            End If
         End If

         '----update filters
         StatusUpds = SoapGetStatusUpdateFilters
         ' The status-update window is added only when the array is supplied and
         ' pDoStatusUpdateDates is true.
         If IsNothing(pStatusUpdateDatesAR) = False And pDoStatusUpdateDates Then
            StatusUpds = Replace(StatusUpds,
               "%statusUpdateTimeBegin%", pStatusUpdateDatesAR(0))
            StatusUpds = Replace(StatusUpds,
               "%statusUpdateTimeEnd%", pStatusUpdateDatesAR(1))
            Soaprec &= StatusUpds
            j = j
         End If
         StatusUpds = ""
      Else
         '--- SKUAR()
         StatusUpds = ""
         ' Order-ID mode: an array with one empty element counts as no IDs. Otherwise each ID is
         ' trimmed in place (the array is ByRef, so the caller sees the trimmed values) and blanks
         ' are skipped. For example, {" 12", "", "34"} yields int elements 12 and 34.
         Flds = pOrderIDAR
         jMax = If(Flds Is Nothing, -1, UBound(Flds))


         If jMax = 0 AndAlso Flds(0) = "" Then jMax = -1
         If jMax > -1 And pDoOrderIds Then
            For j = 0 To jMax
               Flds(j) = Trim(Flds(j))
               If Flds(j) <> "" Then
                  StatusUpds = StatusUpds & SoapGetOrderNoStartTag _
                               & Flds(j) & "</ord:int>" & vbCrLf
               End If
            Next
            Soaprec &= Replace(SoapGetOrderListOrders, "%%", StatusUpds)
            Soaprec &= "</ord:OrderIDList>" & vbCrLf
            j = j
         End If
      End If

      ' Status filters are included in both modes, always after the date or order ID elements.
      Soaprec &= Replace(Replace(Replace(SoapGetOrderStatusFilters,
         CAPaymentStatusKW, PaymentStatus),
         CAShippingStatusKW, ShippingStatus),
         CACheckoutStatusKW, CheckoutStatus)


      ' Paging elements come last inside orderCriteria.
      If pDoPages Then
         Soaprec &= Replace(Replace(SoapGetOrderPages, "%pageNo%", pPageNo), "%pageSize%", pPageSize)
      End If

      Soaprec &= XMLSoapGetOrderCriteriaEndTag

      Soaprec &= GetOrderListEndTag 'tag body
      Soaprec &= "</soapenv:Body></soapenv:Envelope>"

      XMLSoapBuildRequest = Soaprec


out:
      Exit Function

' Error 70 prompts the user to free the output file, and Yes retries the failing statement. Other
' errors are reported as critical.
Errhand:
      Ern = Err.Number
      Erd = Err.Description
      Msg = "XML Soap Build Request" & Ern _
            & " " & Erd
      If Ern = 70 Then
         Msg = "Output file is being held by another process. Please free it then hit Yes." & vbCrLf _
               & Msg & x & CommonWeb.Fn & x
         DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate",
                          MsgBoxStyle.YesNoCancel, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
         If retB = vbYes Then Resume
      Else
         If MyTesting Then
            Stop
            GoTo out
            Resume
         End If

         DoErrorsNoReturnStd(Msg, "CRITICAL", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo,
                             MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
      End If

   End Function

   ''' <summary>
   ''' Sets the password and CAMyAccnt, then derives CAAccnt from the FormStores auth code for
   ''' pStoreNdx, or for ThisStoreNdx when pStoreNdx is negative. It reallocates the three tag
   ''' arrays, which discards any values already in them. The function always returns True.
   ''' </summary>
   Public Function XMLSoapHouseKeeper(Optional pStoreNdx As Short = -4) As Boolean

      CApswd = "YOUR_CHANNELADVISOR_PASSWORD"
      CAMyAccnt = CAKeyPOS


      Dim j As Short = ThisStoreNdx


      If pStoreNdx > -1 Then j = pStoreNdx
      CAAccnt = GetAuthCode(FormStores.txtAuthCode(j).Text, -2,
                                                  j, "")
      If MyTesting Then
         Stop
         CAAccnt = "YOUR_TEST_ACCOUNT_ID"
      End If

      ReDim XMLSoapTagsValsAR(30)
      ReDim XMLSoapTagsReqBolAR(30)
      ReDim XMLSoapTagsAR(30)
      j = 0

      Return True
   End Function
End Module
