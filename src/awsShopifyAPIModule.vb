Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

''' <summary>
''' Holds the state shared by every call for the store selected by ThisStoreNdx: the auth password,
''' the current page number, the URL parts and the filter arrays. ShopifyAPIGet downloads order
''' pages and runs the converter. ShopifyOrderCtlResetSub loops over an ID range and calls
''' ShopifyOrderCtlSub once per order. DoShopifyFilters fills the status arrays that ShopifyReplaces
''' and ShopifyAPIGet add to request URLs.
''' </summary>
Module awsShopifyAPIModule

    ''' <summary>
    ''' The two action words put into %fun% of URLOrderCtlCon; ShopifyOpenCon is also accepted as a
    ''' status value by DoShopifyFilters.
    ''' </summary>
    Private Const ShopifyCloseCon As String = "close"
    Private Const ShopifyOpenCon As String = "open"
    Public Const ShopifyLoginURLCon As String = "www.[yourstorename].MyShopify.com"
    ''' <summary>
    ''' Tail of the order control path; for order 1001 and "close" it becomes "1001/close.xml",
    ''' which ShopifyOrderCtlSub prefixes with "/admin/orders/".
    ''' </summary>
    Private Const URLOrderCtlCon As String = "%OrderID%/%fun%.xml"
    ''' <summary>
    ''' Request body posted with each open/close call; %OrderID% is replaced by OrderIDStr and any
    ''' "#" is stripped before sending.
    ''' </summary>
    Private Const XMLOrderCtCon As String = "<?xml version=""1.0"" encoding=""UTF-8""?><order><id type=""integer"">%OrderID%</id></order>"
    ''' <summary>
    ''' Current page number as text. ShopifyAPIGet sets it to "None" before the page loop and to the
    ''' page count on each pass; ShopifyReplaces turns any non-numeric value into "1" before
    ''' substituting %page%.
    ''' </summary>
    Private ShopifyPageNoStr As String

    ''' <summary>
    ''' Converter executable looked up under LorveTorProdExePath; ShopifyAPIGet stops with "XSLT
    ''' Module not found" when it is absent.
    ''' </summary>
    Public Const ShopifyXML2tdtModule As String = "XMLConverter.exe"
    Public Const ShopifyXML2tdtModuleMinVer As String = "1.0.0.17"

    Public ShopifyDoingStatuesUpdateDate As Boolean
    Public ShopifyDoingStatus As Boolean
    Public ShopifyDoingDates As Boolean
    Public ShopifyDatesAR() As String

    Public Const ShopifyFilterAcceptEn As Short = 0

    ''' <summary>
    ''' Value substituted for %pswd% in request URLs. Empty means not loaded yet, so the order
    ''' control functions load it from the store's auth code on first use; debug log lines replace
    ''' it with "....".
    ''' </summary>
    Private ShopifyPasswordMD5 As String
    Private ShopifyToken As String

    Private Const ShopifySecretx As String = "YOUR_SHOPIFY_SECRET_ALT"
    Private Const ShopifySecret As String = "YOUR_SHOPIFY_SECRET"
    Private Const ShopifySecretx2 As String = "YOUR_SHOPIFY_SECRET_ALT2"
    Private Const ShopifyKey As String = "YOUR_SHOPIFY_API_KEY"
    Private Const ShopifyKeyX As String = "YOUR_SHOPIFY_API_KEY_ALT"

    Private Const URLPageCon As String = "page=%page%"
    Private Const ULRRequestOrdersCon As String = "/admin/orders.xml"
    Private Const URLStartCon As String = "https://%DevlKey%:%pswd%@%store%.myshopify.com"

    ''' <summary>
    ''' Set by ShopifyReplaces only when it is called with an empty URL, then appended to the filled
    ''' start URL.
    ''' </summary>
    Private URLRequestOrders As String
    Private URLStart As String

    ''' <summary>
    ''' The order of these keywords fixes the indexes of possibleParmValAR used by ShopifyAPIGet: 0
    ''' created_at_min, 1 created_at_max, 4 limit, 5 page and 6 since_id.
    ''' </summary>
    Public Const ShopifyPossibleParmsCon As String = "created_at_min,created_at_max,financial_status,fulfillment_status,limit,page,since_id,updated_at_min,updated_at_max"

    ''' <summary>
    ''' Each filter array has two slots, 0 and 1. DoShopifyFilters writes the slot chosen by pWhich
    ''' (ShopifyFilterAcceptEn is 0). ShopifyReplaces reads only slot 0. ShopifyAPIGet appends every
    ''' non-empty entry to the query.
    ''' </summary>
    Public ShopifyStatusAR(1) As String
    Public ShopifyShippingStatusAR(1) As String
    Public ShopifyPaymentStatusAR(1) As String
    Public ShopifyCheckOutStatusAR(1) As String
    Public ShopifyOrderStateAR(1) As String


    ''' <summary>
    ''' Reads a from/to range from frmWebDownLoad, checks it, asks the user for the action and a
    ''' confirmation, then calls ShopifyOrderCtlSub once per ID through the shared OrderIDStr. It
    ''' returns True once the loop finishes, even if single calls failed. Every early exit leaves
    ''' its reason in pOutReason and returns False.
    ''' </summary>
    Public Function ShopifyOrderCtlResetSub(Optional ByRef pFunction As String = "",
                             Optional ByRef pOutReason As String = "") As Boolean

        Dim I As Integer
        Dim J As Integer
        Dim K As Integer
        Dim L As Integer
        Dim OutReason As String = ""
        Dim returnCode As String = ""
        Dim PostString As String = ""
        Dim responseString As String = ""

        ' Any runtime error jumps to L2, which reports it and resumes at L1, so the function
        ' returns False.
        On Error GoTo L2

        Dim OrderIDAr(1) As Integer
        Dim FormatParms(1) As String
        Dim URL As String

        ' An empty password means nothing has been loaded yet. ShopifyHouseKeeper rebuilds the
        ' parameter arrays before the auth code is read from the store form.
        If ShopifyPasswordMD5 = "" Then

            B = ShopifyHouseKeeper()
            If Not B Then
                Msg = "Shopify housekeeper failed "
                pOutReason = Msg
                ErrorLogHandling.DoErrorsNoReturnCancelStop(Msg, Msg & vbTab & "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", vbYesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True)
                GoTo L1
            End If

            ShopifyPasswordMD5 = GetAuthCode(FormStores.txtAuthCode(ThisStoreNdx).Text)

        End If


        With frmWebDownLoad
            ' Both selection modes only fill FormatParms(0) and FormatParms(1). The trimmed values
            ' are written back to the text boxes so the user sees what was used.
            If .optOrderRange(ThisStoreNdx).Checked Then

                .txtFromOrder(ThisStoreNdx).Text = Trim(.txtFromOrder(ThisStoreNdx).Text)
                .txtToOrder(ThisStoreNdx).Text = Trim(.txtToOrder(ThisStoreNdx).Text)

                ' A from-value of "FILE:" (any case) is rejected here.
                If UCase(.txtFromOrder(ThisStoreNdx).Text) = "FILE:" Then
                    pOutReason = "Not supported"
                    GoTo L1

                Else
                    FormatParms(0) = .txtFromOrder(ThisStoreNdx).Text
                    FormatParms(1) = .txtToOrder(ThisStoreNdx).Text
                End If

            ElseIf .optIDRange(ThisStoreNdx).Checked Then

                .txtFromOrderID(ThisStoreNdx).Text = Trim(.txtFromOrderID(ThisStoreNdx).Text)
                .txtToOrderID(ThisStoreNdx).Text = Trim(.txtToOrderID(ThisStoreNdx).Text)

                FormatParms(0) = .txtFromOrderID(ThisStoreNdx).Text
                FormatParms(1) = .txtToOrderID(ThisStoreNdx).Text


            Else
                Msg = "Not supported "
                pOutReason = Msg
                MsgBox(Msg)
                GoTo L1
            End If
        End With

        ' A blank end copies the other end, so "1001" with a blank to-value becomes 1001 to 1001.
        ' Only when both are blank does the next check report an error.
        If FormatParms(1) = "" Then
            FormatParms(1) = FormatParms(0)
        End If

        If FormatParms(0) = "" Then
            FormatParms(0) = FormatParms(1)
        End If

        If FormatParms(1) = "" Or FormatParms(0) = "" Then
            Msg = "From / to OrderID is blank "
            pOutReason = Msg
            MsgBox(Msg)
            GoTo L1
        End If

        ' IsNumeric runs before Val so that text such as "12a" is rejected instead of being
        ' quietly read as 12.
        If Not IsNumeric(FormatParms(1)) Or Not IsNumeric(FormatParms(0)) Then
            Msg = "From / to OrderID not numeric "
            pOutReason = Msg
            MsgBox(Msg)
            GoTo L1
        End If

        OrderIDAr(0) = Val(FormatParms(0))
        OrderIDAr(1) = Val(FormatParms(1))

        ' A reversed range such as 1005 to 1001 is refused before anything is sent.
        If OrderIDAr(1) < OrderIDAr(0) Then
            Msg = "From (" & FormatParms(0) & " ) < to {" & FormatParms(1) & ")"
            pOutReason = Msg
            MsgBox(Msg)
            GoTo L1
        End If

        ' The action defaults to open. A non-empty pFunction replaces it without a prompt;
        ' otherwise the user is asked, and Cancel ends here before any request.
        URL = ShopifyOpenCon
        If pFunction <> "" Then
            URL = pFunction
        Else

            retB = MsgBox("Is this to (RE)open Orders (Yes) or to Open them (No) from orders " & OrderIDAr(0) & " to " & OrderIDAr(1), vbYesNoCancel)
            If retB = vbCancel Then
                GoTo L1
            End If

        End If
        If pFunction = "" AndAlso retB = vbNo Then
            URL = ShopifyCloseCon
        End If

        ' The second prompt shows the final action and range; answering No ends with "Not
        ' Confirmed" and nothing is sent.
        retB = MsgBox("Please confirm.  This is to " & URL & " order ids " & OrderIDAr(0) & " to " & OrderIDAr(1), vbYesNo)

        If retB = vbNo Then
            pOutReason = "Not Confirmed"
            GoTo L1
        End If

        If I > 0 Then

            For J = 0 To I - 1
                OrderIDStr = OrderIDAr(J)

                If ShopifyOrderCtlSub(URL, OutReason) Then
                    J = J
                Else
                    J = J
                    If retB = vbCancel Then
                        GoTo L1
                    End If
                End If
            Next
        Else

            ' The range is inclusive: 1001 to 1003 makes three calls. ShopifyOrderCtlSub reads the
            ' order from the shared OrderIDStr, so it must be set before each call. A failed call
            ' ends the loop only when retB is vbCancel, which ShopifyOrderCtlSub sets on stop, a
            ' missing password or a runtime error; other failures go on to the next ID.
            For I = OrderIDAr(0) To OrderIDAr(1)
                OrderIDStr = I
                If ShopifyOrderCtlSub(URL, OutReason) Then
                    J = J
                Else
                    J = J
                    If retB = vbCancel Then
                        GoTo L1
                    End If
                End If
            Next

        End If

        ShopifyOrderCtlResetSub = True

