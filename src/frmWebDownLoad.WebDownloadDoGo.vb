#Region "Imports"

Imports System.Data.SqlClient
Imports System.IO

Imports Microsoft.VisualBasic.FileIO
Imports Newtonsoft.Json
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Reflection.Emit
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Security.Policy
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Web.HttpUtility
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Web
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Imports org.phprpc.client
Imports org.phprpc.util

#End Region  ' imports
Partial Friend Class frmWebDownLoad  'frmWebDownLoad
    Inherits System.Windows.Forms.Form
#Region "download web"
#Region "Do Go"

    ''' <summary>
    ''' Runs one download for the store selected in the main form and reports through pOutReason why
    ''' it stopped. Carts with their own API or SOAP getter are handed off to that getter. ODBC
    ''' carts write through DoODBC. All others fetch one or more pages of pipe-delimited text from
    ''' the built URL into file number 5. It returns True only when a getter succeeds or the page
    ''' path reaches its end. Only then are the start-of-run date and time saved for the store.
    ''' </summary>
    Private Function WebDownloadDoGo(Optional ByRef pOutReason As String = "") As Boolean
        WebDownloadDoGo = False   ' Default ReturnValue
        ' Do Go

        Dim ThisCnt As Int16
        Dim K As Int32
        Dim L As Int32
        Dim iPos As Int32
        Dim loopcnt As Int16
        Dim iOrd As Int16
        Dim j As Int16
        Dim s As String = ""
        Dim sOut As String = ""
        Dim sT As String = ""
        Dim sT1 As String = ""
        Dim sT2 As String = ""
        Dim sDelim As String = ""
        Dim sCartID As String = ""
        Dim sOrderNumberHolder As String = ""

        Dim strDelim As String = "?"

        Dim sRH As String = ""

        Dim howManyCRs As Int32

        On Error GoTo ErrorHandler

        ' CheckRequirements runs before anything on screen or in shared state changes, so a
        ' failure here leaves the controls and the paging counters as they were.
        If Not CheckRequirements(sRH) Then
            pOutReason = "Requirements"
            GoTo No_Data_Yes
        End If
        sRH = "Do Go Entered "
        fnDebug(sRH, 5, False, True, True, False, False, 100000, 10000000L)
        WhereAT = "Do Go Entry "

        Dim NowDtTm As Date
        Dim LastDtTm As Date
        Dim GMTDtTm As Date
        NowDtTm = Now()
        ' NowDtTm is fixed here, at the start of the run, and is what No_Data_Yes finally saves as
        ' the last download date and time.
        WebDownLoadStartDtTm = Now()

        SetCtls(False)
        ' The paging state is reset so a new run never continues from an earlier run's FromID or
        ' page count.
        sFromID = ""
        iMoreCnt = 0
        bMoreData = False

        sRH = "Web Download Go entered "
        fnDebug(sRH, 5, False, True, True, False, False, 100000, 10000000L)

        lblMsg.Text = "Starting Download  for Interface " & FormMain.cboStoreCurrent.Text
        If frmMain.cboStoreCurrent.Enabled = False Then
            If frmMain.cboStoreCurrent.Text = "" Then
            End If
        End If
        ' An empty selection stops the run before any URL is built or file opened.
        S = Trim(frmMain.cboStoreCurrent.Text)
        If S = "" Then
            Msg = "Interface not selected"
            pOutReason = Msg
            MyMsgBox(Msg, Nothing, "", Nothing, Nothing, Nothing)
            SetCtls(True)
            FileClose(5)
            GoTo No_Data_Yes
        End If

        WhereAT = "Do Go 1111 "

        If MyTesting And CartProfile <> "nsCommerce" Then
            ThisCnt = ThisCnt
        End If

        FormMain._lblStatus_9.Text = FormMain.cboStoreCurrent.Text
        FormMain.lblStatusActivity.Text = "Download"
        FormMain.fraStatus.Refresh()
        lblMsg.Text = "Starting Download for Interface " & FormMain.cboStoreCurrent.Text
        lblMsg.Refresh()

        ' make the map
        With frmMain
            ' The import map must be built before the order SQL and URL are made, because both
            ' depend on it; a failure stops the run with the map's reason.
            If Not .DoMapHouse("", pOutReason) Then
                pOutReason = "Map failure " & pOutReason
                GoTo No_Data_Yes
            End If
        End With

        WhereAT = "Do Go after map "

        ' The order SQL and the URL are built only for download types other than XS and API; those
        ' two types go straight to the cart-specific getters below.
        If CartDownloadType <> "XS" AndAlso CartDownloadType <> "API" Then

            With frmMain
                TheSQLString = .GetSQLOrderSelect()
            End With
            ' The SQL text may hold several statements split on ";", each trimmed. A trailing ";"
            ' leaves an empty last element, which is dropped, so "A;B;" gives two statements.
            TheSQLSelectOrdersAR = Split(TheSQLString, ";")
            Dim myTrimbUBX As Int16 = UBound(TheSQLSelectOrdersAR)
            For ThisCnt = 0 To myTrimbUBX
                TheSQLSelectOrdersAR(ThisCnt) = Trim(TheSQLSelectOrdersAR(ThisCnt))
            Next
            If TheSQLSelectOrdersAR(UBound(TheSQLSelectOrdersAR)) = "" Then
                ReDim Preserve TheSQLSelectOrdersAR(UBound(TheSQLSelectOrdersAR) - 1)
            End If

            If Not GetSQLRecordsOther() Then
                ThisCnt = ThisCnt
            End If
            WhereAT = "Do Go 2222 "

            B = optDownloadItemsOnly(ThisStoreNdx).Checked
            ' For item-only downloads the map file is named from the cart profile, or else the
            ' cart text, cut before any "{". For example "Cart{ODBC}" gives ProdPath &
            ' "CartItems.map".
            If optDownloadItemsOnly(ThisStoreNdx).Checked Then
                bDownloadItemsOnly = True
                S = CartProfile
                If Len(S) = 0 Then
                    S = frmMain.cboCart(ThisStoreNdx).Text
                End If
                ThisCnt = InStr(S, "{")
                If ThisCnt > 0 Then
                    S = Strings.Left(S, ThisCnt - 1)
                End If
                useMapName = ProdPath & S & "Items.map"

            End If

            If Not BuildURL() Then
                ThisCnt = ThisCnt
            End If

        End If

        ' Extra parameters are joined with "?" for the first one, or with "&" when the URL already
        ' holds a query string.
        sDelim = "?"
        If InStr(txtURL.Text, "?") > 0 Then
            sDelim = "&"
        End If

        If ThisCartNdx < 0 Then
            ThisCartNdx = ccDefault
        End If

        If Not CommonHeadingsM.GetURLKWsfromArray() Then
            ThisCnt = ThisCnt
        End If


        ' A True result from CommonValidate means validation found a problem, so the run stops
        ' here.
        If CommonValidate() Then
            pOutReason = "Common Validate "
            sRH = "Frm Web Download Do Go Common Validate Close  #5"
            fnDebug(sRH, 5, False, True, True, False, False, 100000, 10000000L)
            SetCtls(True)
            FileClose(5)
            GoTo No_Data_Yes
        End If


        cmdGo.Enabled = False
        Cursor.Current = Cursors.WaitCursor


        theURL = txtURL.Text
        Dim pwPH As String

        OutWebCntLng = 0
        WebHaveSome = False

        ' pwPH receives the decoded store password.
        pwPH = DecodePSWD(frmMain.txtPW(ThisStoreNdx).Text)

        ' The cart-specific branches below each call their own getter and return without writing
        ' file number 5 here. Branches that jump to No_Data_Yes save the start time right away.
        ' Branches that jump to GoTo_GMT first stamp the date pickers with the current time.
        If FormStores.cboCart(ThisStoreNdx).Text.StartsWith("Amazon") AndAlso
            FormStores.cboCart(ThisStoreNdx).Text.EndsWith("{API}") Then
            If Not AmazonAPIGet(S) Then
                lblMsg.Text = frmMain.cboCart(ThisStoreNdx).Text & " Download failed " & S
                lblMsg.Refresh()
                pOutReason = lblMsg.Text

                GoTo No_Data_Yes
            End If
            S = ""
            ' When the getter produced more than one import file and the second is not empty, the
            ' first becomes FileToImport and every non-empty name is selected in the main form's
            ' file list.
            If FileToImportForThisStoreAR.Length > 1 AndAlso FileToImportForThisStoreAR(1) <> "" Then
                FileToImport = FileToImportForThisStoreAR(0)
                For L = 0 To FileToImportForThisStoreAR.Length - 1
                    If FileToImportForThisStoreAR(L) <> "" Then FormMain.filXLS.SelectedItems.Add(FileToImportForThisStoreAR(L))
                Next
            End If

            If FileToImport = "" Then
                S = "nothing to import "
            Else
                S = "file to import " & FileToImport
            End If

            lblMsg.Text = frmMain.cboCart(ThisStoreNdx).Text & " Download completed " & S
            lblMsg.Refresh()
            WebDownloadDoGo = True
            GoTo No_Data_Yes
        End If

        If FormStores.cboCart(ThisStoreNdx).Text = "BigCommerce{API}" Then
            If Not BigCommerceAPIGet(pOutReason) Then
                pOutReason = "BigCommerce API GET Failed - " & pOutReason
                GoTo No_Data_Yes
            End If
            S = ""
            If FileToImport = "" Then
                S = "nothing to import "
            Else
                S = "file to import " & FileToImport
            End If

            lblMsg.Text = FormStores.cboCart(ThisStoreNdx).Text & " Download completed " & S
            lblMsg.Refresh()
            WebDownloadDoGo = True
            GoTo No_Data_Yes
        End If

        If CartProfile = "ChannelAdvisors" Then
            If Not ChannelAdvisorsSOAPProcessing(pOutReason) Then
                pOutReason = "Channel Advisor SOAP Processing failed " & pOutReason
                GoTo No_Data_Yes
            End If
            WebDownloadDoGo = True
            GoTo GoTo_GMT
        End If

        If CartProfile = "nsCommerce" Then
            If Not NetSolGet(pOutReason) Then
                pOutReason = "Net Sol Get Failed " & pOutReason
                GoTo No_Data_Yes
            End If
            If FileToImport = "" Then
                S = "nothing to import "
            Else
                S = "file to import " & FileToImport
            End If
            lblMsg.Text = CartProfile & " Download completed " & S
            WebDownloadDoGo = True
            GoTo GoTo_GMT
        End If
        If FormStores.cboCart(ThisStoreNdx).Text = "ProductCart{API}" Then
            ' An explanation containing "NO ORDERS" is passed on unchanged, so the caller can tell
            ' an empty result from a failure.
            If Not ProductCartGetOrders(pOutReason) Then
                If pOutReason = "" OrElse Not pOutReason.ToUpper.Contains("NO ORDERS") Then
                    pOutReason = CartProfile & " API GET Failed - " & pOutReason
                End If
                GoTo No_Data_Yes
            End If
            S = ""
            If FileToImport = "" Then
                S = "nothing to import "
            Else
                S = "file to import " & FileToImport
            End If

            lblMsg.Text = FormStores.cboCart(ThisStoreNdx).Text & " Download completed " & S
            lblMsg.Refresh()
            WebDownloadDoGo = True
            GoTo No_Data_Yes
        End If

        If FormStores.cboCart(ThisStoreNdx).Text = "Shopify{API}" Then
            If Not ShopifyAPIGet(pOutReason) Then
                pOutReason = "Shopify API GET Failed - " & pOutReason
                GoTo No_Data_Yes
            End If
            S = ""
            If FileToImport = "" Then
                S = "nothing to import "
            Else
                S = "file to import " & FileToImport
            End If

            lblMsg.Text = FormStores.cboCart(ThisStoreNdx).Text & " Download completed " & S
            WebDownloadDoGo = True
            GoTo No_Data_Yes
        End If

        ' ********* end of SOAP ****8

        If CartProfile = "SureDone" Then
            ' A reason containing "no data" is only logged as INFO and sets retB to vbCancel. Any
            ' other failure raises the standard error prompt.
            If Not SureDoneAPIGet(pOutReason) Then
                pOutReason = CartProfile & " API GET Failed - store=" & FormMain.cboStoreCurrent.Text & " " & pOutReason
                LabelUpdate(FormWebDownload.lblMsg, pOutReason, True, False, 5)
                If pOutReason <> "" AndAlso pOutReason.Contains("no data") Then
                    sRH = "INFO" & vbTab & vbTab & vbTab & pOutReason
                    WriteLog(sRH, True, "", "", "", "", "", "")
                    retB = vbCancel
                Else
                    DoErrorsNoReturnStd(pOutReason, "ERROR", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, vbNo, False, False, True, vbOK, True, Nothing)
                End If
                GoTo No_Data_Yes
            Else
                WebDownloadDoGo = True
                GoTo No_Data_Yes
            End If
        End If

        If frmMain.cboCart(ThisStoreNdx).Text = "PayPal{XML}" Then
            sRH = ""
            ' Both outcomes of this failure test jump to No_Data_Yes, so no dates are saved when
            ' the getter fails.
            If Not PayPalSOAPProcessing(sRH) Then
                If retB = vbCancel Then
                    GoTo No_Data_Yes
                End If
                GoTo No_Data_Yes
            End If
            WebDownloadDoGo = True
            GoTo GoTo_GMT
        End If

        If CartProfile = "ProStores" Then
            sRH = ""

            If Not ProStoresGet(sRH, pOutReason) Then
                GoTo No_Data_Yes
            End If
            WebDownloadDoGo = True
            GoTo No_Data_Yes
        End If

        If frmMain.cboCart(ThisStoreNdx).Text = "3DCart{API}" Then
            If Not a3DCartSOAPProcessing() Then
                If retB = vbCancel Then
                    GoTo No_Data_Yes
                End If
                GoTo No_Data_Yes
            End If
            WebDownloadDoGo = True
            GoTo GoTo_GMT
        End If

        If FormStores.cboCart(ThisStoreNdx).Text = "Magento{API}" Then
            If Not MagentoAPIGetOrders(pOutReason) Then
                pOutReason = "failed " & pOutReason
                GoTo No_Data_Yes
            End If

            WebDownloadDoGo = True
            GoTo No_Data_Yes
        End If

        If FormStores.cboCart(ThisStoreNdx).Text = "WooCommerce{API}" Then
            Dim minDTtm As String = ""
            Dim maxDTtm As String = ""
            Dim UseModified As Boolean = True
            sRH = ""

            ' The empty dates with UseModified set to True are passed to the getter. As in the
            ' branch above, "no data" or "no orders" is logged as INFO while other failures are
            ' shown as errors.
            If Not WooCommerceAPIGetOrders(minDTtm, maxDTtm, UseModified, sRH, False, pOutReason) Then
                pOutReason = CartProfile & " API Get Failed - store=" & FormMain.cboStoreCurrent.Text & " " & pOutReason
                LabelUpdate(FormWebDownload.lblMsg, pOutReason, True, False, 5)

                If pOutReason <> "" AndAlso (pOutReason.ToLower.Contains("no data") OrElse pOutReason.ToLower.Contains("no orders")) Then
                    pOutReason &= " For store=" & FormMain.cboStoreCurrent.Text
                    sRH = "INFO" & vbTab & vbTab & vbTab & pOutReason
                    WriteLog(sRH, True, "", "", "", "", "", "")
                    retB = vbCancel
                Else
                    DoErrorsNoReturnStd(pOutReason, "ERROR", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, vbNo, False, False, True, vbOK, True, Nothing)
                End If
                GoTo No_Data_Yes
            End If
            WebDownloadDoGo = True
            GoTo No_Data_Yes
        End If

        If FormStores.cboCart(ThisStoreNdx).Text = "Volusion{API}" Then
            If Not VolusionAPIGet() Then
                FileClose(5)
                GoTo No_Data_Yes
            End If
            WebDownloadDoGo = True
            GoTo GoTo_GMT
        End If

        If CartProfile = "weltaVio" OrElse FormStores.cboCart(ThisStoreNdx).Text = "weltaVio{API}" _
            OrElse FormStores.cboCart(ThisStoreNdx).Text = "weltaVio" Then
            If Not weltaVioAPIGet(pOutReason) Then
                pOutReason = "weltaVio API GET Failed - " & pOutReason
                GoTo No_Data_Yes
            End If
            S = ""
            If FileToImport = "" Then
                S = "nothing to import "
            Else
                S = "file to import " & FileToImport
            End If

            lblMsg.Text = FormStores.cboCart(ThisStoreNdx).Text & " Download completed " & S
            lblMsg.Refresh()
            WebDownloadDoGo = True
            GoTo No_Data_Yes
        End If
        If FormStores.cboCart(ThisStoreNdx).Text = "EBay{API}" Then
            If Not EBayAPIGet(pOutReason) Then
                pOutReason = "EBay API GET Failed - " & pOutReason
                GoTo No_Data_Yes
            End If
            WebDownloadDoGo = True
            GoTo No_Data_Yes
        End If
        ' default is to use web download   GET   (streaming)

        S = frmMain.cboStoreCurrent.Text


        ThisCnt = frmMain.cboStoreCurrent.SelectedIndex
        ' Any limit greater than zero is sent as a "Limit" query parameter. After the first
        ' parameter, sDelim becomes "&" so later parameters chain correctly.
        If Val(txtLimitRecords(ThisStoreNdx).Text) > 0 Then
            theURL = theURL & sDelim & "Limit=" & txtLimitRecords(ThisStoreNdx).Text
            sDelim = "&"
        End If
        ' Item-only runs ask the script for items through the action parameter. Order runs instead
        ' add the store's own variables through AddMyVarsToURL.
        If bDownloadItemsOnly Then
            theURL = theURL & sDelim & "action=DownloadItems"
            sDelim = "&"

        Else
            If Not AddMyVarsToURL(theURL, sDelim) Then
                ThisCnt = ThisCnt
            End If
        End If

        ' A WinForms label treats a single "&" as a mnemonic prefix, so each "&" is doubled for
        ' display. The debug log turns "&&" back into "&".
        lblURL.Text = Replace(theURL, "&", "&&")

        If MyTesting Then GoTo NoDoPass

        ' The password value in the shown URL is replaced by 16 asterisks. The search uses a
        ' lower-cased copy of the same length, so its positions also hold for the original text.
        ' For example, "a?user=x&&password=abc&&b=1" becomes
        ' "a?user=x&&password=****************&&b=1". An empty value, where the next character is
        ' "&", is left as is.
        ThisCnt = InStr(LCase(lblURL.Text), "password=")
        If ThisCnt > 0 Then
            ThisCnt = ThisCnt + Len("password=")
            If Mid(lblURL.Text, ThisCnt, 1) = "&" Then GoTo NoDoPass
            j = InStr(ThisCnt, lblURL.Text, "&")
            If j = 0 Then
                j = Len(lblURL.Text) + 1
            End If
            sOut = Strings.Left(lblURL.Text, ThisCnt - 1) & New String("*"c, 16) & Mid(lblURL.Text, j)
            lblURL.Text = sOut

        End If

NoDoPass:

        s = ""

        ' When the setting is on, S holds a "_" plus a date-time stamp for the file name;
        ' otherwise it stays empty.
        If frmSettings.chkPutDateTimeInFileName.Checked Then
            S = "_" & GetDateTimeString(Nothing, Nothing, Nothing, Nothing)
        End If
        ' get rid of dots and then do not include trailor dot in file name
        sAR = Split(VB6.GetItemString(frmMain.cboStoreCurrent, ThisStoreNdx), ".")
        ' The store name loses its last dot-separated part. For example, "Store.A.B" splits into
        ' three parts and is rebuilt as "Store.A", while a name with no dot is kept whole.
        j = UBound(sAR)
        If j > 0 Then
            sAR(j) = ""
        End If
        ' A split with no elements is treated like a missing interface and stops the run.
        If j < 0 Then
            Msg = "Interface not selected (2)"
            pOutReason = Msg
            MyMsgBox(Msg, Nothing, "", Nothing, Nothing, Nothing)
            SetCtls(True)
            FileClose(5)
            GoTo No_Data_Yes

        End If
        If j > 0 Then
            ReDim Preserve sAR(j - 1)
        End If
        sT = Join(sAR, ".")

        If Val(EntryErrorStrg) = 202 Then
            ThisCnt = ThisCnt
        Else
        End If
        ' The output name is "LorveTorDownloadItems" plus the store part and stamp with ".txt" for
        ' item runs. Order runs use "LorveTorDownload" with the cart's own file type, which
        ' defaults to "txt".
        If bDownloadItemsOnly Then
            TheFN = "LorveTorDownloadItems" & sT & S & ".txt"
        Else
            sT1 = KWSCartFTypeAR(ThisCartNdx)
            If sT1 = "" Then sT1 = "txt"
            TheFN = Trim("LorveTorDownload" & sT & S & "." & sT1)
        End If
        ' Old downloads are pruned before the new file is made. File number 5 is closed first
        ' because FileOpen would fail if that number were still open.
        DeleteOldFiles("", "", frmSettingsBase.txtDeleteDays.Text, "_", Pth & TheFN, False)
        sRH = "Frm Web Download Do Go Delete Old Files Close  #5"
        fnDebug(sRH, 5, False, True, True, False, False, 100000, 10000000L)
        FileClose(5)
        TheFFN = Pth & TheFN
        ' Output mode starts the file empty. File number 5 then stays open for every write below
        ' until one of the exit paths closes it.
        FileOpen(5, TheFFN, OpenMode.Output)
        sRH = "Do Go theURL=" & Replace(lblURL.Text, "&&", "&") & "," & EntryErrorStrg
        fnDebug(sRH, 5, False, True, True, False, False, 100000, 10000000L)

        ' When the store ignores the imported flag, the condition on that flag is cut out of
        ' TheSQLString. Operators and brackets are padded with spaces and runs of spaces squeezed,
        ' then the text is split twice. sAR holds an upper-case copy used for matching, and sAR2
        ' holds the original case used to rebuild the text. The two arrays come from the same
        ' spaced text, so their indexes line up.
        If chkOrderFlagIgnore(ThisStoreNdx).Checked Then
            sOut = UCase(DBNameQBImportedFlag)
            s = Replace(Replace(Replace(Replace(Replace(TheSQLString, vbCrLf, " "), "=", " = "), ",", " , "), ")", " ) "), "(", " ( ")
            s = Replace(Replace(Replace(s, Space(4), " "), Space(3), " "), Space(2), " ")
            sT2 = UCase(s)
            sAR = Split(sT2, " ")
            sarCnt = UBound(sAR)

            sAR2 = Split(s, " ")
            sar2Cnt = UBound(sAR2)
            j = InStr(sT2, sOut)
            If j > 0 Then

                ' After each match, TheSQLString is rebuilt from sAR2, so only tokens blanked in
                ' sAR2 leave the statement.
                For loopcnt = 0 To sarCnt
                    If sAR(loopcnt) = sOut Or sAR(loopcnt) = "(" & sOut Then
                        ' When the flag follows AND, the AND goes too. A bracketed group is
                        ' blanked up to the point where its bracket depth K returns to zero.
                        ' Otherwise the flag, its operator and its value are blanked, so "AND FLAG
                        ' = 0" disappears.
                        If sAR(loopcnt - 1) = "AND" Then
                            sAR(loopcnt - 1) = ""
                            sAR2(loopcnt - 1) = ""
                            K = 0
                            If Strings.Left(sAR(loopcnt), 1) = "(" Then
                                For iOrd = loopcnt To sarCnt
                                    If Strings.Right(sAR(iOrd), 1) = ")" Then
                                        K = K - 1
                                    End If
                                    If Strings.Left(sAR(iOrd), 1) = "(" Or InStr(sAR(iOrd), "(") > 0 Then
                                        K = K + 1
                                    End If
                                    sAR(iOrd) = ""
                                    sAR2(iOrd) = ""
                                    loopcnt = loopcnt
                                    If K = 0 Then
                                        Exit For
                                    End If
                                Next
                            Else
                                sAR(loopcnt) = ""
                                sAR2(loopcnt) = ""
                                sAR(loopcnt + 1) = ""
                                sAR2(loopcnt + 1) = ""
                                sAR(loopcnt + 2) = ""
                                sAR2(loopcnt + 2) = ""
                            End If
                            loopcnt = loopcnt
                        ElseIf sAR(loopcnt - 1) = "WHERE" Then
                            If loopcnt + 2 > sarCnt Then
                            Else
                                sAR(loopcnt - 1) = ""
                                sAR2(loopcnt - 1) = ""
                                sAR(loopcnt) = ""
                                sAR2(loopcnt) = ""
                                sAR(loopcnt + 1) = ""
                                sAR2(loopcnt + 1) = ""
                                sAR(loopcnt + 2) = ""
                                sAR2(loopcnt + 2) = ""
                                If loopcnt + 3 <= sarCnt AndAlso sAR(loopcnt + 3) = "AND" Then
                                    sAR(loopcnt + 3) = "WHERE"
                                    sAR2(loopcnt + 3) = sAR(loopcnt + 3)
                                End If
                            End If
                        ElseIf sAR(loopcnt - 1) = "(" Then
                            loopcnt = loopcnt
                            K = 0
                            sAR2(loopcnt - 2) = ""
                            For iOrd = loopcnt - 1 To UBound(sAR)
                                If InStr(sAR2(iOrd), ")") > 0 Then
                                    K = K - 1
                                End If
                                If InStr(sAR2(iOrd), "(") > 0 Then
                                    K = K + 1
                                End If
                                sAR2(iOrd) = ""
                                If K = 0 Then
                                    Exit For
                                End If

                                loopcnt = loopcnt

                            Next

                            loopcnt = loopcnt
                        ElseIf InStr(sAR(loopcnt - 1), "ISNULL") > 0 Then
                            loopcnt = loopcnt
                            sAR2(loopcnt) = ""
                            sAR2(loopcnt - 1) = ""
                            sAR2(loopcnt + 1) = ""
                        End If
                        TheSQLString = Join(sAR2, " ")

                        loopcnt = loopcnt
                    End If
                Next
            End If
        End If
        ThisCnt = ThisCnt

        ' 8/25/2014
        If Strings.Right(frmMain.cboCart(ThisStoreNdx).Text, Len("{ODBC}")) = "{ODBC}" Then

            ' ODBC carts fill file number 5 through DoODBC instead of a web page, and the web
            ' delay setting is passed in. More than one record counts as real data, and page
            ' parsing is skipped.
            sRH = "Do Go -- cmdGo Do ODBC"
            fnDebug(sRH, 5, False, True, True, False, False, 100000, 10000000L)

            If Not DoODBC(5, OutWebCntLng, True, True, "", False, True, CShort(Val(frmSettings.txtWebDelay.Text)), pOutReason) Then
                SetCtls(True)
                sRH = "Frm Web Download Do Go Do ODBC Close  #5 " & pOutReason
                fnDebug(sRH, 5, False, True, True, False, False, 100000, 10000000L)
                FileClose(5)
                pOutReason = "Do ODBC Failed " & pOutReason
                GoTo No_Data_Yes
            End If
            If OutWebCntLng > 1 Then
                WebHaveSome = True
            End If
            sRH = "Download back from do ODBC rec=" & OutWebCntLng & "," & Pth & TheFN
            fnDebug(sRH, 5, False, True, True, False, False, 100000, 10000000L)
            GoTo DoneReadingFile

        End If

        Dim theUrlOrig As String
' On the first pass the built URL is kept in theUrlOrig. Each later page is that original plus
' "FromID=" and the ID taken from the previous page's continuation line, so FromID parameters
' never pile up.
NextPageIsHere:
        If Len(sFromID) > 0 Then
            theURL = theUrlOrig & sDelim & "FromID=" & sFromID
            sDelim = "&"
        Else
            theUrlOrig = theURL
        End If

        sRH = "frm Web Download Add Parms to url  MoreDataHere More Data Here iMoreCnt=" & iMoreCnt & ", sFromID=" & sFromID & ", Url=" & Replace(lblURL.Text, "&&", "&")

        fnDebug(sRH, 5, False, True, True, False, False, 100000, 10000000L)
        WB.Visible = True
        If MyTesting Then
            ssTabWebs.Visible = False
            WB.Visible = True
        End If

        retB = 0
        ' GetWeb returns 202 when a login is needed and -2 on a failure. The page text is left in
        ' RegPage for parsing below.
        retB = GetWeb(theURL, Nothing, Nothing, True, Nothing, "", "")

        ' A login is attempted only when the store has login enabled and thisPV is at least 5.
        ' Otherwise the user is asked to log in and press go again. The early Return False
        ' bypasses No_Data_Yes, which is why file number 5 is closed here.
        If retB = 202 Then
            ssTabWebs.Visible = False
            WB.Visible = True
            SetCtls(True)
            EntryErrorStrg = Val(202)
            If chkStoreLoginActive(ThisStoreNdx).Checked And thisPV >= 5 Then
                DoWebLogin()
            Else
                MyMsgBox("Login then hit 'go' to download again", MsgBoxStyle.Information, "VelmeLor", Nothing, Nothing, Nothing)
                SetCtls(True)
                sRH = "Frm Web Download Do Go Web RC Login Close  #5"
                fnDebug(sRH, 5, False, True, True, False, False, 100000, 10000000L)
                FileClose(5)
                Return False
            End If

        Else
            If retB = -2 Then
                SetCtls(True)
                sRH = "Frm Web Download Do Go Web RC Login -2 Close  #5"
                fnDebug(sRH, 5, False, True, True, False, False, 100000, 10000000L)
                FileClose(5)
                Return False
            End If
        End If
        ' A logoff address that starts with HTTP or WWW is used as given. Otherwise it is built
        ' from the base URL and cart path, with %dbprefix% replaced and a "/" added unless the
        ' path is a FILE: path.
        If CartProfile = "osCommerce" And Len(frmSpecial.txtLogoffScript.Text) > 0 And bLoggedIn Then

            ' Logoff the saved script

            S = UCase(frmSpecial.txtLogoffScript.Text)
            If Strings.Left(S, 4) = "HTTP" Or Strings.Left(S, 3) = "WWW" Then
                sT = frmSpecial.txtLogoffScript.Text
            Else
                If InStr(frmMain.cboCart(ThisStoreNdx).Text, "{ODBC}") = 0 Then
                    If Strings.Right(frmMain.txtBaseURL(ThisStoreNdx).Text, 1) = "/" And Strings.Left(frmSpecial.txtCartCrLf.Text, 1) = "/" Then

                    End If
                End If
                sT = frmMain.txtBaseURL(ThisStoreNdx).Text & frmMain.txtCartPath(ThisStoreNdx).Text
                sT = Replace(sT, "%dbprefix%", DBNamePrefix)
                If InStr(UCase(Strings.Left(frmMain.txtCartPath(ThisStoreNdx).Text, 10)), "FILE:") = 0 Then
                    If Strings.Right(sT, 1) <> "/" Then
                        sT = sT & "/"
                    End If
                End If

                sT = sT & frmSpecial.txtLogoffScript.Text
                bLoggedIn = False
            End If
            Dim wbUri As New Uri(sT)
            WB.Navigate(wbUri)

        End If

        EntryErrorStrg = ""

        If MyTesting Then GoTo skipssh
        ssTabWebs.Visible = True
        WB.Visible = False
skipssh:

        sRH = "Web Download back from get web "
        fnDebug(sRH, 5, False, True, True, False, False, 100000, 10000000L)
        ' An empty page goes straight to the exit, so no dates are stamped and FileToImport is not
        ' set to this file.
        If Len(RegPage) = 0 Then GoTo Exit_Do_Go
        ' The cart's line separator is replaced with the marker "\n\", and each record is then cut
        ' out between markers. K is the start of the current record, iPos is the next marker, and
        ' L counts records on this page.
        s = Replace(RegPage, frmSpecial.txtCartCrLf.Text, "\n\")

        L = 0
        iPos = 1
        K = 1
        bMoreOnThisPage = False
        howManyCRs = 0
        If howManyCRs > 0 And InStr(RegPage, vbCrLf) > 0 And InStr(theURL, "welririx.") > 0 Then
            PrintLine(5, Replace(RegPage, "|", vbTab))
            OutWebCntLng = HowMany(RegPage, vbCrLf, Nothing, True)
            WebHaveSome = True

        Else
            Dim myUBound As Int32 = Len(s) + 1
            Do While iPos <> 0 And iPos < myUBound
                ' find the next crlf
                iPos = InStr(iPos, s, "\n\")
                ' Without a further marker, the record runs to the end of the text. This way the
                ' last record, which may not end in a separator, is still read.
                If iPos = 0 Then iPos = myUBound
                If iPos <= myUBound Then
                    L = L + 1

                    sT = Replace(Mid(s, K, iPos - K), vbCrLf, "")
                    ' Any "|" in a record shows that real delimited data arrived. The end-of-run
                    ' warning depends on this.
                    If InStr(sT, "|") > 0 Then
                        WebHaveSome = True
                    End If
                    sOut = Replace(sT, "|", vbTab)
                    sAR = Split(sOut, vbTab)
                    j = UBound(sAR)
                    Dim csvOut As Boolean = False
                    ' A field holding a quote that is not already wrapped in quotes at both ends
                    ' is wrapped, with its quotes doubled. For example, ab"c becomes "ab""c".
                    For ThisCnt = 0 To j
                        loopcnt = InStr(sAR(ThisCnt), """")
                        If loopcnt > 0 Then
                            If Strings.Left(sAR(ThisCnt), 1) <> """" Or Strings.Right(sAR(ThisCnt), 1) <> """" Then
                                sAR(ThisCnt) = """" & Replace(sAR(ThisCnt), """", """""") & """"
                            End If
                            csvOut = True
                        End If
                    Next
                    If csvOut Then
                        sOut = Join(sAR, vbTab)
                    End If

                    ' A record whose first field equals the cart's continuation marker is not
                    ' data. Its second field is the FromID for the next page, and the record is
                    ' blanked so it is never written.
                    If Len(frmSpecial.txtCartMore.Text) > 0 Then
                        Flds = Split(sOut, vbTab)
                        iFlds = UBound(Flds)
                        If iFlds > 0 Then
                            If Flds(0) = frmSpecial.txtCartMore.Text Then
                                sRH = "frm Web Download cmd Go bMore Data set on iMoreCnt=" & iMoreCnt
                                fnDebug(sRH, 5, False, True, True, False, False, 100000, 10000000L)
                                bMoreData = True
                                bMoreOnThisPage = True
                                sFromID = Flds(1)
                                Flds(0) = ""
                                Flds(1) = ""
                                sOut = ""
                            End If
                        End If
                        If iFlds >= 0 Then
                            For j = 0 To iFlds
                                Flds(j) = Trim(Flds(j))
                            Next
                        End If

                        If iFlds = 0 Then
                            If Flds(0) = frmSpecial.txtCartMore.Text Then
                                bMoreData = True
                            End If
                        End If

                    End If
                    If DoingParseFirst Then

                        rVal = ItemParseEIS(s, LinesAR)
                        If Not rVal Then
                            sRH = "Item Parse EDI failed"
                            CloseWmsg(sRH)
                        End If
                        For ThisCnt = 0 To UBound(LinesAR)
                            sT = sOut & Join(LinesAR, vbTab)

                        Next
                    Else

                        ThisCnt = HowMany(sOut, "\r", Nothing, True)
                        j = HowMany(sOut, "\n", Nothing, True)
                        If MyTesting And (ThisCnt > 0 Or j > 0) Then
                            ThisCnt = ThisCnt
                        End If

                        ' Once bMoreData is set it stays set for the run, so the first three
                        ' records of every later page are not written.
                        If bMoreData And L < 4 Then
                            ThisCnt = ThisCnt
                        Else
                            ' Records of five characters or fewer are dropped, as is a record
                            ' equal to the cart's done marker. Each record written adds one to
                            ' OutWebCntLng.
                            If Len(sOut) > 5 Then

                                If frmSpecial.txtCartDone.Text <> "" Then
                                    If sOut = frmSpecial.txtCartDone.Text Then sOut = ""
                                Else

                                End If
                                If sOut <> "" Then
                                    PrintLine(5, sOut)
                                    OutWebCntLng = OutWebCntLng + 1
                                End If

                            Else
                                ThisCnt = ThisCnt
                            End If
                        End If


                    End If
                    ' Skipping the three characters of the marker moves both positions to the
                    ' start of the next record.
                    iPos = iPos + Len("\n\")
                    K = iPos
                End If
            Loop
        End If

DoneReadingFile:

        ' When the store keeps its last date in GMT, the finish time is converted with GetGMTTime
        ' before use.
        LastDtTm = Now()
        If chkLastDateIsGMT(ThisStoreNdx).Checked Then
            LastDtTm = GetGMTTime(LastDtTm)
        End If
        Dim LastDt As Date = LastDtTm.Date
        Dim LastDtTmss As Date = LastDtTm
        ThisCnt = ThisCnt
        ' Each continuation marker counts one more page, and more than 100 pages stops the run. A
        ' marker seen on this page loops back for the next page; bMoreOnThisPage is cleared before
        ' each page is parsed.
        If bMoreData Then
            S = "frm Web Download cmd Go bMore Data on iMoreCnt=" & iMoreCnt
            fnDebug(S, 5, False, True, True, False, False, 100000, 10000000L)
            iMoreCnt += 1
            If iMoreCnt > 100 Then
                Msg = "Too many pages from Item Download"
                pOutReason = Msg
                DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg, "Clist Yes to Return, No to Terminate", MsgBoxStyle.YesNo, vbNo, True, False, True, vbOK, True, Nothing)
                GoTo No_Data_Yes
            End If

            lblMsg.Text = "Getting page # " & iMoreCnt
            lblMsg.Refresh()
            If bMoreOnThisPage Then
                GoTo NextPageIsHere
            End If

        End If

        If MyTesting Then
        End If
        ' Ern is cleared so that a date picker error resumed by the handler can be seen
        ' afterwards. In that case the time picker is set through its Text property instead.
        Ern = 0
        WhereAT = "Do Go dates last 1"
        If CartProfile = "AmazonSettlement" Then
            LastDt = DateAdd(DateInterval.Day, 1, Today)
        End If
        dtpFromLast(ThisStoreNdx).Value = LastDt
        dtpFromLastTime(ThisStoreNdx).Value = LastDtTmss
        B = FormWebDownload.Visible
        dtpFromLast(ThisStoreNdx).Value = LastDt

        WhereAT = "Do Go dates last 2"
        If dtpFromLastTime(ThisStoreNdx).Value < LastDtTmss Then
            dtpFromLastTime(ThisStoreNdx).Value = LastDtTmss
        Else
            dtpFromLastTime(ThisStoreNdx).Value = LastDtTmss
        End If
        ' These two assignments decide what the pickers show here: the date and time when the run
        ' started.
        dtpFromLast(ThisStoreNdx).Value = NowDtTm.Date
        dtpFromLastTime(ThisStoreNdx).Value = NowDtTm

        If Ern <> 0 Then
            WhereAT = "Do Go dates last 3"

            dtpFromLastTime(ThisStoreNdx).Text = LastDtTmss
        End If
        ' fileToImport = Pth & TheFN  This sets the file to import to the page download file
        ' there could be other lines files downloaded later in passes

        FileToImport = Pth & TheFN


' FileToImport was pointed at this run's page file just above, unless an empty page jumped here
' first.
Exit_Do_Go:


        sRH = "Frm Web Download Do Go No Data Close  #5"
        fnDebug(sRH, 5, False, True, True, False, False, 100000, 10000000L)

        FileClose(5)

        SetCtls(True)
        DBClose()
        lblMsg.Text = "Download complete File=" & FileToImport & ", Records=" & OutWebCntLng
        lblMsg.Refresh()
        sRH = "DO GO ---- cmd Go " & lblMsg.Text
        fnDebug(sRH, 5, False, True, True, False, False, 100000, 10000000L)
        ' A run with no pipe-delimited record, or fewer than four records written, triggers a
        ' warning. The user can keep the file, delete it, or cancel. On No the file is deleted and
        ' FileToImport cleared, so nothing is imported.
        If Not WebHaveSome Or OutWebCntLng < 4 Then
            WB.Visible = True
            Msg = "Warning: Only " & OutWebCntLng & " records. There may be no orders in this download"
            sRH = "Do Go ----- cmd Go " & Msg
            fnDebug(sRH, 5, False, True, True, False, False, 100000, 10000000L)
            frmMain.lblMsg.Text = Msg
            lblMsg.Text = Msg
            DoErrorsNoReturn(Msg, "WARNING" & vbTab & vbTab & vbTab & Msg & vbCrLf, VB6.GetItemString(frmMain.cboStoreCurrent, ThisStoreNdx) & _
                            " Save File?. Hit Yes to Save File, No to not save , Cancel to TERMINATE.", MsgBoxStyle.YesNoCancel, vbCancel, False, False, True, vbOK, True, Nothing)
            cmdGo.Enabled = True
            If retB = vbNo Then

                sRH = "Cmd Go - Killing " & FileToImport
                fnDebug(sRH, 5, False, True, True, False, False, 100000, 10000000L)
                If My.Computer.FileSystem.FileExists(FileToImport) Then
                    Kill(FileToImport)
                End If
                lblMsg.Text = lblMsg.Text & " File Deleted " & FileToImport
                frmMain.lblMsg.Text = lblMsg.Text
                FileToImport = ""
            Else
                sRH = "Do Go - kept file " & FileToImport & " " & retB
                fnDebug(sRH, 5, False, True, True, False, False, 100000, 10000000L)
            End If
        End If

        WhereAT = "Do Go 5555 t "
        ssTabWebs.Visible = True
        WB.Visible = False
        sRH = "Web Download exit " & FileToImport
        fnDebug(sRH, 5, False, True, True, False, False, 100000, 10000000L)
        SetCtls(True)

        sRH = "Frm Web Download Do Go Exit Close  #5"
        fnDebug(sRH, 5, False, True, True, False, False, 100000, 10000000L)
        FileClose(5)

        WhereAT = "Do Go Return "
        WebDownloadDoGo = True

GoTo_GMT:
        ' need to set the webdownload save dates to last time.
        GMTDtTm = Now()
        ' Getter branches that land here stamp the pickers with the current time, in GMT when the
        ' store asks for it. No_Data_Yes then replaces both values with the start-of-run time.
        If chkLastDateIsGMT(ThisStoreNdx).Checked Then
            GMTDtTm = GetGMTTime(GMTDtTm)
        End If
        dtpFromLast(ThisStoreNdx).Value = GMTDtTm.Date
        S = CStr(GMTDtTm)
        ThisCnt = InStr(S, " ")
        If ThisCnt > 0 Then
            S = Trim(Mid(S, ThisCnt + 1))
        End If
        dtpFromLastTime(ThisStoreNdx).Value = GMTDtTm
        ThisCnt = ThisCnt

No_Data_Yes:
        ' Every path except the early login returns passes through here, and closing number 5
        ' again is harmless once it is closed. Only a True result saves the last download date and
        ' time, built from NowDtTm as "yyyy-MM-dd HH:mm:ss", with WriteLastOrderFileThisStore.
        FileClose(5)
        If WebDownloadDoGo Then
            dtpFromLast(ThisStoreNdx).Value = NowDtTm.Date
            dtpFromLastTime(ThisStoreNdx).Value = CDate(Format(dtpFromLast(ThisStoreNdx).Value, "yyyy-MM-dd ") & Format(NowDtTm, "HH:mm:ss"))
            B = WriteLastOrderFileThisStore(ThisStoreNdx, "", False, "")
        End If
        sRH = "Do Go Exit " & WebDownloadDoGo & " " & pOutReason
        fnDebug(sRH, 5, False, True, True, False, False, 100000, 10000000L)
        Exit Function

ErrorHandler:

        Ern = Err.Number
        Erd = Err.Description
        Msg = "DO Go Err=" & Ern & " " & Erd & " " & WhereAT

        ' Runtime error 70 (permission denied) usually means another process holds the output
        ' file. Yes retries the failing statement, and any other answer ends through No_Data_Yes.
        If Ern = 70 Then
            pOutReason = "Output file is being held by another process. Please free it then hit Yes." _
            & vbCrLf & Msg & vbCrLf & TheFN & vbCrLf
            Msg = pOutReason
            DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNoCancel, vbNo, True, False, True, vbOK, True, Nothing)
            If retB = vbYes Then
                Resume
            End If
            SetCtls(True)
            FileClose(5)
            Resume No_Data_Yes
        End If

        If MyTesting Then
            If Ern = 35788 Then Resume Next
            Stop
            If Ern = 35788 And InStr(Erd, "Windows Date and Time Picker") > 0 Then Resume Next
            Resume
        End If

        ' Runtime error 52 (bad file name or number) is reported together with the page text. Yes
        ' retries the statement, and any other answer ends through No_Data_Yes.
        If Ern = 52 Then
            Msg = "File processing error - script may not have worked." _
            & vbCrLf & Msg & vbCrLf & TheFN & vbCrLf
            sRH = "Web Download Reg Page" & RegPage
            fnDebug(sRH, 5, False, True, True, False, False, 100000, 10000000L)
            DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, vbNo, True, False, True, vbOK, True, Nothing)
            If retB = vbYes Then
                Resume
            End If
            If MyTesting Then
                Stop
                Resume
            End If
            SetCtls(True)
            FileClose(5)
            Resume No_Data_Yes
        End If

        ' An invalid date from a date picker is only logged, and the code carries on with the next
        ' statement.
        If Ern = 5 And InStr(Erd, "Not a legal OleAut date") > 0 Then
            fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000L)
            Resume Next
        End If

        If MyTesting Then
            Stop
            Resume
        End If
        ' Any other error raises a critical prompt, and the run then ends through No_Data_Yes
        ' without saving dates, because WebDownloadDoGo is still False.
        DoErrorsNoReturnStd(Msg, "CRITICAL", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, vbNo, False, False, True, vbOK, True, Nothing)

        SetCtls(True)

        If MyTesting Then
            Stop
            Resume
        End If

        Resume No_Data_Yes

    End Function

#End Region  '  do Go Button
#End Region  ' download web

End Class  'frmWebDownload
