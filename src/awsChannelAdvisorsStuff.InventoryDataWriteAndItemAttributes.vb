Partial Module awsChannelAdvisorsStuff
#Region "Data"

    Private Const CAAttrSepCon As String = "|||"
#End Region

#Region "Product"

    ''' <summary>
    ''' Writes the rows of MySAR to the export file. On each row it puts the stored product data
    ''' into the header's inserted columns and fills the style, size and extra attribute columns
    ''' from SKUsAttributeDataAR. iFL, MyOutCnt and ProductHdrNo are ByRef, so the open file and the
    ''' header state carry over to later calls.
    ''' </summary>
    Private Sub GetCAInventoryDataPutInDataThenWrite(ByRef MyOutCnt As Integer, pFFn As String, ByRef iFL As Integer, ByRef MySAR() As String,
                                                     ByRef RecPtr As Integer, MySARCnt As Integer, ByRef SKUFldNo As Integer,
                                                     ByRef ProductData As String, ByRef ProductHdr As String, ByRef ProductHdrNo As Short, ByRef SKUsInThisFileAR() As String,
                                                     ByRef SKUInThisFileNdx As Integer,
                                                     Optional ByRef pOutReason As String = "")
        Dim cx As Boolean = Nothing
        Dim cy() As String
        Dim c As Integer = 0
        Dim i As Integer = 0
        Dim n As Integer = 0
        Dim i2 As Integer = 0
        Dim i3 As Integer = 0
        Dim s As String = ""
        Dim s2 As String = ""
        Dim s3 As String = ""
        Dim s4 As String = ""
        Dim s5 As String = ""
        Dim s6 As String = ""
        Dim SKU As String = ""

        On Error GoTo Err_Handler
        ' The header holds six fixed columns, then the style and size names from the store
        ' settings, then every CAAttrsAR name. For example, if CAAttrsAR is {"Color","Width"}, the
        ' header ends with ",Color,Width".
        ProductHdr = "ProductCost,MPN,ASIN,UPC,ISBN,ProductTaxCode," & FormStoresAdvanced.txtAttrNames(ThisStoreNdx).Text & "," & FormStoresAdvanced.txtSizeNames(ThisStoreNdx).Text & "," & Join(CAAttrsAR, ",")
        ' Only the first call (MyOutCnt = 0) opens pFFn & ".tmp" for output and writes the
        ' expanded header line. Output mode truncates any existing file of that name.
        If MyOutCnt = 0 Then
            s2 = pFFn & ".tmp"
            iFL = FreeFile()
            FileOpen(iFL, s2, OpenMode.Output)

            cy = Split(MySAR(0), vbTab)
            sarCnt = UBound(sAR)
            ' The first blank column in the incoming header row is replaced by the whole product
            ' header, tab-separated, and ProductHdrNo records that position. If no column is
            ' blank, nothing is inserted and ProductHdrNo keeps its earlier value.
            For i2 = 0 To UBound(cy)
                If Trim(cy(i2)) = "" Then
                    cy(i2) = Replace(ProductHdr, ",", vbTab)
                    ProductHdrNo = i2
                    Exit For
                End If
            Next
            PrintLine(iFL, Join(cy, vbTab))
            MyOutCnt = 1

            ' Splitting again gives one element per real column, including the inserted ones, so
            ' the IndexOf lookups below return actual column positions.
            cy = Split(Join(cy, vbTab), vbTab)
        End If
        ' On later calls cy was never assigned, so the expanded header is rebuilt in memory
        ' without being written again.
        If cy Is Nothing Then
            cy = Split(MySAR(0), vbTab)
            sarCnt = UBound(sAR)
            For i2 = 0 To UBound(cy)
                If Trim(cy(i2)) = "" Then
                    cy(i2) = Replace(ProductHdr, ",", vbTab)
                    ProductHdrNo = i2
                    Exit For
                End If
            Next
            cy = Split(Join(cy, vbTab), vbTab)
        End If

        ' Row 0 is the header, so data rows run from 1 to MySARCnt.
        For RecPtr = 1 To MySARCnt
            Application.DoEvents()
            ' On cancel, bStop is reset, retB becomes 2 and control jumps to L1, skipping cx =
            ' True. Rows printed before this stay in the file.
            If bStop Then
                bStop = False : retB = 2 : frmWebDownLoad.lblMsg.Text = "Cancelled (GCAD001869)" : pOutReason = FormWebDownload.lblMsg.Text : GoTo L1
            End If
            ParseIt(MySAR(RecPtr), Flds, vbTab, True, 30, True, 0, 0, "")

            ' The SKU is taken from column SKUFldNo. Its upper-cased copy in s2 drives the
            ' case-insensitive match below.
            Item = Flds(SKUFldNo)
            s2 = UCase(Item)

            ProductData = ""
            sAR = Split(ProductHdr, ",")
            Dim iSizeNamesAR As Integer = -9
            Dim iAttrNamesAR As Integer = -9
            ' These are the positions of the style and size columns in the expanded header.
            ' IndexOf returns -1 when a name is absent, and a -1 position makes the later checks
            ' skip that value.
            iAttrNamesAR = Array.IndexOf(cy, AttrNamesAR(0))
            iSizeNamesAR = Array.IndexOf(cy, SizeNamesAR(0))

            If iAttrNamesAR <> 163 OrElse iSizeNamesAR <> 164 Then
                c = c
            End If

            ' dimensionPosAR(i) holds the column of CAAttrsAR(i) in the expanded header, or -1 if
            ' that name is not a column.
            Dim dimensionPosAR(0 To CAAttrsAR.Length - 1) As Integer
            For i = 0 To dimensionPosAR.Length - 1
                dimensionPosAR(i) = -9
            Next
            For i = 0 To dimensionPosAR.Length - 1
                dimensionPosAR(i) = Array.IndexOf(cy, CAAttrsAR(i))
            Next
            If Item = "BE 4167Q-3001/83-57mm" Then
                c = c
            End If

            If Item = "AZNK 8062-226-49" Then
                c = c
            End If

            If MyTesting AndAlso Item <> "" AndAlso Item.StartsWith("AZ5700/S-1L1YY-57MM") Then
                c = c
            End If
            ' An exact-case hit gives a starting point for the scan. When there is no hit, the
            ' scan starts at 0 and compares without regard to case. Only entries below
            ' SKUInThisFileNdx are searched.
            n = Array.IndexOf(SKUsInThisFileAR, Item)
            If n < 0 Then
                n = 0
            Else
                c = c
            End If

            ' The first matching entry wins. Its index i also selects the row in SKUsProductDataAR
            ' and SKUsAttributeDataAR.
            For i = n To SKUInThisFileNdx - 1
                If s2 = UCase(SKUsInThisFileAR(i)) Then
                    ProductData = SKUsProductDataAR(ThisStoreNdx, i)
                    sAR = Split(MySAR(RecPtr), vbTab)
                    sarCnt = UBound(sAR)
                    ' The product data goes into column ProductHdrNo only when the row reaches
                    ' that column. Shorter rows are left unchanged here.
                    If Not ProductHdrNo > sarCnt Then
                        sAR(ProductHdrNo) = ProductData
                        MySAR(RecPtr) = Join(sAR, vbTab)
                    Else
                        c = c
                    End If
                    If ProductData = "" Then
                        c = c
                    End If

                    If MySAR(RecPtr) <> "" Then
                        sAR = Split(MySAR(RecPtr), vbTab)
                        ' The row is padded to the header width so that every attribute column
                        ' index exists. Padded elements are Nothing, and Join writes them as empty
                        ' fields.
                        If sAR.Length < cy.Length Then
                            ReDim Preserve sAR(cy.Length - 1)
                        End If

                        s4 = SKUsAttributeDataAR(ThisStoreNdx, i)
                        ' The stored text is a list of entries separated by CAAttrSepCon, each
                        ' entry being name, tab, value. For example, "Style" & vbTab & "Red" &
                        ' "|||" & "Width" & vbTab & "5" puts Red in the style column and 5 in the
                        ' Width column.
                        If s4 <> "" AndAlso s4.Length > 3 Then
                            sAR2 = Split(s4, CAAttrSepCon)
                            For i2 = 0 To sAR2.Length - 1
                                sAR3 = Split(sAR2(i2), vbTab)
                                ' Names are compared upper-cased against AttrNamesAR(0) and
                                ' SizeNamesAR(0). Entries without a tab-separated value are
                                ' skipped.
                                If UCase(sAR3(0)) = UCase(AttrNamesAR(0)) AndAlso iAttrNamesAR > -1 AndAlso sAR3.Length > 1 Then 'Style
                                    sAR(iAttrNamesAR) = sAR3(1)
                                ElseIf UCase(sAR3(0)) = UCase(SizeNamesAR(0)) AndAlso iSizeNamesAR > -1 AndAlso sAR3.Length > 1 Then
                                    sAR(iSizeNamesAR) = sAR3(1)
                                Else
                                    ' Any other name is checked against every CAAttrsAR entry, and
                                    ' each matching column that exists receives the value.
                                    For i3 = 0 To dimensionPosAR.Length - 1
                                        If UCase(sAR3(0)) = UCase(CAAttrsAR(i3)) AndAlso dimensionPosAR(i3) > -1 AndAlso sAR3.Length > 1 Then
                                            sAR(dimensionPosAR(i3)) = sAR3(1)
                                        End If
                                    Next
                                End If
                            Next

                            MySAR(RecPtr) = Join(sAR, vbTab)
                        End If
                    Else
                        c = c
                    End If
                    Exit For
                End If
            Next
            If i >= SKUInThisFileNdx Then
                sAR = Split(MySAR(RecPtr), vbTab)
                If Not ProductHdrNo > UBound(sAR) Then
                    sAR(ProductHdrNo) = New String(ControlChars.Tab, UBound(Split(ProductHdr, ",")))
                    MySAR(RecPtr) = Join(sAR, vbTab)
                End If
            End If
            ' Every data row is written, whether or not a SKU match was found.
            PrintLine(iFL, MySAR(RecPtr))
        Next RecPtr
        ' cx is True only when all rows were processed. It is reported in the log line at L1.
        cx = True