' Common exit: the reason, or an empty string on success, is written to the debug log.
L1:
        fnDebug("Shopify Order Ctl Reset Sub exit " & pOutReason, 5, False, True, True)
        Exit Function

L2:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Shopify Order Ctl Sub Err=" & Ern & " " & Erd

        ' In testing mode the debugger stops here and Resume retries the failing statement.
        If MyTesting Then
            Stop
            Resume
        End If
        ErrorLogHandling.DoErrorsNoReturnCancelStop(Msg, "CRITICAL", "Click YES to continue, NO to terminate, Cancel to STOP ", vbYesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True)
        Resume L1

    End Function


    ''' <summary>
    ''' Posts one open or close request for the order in OrderIDStr. It builds the path, fills the
    ''' URL through ShopifyReplaces, sends it synchronously with MSXML XMLHTTP and sorts the reply.
    ''' HTML or non-XML replies are saved to a file, and a non-empty errors element becomes the
    ''' reason. Setting retB to vbCancel tells the range loop in ShopifyOrderCtlResetSub to stop.
    ''' </summary>
    Public Function ShopifyOrderCtlSub(Optional ByRef pFunction As String = ShopifyCloseCon,
                             Optional ByRef pOutReason As String = "") As Boolean

        Dim I As Integer
        Dim J As Integer
        Dim K As Integer
        Dim L As Integer
        Dim returnCode As String = ""
        Dim PostString As String = ""
        Dim responseString As String = ""

        On Error GoTo L2

        If ShopifyPasswordMD5 = "" Then

            B = ShopifyHouseKeeper()
            If Not B Then
                pOutReason = "Shopify House Keeper failed in Order Ctl "
                retB = vbCancel
                GoTo L1
            End If

            ShopifyPasswordMD5 = GetAuthCode(FormStores.txtAuthCode(ThisStoreNdx).Text)

        End If

        ' Still empty after the load attempt means the store has no usable auth code; retB =
        ' vbCancel makes the caller's loop stop.
        If ShopifyPasswordMD5 = "" Then
            pOutReason = "Shopify Password is missing "
            retB = vbCancel
            GoTo L1
        End If

        Dim oHTTP As New MSXML2.XMLHTTP
        Dim XMLStr As String

        ' For pFunction "open" and OrderIDStr "1001" this gives "/admin/orders/1001/open.xml".
        XMLStr = "/admin/orders/" & Replace(Replace(URLOrderCtlCon, "%fun%", pFunction), "%OrderID%", OrderIDStr)

        ' DoEvents lets a Stop click set bStop before the request goes out.
        Application.DoEvents()
        If bStop Then
            bStopIgnore = False
            retB = vbCancel
            pOutReason = "Stopped by User"
            GoTo L1
        End If

        If MyTesting Then
            Stop
        End If

        ' An empty URL makes ShopifyReplaces build it from URLStartCon plus this order path, rather
        ' than fill the one the last download left in theURL.
        theURL = ShopifyReplaces("", URLStartCon, Replace(XMLStr, "%OrderID%", OrderIDStr), pOutReason)

        fnDebug("Shopify Order Ctl Sub ULR=" & Replace(Replace(theURL, ShopifyPasswordMD5, "...."), ShopifyKey, "...."), 5, False, True, True)
        If bStop Then
            bStopIgnore = False
            retB = vbCancel
            GoTo L1
        End If

        ' The False argument makes the call synchronous, so responseText is complete when send
        ' returns.
        oHTTP.open("POST", theURL, False)

        XMLRequest = Replace(XMLOrderCtCon, "%OrderID%", OrderIDStr)

        If MyTesting Then
            XMLDeb(theURL, False, "", "z:\temp\ShopifyURL.txt")
            XMLDeb(XMLRequest, False, "", "z:\temp\ShopifyXML.XML")
        End If

        fnDebug("Shopify Order Ctl sub XML=" & XMLRequest, 5, False, True, True)

        oHTTP.send(Replace(XMLRequest, "#", ""))

        XMLResponse = oHTTP.responseText
        I = I

        ' The file number is taken here for the diagnostic dumps below; after each dump it is
        ' closed and K is set negative.
        K = FreeFile()

        ' A reply starting with "<!DOCTYPE" is an HTML page, not XML. It is saved to
        ' ShopifyResponse.HTM in ProdPath so it can be inspected.
        If Left(XMLResponse, 9) = "<!DOCTYPE" Then
            FileOpen(K, ProdPath & "ShopifyResponse.HTM", OpenMode.Output)
            PrintLine(K, XMLResponse)
            FileClose(K)
            K = -434
            pOutReason = "Failed to get valid xml from Shopify "

            GoTo L1
        End If


        ' Any other reply not starting with "<?xml" is saved to ShopifyResponse.txt, and its first
        ' 30 characters go into the reason.
        If Left(XMLResponse, 5) <> "<?xml" Then
            FileOpen(K, ProdPath & "ShopifyResponse.txt", OpenMode.Output)
            PrintLine(K, XMLResponse)
            FileClose(K)
            K = -434
            pOutReason = "Failed to get valid xml from Shopify see ShopifyResponse.txt " & Left(XMLResponse, 30)
            GoTo L1
        End If

        If MyTesting Then
            XMLDeb(XMLResponse)
        End If

        ' An errors element fails the call only when its content is non-empty; an empty element
        ' falls through.
        I = InStr(XMLResponse, "<errors>")
        If I > 0 Then
            XMLStr = GetTagData(XMLResponse, "<errors>")
            If XMLStr <> "" Then
                pOutReason = XMLStr
                GoTo L1
            End If

        End If


        I = InStr(XMLRequest, "<order>")
        If I = 0 Then
            pOutReason = "Not Found " & OrderIDStr
            GoTo L1
        End If

        ShopifyOrderCtlSub = True

