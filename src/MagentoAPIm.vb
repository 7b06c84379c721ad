Imports System.Text
Imports System.Threading


Imports MSXML2
Imports System.ServiceProcess
Imports System.Net.Http
Imports System.Net.Http.HttpClient

Imports Newtonsoft.Json
Imports PhpRpc.Client

Imports aaaBase
Imports System.Reflection
Imports Microsoft.VisualBasic.Compatibility

''' <summary>
''' Shared state for every Magento call lives here at module level. SessionID is the one live SOAP
''' session: login sets it and logoff clears it. MagentoAPIServiceExe names the helper downloader.
''' DtTmStr and StoreHierchyName carry per-run values from one call to the next. Because all of this
''' is shared, the calls must run one at a time.
''' </summary>
Module MagentoAPIm

    Private DoingFileIDs As Boolean
    ''' <summary>
    ''' MagentoMakeData forces this to 32 when it is zero or negative.
    ''' </summary>
    Private ISAPIKeyLen As Short
    ''' <summary>
    ''' MagentoHouseKeeper sets this on every call: True when the current store hierarchy has a
    ''' store-credit mapping, and False otherwise.
    ''' While True, the IC helper is used and the MagentoIC.XSLT argument is added to the download
    ''' command.
    ''' </summary>
    Private InternalStoreCreditSupported As Boolean

#Disable Warning IDE1006 ' Naming Styles
    Private ProductIDsAR() As String, ProductSKUsAR() As String
#Enable Warning IDE1006 ' Naming Styles

    ''' <summary>
    ''' Line break placed between the parts of the SOAP templates. MagentoAPIGetOrders also uses it
    ''' to flatten the helper's status log and to pad messages.
    ''' </summary>
    Private Const X As String = vbCrLf
    Private Const QOHItemUpdateCon As String = "product_stock.update"
    ''' <summary>
    ''' Opens the SOAP envelope and body but does not close them. The urn body templates below
    ''' supply the closing tags, so a request is always HeaderXML followed by exactly one of them.
    ''' </summary>
    Private Const HeaderXML As String = "<soapenv:Envelope xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" " & X & "xmlns:xsd=""http://www.w3.org/2001/XMLSchema"" xmlns:soapenv=""http://schemas.xmlsoap.org/soap/envelope/"" xmlns:urn=""urn:Magento"">" & X & "<soapenv:Header/>" & X & "<soapenv:Body>"
    Private Const GetProductListXML As String = "<urn:catalogProductListRequestParam></urn:catalogProductListRequestParam>"
    ''' <summary>
    ''' MagentoLogin replaces %user% with the cart ID and %apikey% with the decoded password.
    ''' </summary>
    Private Const LoginXML As String = "<urn:login soapenv:encodingStyle=""http://schemas.xmlsoap.org/soap/encoding/"">" & X & "<username xsi:type=""xsd:string"">%user%</username>" & X & "<apiKey xsi:type=""xsd:string"">%apikey%</apiKey></urn:login></soapenv:Body></soapenv:Envelope>"
    Private Const catalogInventoryStockSKUXML As String = "<string>%sku%</string>"
    Private Const catalogInventoryStockIdXML As String = "<string>%sku%</string>"
    ''' <summary>
    ''' A complete envelope on its own, never prefixed with HeaderXML. MagentoItemQuery swaps the
    ''' single &lt;string&gt;%sku%&lt;/string&gt; line for one &lt;string&gt; element per SKU, so
    ''' one request asks about the whole list.
    ''' </summary>
    Private Const catalogInventoryStockItemListXML As String = "<soapenv:Envelope xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema"" xmlns:soapenv=""http://schemas.xmlsoap.org/soap/envelope/"" xmlns:urn=""urn:Magento"" xmlns:soapenc=""http://schemas.xmlsoap.org/soap/encoding/"">" & X & "<soapenv:Header/><soapenv:Body>" & X & "<urn:catalogInventoryStockItemList soapenv:encodingStyle=""http://schemas.xmlsoap.org/soap/encoding/"">" & X & "<sessionId xsi:type=""xsd:string"">%sessionid%</sessionId>" & X & "<products xsi:type=""urn:ArrayOfString"" soapenc:arrayType=""xsd:string[]"">" & X & "<string>%sku%</string>" & X & "</products></urn:catalogInventoryStockItemList></soapenv:Body></soapenv:Envelope>"
    ''' <summary>
    ''' Ends the session named by %sessionid%. MagentoLogoff treats an endSessionReturn of "true" or
    ''' "1" as success.
    ''' </summary>
    Private Const endSessionXML As String = "<urn:endSession soapenv:encodingStyle=""http://schemas.xmlsoap.org/soap/encoding/""><sessionId xsi:type=""xsd:string"">%sessionid%</sessionId></urn:endSession></soapenv:Body></soapenv:Envelope>"
    ''' <summary>
    ''' Used only when a quantity attribute is configured. It writes the stock qty and in-stock flag
    ''' and also sets one additional attribute, %attrb%, to %qtyonattr%. The product element must
    ''' carry the numeric product ID, not the SKU. A CatalogProductUpate.XML file in the store's XML
    ''' folder replaces this template.
    ''' </summary>
    Private Const CatalogProductUpateXML As String = "<urn:catalogProductUpdate soapenv:encodingStyle=""http://schemas.xmlsoap.org/soap/encoding/"">" & X & "<sessionId xsi:type=""xsd:string"">%sessionid%</sessionId>" & X & "<product xsi:type=""xsd:string"">%productid%</product><!--ProductId not Sku-->" & X & "<productData><additional_attributes ><single_data>" & X & "<line><key>%attrb%</key><value>%qtyonattr%</value></line></single_data>" & X & "</additional_attributes>" & X & "<stock_data xsi:type=""urn:catalogInventoryStockItemUpdateEntity"">" & X & "<qty xsi:type=""xsd:string"">%qtyoh%</qty>" & X & "<is_in_stock xsi:type=""xsd:string"">%isinstock%</is_in_stock></stock_data>" & X & "</productData>" & X & "</urn:catalogProductUpdate>" & X & "</soapenv:Body></soapenv:Envelope>"
    Private Const QOHItemUpdateEndXML As String = "</data></urn:catalogInventoryStockItemUpdate></soapenv:Body></soapenv:Envelope>"
    ''' <summary>
    ''' Replaced with "1" when the quantity sent is above zero, and with "0" otherwise.
    ''' </summary>
    Private Const KWIsInStock As String = "%isinstock%"
    ''' <summary>
    ''' Default stock update, used when no quantity attribute is configured. It fills qty and the
    ''' in-stock flag for one product ID.
    ''' </summary>
    Private Const catalogInventoryStockItemUpdate As String = "<urn:catalogInventoryStockItemUpdate soapenv:encodingStyle=""http://schemas.xmlsoap.org/soap/encoding/"">" & X & "<sessionId xsi:type=""xsd:string"">%sessionid%</sessionId>" & X & "<product xsi:type=""xsd:string"">%productid%</product><!-- ProductId only -->" & X & "<data xsi:type=""urn:catalogInventoryStockItemUpdateEntity"">" & X & "<qty xsi:type=""xsd:string"">%qtyoh%</qty>" & X & "<is_in_stock xsi:type=""xsd:string"">%isinstock%</is_in_stock></data>" & X & "</urn:catalogInventoryStockItemUpdate>" & X & "</soapenv:Body></soapenv:Envelope>"
    Private Const QOHItemUpdateXMLNotUsed As String = "<urn:catalogInventoryStockItemUpdate soapenv:encodingStyle=""http://schemas.xmlsoap.org/soap/encoding/"">" & X & "<sessionId xsi:type=""xsd:string"">%sessionid%</sessionId>" & X & "<product xsi:type=""xsd:string"">%productid%</product>" & X & "<data xsi:type=""urn:catalogInventoryStockItemUpdateEntity"">" & X & "<qty xsi:type=""xsd:string"">%qtyoh%</qty>"

    Public MagentoAPIServiceBase As String = "LorveTorMagentoAPIService"
    Private DoingSOLEStr As String = "SOLE"
    ''' <summary>
    ''' Empty means there is no session. Every SOAP call here logs in first when it finds this
    ''' empty.
    ''' </summary>
    Private SessionID As String = ""
    ''' <summary>
    ''' Defaults to the base name plus "SOLE". MagentoHouseKeeper may switch it to the IC variant,
    ''' and MagentoAPIGetOrders may replace it again based on the store's cart path.
    ''' </summary>
    Public MagentoAPIServiceExe As String = MagentoAPIServiceBase & DoingSOLEStr & ".exe"
    Public MagentoAPIServiceMinLevel As String = "1.0.0.12"

    ''' <summary>
    ''' Either empty or "_yyyyMMdd_HHmmss". It is appended to the output and log file names so runs
    ''' with the date-time option on don't overwrite each other.
    ''' </summary>
    Private DtTmStr As String = ""

    ''' <summary>
    ''' Captured when the module is first used and refreshed on every MagentoHouseKeeper call.
    ''' </summary>
    Private StoreName As String = FormMain.cboStoreCurrent.Text
    ''' <summary>
    ''' Set by MagentoHouseKeeper. MagentoUpload1Item uses it as the file-name prefix when looking
    ''' for a custom CatalogProductUpate.XML.
    ''' </summary>
    Private StoreHierchyName As String = ""

    ' ============================================================================
    Private Function MagentoHouseKeeper(Optional ByRef pOutReason As String = "") As Boolean
        ' ============================================================================
        Dim LPtr As Integer, Status As Boolean
        Dim ThisStoreHierachyName As String = "", XMLMappngFnam As String = "", XMLLocFnam As String = "", XMLLocCopy As String = ""
        Dim XMLMagentoRunnerFnam As String = "", s As String = "", SA() As String = Nothing, M As Integer = 0, SQL As String = ""
        Dim pPcntComp As Double = 0.0
        ' =============================================================================

        retB = 0
        ' The checks below run in order. Any failure jumps to L1 with Status still False, so the
        ' caller gets False plus the reason text.
        pOutReason = ""

        StoreName = FormMain.cboStoreCurrent.Text
        ' The hierarchy name found here is kept in the module field so later uploads can locate
        ' per-store XML files.
        StoreHierchyName = GetNameFromHierachy(ThisStoreHierachyName, XMLPath, "XML", "", pOutReason)

        ' The mapping set must load first; the store-credit lookup below depends on it.
        If Not MappingHouseKeeper(XMLMappngFnam, True, pOutReason) Then GoTo L1

        ' If the store-credit amount program has a mapping for this hierarchy, internal store
        ' credit is turned on; otherwise it is turned off.
        InternalStoreCreditSupported = GetOthMapNm(PgmNamesAR(pgmFStoreCreditAmt), PgmMapNmAR, othMapNmAR, LPtr, ThisStoreHierachyName, False)

        ' Restores the default SOLE helper name, undoing an IC choice left from an earlier call,
        ' unless the base name already contains SOLE.
        If Not MagentoAPIServiceBase.Contains("SOLE") Then MagentoAPIServiceExe = MagentoAPIServiceBase & DoingSOLEStr & ".exe"

        ' Internal credit needs the IC helper and an edition level of at least 8. Below that level
        ' the run stops with a critical error and Status False.
        If InternalStoreCreditSupported Then
            MagentoAPIServiceExe = MagentoAPIServiceBase & "IC.exe"
            If thisPV < 8 Then
                pOutReason = "Store Internal Credit is a Platinum/Platinum Edition function. Please contact sales@vendor.example to upgrade from this  " & pvLevelsAR(thisPV) & " Edition "
                DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & vbTab & vbTab & vbTab & pOutReason, "Please contact LorveTor support for this module ", MsgBoxStyle.OkCancel, -4)
                GoTo L1
            End If
        End If

        ' The chosen helper must exist in the product folder before any download is attempted.
        If Not My.Computer.FileSystem.FileExists(LorveTorProdExePath & MagentoAPIServiceExe) Then
            pOutReason = "Magento Support file not found " & LorveTorProdExePath & MagentoAPIServiceExe
            DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & vbTab & vbTab & vbTab & pOutReason, "Please contact LorveTor support for this module ", MsgBoxStyle.OkCancel, -4)
            GoTo L1
        End If

        ' Reached only when every check above passed.
        Status = True
L1:
        fnDebug("Magento House Keeper Exit " & Status & " " & pOutReason)
        Return Status
    End Function

    ' ============================================================================
    Public Function MagentoResetSynced(ByRef pOutResults As String, Optional ByRef pOutReason As String = "") As Boolean
        ' ============================================================================
        On Error GoTo L1

        ' Only shows a notice and returns False. The handler at L1 runs only if MsgBox itself
        ' raises an error.
        MsgBox("This function is not yet supported ")
        Exit Function

L1:     Ern = Err.Number : Erd = Err.Description
        Msg = "Remove Whites Err=" & Ern & " " & Erd : If MyTesting Then Stop : Resume
        DoErrorsNoReturnCancelStop(Msg, "CRITICAL", "Click YES to continue, NO to terminate, Cancel to STOP ")
        frmBox.Close()
    End Function

    ' ============================================================================
    Private Function DoParms(ByRef pOutParms As String, Optional ByRef pOutTimeOut As Integer = 0, Optional ByRef pOutReason As String = "") As Boolean
        ' ============================================================================
        Dim Status As Boolean, p As Short, ToDate As String = "", Reason As String = "", FromPar As String = "", ToPar As String = "", FromLoop As String = "", ToLoop As String = "", Y As String = "", YY As String = ""

        ' Builds the extra command-line switches for the helper from whichever option is selected
        ' on the download form. A day count comes back through pOutTimeOut, taken from L2. Returns
        ' True only when a usable option was found.
        On Error GoTo L4

        retB = 0
        pOutReason = ""

        With frmWebDownLoad
            Y = ""
            If .optLastOrderDate(ThisStoreNdx).Checked Then
                ' The output of GetDateTimeString is cut at its first underscore. The eight-digit
                ' yyyyMMdd prefix is then laid out as yyyy-MM-dd, giving "
                ' /FromLastDate=yyyy-MM-dd".
                YY = GetDateTimeString(.dtpFromLast(ThisStoreNdx).Value, .dtpFromLastTime(ThisStoreNdx).Value)
                Y = YY
                p = 0 : p = InStr(Y, "_")
                If p > 0 Then Y = Trim(Left(Y, p - 1))
                Y = Left(Y, 4) & "-" & Mid(Y, 5, 2) & "-" & Right(Y, 2)
                Y = " /FromLastDate=" & Y

                ' Day difference from today to the chosen date; a date in the past gives a
                ' negative number.
                L2 = DateDiff(DateInterval.Day, Today, .dtpFromLast(ThisStoreNdx).Value)

            ' The date range option shows a not-supported notice, but still builds /FromDate and
            ' /ToDate with the same yyyy-MM-dd conversion.
            ElseIf .optDateRange(ThisStoreNdx).Checked Then
                Msg = "This function is not supported by " & FormStores.cboCart(ThisStoreNdx).Text
                DoErrorsNoReturn(Msg, Msg & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton1, MsgBoxResult.No, True, , , , False)

                YY = GetDateTimeString(.dtpFrom(ThisStoreNdx).Value)
                Y = YY
                p = 0 : p = InStr(Y, "_")
                If p > 0 Then Y = Trim(Left(Y, p - 1))
                Y = Left(Y, 4) & "-" & Mid(Y, 5, 2) & "-" & Right(Y, 2)
                Y = " /FromDate=" & Y

                YY = GetDateTimeString(.dtpTo(ThisStoreNdx).Value)
                ToDate = YY
                p = 0 : p = InStr(ToDate, "_")
                If p > 0 Then ToDate = Trim(Left(ToDate, p - 1))
                ToDate = Left(ToDate, 4) & "-" & Mid(ToDate, 5, 2) & "-" & Right(ToDate, 2)
                Y = Y & " /ToDate=" & ToDate
                L2 = DateDiff(DateInterval.Day, .dtpTo(ThisStoreNdx).Value, .dtpFrom(ThisStoreNdx).Value)

            ElseIf .optLastOrder(ThisStoreNdx).Checked Then
                ' Last-order mode goes to L3 with Status False and the reason "Not supported".
                p = p : Msg = "Not supported" : pOutReason = Msg : MsgBox(Msg) : GoTo L3

            ElseIf .optOrderRange(ThisStoreNdx).Checked Then
                Msg = "This function is not supported by " & FormStores.cboCart(ThisStoreNdx).Text : pOutReason = Msg
                DoErrorsNoReturn(Msg, Msg & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton1, MsgBoxResult.No, True, , , , False)
                ' This mode and the ID-range mode leave through Exit Function. That returns False
                ' and skips the exit debug line.
                Exit Function

            ElseIf .optIDRange(ThisStoreNdx).Checked Then
                Msg = "This function is not supported by " & FormStores.cboCart(ThisStoreNdx).Text
                DoErrorsNoReturn(Msg, Msg & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton1, MsgBoxResult.No, True, , , , False)
                Exit Function

            Else
                ' When no mode is chosen and advanced option 9 is checked, this counts as an
                ' error. Otherwise no switches are added and the wait value becomes 1000.
                If frmStoresAdvanced.lstOptsStore(ThisStoreNdx).GetItemChecked(lstOptsStoreAdvUseDoneCtlEn) Then
                    Msg = "Invalid paramaters for " & CartProfile : pOutReason = Msg : DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ")
                    If retB = MsgBoxResult.Cancel Then frmWebDownLoad.lblMsg.Text = "Cancelled (DISP000322) " & Msg
                    GoTo L3
                End If
                L2 = 1000 : Y = ""
            End If

            ' The outputs are written only on this path; the early exits leave the caller's values
            ' as they were.
            pOutParms = Y : pOutTimeOut = L2
        End With
        Status = True

L3:     fnDebug("Do Parms Exit " & Status & " " & pOutReason & " pOutParms=" & Y & " Out Time Out=" & L2)
        Return Status

' Records and reports the error, then returns False through L3.
L4:     Ern = Err.Number : Erd = Err.Description
        Msg = "Do Parms Err=" & Ern & " " & Erd : If MyTesting Then Stop : Resume
        pOutReason = Msg
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate")
        Resume L3
    End Function

    ' ============================================================================
    Public Function MagentoSetSynced(ByRef pTable As String, ByRef pTrnsID As String, Optional ByRef pSynced As Boolean = True, Optional ByRef pOutReason As String = "") As Boolean
        ' ============================================================================
        Dim Status As Boolean

        ' Status is never assigned, so this always returns False.
        MagentoSetSynced = Status
    End Function

    ' ============================================================================
    Public Function MagentoAPIGetOrders(Optional ByRef pOutReason As String = "") As Boolean
        ' ============================================================================
        Dim Status As Boolean, p As Short, xSyncDBFile As String = "", AuthCode As String = "", URL As String = ""
        Dim Y As Integer, TimeOut As Integer, Reason As String = "", FromID As String = "", ToID As String = "", Parms As String = "", BaseName As String = ""
        Dim FullFileToImportPath As String = "", pPcntComp As Double, DataX As String = "", Cnt2 As Integer, FileSize As Integer
        Dim X1 As String = "", X1b As String = "", X2 As String = "", SQL As String = "", NuCmd As String = "", SStatus As String = "", SS() As String, SSCnt As Short, OtherFileExists As Boolean
        Dim SysFileObjInfo As Scripting.File = Nothing
        Dim LogFile As String
        Dim LogFileCheck As String = ""
        Dim s As String = "", Cmd As String = "", ExePath As String = "", CmdArgs As String = "", MsgLevel As String = "", WriteLogD0FileExists As Boolean

        ' Runs the helper as a separate process, passing credentials and date switches on its
        ' command line. It then polls for the helper's status log or output file and reads a
        ' "code,message" status from the log. On success FileToImport points at the file for the
        ' caller to import. A "no orders" status clears FileToImport and still returns True.
        On Error GoTo L3

        retB = 0
        pOutReason = ""

        ' This is same for ebay
        If Not MagentoHouseKeeper(pOutReason) Then GoTo L1

        ' Val turns blank or non-numeric text into 0. Any value under 120 becomes 123, counted in
        ' one-second polling steps; for example a setting of 60 waits 123 seconds.
        TimeOut = Val(frmSettings.txtTimeOut.Text)
        If TimeOut < 120 Then TimeOut = 123
        DtTmStr = ""
        If frmSettings.chkPutDateTimeInFileName.Checked Then DtTmStr = "_" & Format(Now, "yyyyMMdd_HHmmss")

        xSyncDBFile = DataPath & "LorveTorDownload" & frmMain.cboStoreCurrent.Text & DtTmStr & ".tdt"
        ' Output left from a previous run is deleted so the existence checks later cannot mistake
        ' a stale file for a fresh one.
        If My.Computer.FileSystem.FileExists(xSyncDBFile) Then Kill(xSyncDBFile)
        X1b = Left(xSyncDBFile, InStrRev(xSyncDBFile, "\")) & "~" & Mid(xSyncDBFile, InStrRev(xSyncDBFile, "\") + 1)
        If My.Computer.FileSystem.FileExists(X1b) Then Kill(X1b)

        s = MagentoAPIServiceExe

        ' A failed DoParms stops the run only when the user chose Cancel. Otherwise the download
        ' goes ahead with whatever Parms holds.
        If Not DoParms(Parms, L2, pOutReason) Then
            If retB = MsgBoxResult.Cancel Then GoTo L1
        End If
        If Y > 0 Then TimeOut = Y * 30
        ' Everything from the first underscore onward is dropped from the switches.
        p = InStr(Parms, "_") : If p > 0 Then Parms = Trim(Left(Parms, p - 1))

        FileToImport = DataPath & "LorveTorDownload_" & FormMain.cboStoreCurrent.Text & DtTmStr & ".tdt"
        If My.Computer.FileSystem.FileExists(FileToImport) Then Kill(FileToImport) ' Checking to see if this file exists to proceed
        ' X2 is the same path with "~" in front of the file name. The wait loop watches its size
        ' to tell whether the helper is still writing.
        X2 = "" : sAR = Split(FileToImport, "\") : sarCnt = UBound(sAR)
        If sarCnt > 0 Then
            sAR(sarCnt) = "~" & sAR(sarCnt) : X2 = Join(sAR, "\")
            If My.Computer.FileSystem.FileExists(X2) Then Kill(X2)
        End If

        ' A non-empty cart path picks the helper by its content and replaces MagentoHouseKeeper's
        ' choice. A path containing SALESORDERLIST selects the Sole helper; any other text selects
        ' the plain one.
        LogFileCheck = UCase(FormStores.txtCartPath(ThisStoreNdx).Text)
        If LogFileCheck <> "" Then
            If LogFileCheck.Contains("SALESORDERLIST") Then
                MagentoAPIServiceExe = "LorveTorMagentoAPIServiceSole.exe"
            Else
                MagentoAPIServiceExe = "LorveTorMagentoAPIService.exe"
            End If
        End If

        NuCmd = LorveTorProdExePath & MagentoAPIServiceExe : ExePath = NuCmd

        If Not My.Computer.FileSystem.FileExists(NuCmd) Then
            pOutReason = "The LorveTor Magento support program is missing " & vbCrLf & NuCmd
            DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & vbTab & vbTab & pOutReason, "Click YES to continue, NO to terminate")
            GoTo L1
        End If


        URL = FormStores.txtBaseURL(ThisStoreNdx).Text
        p = InStr(URL, "//") : If p > 0 Then URL = Mid(URL, p + 2)
        If Right(URL, 1) = "/" Then URL = Left(URL, Len(URL) - 1)
        URL = Replace(URL, "/", "!!!")

        ' AuthCode joins the cart ID, decoded password and URL with "|||". MagentoMakeData's
        ' return goes into SStatus and is then overwritten, so /Data carries AuthCode itself.
        AuthCode = FormStores.txtCartID(ThisStoreNdx).Text & "|||" & DecodePSWD(FormStores.txtPW(ThisStoreNdx).Text) & "|||" & URL : SStatus = MagentoMakeData(AuthCode) : SStatus = AuthCode

        ' Emptying the last element before the join leaves the folder path with a trailing
        ' backslash.
        sAR = Split(FileToImport, "\") : sarCnt = UBound(sAR) : FileToImportPath = ""
        If sarCnt > 0 Then
            sAR(sarCnt) = "" : FileToImportPath = Join(sAR, "\")
        End If

        ' The helper writes its final status to this log. Deleting the log first means its later
        ' appearance signals that this run finished.
        LogFile = ProdPath & MagentoAPIServiceBase & "_" & FormMain.cboStoreCurrent.Text & DtTmStr & ".log"
        CmdArgs = " /Run /OutFFn=" & FileToImport & Parms & " /Data=" & SStatus & " /XSLTPTH=" & XMLPath
        If InternalStoreCreditSupported Then CmdArgs = CmdArgs & " /XSLT=MagentoIC.XSLT "
        WhereAT = "DISS,  File=" & LogFile
        If My.Computer.FileSystem.FileExists(LogFile) Then fnDebug("DISS, Killing Log " & LogFile) : Kill(LogFile)

        WhereAT = "Diss, Shelling " & NuCmd
        If bStop Then bStopIgnore = False : retB = MsgBoxResult.Cancel : GoTo L1

        CmdArgs = CmdArgs & " /PTH=" & ProdPath
        CmdArgs = CmdArgs & " /StatusLog=" & LogFile

        LogFileCheck = UCase(FormStores.txtCartPath(ThisStoreNdx).Text)
        ' A cart path containing TABLE=ORDER adds the /Table=Order switch.
        If LogFileCheck <> "" Then If LogFileCheck.Contains("TABLE=ORDER") Then CmdArgs = CmdArgs & " /Table=Order "

        ' The debug copy of the command masks the /Data value with asterisks because that value
        ' contains the password.
        fnDebug("Magento API Get Orders Shelling " & ExePath & " " & Replace(CmdArgs, " /Data=" & SStatus, " /Data=*****")) : NuCmd = ExePath & " " & CmdArgs : Cmd = NuCmd : Application.DoEvents()

        If bStop Then bStopIgnore = False : retB = MsgBoxResult.Cancel : GoTo L1

        ' Shell starts the helper without waiting and returns its process ID. That ID goes into L1
        ' and is reset to 0 after the pause; completion is judged only from files.
        L1 = Shell(NuCmd, , False)

        FormWebDownload.lblMsg.Text = "Waiting 5 seconds for " & MagentoAPIServiceExe & ", file=" & FileToImport
        FormWebDownload.lblMsg.Refresh()
        ' A fixed five-second pause before polling gives the helper time to start.
        Sleep(5000) : L1 = 0
        ' The outer loop decides whether the helper is done or still writing. The inner loop polls
        ' once per second until either the log or the final output file exists.
        Do
            Y = 0
            Do
                Y += 1 : Application.DoEvents() : If bStop Then bStopIgnore = False : retB = MsgBoxResult.Cancel : GoTo L1

                If My.Computer.FileSystem.FileExists(LogFile) Then Exit Do
                ' The size read runs under Resume Next because the temp file can vanish or be
                ' locked between checks. In that case FileSize keeps its last value.
                If My.Computer.FileSystem.FileExists(X2) And SysFileObjInfo Is Nothing Then SysFileObjInfo = SysFileObj.GetFile(X2)
                If Not SysFileObjInfo Is Nothing Then
                    On Error Resume Next : FileSize = SysFileObjInfo.Size : On Error GoTo L3
                End If
                ' After TimeOut seconds the user is asked what to do. Cancel clears FileToImport
                ' and ends the run. Any other answer resets the counter and waits another TimeOut
                ' seconds.
                If Y > TimeOut Then
                    FormWebDownload.lblMsg.Text = "Time out waiting for " & s & ", file=" & FileToImport
                    pOutReason = FormWebDownload.lblMsg.Text
                    DoErrorsNoReturnCancelStop(pOutReason & "Continue? ", , "Hit Yes to continue waiting, No to terminate, Cancel to stop waiting")
                    If retB = MsgBoxResult.Cancel Then FileToImport = "" : GoTo L1
                    Y = 0
                End If
                If My.Computer.FileSystem.FileExists(FileToImport) Then Exit Do

                FormWebDownload.lblMsg.Text = "Sleeping - waiting for " & s & ", Secs=" & Y & ", Timeout=" & TimeOut & " Output file size in bytes=" & VB6.Format(FileSize, "#,###,##0")
                Application.DoEvents()
                If bStop Then bStopIgnore = False : GoTo L1
                FormWebDownload.lblMsg.Refresh()
                ' Cnt2 keeps this pass's size for the growth test after the inner loop.
                Sleep(1000) : Cnt2 = FileSize
            Loop
            ' Default status when no log appears. Code 99 is treated as an error below.
            X1 = "99,No Status log found" : SSCnt = -4

            ' The log's line breaks become spaces so the status parses as a single comma-separated
            ' line.
            If My.Computer.FileSystem.FileExists(LogFile) Then
                Y = 0
                X1 = Replace(My.Computer.FileSystem.ReadAllText(LogFile), X, " ")
                Exit Do
            End If
            ' If there is no log yet but the temp file grew since the last poll, the wait restarts
            ' once after two seconds. A second growth, or no growth at all, ends the wait with the
            ' default status.
            If FileSize > Cnt2 Then
                If Not WriteLogD0FileExists Then
                    WriteLogD0FileExists = True : frmWebDownLoad.lblMsg.Text = "File still growing - restarting timeout " : fnDebug("Magento API Get Orders - REDO REDO --- " & frmWebDownLoad.lblMsg.Text) : Sleep(2000)
                Else
                    Exit Do
                End If
            Else
                Exit Do
            End If
        Loop

        ' Status text is "code,message". Only a numeric code of 0 followed by at least one more
        ' field counts as success. For example, "0,Done" passes, while "0" alone or "2,Error text"
        ' fails.
        sAR = Split(X1, ",") : sarCnt = UBound(sAR) : fnDebug("Magento API Get Orders - status=" & X1)

        If Not (IsNumeric(sAR(0)) AndAlso Val(sAR(0)) = 0) OrElse sarCnt < 1 Then ' If status = 0 then everything is ok
            pOutReason = "Invalid/error status reported from downloader status=" & X & X1 & X
            If InStr(UCase(X1), "INVALID KEY") > 0 Then pOutReason = "Invalid key - please re-enter your Authorization Code on the store tab" & X & "This must be the Magento API Key" & X & X & pOutReason
            ' Codes 1 to 4 are reported as INFO rather than ERROR. An INFO status whose text
            ' contains ",No " is treated as a finished download with nothing to import; for
            ' example, "3,No orders" clears FileToImport and returns True.
            If sarCnt > 0 Then SSCnt = Val(sAR(0))
            MsgLevel = "ERROR" : If SSCnt > 0 AndAlso SSCnt < 5 Then MsgLevel = "INFO"
            If MsgLevel = "INFO" AndAlso pOutReason <> "" AndAlso pOutReason.Contains(",No ") Then FormWebDownload.lblMsg.Text = "Download complete. No Orders " & LogFile & ", file=" & FileToImport : FileToImport = "" : Status = True : GoTo L1
            DoErrorsNoReturnCancelStop(pOutReason, MsgLevel)
            ' Other statuses are reported. Only Cancel stops here; Yes continues as though the
            ' download had succeeded.
            If retB = MsgBoxResult.Cancel Then frmWebDownLoad.lblMsg.Text = pOutReason & " Canceled (DISS00112) " & pOutReason : frmMain.lblMsg.Text = frmWebDownLoad.lblMsg.Text : GoTo L1
        End If

        FormWebDownload.lblMsg.Text = "Download complete. Beging processing " & LogFile & ", file=" & FileToImport
        ' Closes any SOAP session left open. A failed logoff does not change the result.
        If Not MagentoLogoff(, pOutReason) Then p = p
        Status = True

L1:     Msg = pOutReason
        fnDebug("Magento API Get Orders Exit " & Status & " " & pOutReason & " " & FormWebDownload.lblMsg.Text)
        Return Status

L3:     Ern = Err.Number : Erd = Err.Description
        pOutReason = "Magento API Get Orders err=" & Ern & " Hex(" & Hex(Ern) & ") " & Erd
        If MyTesting Then Stop : Resume

        ' Error 70 (permission denied) is handled as a locked file. Yes resumes the failing
        ' statement, No closes the program, and Cancel abandons the download with FileToImport
        ' cleared.
        If Ern = 70 Then
            retB = MyMsgBox("There is a process locking the below file. Please hit Yes when it's free, No to Termintate, Cancel to cancel download", MsgBoxStyle.YesNoCancel) : If retB = MsgBoxResult.Yes Then Resume
            If retB = MsgBoxResult.No Then CloseEnd()
            FileToImport = "" : GoTo L1
        End If

        DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & vbTab & vbTab & pOutReason, "Click YES to continue, NO to terminate")
        Resume L1
    End Function

    ' ============================================================================
    Public Function MagentoMakeData(ByRef pkey As String) As String
        ' ==================================================================================
        Dim LL As String = "", Y As String = "", M As String = "", X As String = "", Key As String = "", Status As Short, p As Boolean
        Dim KeyCh As Short, DMY As Short, J As Short, I As Short, XL As Short, IL As Short, X1 As Short, KeyStr As String = ""

        On Error GoTo L3

        DMY = CShort(Int((26 - 1 + 1) * Rnd() + 1)) : X = LL : IL = Len(Key)

        KeyCh = 70 : p = True : KeyCh = 90
        ' Fills Key with 90 characters picked at random from the lower-case letters and digits in
        ' the literal list.
        For J = 1 To KeyCh
            Randomize() : DMY = CShort(Int((Len("abcdefghijklmnopqrstuvwxyz9876543210") - 1) * Rnd() + 1))
            LL = Mid("abcdefghijklmnopqrstuvwxyz9876543210", DMY, 1) : Key = Key & LL
        Next

        J = Year(Today) : DMY = Month(Today) : IL = DateAndTime.Day(Today)

        If ISAPIKeyLen <= 0 Then ISAPIKeyLen = 32
        ' The input must split into exactly three parts on "|||". Otherwise the function jumps to
        ' L2 and returns Nothing, the default for a String function.
        sAR = Split(pkey, "|||") : sarCnt = UBound(sAR) : If sarCnt <> 2 Then GoTo L2
        Y = sAR(1) ' the key
        M = "abdQ12"
        ' The output is a fixed prefix, then the key's first character repeated once per character
        ' of the key, then a fixed suffix. For a key of "abc" the loop runs three times and adds
        ' "aaa".
        XL = Len(Y) : For J = XL To 1 Step -1 : M = M + Mid(Y, 1, 1) : Next J
        M = M + "314" : MagentoMakeData = M

L2:     Exit Function

L3:     Ern = Err.Number : Erd = Err.Description
        Msg = "Do Magento Make Data err=" & Ern & " Hex(" & Hex(Ern) & ") " & Erd : If MyTesting Then Stop : Resume

        ' Same locked-file handling as in MagentoAPIGetOrders, except that Cancel ends by
        ' returning Nothing.
        If Ern = 70 Then
            retB = MyMsgBox("There is a process locking the below file. Please hit Yes when it's free, No to Termintate, Cancel to cancel download", MsgBoxStyle.YesNoCancel) : If retB = MsgBoxResult.Yes Then Resume
            If retB = MsgBoxResult.No Then CloseEnd()
            FileToImport = "" : Resume L2
        End If

        DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate")
        ' Any other error returns an empty string after it is reported.
        MagentoMakeData = ""
        Resume L2
    End Function

    ' ============================================================================
    Public Function MagentoLogin(Optional ByRef pOutReason As String = "") As Boolean
        ' ============================================================================
        ' THIS IS SOAP XML
        Dim Status As Boolean, XMLhttpObj As MSXML2.XMLHTTP, UTF8Bytes() As Byte = Nothing, ResponseString As String = "", Reason As String = "", HTTPStatusCode As Integer = 0
        Dim XMLHTTPStatus As String = "", AA As Short, MagentoLoginXML As String, HrefURL As String
        Dim MagentoCartId As String = "", MagentoCartPW As String = "", P As Integer = Nothing, SQL As String = "", Inx As Integer = Nothing, pTestData As Boolean = False, AsyncType As Boolean = False
        Dim Y As String = "", Y1 As String = "", Y2() = Nothing, ElementCnt As Integer = 0, URL As String = "", TotalValue As Integer = 0, Cnt As Integer = 0, PageCount As Integer
        Dim Found As Boolean = False, MagentoURL As String = FormStores.txtBaseURL(ThisStoreNdx).Text

        On Error GoTo L1

        ' Logs in with the cart ID as the user and the decoded password as the API key. The
        ' session ID from loginReturn is stored in SessionID. Returns True only when that ID is
        ' non-empty, so a SOAP fault or HTTP failure gives False with SessionID empty.
        pOutReason = ""

        MagentoCartId = FormStores.txtCartID(ThisStoreNdx).Text
        MagentoCartPW = DecodePSWD(FormStores.txtPW(ThisStoreNdx).Text)
        MagentoLoginXML = Replace(Replace(HeaderXML & LoginXML, "%user%", MagentoCartId), "%apikey%", System.Security.SecurityElement.Escape(MagentoCartPW))

        If MagentoLoginXML <> "" Then UTF8Bytes = System.Text.Encoding.ASCII.GetBytes(MagentoLoginXML)
        ' ================================================== api_v2_rest
        If Not MagentoURL.ToLower.StartsWith("https://") AndAlso Not MagentoURL.ToLower.StartsWith("http://") Then MagentoURL = "https://" & MagentoURL
        If Not MagentoURL.ToLower.EndsWith("soap/index/") Then MagentoURL = SlashAdd(MagentoURL, "/") & "index.php/api/v2_soap/index/"

        ' NewHTTPCode posts the envelope and returns the response text.
        XMLResponse = NewHTTPCode(MagentoLoginXML, MagentoURL, HTTPStatusCode, XMLHTTPStatus)
        ' GetTagDataNew takes the text inside the first loginReturn element.
        Y1 = XMLResponse : ResponseString = GetTagDataNew(Y1, "<loginReturn", 1, "<", ">")
        SessionID = ResponseString
        HTTPStatusCode = HTTPStatusCode
        Status = (SessionID <> "")
L0:
        fnDebug("Magento Login Exit " & Status & " " & pOutReason & " SessionId=" & SessionID)
        Return Status

L1:     Ern = Err.Number : Erd = Err.Description
        Msg = "Do Magento Make Data err=" & Ern & " Hex(" & Hex(Ern) & ") " & Erd : If MyTesting Then Stop : Resume

        ' Error 70 is handled as a locked file. Yes resumes, No closes the program, and any other
        ' answer returns with FileToImport cleared.
        If Ern = 70 Then
            retB = MyMsgBox("There is a process locking the below file. Please hit Yes when it's free, No to Termintate, Cancel to cancel download", MsgBoxStyle.YesNoCancel) : If retB = MsgBoxResult.Yes Then Resume
            If retB = MsgBoxResult.No Then CloseEnd()
            FileToImport = "" : Resume L0
        End If
        DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate")
        Status = False
        Resume L0
    End Function

    ' ============================================================================
    Public Function MagentoLogoff(Optional ByVal pForce As Boolean = False, Optional ByRef pOutReason As String = "") As Boolean
        ' ============================================================================
        ' THIS IS SOAP XML
        Dim Status As Boolean, XMLhttpObj As MSXML2.XMLHTTP, UTF8Bytes() As Byte = Nothing, ResponseString As String = "", Reason As String = "", HTTPStatusCode As Integer = 0
        Dim XMLHTTPStatus As String = "", MagentoLoginXML As String, HrefURL As String
        Dim MagentoCartId As String = "", MagentoCartPW As String = "", P As Integer = Nothing, SQL As String = "", Inx As Integer = Nothing, pTestData As Boolean = False, AsyncType As Boolean = False
        Dim Y As String = "", Y1 As String = "", Y2() = Nothing, ElementCnt As Integer = 0, URL As String = "", TotalValue As Integer = 0, Cnt As Integer = 0, PageCount As Integer
        Dim Found As Boolean = False, MagentoURL As String = FormStores.txtBaseURL(ThisStoreNdx).Text

        On Error GoTo L2

        pOutReason = ""

        ' With no session and no pForce, nothing is sent and the function returns False with
        ' "Already Logged off". With pForce, endSession is sent even when the session ID is empty.
        If SessionID = "" Then pOutReason = "Already Logged off " : If Not pForce Then GoTo L1
        MagentoLoginXML = Replace(HeaderXML & endSessionXML, "%sessionid%", SessionID)

        If MagentoLoginXML <> "" Then UTF8Bytes = System.Text.Encoding.ASCII.GetBytes(MagentoLoginXML)
        ' ================================================== api_v2_rest
        If Not MagentoURL.ToLower.StartsWith("https://") AndAlso Not MagentoURL.ToLower.StartsWith("http://") Then MagentoURL = "https://" & MagentoURL
        If Not MagentoURL.ToLower.EndsWith("soap/index/") Then MagentoURL = SlashAdd(MagentoURL, "/") & "index.php/api/v2_soap/index/"

        XMLResponse = NewHTTPCode(MagentoLoginXML, MagentoURL, HTTPStatusCode, XMLHTTPStatus)
        Y1 = XMLResponse : ResponseString = GetTagDataNew(Y1, "<endSessionReturn", 1, "<", ">")
        ' SessionID is cleared here and again at L1, on every exit path, so the next SOAP call
        ' always logs in again.
        SessionID = ""
        HTTPStatusCode = HTTPStatusCode
        ' Success requires endSessionReturn to be "true" or "1".
        Status = (ResponseString = "true" OrElse ResponseString = "1")
L1:
        SessionID = ""
        XMLHTTPStatus = "Magento Logoff Exit " & Status & " " & pOutReason
        fnDebug(XMLHTTPStatus)
        Return Status

L2:     Ern = Err.Number : Erd = Err.Description
        Msg = "Magento Logoff err=" & Ern & " Hex(" & Hex(Ern) & ") " & Erd : If MyTesting Then Stop : Resume
        DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate")
        Status = False
        Resume L1
    End Function

    Public Function MagentoItemChangedQueriesNotUsed(ByVal pContCount As Integer, ByVal pItemChangedNdx As Integer, Optional ByRef pOutReason As String = "")
#Disable Warning IDE0060 ' Remove unused parameter
        Dim Status As Boolean, I As Integer

        On Error GoTo L2
        Dim L As Integer, D As Integer, SKUsAR(0) As String, LastSKUs As String = "", P As Integer, V As Integer, LastL As Integer
        Dim XMLHTTPobj As MSXML2.XMLHTTP, MyReq As Integer, RetS As String = "", SS() As String = Nothing, ThisID As String
        Dim SKUs() As String = Nothing, IDs() As String = Nothing, bVal As Boolean

        ' Collects the SKUs of changed items from pContCount to pItemChangedNdx-1 that have no
        ' product ID for this store yet. Entries whose name index is zero or less are skipped. The
        ' array grows 100 slots at a time.
        If CartProfile = "Magento" Then
            For V = pContCount To pItemChangedNdx - 1
                L = ItemChangedNameAR(V) : If L <= 0 Then GoTo L3
                If ItemChangedProductIdThisStoreAR(V) = "" Then
                    If D >= SKUsAR.Length - 1 Then ReDim Preserve SKUsAR(D + 100)
                    SKUsAR(D) = ItemXSKUAR(L) : D += 1
                End If
L3:         Next
        End If

        ' Trims the array to the collected count; when D is 0 this gives an empty array.
        ReDim Preserve SKUsAR(D - 1)

        LastSKUs = "" : For L = 0 To D
            If Not MagentoItemQuery(XMLHTTPobj, ItemSyncXMLHTTPobjAR, Nothing, , , , True, , , , pOutReason) Then If retB = MsgBoxResult.Cancel Then GoTo L1
        Next
        Status = True

L1:     RetS = "Magento Item Changed Queries Exit " & Status & " " & pOutReason
        fnDebug(RetS)
        Return Status

L2:     Ern = Err.Number : Erd = Err.Description : Msg = "Magento Item Changed Queries  err=" & Ern & " " & Erd & " " & WhereAT
        If MyTesting Then
            Stop : Resume
            If Ern = 438 Or Ern = -2147220725 Then Resume Next
            Resume
        End If
        ' Error 438 and the other listed code are skipped with Resume Next. Any other error is
        ' reported and ends the run with False.
        If Ern = 438 Or Ern = -2147220725 Then Resume Next

        pOutReason = Msg : DoErrorsNoReturnCancelStop(Msg)

        Resume L1
#Enable Warning IDE0060 ' Remove unused parameter
    End Function


    ' ============================================================================
    Public Function MagentoItemQuery(ByRef pXMLHTTPobj As MSXML2.XMLHTTP, ByRef pOutInXMLHTTPObjAR() As MSXML2.XMLHTTP, Optional ByVal pItemsAR() As String = Nothing, Optional ByRef pOutIDsAR() As String = Nothing, Optional ByRef pOutSKUsAR() As String = Nothing, Optional ByRef pOutResponse As String = "", Optional ByVal pFirstTime As Boolean = True, Optional ByVal pPerRequest As Integer = -1, Optional ByVal pVariantCode As String = "", Optional ByRef pOutMessage As String = "", Optional ByRef pOutReason As String = "") As Boolean
        ' ============================================================================
        Dim L As Integer, LastL As Integer, D As Integer = 0, V As Integer = 0, PerRequestCntr As Integer = 0, D2 As Integer = 0, ElementCnt As Integer = 0, ResStr As String = "", Y As String = ""
        Dim Y1 As String = "", Y2 As String = "", ErrCode As String = "", ErrMessage As String = "", ProductId As String = "", SKU As String = "", ProdInx As Integer = 0, Status As Boolean
        Dim MagentoItemQueryXMLHTTPIDX As Integer, ReturnedCode As Integer = 2, RetS As String = ""

        On Error GoTo L5

        ' Resolves Magento product IDs for a list of SKUs with one catalogInventoryStockItemList
        ' request. Results stay aligned with pItemsAR: pOutIDsAR(i) and pOutSKUsAR(i) are set for
        ' the SKU at index i. They stay empty when Magento does not return that SKU.
        pOutReason = ""

        ' Empty or Nothing input returns False before any output array is resized.
        Dim MagentoURL As String = FormStores.txtBaseURL(ThisStoreNdx).Text : If pItemsAR Is Nothing OrElse pItemsAR.Length = 0 Then pOutReason = "SKUS and IDs nothing or empty " : GoTo L3
        fnDebug("Magento Item Query Entered item(0)=" & pItemsAR(0) & " cnt=" & pItemsAR.Length)

        If Not MagentoURL.ToLower.StartsWith("https://") AndAlso Not MagentoURL.ToLower.StartsWith("http://") Then MagentoURL = "https://" & MagentoURL
        If Not MagentoURL.ToLower.EndsWith("soap/index/") Then MagentoURL = SlashAdd(MagentoURL, "/") & "index.php/api/v2_soap/index/"

        ResStr = "" : D = 0

        ' Output arrays are sized to the input so their indexes match pItemsAR.
        ReDim pOutIDsAR(pItemsAR.Length - 1) : ReDim pOutSKUsAR(pItemsAR.Length - 1)
        If SessionID = "" Then
            If Not MagentoLogin(pOutReason) Then
                pOutReason = "Unable to login to Magento - Please check URL, CartId(User) and Password " : FormWebDownload.lblMsg.Text = pOutReason : FormWebDownload.lblMsg.Refresh() : FormMain.lblMsg.Text = pOutReason : FormMain.lblMsg.Refresh()
                DoErrorsNoReturn(pOutReason, "ERROR" & vbTab & vbTab & vbTab & vbTab & pOutReason, "Click YES to continue, NO to terminate") : GoTo L3
            End If
        End If

        ' Sized to the input here, then trimmed after the loop to one new XMLHTTP object per
        ' non-empty SKU.
        ReDim pOutInXMLHTTPObjAR(pItemsAR.Length - 1) ' Redim IMPORTANT ********************************************************
        ' With the default pPerRequest of -1, or any value below 1, the counter is forced to 1,
        ' giving one pass. Otherwise the integer conversion rounds the quotient; for example, 10
        ' items with pPerRequest 4 gives 2.5, which rounds to 2 passes.
        D = 0 : PerRequestCntr = pItemsAR.Length / pPerRequest : If pPerRequest < 1 Then PerRequestCntr = 1
        Dim ThisPerRequestCntr As Integer = PerRequestCntr - 1
        For L = 0 To ThisPerRequestCntr
            Dim ThispItemsAR As String() = pItemsAR
            For Each ProdId As String In ThispItemsAR
                ' Blank SKUs add neither a <string> element nor an XMLHTTP object.
                If ProdId <> "" Then
                    '<product id="27455">SAMPLE2</product>
                    ResStr = ResStr & Replace(catalogInventoryStockSKUXML, "%sku%", System.Security.SecurityElement.Escape(ProdId))
                    pOutInXMLHTTPObjAR(D) = New XMLHTTPClass : D += 1
                End If
            Next
            ReDim Preserve pOutInXMLHTTPObjAR(D - 1)

            ElementCnt = 0

            ' Sends the request once. It repeats only after a successful re-login following a
            ' "session expired" fault.
            Do
                ' ================================================== api_v2_rest
                pXMLHTTPobj = New XMLHTTPClass
                pXMLHTTPobj.open("POST", MagentoURL, False)
                Y = Replace(catalogInventoryStockItemListXML, "%sessionid%", SessionID)
                XMLRequest = Replace(Y, "<string>%sku%</string>", ResStr)

                pXMLHTTPobj.setRequestHeader("Content-Type", "text/xml")
                pXMLHTTPobj.setRequestHeader("Connection", "close")

                If MyTesting Then XMLDeb(XMLRequest, False)

                If MyTesting AndAlso TestingDontUpdate Then
                    Static DID3 As Boolean
                    DID3 = True
                End If
                pXMLHTTPobj.send(XMLRequest)
                ' A non-200 status is only logged and shown. The response is still parsed, so the
                ' fault checks below decide the outcome.
                If pXMLHTTPobj.status <> 200 OrElse pXMLHTTPobj.statusText <> "OK" Then
                    pOutReason = "Magento Item upload error status <> 200 " & pXMLHTTPobj.status & " " & pXMLHTTPobj.statusText
                    FormWebDownload.lblMsg.Text = pOutReason : FormWebDownload.lblMsg.Refresh()
                    fnDebug(pOutReason, , , True, True)
                End If
                XMLResponse = pXMLHTTPobj.responseText
                If MyTesting Then XMLDeb(XMLResponse, False, "", "", "XMLDebResp")

                ErrCode = GetTagDataNew(XMLResponse, "<faultcode>", 1, "<", ">", , , , , , False) : ErrMessage = GetTagDataNew(XMLResponse, "<faultstring>", 1, "<", ">", , , , , , False) : RetS = GetTagDataNew(XMLResponse, "<result", 1, "<", ">")
                If ErrCode <> "" OrElse ErrMessage <> "" Then
                    D2 += 1 : pOutReason = "Magento Returned error for ProductId=  Fault=" & ErrCode & " " & ErrMessage : WriteLogFormated("", "", 0, pOutReason, "", "WARNING") : FormWebDownload.lblMsg.Text = pOutReason : FormWebDownload.lblMsg.Refresh() : FormMain.lblMsg.Text = pOutReason : FormMain.lblMsg.Refresh()
                    ' D2 counts faults across the whole call, and ReturnedCode is 2, so only one
                    ' re-login and resend is allowed. A second fault, or a fault not about an
                    ' expired session, leaves the loop; parsing then finds no IDs and Status ends
                    ' False.
                    If D2 < ReturnedCode AndAlso ErrMessage.ToLower.Contains("session expired") Then
                        If Not MagentoLogin(pOutReason) Then pOutReason = "Unable to login to Magento - Please check URL, CartId(User) and Password " : FormWebDownload.lblMsg.Text = pOutReason : FormWebDownload.lblMsg.Refresh() : FormMain.lblMsg.Text = pOutReason : FormMain.lblMsg.Refresh() : DoErrorsNoReturn(pOutReason, "ERROR" & vbTab & vbTab & vbTab & vbTab & pOutReason, "Click YES to continue, NO to terminate") : GoTo L3
                    Else
                        Exit Do
                    End If
                Else
                    Exit Do
                End If
            Loop

            '<product_id xsi:type="xsd:string">45245</product_id>
            '<sku xsi:type="xsd:string">sure-gateway-stepped</sku>

            LastL = 1
            ' Walks the response, pairing each product_id with the sku that follows it. ProdInx
            ' holds the position reached, so the next search starts after it. A missing product_id
            ' ends the walk.
            Do While LastL > 0 AndAlso LastL < Len(XMLResponse)
                ProductId = GetTagDataNew(XMLResponse, "<product_id", LastL, "<", ">", , ProdInx) : If ProductId = "" OrElse ProdInx = 0 Then Exit Do
                SKU = GetTagDataNew(XMLResponse, "<sku", ProdInx, "<", ">", , ProdInx)
                If ProductId = "" Then Exit Do
                LastL = ProdInx

                ' Array.IndexOf matches exactly and is case-sensitive, and only the first copy of
                ' a duplicated SKU receives the ID. For example, if Magento returns ID 45 for
                ' "ABC-1" and pItemsAR(2) is "ABC-1", then pOutIDsAR(2) becomes "45".
                V = Array.IndexOf(pItemsAR, SKU) : If V > -1 Then pOutIDsAR(V) = ProductId : pOutSKUsAR(V) = SKU
                LastL = ProdInx + 1
            Loop
        Next

        ' Y2 collects the unmatched non-empty SKUs, separated by commas. Status is True only when
        ' Y2 stays empty.
        For V = 0 To pItemsAR.Length - 1
            If pOutIDsAR(V) = "" AndAlso pItemsAR(V) <> "" Then Y2 = Y2 & pItemsAR(V) & ","
        Next
        Status = (Y2 = "")

' The exit log joins the IDs and SKUs with "|" and adds the full response when the call failed.
L3:     ProductId = "" : If pOutIDsAR IsNot Nothing Then ProductId = Join(pOutIDsAR, "|")
        SKU = "" : If pOutSKUsAR IsNot Nothing Then SKU = Join(pOutSKUsAR, "|")
        RetS = "" : If Not Status Then RetS = " " & XMLResponse
        fnDebug("Magento Inventory Query Exit " & Status & " " & pOutReason & " missing skus=" & Y2 & " Ids=" & ProductId & " SKUs=" & SKU & RetS)
        Return Status

L5:     Ern = Err.Number : Erd = Err.Description : pOutReason = "Magent Inventory Query Err=" & Ern & " Hex(" & Hex(Ern) & ") " & Erd : If MyTesting Then Stop : Resume

        ' A run-time error whose text mentions an expired session gets the same two-attempt limit.
        ' The session is closed and reopened, then Resume reruns the failing statement. A failed
        ' login goes to L3 with False.
        If pOutReason.ToLower.Contains("session expired") Then
            If D2 < ReturnedCode Then
                D2 += 1 : MagentoLogoff(, "") : If Not MagentoLogin(pOutReason) Then pOutReason = "Unable to login to Magento after session expired - Please check URL, CartId(User) and Password " : FormWebDownload.lblMsg.Text = pOutReason : FormWebDownload.lblMsg.Refresh() : FormMain.lblMsg.Text = pOutReason : FormMain.lblMsg.Refresh() : DoErrorsNoReturn(pOutReason, "ERROR" & vbTab & vbTab & vbTab & vbTab & pOutReason, "Click YES to continue, NO to terminate") : GoTo L3
                Resume
            End If
        End If
        DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & vbTab & vbTab & pOutReason, "Click YES to continue, NO to terminate")
        Resume L3
    End Function

    ' ============================================================================
    Public Function MagentoUpload1Item(ByRef pXMLHTTPobj As MSXML2.XMLHTTP, ByRef pOutInXMLHTTPObjAR() As MSXML2.XMLHTTP, ByVal pProductId As String, ByRef pItemChangedPtr As Integer, Optional ByRef pQtyCustFldStr As String = "", Optional ByVal pQtyOHStr As String = "", Optional ByVal pQtyAvailStr As String = "", Optional ByVal pQtyAvailToUpdateOrigStr As String = "", Optional ByVal pItem As String = "", Optional ByVal pVariantCode As String = "", Optional ByVal pSize As String = "", Optional ByVal pAttr As String = "", Optional ByVal pCostStr As String = "", Optional ByVal pFirstTime As Boolean = True, Optional ByRef pOutMessage As String = "", Optional ByRef pOutResponse As String = "", Optional ByRef pOutScheduledStr As String = "", Optional ByRef pOutReason As String = "") As Boolean
        ' =====================================================================================================================
        Dim L As Integer = 0, V As Integer = 0, D As Integer = 0, ResStr As String = "", Y As String = "", ProdToUpdate(0) As String, StatusLog As String = ""
        Dim ProductIdsAR() As String = Nothing, SKUsAR() As String = Nothing, ItemUrlsAR() As String = Nothing
        Dim ElementCnt As Integer = 0, Y1 As String = "", Y2 As String, ErrCode As String = "", ErrMessage As String = "", Success As String = "", Qty1AR(1) As String
        Dim Prod3CAR() As String = Nothing, ProdSKUAR() As String = Nothing, ProdQtyAR() As String = Nothing, D2 As Integer = 0, SKU As String = "", Status As Boolean

        On Error GoTo L2

        ' Pushes one item's stock quantity to Magento. It needs a numeric product ID; when given
        ' only pItem, it first looks the ID up through MagentoItemQuery. Returns True on a "1" or
        ' "true" result, in send-and-forget mode, or in test no-update mode.
        pOutReason = ""
        fnDebug("Magento Upload 1 Item Entered id=" & pProductId & " item=" & pItem & " pQtyAvailToUpdateOrigStr=" & pQtyAvailToUpdateOrigStr & " pQtyCustFldStrAR=" & pQtyCustFldStr & " pQtyOHStr=" & pQtyOHStr)

        Dim MagentoURL As String = FormStores.txtBaseURL(ThisStoreNdx).Text : If pProductId = "" AndAlso pItem = "" Then pOutReason = "Product Id is blank or 0" : GoTo L1

        ProductIdsAR = Nothing : SKUsAR = Nothing : ItemUrlsAR = Nothing : ReDim ProductIdsAR(0) : D = 0

        '<product id="27455">SAMPLE2</product>
        If pProductId <> "" Then ProductIdsAR(D) = pProductId : D += 1 Else ProductIdsAR(D) = pItem : D += 1

        If Not MagentoURL.ToLower.StartsWith("https://") AndAlso Not MagentoURL.ToLower.StartsWith("http://") Then MagentoURL = "https://" & MagentoURL
        If Not MagentoURL.ToLower.EndsWith("soap/index/") Then MagentoURL = SlashAdd(MagentoURL, "/") & "index.php/api/v2_soap/index/"

        If SessionID = "" Then
            If Not MagentoLogin(pOutReason) Then
                pOutReason = "Unable to login to Magento - Please check URL, CartId(User) and Password " : FormWebDownload.lblMsg.Text = pOutReason : FormWebDownload.lblMsg.Refresh() : FormMain.lblMsg.Text = pOutReason : FormMain.lblMsg.Refresh() : DoErrorsNoReturn(pOutReason, "ERROR" & vbTab & vbTab & vbTab & vbTab & pOutReason, "Click YES to continue, NO to terminate") : GoTo L1
            End If
        End If
        If pProductId = "" Then
            ' Because of the argument order, the IDs come back in SKUsAR and the SKUs in
            ' ItemUrlsAR, so SKUsAR(0) is the product ID for pItem. A failed lookup returns False
            ' with "Query Failed" in front of the reason.
            If Not MagentoItemQuery(pXMLHTTPobj, pOutInXMLHTTPObjAR, ProductIdsAR, SKUsAR, ItemUrlsAR, , , , , , pOutReason) Then
                pOutReason = "Query Failed " & pOutReason : If retB = MsgBoxResult.Cancel Then GoTo L1
                GoTo L1
            End If
            pProductId = SKUsAR(0)
        End If

        Dim ThisQtyStr As String = pQtyOHStr, MyQtyAttrStr As String = ""
        ' Sends the on-hand quantity by default, or the available quantity when that option is
        ' chosen. With the negative-is-zero option, "-3" becomes "0".
        If FormWebUpload.optInventoryIsQtyAval.Checked Then ThisQtyStr = pQtyAvailStr
        If FormWebUpload.chkInventoryQtyNegIs0.Checked AndAlso Val(ThisQtyStr) < 0 Then ThisQtyStr = "0"

        ' Attribute mode needs both an attribute name and a qty-is choice. A choice starting with
        ' "A" puts the available qty in the attribute, "S" the custom-field qty, and anything else
        ' the on-hand qty. The stock qty itself still comes from ThisQtyStr.
        If FormCartDefaults.txtMagentoAttribForQty.Text <> "" AndAlso FormCartDefaults.cboMagentoQtyIs.Text <> "" Then
            XMLRequest = CatalogProductUpateXML
            If My.Computer.FileSystem.FileExists(XMLPath & StoreHierchyName & "CatalogProductUpate.XML") Then XMLRequest = My.Computer.FileSystem.ReadAllText(XMLPath & StoreHierchyName & "CatalogProductUpate.XML")
            If FormCartDefaults.cboMagentoQtyIs.Text.StartsWith("A") Then
                MyQtyAttrStr = pQtyAvailStr
            ElseIf FormCartDefaults.cboMagentoQtyIs.Text.StartsWith("S") Then
                MyQtyAttrStr = pQtyCustFldStr
            Else
                MyQtyAttrStr = pQtyOHStr
            End If

            pAttr = FormCartDefaults.txtMagentoAttribForQty.Text
        Else : XMLRequest = catalogInventoryStockItemUpdate
        End If
        Y1 = "Magento Upload 1 Item MyQtyAttrStr=" & MyQtyAttrStr & " ItemChangeQtyAvailAllStoresAR(0, pItemChangedPtr)=" & ItemChangeQtyAvailAllStoresAR(0, pItemChangedPtr) : fnDebug(Y1, 7)

        Dim ValStr As String = "1" : If Val(ThisQtyStr) <= 0 Then ValStr = "0"
        If MyTesting Then XMLDeb(XMLRequest, False)

        ' In test mode with TestingDontUpdate nothing is sent and the call reports success.
        ' Because DID3 is Static, the Stop fires only on the first such call.
        If MyTesting AndAlso TestingDontUpdate Then
            Static DID3 As Boolean
            If Not DID3 Then
                DID3 = True : Stop
            End If
            Status = True
        Else
            ' Fills every placeholder; templates without %attrb% or %qtyonattr% are unchanged by
            ' those two replacements. In-stock is "1" only when Val(ThisQtyStr) is above zero; for
            ' example, "7" sends qty 7 with is_in_stock 1, while "0" or non-numeric text sends 0.
            XMLRequest = Replace(Replace(Replace(Replace(Replace(Replace(HeaderXML & XMLRequest, "%sessionid%", SessionID), "%productid%", pProductId), "%qtyoh%", ThisQtyStr), KWIsInStock, If(Val(ThisQtyStr) > 0, "1", "0")), "%attrb%", pAttr), "%qtyonattr%", MyQtyAttrStr)
            Y1 = "Magento Upload 1 Item XML req=" & XMLRequest : fnDebug(Y1, 7)
            ' Mage_Api_Model_Server_Wsi_Handler
            If pXMLHTTPobj Is Nothing Then pXMLHTTPobj = New XMLHTTPClass

            ' ================================================== api_v2_rest
            pXMLHTTPobj.open("POST", MagentoURL, False)
            pXMLHTTPobj.setRequestHeader("Content-Type", "text/xml")
            pXMLHTTPobj.setRequestHeader("Connection", "close")

            pXMLHTTPobj.send(XMLRequest)

            ' A non-200 status is only logged. The reply is still checked below unless
            ' send-and-forget is on.
            If pXMLHTTPobj.status <> 200 OrElse pXMLHTTPobj.statusText <> "OK" Then
                pOutReason = "Magento Item upload error status <> 200 " & pXMLHTTPobj.status & " " & pXMLHTTPobj.statusText
                FormWebDownload.lblMsg.Text = pOutReason : FormWebDownload.lblMsg.Refresh() : fnDebug(pOutReason, , , True, True)
            End If
            ' Send-and-forget mode counts the request as done without reading the reply.
            If FormCartDefaults.chkMagentoMultiSendItemDontCheck.Checked Then
                pOutReason = "Magento Item update sent but response not not checked (send and forget) for ProductId= " & pProductId & " item=" & pItem & " Qty=" & pQtyOHStr : WriteLogFormated(pProductId, , , pOutReason, , "INFO")
                Status = True
            Else
                XMLResponse = pXMLHTTPobj.responseText : If MyTesting Then XMLDeb(XMLResponse, False, "", "", "XMLDebResp")
                Y1 = "Magento Upload 1 Item XML resp=" & XMLResponse : fnDebug(Y1, 7)
                ErrCode = GetTagDataNew(XMLResponse, "<faultcode>", 1, "<", ">", , , , , , False) : ErrMessage = GetTagDataNew(XMLResponse, "<faultstring>", 1, "<", ">", , , , , , False) : Success = GetTagDataNew(XMLResponse, "<result", 1, "<", ">")
                Dim ReturnedStatusCodeInt As Integer = 3
                If ErrCode <> "" OrElse ErrMessage <> "" Then
                    pOutReason = "Magento Returned error for ProductId=  Qty=" & pQtyOHStr & " Fault=" & ErrCode & " " & ErrMessage & " ProductId=" & pProductId & " item=" & pItem

                    ' On an expired session the session is closed and reopened so the next call
                    ' has a valid one. This item itself is still logged as a warning and returns
                    ' False. D2 starts at 0 on every call, so this happens at most once per call.
                    If String.Concat(ErrCode, ErrMessage).ToLower.Contains("session expired") AndAlso D2 < ReturnedStatusCodeInt Then
                        D2 += 1
                        Y1 = "Magento Upload 1 Item " & pOutReason : fnDebug(Y1, 5, , , True)
                        MagentoLogoff(, Y) ' The expired session cannot be ended; only the local session is cleared.
                        If Not MagentoLogin(pOutReason) Then DoErrorsNoReturnCancelStop(pOutReason) : GoTo L1
                    End If
                    WriteLogFormated(pProductId, , , pOutReason, , "WARNING")
                ElseIf Success <> "" AndAlso (Success = "1" OrElse Success.ToLower = "true") Then
                    pOutReason = "Magento Item updated  successfully for ProductId= " & pProductId & " Qty=" & pQtyOHStr & " MyQtyAttrStr=" & MyQtyAttrStr & " pQtyAvailToUpdateOrigStr=" & pQtyAvailToUpdateOrigStr : WriteLogFormated(pProductId, , , pOutReason, , "INFO")
                    Status = True
                Else
                    ' A reply with neither a fault nor a success flag is reported, and the
                    ' function returns False whatever the user answers.
                    pOutReason = "Magento Item updated  unknown error for ProductId= " & ErrCode & " " & ErrMessage
                    DoErrorsNoReturnCancelStop(pOutReason)
                    If retB = MsgBoxResult.Cancel Then GoTo L1
                End If
            End If
        End If

L1:
        ' Failed calls log the full request and response.
        If Not Status Then fnDebug("Magento Upload 1 Item XML req=" & vbCrLf & XMLRequest, 5, , , True) : fnDebug("Magento Upload 1 Item XML resp=" & vbCrLf & XMLResponse, 5, , , True)

        fnDebug("Magento Inventory Update Exit " & Status & " " & pOutReason & " ProductId=" & pProductId & " item=" & pItem & " qtyto=" & pQtyCustFldStr & " OH=" & pQtyOHStr & " Avail=" & pQtyAvailStr, 5, , , True)

        Return Status

L2:     Ern = Err.Number : Erd = Err.Description
        Msg = "Magento Upload 1 Item Err=" & Ern & " Hex(" & Hex(Ern) & ") " & Erd
        If MyTesting Then Stop : Resume
        ' Any run-time error is reported and the function returns False through L1.
        pOutReason = Msg
        DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate")
        Resume L1
    End Function

End Module