L1:
        ' iFL is not closed here, so calls with MyOutCnt already nonzero keep writing through the
        ' same handle.
        fnDebug("Get CA Inventory Data Put In Data then Write Exit " & cx & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000)
        Exit Sub
Err_Handler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get CA Inventory Data Put In Data then Write Err=" & Ern & " " & Erd

        ' For error 70 the user is asked to release the file. A Yes answer in retB retries the
        ' failing statement through Resume.
        If Ern = 70 Then
            Msg = "Output file is being held by another process. Please free it then hit Yes." & vbCrLf & Msg & x & Fn & x
            DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", vbYesNoCancel, vbNo, True, False, True, vbOK, True, Nothing)
            If retB = vbYes Then Resume
        Else
            If MyTesting Then Stop : Resume
            ' Any other error is recorded in pOutReason and shown, then execution resumes at L1 so
            ' the exit line is still logged.
            pOutReason = Msg
            DoErrorsNoReturnStd(Msg, "CRITICAL", "Click YES to continue, NO to terminate", vbYesNo, vbNo, False, False, True, vbOK, True, Nothing)
            Resume L1
        End If

    End Sub
#End Region
#Region "Get Product Attributes"
    Private Const CAGetInventoryItemAttributeListActionCon As String = "GetInventoryItemAttributeList"

    ''' <summary>
    ''' Get all the attributes for 1 sku
    ''' </summary>
    ''' <param name="pOutAttrAllAR">the data will look like AttributeName ||| attr1Value ||| attr2Value ||| ...
    ''' AttributeName ||| attr1Value ||| attr2Value ||| ... etc.</param>
    ''' <param name="pOutAttrAllNdxAR">index into pOutAttrAllAR array. Because there could be multiple sets of pOutAttrAllAR that matched pOutAttrAR, it identifies the set 
    ''' that pOutAttrAR has values from</param>
    Public Function CAGetItemAttributeList1SKU(pSKU As String, ByRef pOutAttrAR() As String,
                                               ByRef pOutAttrAllAR(,) As String, ByRef pOutAttrAllNdxAR() As Integer,
                                               Optional ByRef pXMLHTTPObj As MSXML2.XMLHTTP = Nothing, Optional pWaitFor As Boolean = True,
                                               Optional ByRef pOutXML As String = "",
                                               Optional ByRef pOutReason As String = "") As Boolean
        Dim i As Short = 0
        Dim i2 As Short = 0
        Dim i3 As Short = 0
        Dim i4 As Short = 0
        Dim i5 As Short = 0
        Dim s As String = ""
        Dim s2 As String = ""
        Dim s3 As String = ""
        Dim s4 As String = ""
        Dim s5 As String = ""
        Dim s6 As String = ""

        On Error GoTo Err_Handler

        ' All outputs are cleared first, so every failure path returns with no attribute data and
        ' a result of False.
        retB = 0
        pOutReason = ""
        pOutAttrAR = Nothing
        pOutXML = ""

        ' A blank SKU falls back to the module-level Item; a given SKU overwrites Item. Either
        ' way, Item and pSKU match from here on.
        pSKU = Trim(pSKU)
        If pSKU = "" Then
            pSKU = Item
            If pSKU = "" Then
                pOutReason = "SKU Blank"
                GoTo L1
            End If
        Else
            Item = pSKU
        End If

        ' CAReplaceKWs fills the %...% keywords in the SOAP envelope before it is stored in
        ' XMLRequest.
        XMLRequest = CAReplaceKWs("<soapenv:Envelope xmlns:soapenv = ""http://schemas.xmlsoap.org/soap/envelope/"" xmlns:web = ""http://api.channeladvisor.com/webservices/"">" _
                & " <soapenv:Header>  " & x _
                & "<web:APICredentials>  " & x _
                & "<web:DeveloperKey>%DevlKeyKW%</web:DeveloperKey>  <web:Password>%DevlPwdKW%</web:Password>  </web:APICredentials>  " & x _
                & "</soapenv:Header>" & x _
                & "<soapenv:Body><web:GetInventoryItemAttributeList>" & x _
                & "<web:accountID>%AccntIdKW%</web:accountID>" & x _
                & "<web:sku>%item%</web:sku></web:GetInventoryItemAttributeList></soapenv:Body></soapenv:Envelope>")
        DoEvents()
        ' This cancel check runs before any request is sent, so a cancelled call makes no web
        ' call.
        If bStop Then
            bStop = False : retB = 2 : frmWebDownLoad.lblMsg.Text = "Cancelled (GCAD001802)" : pOutReason = FormWebDownload.lblMsg.Text
        Else
            pOutXML = XMLRequest

            i = i
            ' On failure the SKU is appended to the reason and the function returns False through
            ' L1.
            If Not XMLSoapDoRequest(XMLRequest, s, "", False, CAGetInventoryItemAttributeListActionCon, CAInventoryServiceCon, s2, True, pWaitFor, pXMLHTTPObj, -5, 0, 0, 0, CInt(Val(FormSettings.txtWebDelay.Text)), "", True, False,
                    pOutReason) Then
                pOutReason &= " on sku " & pSKU
                If retB = 2 Then GoTo L1
            Else
                ' The list of wanted names is the style name, then the size name, then each
                ' non-blank CAAttrsAR entry, with blanks skipped. For example, style "Style", size
                ' "" and CAAttrsAR {"Color",""} give {"Style","Color"}.
                i = QBIndStoreNdx
                ReDim sAR(i)
                i = 0
                If AttrNamesAR(0) <> "" Then
                    sAR(i) = AttrNamesAR(0)
                    i += 1
                End If
                If SizeNamesAR(0) <> "" Then
                    sAR(i) = SizeNamesAR(0)
                    i += 1
                End If
                For i2 = 0 To CAAttrsAR.Length - 1
                    If CAAttrsAR(i2) <> "" Then
                        sAR(i) = CAAttrsAR(i2)
                        i += 1
                    End If
                Next
                ' The array is trimmed to the names actually filled. With no names, i is 0 and
                ' ReDim Preserve sAR(-1) leaves an empty array.
                ReDim Preserve sAR(i - 1)

                ' When pWaitFor is False the response is not parsed, so pOutAttrAR stays Nothing
                ' even though the function returns True.
                If pWaitFor Then
                    pOutAttrAR = CAParseAttributeList(s, pOutAttrAllAR, pOutAttrAllNdxAR, False, sAR, True, True, "AttributeInfo", pOutReason)
                End If
                CAGetItemAttributeList1SKU = True
            End If
        End If
L1:
        ' Resume Next keeps a failure in the exit logging from re-entering the error handler.
        On Error Resume Next
        fnDebug("CA Get Item Attribute List 1 SKU Exit " & CAGetItemAttributeList1SKU & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000)
        Exit Function
Err_Handler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "CA Get Item Attribute List 1 SKU  Err=" & Ern & " " & Erd
        If MyTesting Then Stop : Resume

        ' The error is reported and execution resumes at L1, so the function returns False with
        ' the message in pOutReason.
        Msg = "Internal error has failed. Unable to get product attribute information " & vbCrLf & Msg
        pOutReason = Msg
        DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & Msg, "Click YES to continue, NO to terminate", vbYesNo, vbNo, False, False, True, vbOK, True, Nothing)
        Resume L1

    End Function

#End Region

#Region "Inventory"


#End Region

End Module