L1:
        fnDebug("Shopify Order Ctl Sub exit " & pOutReason, 5, False, True, True)
        Exit Function

' retB is set to vbCancel before reporting so the range loop in ShopifyOrderCtlResetSub stops
' after a runtime error.
L2:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Shopify Order Ctl Sub Err=" & Ern & " " & Erd
        retB = vbCancel
        If MyTesting Then
            Stop
            Resume L1
            Resume
        End If
        ErrorLogHandling.DoErrorsNoReturnCancelStop(Msg, "CRITICAL", "Click YES to continue, NO to terminate, Cancel to STOP ", vbYesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True)
        Resume L1

    End Function


    Public Function ShopifyGetToken(Optional ByRef pOutReason As String = "") As String

        Dim I As Integer
        Dim J As Integer
        Dim K As Integer
        Dim storeURL As String = ""
        Dim storeName As String = ""
        Dim strX As String = ""
        Dim z As String = ""
        Dim theURL As String = ""

        With FormStores

            storeURL = Trim(.txtBaseURL(ThisStoreNdx).Text)

            If storeURL = "" Then
                pOutReason = "Base URL needed to login "
                MsgBox(pOutReason)
            Else

                sAR = Split(storeURL, ".")

                sarCnt = UBound(sAR)
                If sarCnt = 1 Then
                    storeName = sAR(0)
                ElseIf sarCnt >= 2 Then
                    storeName = sAR(1)
                End If

                theURL = Replace(Replace("https://%store%.myshopify.com/admin/api/auth?api_key=%key%", "%key%", ShopifyKey), "%store%", storeName)

                ' The clipboard is cleared first so it holds only the URL.
                My.Computer.Clipboard.Clear()
                My.Computer.Clipboard.SetText(theURL)

                retB = MsgBox("Please log into your Shopify Account and Click on Install" & vbCrLf & vbCrLf &
                              "Then copy and paste the token into the Authorization code for this store" & vbCrLf & vbCrLf &
                              "The URL has also been stored in the clipboard so you could just paste it into the address box on your browser" & vbCrLf & vbCrLf &
                              "Continue and invoke your web browser?", vbYesNo)
                If retB = vbYes Then
                    I = I
                    ' A Nothing verb opens the URL with its default handler; ProdPath is the
                    ' working folder and 1 is the show-window flag.
                    L = ShellExecute(0, Nothing, theURL, Nothing, ProdPath, 1)
                Else
                    pOutReason = "User declined web browser invocation "
                End If

            End If

        End With

        fnDebug("Shopify Get t exit " & pOutReason, 5, False, True, True)

    End Function

    ''' <summary>
    ''' Rebuilds possibleParmKeyWordsAR from ShopifyPossibleParmsCon and sizes possibleParmValAR to
    ''' match: nine entries, indexes 0 to 8. ReDim without Preserve clears every stored value, so
    ''' callers must run this before filling the values. It always returns True.
    ''' </summary>
    Private Function ShopifyHouseKeeper() As Boolean

        Dim I As Integer
        Dim J As Integer
        Dim K As Integer
        Dim L As Integer
        Dim storeURL As String = ""
        Dim storeName As String = ""
        Dim strX As String = ""
        Dim z As String = ""
        Dim theURL As String = ""

        possibleParmKeyWordsAR = Split(ShopifyPossibleParmsCon, ",")
        ReDim possibleParmValAR(UBound(possibleParmKeyWordsAR))

        Return True

    End Function

    ''' <summary>
    ''' Works in two modes. With an empty pURL it caches pStartURL and pFunURL, fills the
    ''' credentials into the start URL and appends the function path. Otherwise it fills the
    ''' credentials into pURL as given. Both modes then fill %store%, %maxno%, %page% and the status
    ''' placeholders; Replace leaves the text unchanged when a placeholder is absent.
    ''' </summary>
    Private Function ShopifyReplaces(ByRef pURL As String,
                                      Optional ByRef pStartURL As String = URLStartCon,
                                      Optional ByRef pFunURL As String = ULRRequestOrdersCon,
                                      Optional ByRef pOutReason As String = "") As String

        Dim I As Integer
        Dim J As Integer
        Dim K As Integer
        Dim L As Integer
        Dim storeURL As String = ""
        Dim storeName As String = ""

        On Error GoTo L1

        If pURL = "" Then
            URLRequestOrders = pFunURL
            URLStart = pStartURL

            ShopifyReplaces = URLStart

            J = J
            ShopifyReplaces = Replace(Replace(ShopifyReplaces, "%pswd%", ShopifyPasswordMD5), "%DevlKey%", ShopifyKey) & URLRequestOrders

        Else
            ShopifyReplaces = pURL

            ShopifyReplaces = Replace(Replace(ShopifyReplaces, "%pswd%", ShopifyPasswordMD5), "%DevlKey%", ShopifyKey)

        End If

        storeURL = FormStores.txtBaseURL(ThisStoreNdx).Text

        ' sAR and sarCnt are shared, not local.
        sAR = Split(storeURL, ".")

        sarCnt = UBound(sAR)

        If sarCnt > 1 Then
            If UCase(sAR(0)) = "WWW" Then
                storeURL = sAR(1)

            Else
                storeURL = sAR(0)
            End If
        End If

        ' "None", set before the download loop, and empty both become page "1".
        If Not IsNumeric(ShopifyPageNoStr) Then
            ShopifyPageNoStr = "1"
        End If

        J = J

        ShopifyReplaces = Replace(Replace(Replace(ShopifyReplaces, "%store%", storeURL), "%maxno%", frmWebDownLoad.txtLimitRecords(ThisStoreNdx).Text), "%page%", ShopifyPageNoStr)

        ' Only slot 0 of each filter array fills the %status%, %shipped% and %paid% placeholders.
        ShopifyReplaces = Replace(Replace(Replace(ShopifyReplaces, "%status%", ShopifyStatusAR(0)), "%shipped%", ShopifyShippingStatusAR(0)), "%paid%", ShopifyPaymentStatusAR(0))

L0:
        Exit Function

' A runtime error is reported and the function returns whatever URL it had built by then.
L1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Shopify Replaces Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        ErrorLogHandling.DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & Msg, "Click YES to continue, NO to terminate", vbYesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True)
        Resume L0

    End Function

    Private Function GetSignature() As String

        Dim I As Integer
        Dim J As Integer
        Dim K As Integer
        Dim L As Integer
        Dim URL As String = ""
        Dim theURL As String = ""

        theURL = ParmsARToURL(possibleParmKeyWordsAR, possibleParmValAR)

    End Function

    ''' <summary>
    ''' Main download routine. It builds the filter query from the form options and deletes old
    ''' output files. It then requests pages one by one, saving each to its own XML file listed in
    ''' Names.dat, until a page has no order id. Finally it merges the pages, starts the converter,
    ''' polls for its status or output file and checks the status. It returns True only after that
    ''' check; on success it stores its start time as the next last-order date.
    ''' </summary>
    Public Function ShopifyAPIGet(Optional ByRef pOutReason As String = "") As Boolean

        Dim I As Integer
        Dim J As Integer
        Dim K As Short
        Dim t As String = ""
        Dim tempStr As String = ""
        Dim parmStr As String = ""
        Dim tempStr1 As String = ""
        Dim tempStr2 As String = ""
        Dim tempStr3 As String = ""
        Dim REST As String
        Dim postStr As String
        Dim URL As String
        Dim startDate As Date = Now
        Dim fs As Short
        Dim bGMT As Boolean
        Dim bGreyed As Boolean
        Dim TempFile As Scripting.File
        Dim TempFileSiz As Integer
        Dim TempFileSiz2 As Integer

        ' Runtime errors go to L5; L4 is the common exit that closes any open file numbers.
        On Error GoTo L5

        Dim XMLHttpRequest As New MSXML2.XMLHTTP
        Dim storeURL As String
        Dim FFN As String
        Dim Timeout As Integer
        Dim tempFN As String
        Dim tempAR() As String
        Dim OutFile As Scripting.TextStream
        Dim MsgType As String
        Dim tempFileStatus As String
        Dim tempFileStatusFS As Short
        Dim retry As Integer
        Dim PgCnt As Short
        Dim ModuleFFN As String
        Dim tempOrderList As String
        Dim RecCnt As Integer


        fnDebug("Shopify API Get Entered ", 5, False, True, True)

        With frmWebDownLoad

            WhereAT = "SAG, Entry "

            REST = "GET"

            ' ShopifyHouseKeeper runs first so possibleParmValAR is cleared before the filter
            ' values are written into it.
            B = ShopifyHouseKeeper()

            If Val(.txtLimitRecords(ThisStoreNdx).Text) = 0 OrElse Val(.txtLimitRecords(ThisStoreNdx).Text) < 1 Then
                .txtLimitRecords(ThisStoreNdx).Text = "250"
            End If

            ShopifyPasswordMD5 = GetAuthCode(FormStores.txtAuthCode(ThisStoreNdx).Text)

            If ShopifyToken = "" Then
                J = J
            End If

            If ShopifyPasswordMD5 = "" Then
                J = J
            End If

            ' postStr is the separator: "?" before the first parameter, then "&" once any branch
            ' has added one.
            postStr = "?"

            If .optNoParms(ThisStoreNdx).Checked Then
                J = J
            Else

                ' Both last-ID options send since_id and store it at parameter index 6.
                If .optLastID(ThisStoreNdx).Checked Then
                    URL = postStr & "since_id=" & .txtLastOrderID(ThisStoreNdx).Text
                    possibleParmValAR(6) = .txtLastOrderID(ThisStoreNdx).Text
                    postStr = "&"

                ElseIf .optLastOrder(ThisStoreNdx).Checked Then
                    URL = postStr & "since_id=" & .txtLastOrder(ThisStoreNdx).Text

                    postStr = "&"
                    possibleParmValAR(6) = .txtLastOrder(ThisStoreNdx).Text

                ElseIf MyTesting AndAlso FormWebDownload.optOrderRange(ThisStoreNdx).Checked Then
                    Stop
                    J = J
                    possibleParmValAR(6) = .txtLastOrder(ThisStoreNdx).Text
                    postStr = "&"
                    possibleParmValAR(6) = .txtLastOrder(ThisStoreNdx).Text

                ElseIf MyTesting AndAlso FormWebDownload.optIDRange(ThisStoreNdx).Checked Then
                    ' order range - use order range
                    Stop
                    J = J
                    tempStr1 = FormWebDownload.txtFromOrderID(ThisStoreNdx).Text
                    tempStr2 = FormWebDownload.txtToOrderID(ThisStoreNdx).Text
                    If tempStr1 = "" Then tempStr1 = tempStr2
                    If tempStr2 = "" Then tempStr2 = ""

                    URL = postStr & tempStr1

                ElseIf .optLastOrderDate(ThisStoreNdx).Checked = True Then
                    ' The date counts as GMT if either the per-download or the store-level
                    ' checkbox is set; GetStoreTime converts with that flag.
                    bGMT = .chkLastDateIsGMT(ThisStoreNdx).Checked OrElse frmStoresAdvanced.chkStoreTimeIsGMT(ThisStoreNdx).Checked

                    ' The date and time pickers are joined as "yyyy-MM-dd HH:mm:ss" text,
                    ' converted to store time, then sent as created_at_min in "yyyy-MM-dd HH:mm"
                    ' form and stored at index 0.
                    DT1 = VB6.Format(.dtpFromLast(ThisStoreNdx).Value, "yyyy-MM-dd") & " " & VB6.Format(.dtpFromLastTime(ThisStoreNdx).Value, "HH:mm:ss")
                    DT2 = GetStoreTime(DT1, bGMT)

                    URL = postStr & "created_at_min=" & VB6.Format(DT2, "yyyy-MM-dd HH:mm")

                    possibleParmValAR(0) = VB6.Format(DT2, "yyyy-MM-dd HH:mm")

                    postStr = "&"

                ' The range covers whole days: the from-day at 00:00 becomes created_at_min (index
                ' 0) and the to-day at 23:59 becomes created_at_max (index 1).
                ElseIf .optDateRange(ThisStoreNdx).Checked Then
                    bGMT = .chkLastDateIsGMT(ThisStoreNdx).Checked OrElse frmStoresAdvanced.chkStoreTimeIsGMT(ThisStoreNdx).Checked
                    DT1 = VB6.Format(FormWebDownload.dtpFrom(ThisStoreNdx).Value, "yyyy-MM-dd") & " 00:00:00"
                    DT2 = GetStoreTime(DT1, bGMT)

                    URL = postStr & "created_at_min=" & VB6.Format(DT2, "yyyy-MM-dd 00:00")

                    postStr = "&"
                    possibleParmValAR(0) = VB6.Format(DT2, "yyyy-MM-dd 00:00")

                    DT1 = VB6.Format(FormWebDownload.dtpTo(ThisStoreNdx).Value, "yyyy-MM-dd") & " 23:59:59"
                    DT2 = GetStoreTime(DT1, bGMT)

                    URL = URL & postStr & "created_at_max=" & VB6.Format(DT2, "yyyy-MM-dd 23:59")

                    postStr = "&"
                    possibleParmValAR(1) = VB6.Format(DT2, "yyyy-MM-dd 23:59")

                Else
                    pOutReason = "Function not supported "
                    .lblMsg.Text = pOutReason
                    MsgBox(pOutReason)
                    GoTo L4
                End If

            End If

            WhereAT = "SAG, 571"

            ' Non-empty filter entries are appended in a fixed order: status, then payment, then
            ' shipping.
            For Each t In ShopifyStatusAR

                If t <> "" Then
                    URL = URL & postStr & t

                    postStr = "&"

                End If

            Next
            For Each t In ShopifyPaymentStatusAR
                If t <> "" Then
                    URL = URL & postStr & t

                    postStr = "&"
                End If

            Next
            For Each t In ShopifyShippingStatusAR
                If t <> "" Then
                    URL = URL & postStr & t

                    postStr = "&"
                End If

            Next

            tempFN = ""
            ' FFN is the status file the converter writes. It is deleted first, so finding it
            ' later means this run produced it.
            FFN = ProdPath & CartProfile & frmMain.cboStoreCurrent.Text & "Status.txt"

            TheFFN = FFN

            If My.Computer.FileSystem.FileExists(TheFFN) Then
                Kill(TheFFN)
            End If

            parmStr = ""
            If frmSettings.chkPutDateTimeInFileName.Checked Then
                parmStr = "_" & GetDateTimeString()
            End If

            ' FileToImport is the converter's output, with an optional date-time suffix. It is
            ' deleted first for the same reason as the status file.
            FileToImport = DataPath & "LorveTorDownload" & FormStores.cboStoreCurrent.Text & parmStr & ".tdt"
            TheFFN = FileToImport

            If My.Computer.FileSystem.FileExists(TheFFN) Then
                Kill(TheFFN)
            End If

            ' tempFN is FileToImport split at "\": the last element gets a "~" prefix and the
            ' elements are joined with "\". The polling loop watches this file's size.
            sAR = Split(FileToImport, "\") : sarCnt = UBound(sAR)
            If sarCnt > 0 Then
                sAR(sarCnt) = "~" & sAR(sarCnt)
                tempFN = Join(sAR, "\")
                If My.Computer.FileSystem.FileExists(tempFN) Then
                    Kill(tempFN)
                End If

            End If

            fs = FreeFile()

            ' Names.dat receives every saved page path, one per line. It stays open on fs during
            ' the loop, and ModuleFFN keeps its name.
            TheFFN = DataPath & "LorveTorDownload" & frmMain.cboStoreCurrent.Text & "Names.dat"

            If My.Computer.FileSystem.FileExists(TheFFN) Then
                Kill(TheFFN)
            End If

            ModuleFFN = TheFFN

            FileOpen(fs, TheFFN, OpenMode.Output)


            ' "None" stays as the page text only if the loop is never entered; the exit log shows
            ' it.
            ShopifyPageNoStr = "None"
            .lblMsg.Text = CartProfile & " Download Starting "
            .lblMsg.Refresh()

            WhereAT = "SAG, 605"
            tempOrderList = ""

            ' tempAR holds the saved page paths at index PgCnt - 1, starting with 31 slots.
            ReDim tempAR(30)

            Application.DoEvents()

            If bStop Then
                bStopIgnore = False
                retB = vbCancel
                pOutReason = "User Cancelled (SAG000315)"
                GoTo L4
            End If


            ' The loop can run up to 9999 pages. It normally leaves through Get_done when a page
            ' contains no order id.
            For PgCnt = 1 To 9999
                WhereAT = "SAG, 611-" & PgCnt
                ShopifyPageNoStr = PgCnt
                ' With a positive limit, the URL is built from the parameter arrays through
                ' ParmsARToURL plus the joined status arrays. Otherwise the filled base URL is
                ' used with the query string built above.
                If Val(.txtLimitRecords(ThisStoreNdx).Text) > 0 Then

                    possibleParmValAR(4) = .txtLimitRecords(ThisStoreNdx).Text
                    URL = URL & postStr & "limit=" & .txtLimitRecords(ThisStoreNdx).Text

                    postStr = "&"

                    ' Index 5 of the parameter values is the page number for this pass.
                    possibleParmValAR(5) = ShopifyPageNoStr

                    t = ParmsARToURL(possibleParmKeyWordsAR, possibleParmValAR)


                    theURL = ShopifyReplaces("", URLStartCon, ULRRequestOrdersCon)

                    theURL = theURL & t

                    t = ""
                    tempStr1 = ""
                    tempStr2 = ""
                    tempStr3 = ""
                    If ShopifyStatusAR IsNot Nothing AndAlso ShopifyStatusAR.Length > 0 Then
                        tempStr1 = Join(ShopifyStatusAR, postStr)
                    End If
                    tempStr2 = Join(ShopifyPaymentStatusAR, postStr)

                    If ShopifyPaymentStatusAR IsNot Nothing AndAlso ShopifyPaymentStatusAR.Length > 0 Then
                        tempStr2 = Join(ShopifyPaymentStatusAR, postStr)
                    End If
                    tempStr3 = Join(ShopifyShippingStatusAR, postStr)

                    If ShopifyShippingStatusAR IsNot Nothing AndAlso ShopifyShippingStatusAR.Length > 0 Then
                        tempStr3 = Join(ShopifyShippingStatusAR, postStr)
                    End If

                    theURL = theURL & postStr & tempStr1 & tempStr2 & tempStr3

                    ' The joined filter strings can leave a trailing "&", so one is cut off.
                    If theURL.EndsWith("&") Then
                        theURL = Left(theURL, Len(theURL) - 1)
                    End If


                Else
                    theURL = ShopifyReplaces("", URLStartCon, ULRRequestOrdersCon)
                    theURL = theURL & URL

                End If

                t = ParmsARToURL(possibleParmKeyWordsAR, possibleParmValAR)

                J = J
                If REST = "" Then REST = "GET"

                ' The password and key are masked with "...." before the URL is logged.
                fnDebug("Shopify API Get ULR=" & Replace(Replace(theURL, ShopifyPasswordMD5, "...."), ShopifyKey, "...."), 5, False, True, True)

                .lblMsg.Text = "Downloading page " & ShopifyPageNoStr
                .lblMsg.Refresh()
                FormMain.lblMsg.Text = .lblMsg.Text
                FormMain.lblMsg.Refresh()
                If MyTesting Then
                    XMLDeb(theURL, False, "", "z:\temp\ShopifyGetURL.txt")
                    XMLDeb(XMLRequest, False, "", "z:\temp\ShopifyGetXML.XML")

                End If

                WhereAT = "SAG, 624-opening url " & PgCnt
                ' Synchronous GET with an empty body, so responseText and status are ready after
                ' send.
                XMLHttpRequest.open(REST, theURL, False)
                WhereAT = "SAG, 624-opened url " & PgCnt
                XMLRequest = ""
                XMLHttpRequest.send(Replace(XMLRequest, "#", ""))

                WhereAT = "SAG, 624-sent via url " & PgCnt
                XMLResponse = XMLHttpRequest.responseText

                J = J

                K = FreeFile()

                ' A non-200 status saves the reply to ShopifyResponse.HTM and puts the status code
                ' and text in the reason. The HTML and non-XML checks below mirror
                ' ShopifyOrderCtlSub.
                If XMLHttpRequest.status <> 200 Then
                    FileOpen(K, ProdPath & "ShopifyResponse.HTM", OpenMode.Output)
                    PrintLine(K, XMLResponse)
                    pOutReason = "Failed to get valid xml from Shopify Status=" & XMLHttpRequest.status & XMLHttpRequest.statusText
                    FileClose(K)
                    K = -434
                    GoTo L4

                End If
                If Left(XMLResponse, 9) = "<!DOCTYPE" Then
                    FileOpen(K, ProdPath & "ShopifyResponse.HTM", OpenMode.Output)
                    PrintLine(K, XMLResponse)
                    FileClose(K)
                    K = -434
                    pOutReason = "Failed to get valid xml from Shopify "
                    GoTo L4
                End If

                If Left(XMLResponse, 5) <> "<?xml" Then
                    FileOpen(K, ProdPath & "ShopifyResponse.txt", OpenMode.Output)
                    PrintLine(K, XMLResponse)
                    FileClose(K)
                    K = -434
                    pOutReason = "Failed to get valid xml from Shopify see ShopifyResponse.txt " & Left(XMLResponse, 30)
                    GoTo L4
                End If

                If MyTesting Then
                    XMLDeb(XMLResponse)
                End If

                I = InStr(XMLResponse, "<errors>")

                ' An errors element counts as failure only in a short reply (under 500 characters)
                ' with no order element, so a page of orders whose text happens to contain
                ' "<errors>" is still kept.
                If I > 0 AndAlso Len(XMLResponse) < 500 AndAlso InStr(XMLResponse, "<order>") = 0 Then

                    tempStr = GetTagData(XMLResponse, "<errors>")
                    If tempStr <> "" Then
                        pOutReason = tempStr
                        GoTo L4
                    End If

                End If
                WhereAT = "SAG, 665"
                tempStr = GetDateTimeString()

                ' Each page gets its own timestamped file named by page number, such as
                ' ...Shopify<timestamp>_3.XML in ProdPath.
                TheFFN = ProdPath & "LorveTorDownloadShopify" & tempStr & "_" & ShopifyPageNoStr & ".XML"
                ' When page 31 arrives and the upper bound is 30, the array grows with Preserve to
                ' bound 51.
                If PgCnt > UBound(tempAR) Then
                    ReDim Preserve tempAR(PgCnt + 20)
                End If

                tempAR(PgCnt - 1) = TheFFN

                PrintLine(fs, TheFFN)

                K = 0

                My.Computer.FileSystem.WriteAllText(TheFFN, XMLResponse, False)

                ' tempOrderList gathers every raw page for the merged _ALL file.
                tempOrderList = tempOrderList & XMLResponse

                ' Stop rule: the text between the first "<id type="integer">" and the next "<" is
                ' the first order id. No such tag, or an empty value, ends the loop. That last
                ' page has already been saved and listed.
                I = InStr(XMLResponse, "<id type=""integer"">")
                If I = 0 Then
                    GoTo Get_done
                Else
                    If I = 0 Then
                        GoTo Get_done
                    Else
                        I = I + Len("<id type=""integer"">")
                        J = InStr(I, XMLResponse, "<")
                        If J = 0 Then
                        Else
                            tempStr = Mid(XMLResponse, I, J - I)
                            storeURL = tempStr
                            If MyTesting Then
                                RecCnt = HowMany(XMLResponse, "<order>")
                            End If

                        End If
                    End If
                    If tempStr = "" Then
                        GoTo Get_done
                    End If

                End If
            Next

' Names.dat is closed here before the converter is started.
Get_done:

            If fs > 0 Then
                FileClose(fs)
                fs = -4
            End If

            ' PgCnt is the last page requested. If the loop stopped on page 4, tempAR keeps
            ' indexes 0 to 3, one per saved page.
            J = PgCnt - 1

            ReDim Preserve tempAR(J)

            ' Conversion needs at least one saved page and the converter executable; otherwise the
            ' download ends with the reason shown on the form.
            If PgCnt > 0 And tempAR(0) <> "" Then

                TheFFN = LorveTorProdExePath & ShopifyXML2tdtModule
                If Not My.Computer.FileSystem.FileExists(TheFFN) Then
                    pOutReason = "XSLT Module not found " & TheFFN
                    .lblMsg.Text = pOutReason
                    .lblMsg.Refresh()
                    fnDebug(pOutReason, 5, False, True, True)
                    GoTo L4
                End If

            Else
                pOutReason = "Shopify no pages downloaded "
                .lblMsg.Text = pOutReason
                .lblMsg.Refresh()
                fnDebug(pOutReason, 5, False, True, True)
                GoTo L4
            End If

            ' The pages are merged into one document: every exact copy of the XML declaration is
            ' removed, the rest is wrapped in a LorveTorFrame root and one declaration goes in
            ' front. tempAR(0) then points at the merged file, which becomes the /FILE argument.
            If tempOrderList <> "" Then

                TheFFN = FileToImport & "_ALL.XML"

                t = "<?xml version=""1.0"" encoding=""UTF-8""?>"

                My.Computer.FileSystem.WriteAllText(TheFFN, t & "<LorveTorFrame>" & Replace(tempOrderList, t, "") & "</LorveTorFrame>", False)

                tempAR(0) = TheFFN

            End If

            TheFFN = LorveTorProdExePath & ShopifyXML2tdtModule

            parmStr = "074712"
            tempStr = TheFFN & " " & parmStr & " " & t & ModuleFFN

            fnDebug("Shopify AGI Get Shelling " & tempStr, 5, False, True, True)


            ' Spaces in each path are replaced with "~" so every path stays a single command-line
            ' token.
            parmStr = "/XSLTNAME=" & CartProfile & " /FILE=" & Replace(tempAR(0), " ", "~") & " /OUTFFN=" & Replace(FileToImport, " ", "~") & " /StatusFFn=" & Replace(FFN, " ", "~")

            ' This number is computed from today's date and passed as the first argument, ahead of
            ' the named switches.
            D = DateAndTime.Day(Today) * 129 + Month(Today) * 157 + Year(Today) * 13 + Year(Today)
            tempStr1 = CStr(D)
            parmStr = tempStr1 & " " & parmStr
            tempStr = TheFFN & " " & parmStr

            If bStop Then
                bStopIgnore = False
                retB = vbCancel
                GoTo L4

            End If

            ' Shell returns without waiting for the converter, so the loop below polls for its
            ' files.
            retB = Shell(tempStr, AppWinStyle.MinimizedFocus, False)

            If retB = 0 Then
                J = J
            End If
            Sleep(2000)

            ' The timeout in polling rounds comes from settings; anything under 120 becomes 123.
            ' Each round sleeps about one second, so retry roughly counts seconds.
            Timeout = Val(frmSettings.txtTimeOut.Text)
            If Timeout < 120 Then Timeout = 123

            ' Outer loop: poll until a file appears or the waiting ends, then decide from the
            ' status file and the temp file growth whether to wait again.
            Do

                retry = 0
                WhereAT = "SAG, 741"

                Do
                    retry = retry + 1

                    Application.DoEvents()

                    If bStop Then
                        bStopIgnore = False
                        retB = vbCancel
                        GoTo L4
                    End If

                    ' The status file ends polling, after one more second so the converter can
                    ' finish writing it.
                    If My.Computer.FileSystem.FileExists(FFN) Then
                        Sleep(1000)
                        Exit Do

                    End If

                    ' The temp file object is taken once, the first time tempFN exists. Errors
                    ' while reading its size are ignored.
                    If My.Computer.FileSystem.FileExists(tempFN) And TempFile Is Nothing Then
                        TempFile = SysFileObj.GetFile(tempFN)
                    End If


                    If TempFile IsNot Nothing Then
                        On Error Resume Next
                        TempFileSiz = TempFile.Size
                        On Error GoTo L5
                    End If


                    ' At the timeout the user is asked. retry is reset to 0, so waiting goes on
                    ' for another full period unless the cancel branch exits.
                    If retry > Timeout Then
                        .lblMsg.Text = "Time out waiting for " & tempStr & ", file=" & FileToImport

                        Msg = .lblMsg.Text
                        ErrorLogHandling.DoErrorsNoReturnCancelStop(Msg & "Continue? ", "ERROR", "Hit Yes to continue waiting, No to terminate, Cancel to stop waiting", vbYesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True)
                        If retB = vbCancel Then
                            FileToImport = ""
                            GoTo L4
                        End If

                        retry = 0

                    End If

                    ' The import file appearing also ends polling, even without a status file.
                    If My.Computer.FileSystem.FileExists(FileToImport) Then
                        Exit Do
                    End If


                    ' If tempFN is known but still absent after more than 5 rounds, the converter
                    ' is treated as not started: FileToImport is cleared and the function exits.
                    If tempFN <> "" Then
                        If Not My.Computer.FileSystem.FileExists(tempFN) Then
                            If retry > 5 Then
                                .lblMsg.Text = "Time out waiting for " & tempStr & " to start, file=" & FileToImport

                                Msg = .lblMsg.Text
                                ErrorLogHandling.DoErrorsNoReturn(Msg, "ERROR" & vbTab & Msg, "Click YES to continue, NO to terminate", vbYesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True)

                                FileToImport = ""

                                GoTo L4

                            End If

                        End If

                    End If

                    .lblMsg.Text = "Sleeping - waiting for " & tempStr & ", Secs=" & retry & ", Timeout=" & Timeout & " Output file size in bytes=" & VB6.Format(TempFileSiz, "#,###,##0")

                    Application.DoEvents()

                    If bStop Then
                        bStopIgnore = False
                        GoTo L4

                    End If


                    .lblMsg.Refresh()
                    Sleep(1000)

                    ' The last seen size is kept so growth can be checked after the inner loop.
                    TempFileSiz2 = TempFileSiz
                Loop

                WhereAT = "SAG, 788"

                ' Default status used when no status file exists; its first field 99 fails the
                ' zero test below.
                tempFileStatus = "99,No Status log found"
                tempFileStatusFS = -4

                If My.Computer.FileSystem.FileExists(FFN) Then

                    J = 0
                    ' The whole status file is read, with line breaks turned into spaces, and
                    ' evaluated at L2.
                    OutFile = SysFileObj.GetFile(FFN).OpenAsTextStream(Scripting.IOMode.ForReading)

                    tempFileStatus = Replace((OutFile.ReadAll), vbCrLf, " ")
                    OutFile.Close()
                    OutFile = Nothing
                    GoTo L2

                End If
                If TempFile Is Nothing Then
                    fnDebug("Shopify API Get Temp File is nothing ", 5, False, True, True)

                    GoTo L2

                End If

                ' If the temp file grew since the last poll, the first time the timeout restarts
                ' (bGreyed) and the second time the outer loop exits. No growth goes to L0. All
                ' three paths reach the status check.
                If TempFile.Size > TempFileSiz2 Then
                    If Not bGreyed Then
                        bGreyed = True
                        frmWebDownLoad.lblMsg.Text = "File still growing - restarting timeout "
                        fnDebug("Do Shopify Stuff - REDO REDO --- " & frmWebDownLoad.lblMsg.Text, 5, False, True, True)

                        Sleep(2000)


                    Else
                        Exit Do

                    End If


                Else
                    GoTo L0

                End If

            Loop

            fnDebug("Shopify API Get Temp File else ", 5, False, True, True)

            GoTo L1
L0:

            fnDebug("Shopify API Get Temp File else 222 ", 5, False, True, True)

L1:
L2:

            ' The status is comma-separated and first field 0 means success. "0,OK" passes.
            ' "3,2,..." fails with subcode 2 and is reported as INFO. "99,No Status log found"
            ' fails as ERROR because Val of its second field is 0.
            sAR = Split(tempFileStatus, ",")

            sarCnt = UBound(sAR)
            fnDebug("Do Shopify stuff - status=" & tempFileStatus, 5, False, True, True)

            If Not IsNumeric(sAR(0)) Or Val(sAR(0)) <> 0 Or sarCnt < 1 Then
                Msg = "Invalid/error status reported from downloader status=" & vbCrLf & tempFileStatus & vbCrLf
                ' "INVALID KEY" anywhere in the status, in any case, puts an auth-code hint in
                ' front of the message.
                If InStr(UCase(tempFileStatus), "INVALID KEY") > 0 Then
                    Msg = "Invalid key - please re-enter your Authorization Code on the store tab" & vbCrLf & "This must be the Shopify API Key" & vbCrLf & vbCrLf & Msg
                End If
                If sarCnt > 0 Then
                    tempFileStatusFS = Val(sAR(1))
                End If

                MsgType = "ERROR"
                If tempFileStatusFS > 0 And tempFileStatusFS < 5 Then
                    MsgType = "INFO"

                End If

                ErrorLogHandling.DoErrorsNoReturnCancelStop(Msg, MsgType, "Click YES to continue, NO to terminate, Cancel to STOP ", vbYesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True)

                ' Cancel stops with the message copied to both forms; any other answer goes on as
                ' a completed download.
                If retB = vbCancel Then
                    frmWebDownLoad.lblMsg.Text = "Canceled (DISS00112) " & Msg
                    frmMain.lblMsg.Text = frmWebDownLoad.lblMsg.Text
                    GoTo L4
                End If

            End If

            .lblMsg.Text = "Download complete. Beging processing " & FFN & ", file=" & FileToImport

            fnDebug("Do Shopify Stuff " & .lblMsg.Text, 5, False, True, True)

            ' The start time captured on entry becomes the next last-order date and time.
            .dtpFromLast(ThisStoreNdx).Value = startDate.Date
            .dtpFromLastTime(ThisStoreNdx).Value = CDate(startDate.ToString)

            ShopifyAPIGet = True

        End With

' Common exit: file numbers still positive are closed, and the negative values set elsewhere mark
' files already closed.
L4:
        If K > 0 Then
            FileClose(K)
            K = -44
        End If

        If fs > 0 Then
            FileClose(fs)
            fs = -44
        End If

        fnDebug("Shopify API Get Exit " & ShopifyAPIGet & " " & pOutReason & " pages=" & ShopifyPageNoStr, 5, False, True, True)
        Exit Function

L5:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Shopify API Get Err=" & Ern & " " & Erd & " " & WhereAT

        If MyTesting Then
            Stop
            Resume L4
        End If

        ' This specific error number gets a base-URL hint in front of the message.
        If Ern = -2146697212 Then
            Msg = "It appears that the base URL is incorrect " & vbCrLf & Msg
        End If

        pOutReason = Msg

        ErrorLogHandling.DoErrorsNoReturnCancelStop(Msg, "CRITICAL" & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ", vbYesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True)
        ' FileToImport is cleared after a runtime error.
        FileToImport = ""

        Resume L4

    End Function

    ''' <summary>
    ''' Stores DoMD5 of ShopifySecret followed by ShopifyToken as the password used in request URLs.
    ''' </summary>
    Private Sub MakePassword()

        Dim s As String = ShopifySecret & ShopifyToken

        ShopifyPasswordMD5 = DoMD5(s)

    End Sub

    ''' <summary>
    ''' Checks one filter keyword and value, then stores pKeyWordVal in the matching filter array.
    ''' The keyword and value compared are KeyWord and KeyVal, lowercased. Known values are stored
    ''' directly; an unknown value asks the user and is stored on Yes. On any other answer, or an
    ''' unknown keyword, the store tab's order status field is focused and False is returned.
    ''' </summary>
    Public Function DoShopifyFilters(ByRef pKeyWordVal As String,
                                 Optional ByRef pWhich As Short = ShopifyFilterAcceptEn) As Boolean

        On Error GoTo L8

        Dim chkWhich As Short
        Dim KeyValLower As String = LCase(KeyVal)

        Select Case LCase(KeyWord)

            Case "status"

                Select Case KeyValLower

                    ' Matching is case-insensitive because both sides are lowercase;
                    ' ShopifyOpenCon stands for "open".
                    Case ShopifyOpenCon, "closed", "cancelled", "any"
                        ShopifyStatusAR(pWhich) = pKeyWordVal

                    Case Else
                        Msg = "Invalid Status value=" & pKeyWordVal & " use it anyway" & vbCrLf & "valid values are open, closed, cancelled or any"
                        ErrorLogHandling.DoErrorsNoReturn(Msg, "WARNING" & vbTab & vbTab & vbTab & vbTab & Msg, "Hit Yes to use the value, No return", vbYesNo, -99, False, False, True, MsgBoxResult.Ok, True)
                        If retB <> vbYes Then
                            ' The store's tab is TabWebEn + ThisStoreNdx: its menu entry is
                            ' checked, the tab selected and the status codes box focused so the
                            ' user can edit the value.
                            chkWhich = TabWebEn + ThisStoreNdx
                            frmMain.mnuViews(chkWhich).Checked = True
                            FormStores.SSTab1.SelectedIndex = chkWhich
                            FormStores.txtOrderStatusCodesAccept(ThisStoreNdx).Focus()
                            Exit Function
                        End If
                        ShopifyStatusAR(pWhich) = pKeyWordVal

                End Select

            Case "fulfillment_status"
                ShopifyShippingStatusAR(pWhich) = LCase(KeyWord)

                Select Case KeyValLower
                    Case "shipped", "partial", "unshipped", "any"
                        ShopifyShippingStatusAR(pWhich) = pKeyWordVal

                    Case Else
                        Msg = "Invalid Shipping Status value=" & pKeyWordVal & " use it anyway?" & vbCrLf & "valid values are shipped, partial, unshipped or any"
                        ErrorLogHandling.DoErrorsNoReturn(Msg, "WARNING" & vbTab & vbTab & vbTab & vbTab & Msg, "Hit Yes to use the value, No return", vbYesNo, -99, False, False, True, MsgBoxResult.Ok, True)
                        If retB <> vbYes Then
                            chkWhich = TabWebEn + ThisStoreNdx
                            frmMain.mnuViews(chkWhich).Checked = True
                            FormStores.SSTab1.SelectedIndex = chkWhich
                            FormStores.txtOrderStatusCodesAccept(ThisStoreNdx).Focus()
                            Exit Function
                        End If

                        ShopifyShippingStatusAR(pWhich) = pKeyWordVal

                End Select

            Case "financial_status"

                Select Case KeyValLower

                    Case "paid", "authorized", "pending", "abandoned", "any"
                        ShopifyPaymentStatusAR(0) = pKeyWordVal

                    Case Else
                        Msg = "Invalid Payment Status value=" & pKeyWordVal & " use it anyway? " & vbCrLf & "valid values are paid, authorized, pending, abandoned or any"
                        ErrorLogHandling.DoErrorsNoReturn(Msg, "WARNING" & vbTab & vbTab & vbTab & vbTab & Msg, "Hit Yes to use the value, No return", vbYesNo, -99, False, False, True, MsgBoxResult.Ok, True)
                        If retB <> vbYes Then
                            chkWhich = TabWebEn + ThisStoreNdx
                            frmMain.mnuViews(chkWhich).Checked = True
                            FormStores.SSTab1.SelectedIndex = chkWhich
                            FormStores.txtOrderStatusCodesAccept(ThisStoreNdx).Focus()
                            Exit Function
                        End If

                        ShopifyPaymentStatusAR(pWhich) = pKeyWordVal

                End Select

            Case Else
                Msg = "Unknown Status form Shopify status=" & KeyWord
                MsgBox(Msg)
                chkWhich = TabWebEn + ThisStoreNdx
                frmMain.mnuViews(chkWhich).Checked = True
                FormStores.SSTab1.SelectedIndex = chkWhich
                FormStores.txtOrderStatusCodesAccept(ThisStoreNdx).Focus()
                Exit Function

        End Select

        DoShopifyFilters = True
        Exit Function

' A runtime error is reported and the function returns False.
L8:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Shopify Filters Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        ErrorLogHandling.DoErrorsNoReturnCancelStop(Msg, "CRITICAL" & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ", vbYesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True)

    End Function


End Module
