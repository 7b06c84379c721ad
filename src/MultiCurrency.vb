Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Web

Imports System.Object
Imports System.Security.Cryptography.X509Certificates

Imports System.Text

Imports System.Xml

Imports System.Collections.Generic

Imports Newtonsoft.Json
Imports System.ComponentModel

Imports Microsoft.VisualBasic.Compatibility

Imports Interop

Imports Interop.qbposfc4

''' <summary>
''' Keeps the multi-currency state for the integration: a fixed list of currency codes, parallel
''' arrays built from that list, and exchange rates fetched one currency at a time from the web
''' service chosen in the settings form. MCSetup drives the normal order. MCHouseKeeper loads the
''' list through CurrencyQuerySub, GetCurrencyForCountries fetches rates against USD through
''' MCSendFor1Curr and MCDoHttpSend, PopulateStoreCurrencies fills every store combo, and
''' GetCurrencyForStoresFromWeb writes each store's rate box. CurrencyNdx is the shared gate: 0
''' means the list is not loaded, -44 a failed load, -33 a trapped error, and a positive value
''' enables the conversion functions. Most methods log errors and fall back to a rate of 1 or the
''' unconverted amount instead of throwing.
''' </summary>
Module MultiCurrency
    'http://stackoverflow.com/questions/17962289/setting-a-http-protocol-timeout

    Public Const USD As String = "USD"

    ''' <summary>
    ''' Parallel to CurrencyCodeAR, CurrencyDecPlacesIntAR, CurrencySymbolAR and CurrencyXRateAR,
    ''' all indexed by the entry's position in MCCodesAR. CurrencyQuerySub replaces them together
    ''' through ByRef, so an index taken before a reload still points at the same currency only
    ''' because the list is fixed. Names hold the text after the code, which is empty for most
    ''' entries.
    ''' </summary>
    Public CurrencyNameAR() As String
    Public CurrencyCodeAR() As String
    ''' <summary>
    ''' Gate for all multi-currency work. 0 means not loaded yet, -44 a failed load, -33 is set by
    ''' an error handler after errors 438 or -2147220725, and a positive value is
    ''' UBound(CurrencyNameAR). The lookup loops run from 0 to CurrencyNdx - 1, so the final list
    ''' entry is not searched by them.
    ''' </summary>
    Public CurrencyNdx As Short
    ''' <summary>
    ''' Every entry is 0 after a load, which makes CurrencyConvertFrom2 round to
    ''' CurrencyHomeDecDigits.
    ''' </summary>
    Public CurrencyDecPlacesIntAR() As Short
    Public CurrencySymbolAR() As String
    Public CurrencyThousandSepAR() As String

    Public CurrencySysmbolPosAR() As Short
    ''' <summary>
    ''' All 0 after each load. GetCurrencyForCountries or GetCurrencyForStoresFromWeb fill them in,
    ''' and CurrencyConvertFrom2 reads a 0 as a 1 to 1 rate.
    ''' </summary>
    Public CurrencyXRateAR() As Double
    Public CurrencyDecSepAR() As String
    ''' <summary>
    ''' Index of the last match found by GetCurrencyName or MCGetXRateFromCode; it is left unchanged
    ''' when nothing matches.
    ''' </summary>
    Public ThisCurrencyNdx As Short
    Public CurrencyCollection As Collection
    ''' <summary>
    ''' Default source currency for CurrencyConvertPurchase, matched against CurrencyNameAR
    ''' descriptions rather than codes.
    ''' </summary>
    Public CurrencyNameInput As String
    Public ThisXRateToBaseDbl As Double = 1
    Public ThisFromCurrency As String = USD
    ''' <summary>
    ''' Source currency used by CurrencyConvertPurchase for item costs or when pCurrencyInHome is
    ''' set.
    ''' </summary>
    Public CurrencyHomeName As String = USD
    ''' <summary>
    ''' Read by MCSetup: when False the store rate boxes are forced to 1 and the currency controls
    ''' are disabled.
    ''' </summary>
    Public DoingMC As Boolean = False
    ''' <summary>
    ''' Divisor in CurrencyConvert2HomeDbl; zero or a negative value leaves amounts unconverted.
    ''' </summary>
    Public CurrencyXRateInputDbl As Double = 1
    ''' <summary>
    ''' Fallback rounding digits when the target currency has no decimal count of its own.
    ''' </summary>
    Public CurrencyHomeDecDigits As Short = 2
    ''' <summary>
    ''' Last codes sent by MCSendFor1Curr. An empty argument there reuses the previous value, so
    ''' these persist between calls.
    ''' </summary>
    Private MCFrom As String = ""
    Private MCTo As String = USD
    ''' <summary>
    ''' %curFrom% and %curTo% are replaced with the two codes joined with nothing between them, e.g.
    ''' EUR and USD give q=EURUSD.
    ''' </summary>
    Private Const GoogleURL As String = "https://www.google.com/finance?q=%curFrom%%curTo%"

    ''' <summary>
    ''' With the code filled in, e.g. "1 EUR = ", this marks where the rate text starts in the
    ''' returned page.
    ''' </summary>
    Private Const GoogleFindStr = "1 %curFrom% = "

    ''' <summary>
    ''' Sent as the SOAPAction header by MCSendFor1Curr.
    ''' </summary>
    Private Const MCWebServiceXAction = "http://www.webserviceX.NET/CurrencyConvertorSoap/ConversionRateRequest"
    Private Const MCWebServiceXEndPoint = "http://www.webservicex.net/CurrencyConvertor.asmx"
    ''' <summary>
    ''' SOAP 1.2 envelope for a single ConversionRate request; the placeholders receive MCFrom and
    ''' MCTo. It starts with "&lt;soap:", so MCDoHttpSend sends it without prepending an XML
    ''' declaration.
    ''' </summary>
    Private Const MCWebserviceXXML = "<soap:Envelope xmlns:soap=""http://www.w3.org/2003/05/soap-envelope"" xmlns:web=""http://www.webserviceX.NET/"">" &
                                         "<soap:Header/>" &
                                         "<soap:Body>" &
                                         "<web:ConversionRate>" &
                                         "<web:FromCurrency>%curFrom%</web:FromCurrency>" &
                                         "<web:ToCurrency>%curTo%</web:ToCurrency>" &
                                         "</web:ConversionRate>" &
                                         "</soap:Body>" &
                                         "</soap:Envelope>"


    ''' <summary>
    ''' Tag whose inner text MCSendFor1Curr reads as the rate.
    ''' </summary>
    Private Const XRateTagCon As String = "ConversionRateResult"

    'http://www.webservicex.com/CurrencyConvertor.asmx?op=ConversionRate

    'POST /CurrencyConvertor.asmx HTTP/1.1
    'Host: www.webservicex.net
    'Content-Type: text/xml; charset=utf-8
    'Content-Length: length
    'SOAPAction: "http://www.webserviceX.NET/CurrencyConvertorSoap/ConversionRateRequest"

    Private Const MCCodes = "USD - United Stated Dollar" & _
        ",AUD - Austalian Dollar" & _
        ",CAD - Canadian Dollar" & _
        ",EUR - European Union Euro" & _
        ",GBP - Great Brittan Pound" & _
        ",AFA - " & _
        ",DZD - " & _
        ",FKP - " & _
        ",ARS - " & _
        ",AWG - " & _
        ",BSD - " & _
        ",BHD - " & _
        ",BDT - " & _
        ",BBD - " & _
        ",BZD - " & _
        ",BMD - " & _
        ",BTN - " & _
        ",BOB - " & _
        ",BWP - " & _
        ",BRL - " & _
        ",BND - " & _
        ",BIF - " & _
        ",XOF - " & _
        ",XAF - " & _
        ",KHR - " & _
        ",CVE - " & _
        ",KYD - " & _
        ",CLP - " & _
        ",CNY - " & _
        ",COP - " & _
        ",KMF - " & _
        ",CRC - " & _
        ",HRK - " & _
        ",CUP - " & _
        ",CYP - " & _
        ",CZK - " & _
        ",DKK - " & _
        ",DJF - " & _
        ",DOP - " & _
        ",XCD - " & _
        ",EGP - " & _
        ",SVC - " & _
        ",EEK - " & _
        ",ETB - " & _
        ",GMD - " & _
        ",GHC - " & _
        ",GIP - " & _
        ",XAU - " & _
        ",GTQ - " & _
        ",GNF - " & _
        ",GYD - " & _
        ",HTG - " & _
        ",HNL - " & _
        ",HKD - " & _
        ",HUF - " & _
        ",ISK - " & _
        ",INR - " & _
        ",IDR - " & _
        ",IQD - " & _
        ",ILS - " & _
        ",JMD - " & _
        ",JPY - " & _
        ",JOD - " & _
        ",KZT - " & _
        ",KES - " & _
        ",KRW - " & _
        ",KWD - " & _
        ",LAK - " & _
        ",LVL - " & _
        ",LBP - " & _
        ",LSL - " & _
        ",LRD - " & _
        ",LYD - " & _
        ",LTL - " & _
        ",MOP - " & _
        ",MKD - " & _
        ",MGF - " & _
        ",MWK - " & _
        ",MYR - " & _
        ",MVR - " & _
        ",MTL - " & _
        ",MRO - " & _
        ",MUR - " & _
        ",MXN - " & _
        ",MDL - " & _
        ",MNT - " & _
        ",MAD - " & _
        ",MZM - " & _
        ",MMK - " & _
        ",NAD - " & _
        ",NPR - " & _
        ",ANG - " & _
        ",NZD - " & _
        ",NIO - " & _
        ",NGN - " & _
        ",KPW - " & _
        ",NOK - " & _
        ",OMR - " & _
        ",XPF - " & _
        ",PKR - " & _
        ",XPD - " & _
        ",PAB - " & _
        ",PGK - " & _
        ",PYG - " & _
        ",PEN - " & _
        ",PHP - " & _
        ",XPT - " & _
        ",PLN - " & _
        ",QAR - " & _
        ",ROL - " & _
        ",RUB - " & _
        ",WST - " & _
        ",STD - " & _
        ",SAR - " & _
        ",SCR - " & _
        ",SLL - " & _
        ",XAG - " & _
        ",SGD - " & _
        ",SKK - " & _
        ",SIT - " & _
        ",SBD - " & _
        ",SOS - " & _
        ",ZAR - " & _
        ",LKR - " & _
        ",SHP - " & _
        ",SDD - " & _
        ",SRG - " & _
        ",SZL - " & _
        ",SEK - " & _
        ",CHF - " & _
        ",SYP - " & _
        ",TWD - " & _
        ",TZS - " & _
        ",THB - " & _
        ",TOP - " & _
        ",TTD - " & _
        ",TND - " & _
        ",TRL - " & _
        ",AED - " & _
        ",UGX - " & _
        ",UAH - " & _
        ",UYU - " & _
        ",VUV - " & _
        ",VEB - " & _
        ",VND - " & _
        ",YER - " & _
        ",YUM - " & _
        ",ZMK - " & _
        ",ZWD - " & _
        ",TRY - "
    ''' <summary>
    ''' Each entry is "CCC - Description". The code is taken from the first three characters and the
    ''' description from character 7 on, so "AFA - " yields an empty description. Only entries with
    ''' a description (USD, AUD, CAD, EUR, GBP) are offered in store combos, and apart from USD only
    ''' they are fetched by GetCurrencyForCountries. Entries are split on commas, so a description
    ''' cannot contain one.
    ''' </summary>
    Public MCCodesAR() As String = Split(MCCodes, ",")


    ''' <summary>
    ''' Sends one synchronous request through MSXML2.XMLHTTP and returns the raw response text;
    ''' Header_ starts empty, so a failure before the reply returns an empty string. pOutReason is
    ''' written only by the error handler, so callers judge success from the returned text.
    ''' </summary>
    Private Function MCDoHttpSend(ByVal pURL As String,
                                  ByVal pXMLRequest As String,
                                  Optional ByVal pUser As String = "",
                                  Optional ByVal pPW As String = "",
                                  Optional ByVal pAction As String = "",
                                  Optional ByVal pContent As String = "text/xml",
                                  Optional ByVal pConnection As String = "close",
                                  Optional ByVal pXMLHeader As String = "",
                                  Optional ByVal pUTF As String = "8",
                                  Optional ByVal pGetPost As String = "GET",
                                  Optional ByRef pOutReason As String = "") As String
        '=============================================================================================
        'This is a general function to send an XML request over HTTP to a site using MSXML2.XMLHTTP.
        'It returns the response text.
        '=======================================================================================
        Dim I, iStart, iEnd, k As Integer
        Dim Header_ As String = ""
        Dim XMLResults As String = ""
        Dim ReturnTxt As String = ""
        Dim XMLSendHdr As String = ""
        Dim XMLSendTxt As String = ""
        Dim XMLSent As String = ""
        Dim ErrorReason As String = ""
        Dim httpR As MSXML2.XMLHTTP
        httpR = New MSXML2.XMLHTTP
        XMLSent = pXMLRequest
        Dim Hdr As String
        '============================================================================================
        On Error GoTo L1
        CommonM.fnDebug("MC Do HTTP Send entry " & pURL & " " & pAction)

        ' The third argument False makes the request blocking, so send returns only after the full
        ' reply is in responseText.
        httpR.open(pGetPost, pURL, False, pUser, pPW)

        ' SOAPAction is added only for SOAP calls; the Google path passes no action.
        If pAction <> "" Then
            httpR.setRequestHeader("SOAPAction", pAction)
        End If

        httpR.setRequestHeader("Content-Type", pContent)
        httpR.setRequestHeader("Connection", pConnection)

        If pAction <> "" Then
            httpR.setRequestHeader("SOAPAction", pAction)
        End If


        ' Builds an XML declaration with pUTF substituted for %utf%.
        Hdr = Replace("<?xml version=""1.0"" encoding=""utf-" & """%utf%" & """?>", "%utf%", pUTF)

        ' The declaration is prefixed only when the body already begins with "<?"; an empty body,
        ' as on the Google path, is sent as it is.
        If XMLSent <> "" Then
            If XMLSent.StartsWith("<?") Then
                XMLSent = Hdr & vbCrLf & XMLSent
            End If
        End If

        CommonM.fnDebug("MC DO Http Send Req=" & XMLSent)

        httpR.send(XMLSent)

        Header_ = httpR.responseText

        ' In testing mode the reply is dumped to a file whose extension follows its first
        ' characters: HTML doctype, XML declaration, or plain text.
        If MyTesting Then
            If Header_.ToLower.StartsWith("<!doc") Then
                CommonM.XMLDeb(Header_, , , "z:\temp\MCSend1.htm")
            Else
                If Header_.ToLower.StartsWith("<?x") Then
                    CommonM.XMLDeb(Header_, , , "z:\temp\MCSend1.XML")
                Else
                    CommonM.XMLDeb(Header_, , , "z:\temp\MCSend1.txt")
                End If
            End If
        End If
' The normal path and the error handler's Resume L0 both return through here.
L0:
        CommonM.fnDebug("MC Do HTTP Send exit " & Header_)

        Return Header_

L1:

        Ern = Err.Number
        Erd = Err.Description
        Msg = "MC Do HTTP Send exit Err=" & Ern & " " & Erd

        ' In testing mode the handler stops in the debugger, and Resume retries the failing
        ' statement.
        If MyTesting Then
            Stop
            Resume
        End If

        ' These two error numbers set CurrencyNdx to -33, which makes the conversion functions
        ' return amounts unconverted, and execution continues at the next statement.
        If Ern = 438 Or Ern = -2147220725 Then
            CurrencyNdx = -33
            Resume Next
        End If

        ' Any other error is reported in pOutReason, logged, and the function returns whatever
        ' Header_ holds.
        pOutReason = Msg
        ErrorLogHandling.DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & Msg, "Click YES to continue, NO to terminate")
        Resume L0

    End Function

    ''' <summary>
    ''' Reads a rate by fetching a web page and scraping the number that follows "1 &lt;from&gt; = "
    ''' up to the next occurrence of pCurrTo. It returns 1.0 whenever the page or a marker is
    ''' missing, and 0 when the scraped text has no leading number, since Val then yields 0.
    ''' </summary>
    Public Function GoogleMCSendGetCurrency(ByVal pCurrFrom As String,
                                            Optional ByVal pCurrTo As String = USD,
                                            Optional ByRef pOutReason As String = "") As Double

        Dim I, iStart, iEnd As Integer
        Dim Hdr As String
        Dim iNowThru As Integer
        Dim Out_Str, [cStr] As String
        GoogleMCSendGetCurrency = 1.0#
        '============================================================================================
        On Error GoTo L2


        ' The download form must load first; if Logical_Form_Load returns False, nothing is
        ' fetched and the default 1.0 is returned.
        If frmWebDownLoad.Logical_Form_Load() Then
            frmWebDownLoad.Hide()

            [cStr] = Replace(Replace(GoogleURL, "%curFrom%", pCurrFrom), "%curTo%", pCurrTo)
            ' Sets the settings form's update timeout box to 120 before the blocking request.
            frmSettings.txtTimeOutUpdate.Text = "120"
            ' Sends a GET with an empty body, so neither an XML declaration nor a SOAPAction
            ' header is added.
            Out_Str = MCDoHttpSend([cStr], "", , , , "text/xml", "close", , "8")
            I = 0
            If I > -1 Then
                If Out_Str <> "" Then

                    [cStr] = Replace(GoogleFindStr, "%curFrom%", pCurrFrom)

                    ' Finds the first "1 <from> = "; for EUR the search string is "1 EUR = ".
                    I = InStr(Out_Str, Replace([cStr], "%curFrom%", pCurrFrom))
                    If I > 0 Then
                        'Move I to end of search string
                        I += Len([cStr])
                        ' From just past that marker, looks for the next " = ", and the rate text
                        ' starts three characters after it.
                        I = InStr(I, Out_Str, " = ", vbBinaryCompare)
                        If I > 0 Then
                            I += 3
                            ' The rate text ends where the target code next appears, e.g. "USD".
                            iNowThru = InStr(I, Out_Str, pCurrTo, vbBinaryCompare)
                            If iNowThru > 0 Then
                                'The output string has to be short enough to hold only the rate.
                                If (iNowThru - I) < 30 Then

                                    ' A gap of 21 to 29 characters restarts the search at the next
                                    ' "1 <from> = ", and the rate then begins right after that
                                    ' marker. Gaps of 30 or more skip extraction, so 1.0 is kept.
                                    Dim iCompareSearchStrThru As Integer = iNowThru - I
                                    If iCompareSearchStrThru > 20 Then
                                        I = InStr(I, Out_Str, [cStr], vbBinaryCompare)
                                        If I <= 0 Then
                                            'Not found
                                            pOutReason = "Not found on 2nd look "
                                            GoTo L1
                                        End If
                                        I += Len([cStr])
                                    End If
                                    '1 USD = 0.92742 EUR on 2015-07-26 13:31:00 UTC.

                                    [cStr] = Trim(Mid(Out_Str, I, iNowThru - I))
                                    I = I
                                    ' Strips one leading tag. "<span>1.0782</span>" becomes
                                    ' "1.0782</span>", and Val then reads 1.0782, stopping at the
                                    ' "<".
                                    If [cStr].StartsWith("<") Then
                                        iNowThru = InStr([cStr], ">", vbBinaryCompare)
                                        If iNowThru > 0 Then
                                            [cStr] = Mid([cStr], iNowThru + 1)
                                            I = I
                                        End If
                                    End If
                                    GoogleMCSendGetCurrency = Val([cStr])
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Else
            I = I
        End If


' Every path, including the error handler, ends here so the download form is hidden again.
L1:
        frmWebDownLoad.Hide()

        CommonM.fnDebug("Google MC Send " & GoogleMCSendGetCurrency & " " & pOutReason)

        Exit Function
L2:

        Ern = Err.Number
        Erd = Err.Description
        Msg = "Google MC Send Get Currency Err=" & Ern & " " & Erd

        If MyTesting Then
            Stop
            If Ern = 438 Or Ern = -2147220725 Then
                CurrencyNdx = -33
                Resume Next
            End If
            Resume
        End If

        If Ern = 438 Or Ern = -2147220725 Then
            CurrencyNdx = -33
            Resume Next
        End If

        pOutReason = Msg
        ErrorLogHandling.DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & Msg, "Click YES to continue, NO to terminate")
        Resume L1

    End Function


    ''' <summary>
    ''' Fetches one rate with the service picked in the settings form. The Google option scrapes a
    ''' page through GoogleMCSendGetCurrency. The WebServiceX option sends the SOAP envelope through
    ''' MCDoHttpSend and reads ConversionRateResult. When neither option is set, or the no-currency
    ''' option is, it returns 1.0 without a web call.
    ''' </summary>
    Public Function MCSendFor1Curr(Optional ByVal pFromCurr As String = "",
                              Optional ByVal pToCurr As String = USD,
                              Optional ByRef pOutReason As String = "") As Double
        Dim I As Integer
        Dim XMLRecord As String = ""
        Dim XMLSendTxt As String = ""
        Dim ReturnTxt As String = ""
        MCSendFor1Curr = 1.0#

        On Error GoTo L2
        CommonM.fnDebug("MC Send for 1 Curr Enter " & pFromCurr & " " & pToCurr)
        ' Empty arguments keep the previous MCFrom or MCTo, so a call with no codes repeats the
        ' last pair.
        If pFromCurr <> "" Then
            MCFrom = pFromCurr
        End If

        If pToCurr <> "" Then
            MCTo = pToCurr
        End If

        If aaaBase.FormSettings.optCurrencyNone.Checked Then

            'This should NEVER happen
            I = I

        Else
            If aaaBase.FormSettings.optCurrencyGoogleURL.Checked Then

                ' Only MCFrom is passed, so this path asks for the rate against
                ' GoogleMCSendGetCurrency's USD default whatever MCTo holds.
                MCSendFor1Curr = GoogleMCSendGetCurrency(MCFrom, , pOutReason)

            Else
                If aaaBase.FormSettings.optCurrencyWebServiceX.Checked Then
                    XMLSendTxt = Replace(Replace(MCWebserviceXXML, "%curFrom%", MCFrom), "%curTo%", MCTo)

                    XMLRecord = MCDoHttpSend(MCWebServiceXEndPoint,
                                    XMLSendTxt,
                                    ,
                                    ,
                                    MCWebServiceXAction,
                                    "text/xml",
                                    "close",
                                    "",
                                    "8",
                                    "GET",
                                    pOutReason)
                    ' An empty reply skips parsing only when retB is 2; otherwise the empty text
                    ' goes on to GetTagData.
                    If XMLRecord = "" Then
                        If retB = 2 Then
                            GoTo L1
                        End If
                    End If

                    ReturnTxt = CommonM.GetTagData(XMLRecord, XRateTagCon)

                    ' <ConversionRateResult>1.3012</ConversionRateResult> gives 1.3012, while
                    ' empty or non-numeric tag text gives 0. Callers treat a 0 differently: the
                    ' store path writes 1, the country path stores 0.
                    MCSendFor1Curr = Val(ReturnTxt)
                Else

                    'This should NEVER happen
                    I = I

                End If


            End If

        End If
' The empty-reply path and the error handler both resume here, returning 1.0 unless a rate was
' already parsed.
L1:
        'DEBUG
        CommonM.fnDebug("MC Send for 1 Curr " & MCSendFor1Curr & " " & pOutReason)

        Exit Function
L2:

        Ern = Err.Number
        Erd = Err.Description
        Msg = "MC Send for 1 Curr Err=" & Ern & " " & Erd

        If MyTesting Then
            Stop
            Resume
        End If

        If Ern = 438 Or Ern = -2147220725 Then
            CurrencyNdx = -33
            Resume Next
        End If

        pOutReason = Msg
        ErrorLogHandling.DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & Msg, "Click YES to continue, NO to terminate")
        Resume L1

    End Function
    'End MCSendFor1Curr

    Public Function CurrencyQuerySub(Optional ByRef pName As String = "",
                                    Optional ByRef pListID As String = "",
                                    Optional ByRef pFNAR As String() = Nothing,
                                    Optional ByRef pNmAR As String() = Nothing,
                                    Optional ByRef pCodeAR As String() = Nothing,
                                    Optional ByRef pOutDecimalPlacesAR As Short() = Nothing,
                                    Optional ByRef pOutSymbolAR As String() = Nothing,
                                    Optional ByRef pOutThousandSepAR As String() = Nothing,
                                    Optional ByRef piSymbolPosAR As String() = Nothing,
                                    Optional ByRef pXRateDblAR As Double() = Nothing,
                                    Optional ByRef pCountryAR As String() = Nothing,
                                    Optional ByRef pSDecSepAR As String() = Nothing,
                                    Optional ByRef pCol As Collection = Nothing,
                                    Optional ByRef pOutReason As String = "") As Boolean
        ' Builds the currency tables from MCCodesAR rather than querying anything. Every array
        ' argument is ReDimmed to the list's upper bound. Codes go into pFNAR and pCodeAR and
        ' descriptions into pNmAR, while decimal places, rates, symbols and separators keep their
        ' defaults (0 or Nothing). Because the arrays are ByRef, passing module arrays replaces
        ' them, so any rates fetched earlier are reset to 0.
        Dim I, iEnd, J, iBug, k, iNdeedAR, iNdeedAR2 As Integer
        Dim Q As String
        Dim Q1 As String
        '=================================================================================================
        On Error GoTo L1

        CommonM.WhereAT = "CurQS Entry"
        ' pCol is cleared through CommonM before the arrays are rebuilt.
        CommonM.CollectionClear(pCol)
        Dim sizeAR As Short = UBound(MCCodesAR)

        ReDim pFNAR(sizeAR)
        ReDim pNmAR(sizeAR)
        ReDim pCodeAR(sizeAR)
        ReDim pCountryAR(sizeAR)

        ReDim pOutDecimalPlacesAR(sizeAR)
        ReDim pXRateDblAR(sizeAR)
        ReDim pSDecSepAR(sizeAR)
        ReDim pOutThousandSepAR(sizeAR)
        ReDim piSymbolPosAR(sizeAR)
        ReDim pOutSymbolAR(sizeAR)

        For I = 0 To sizeAR
            ' "EUR - European Union Euro" gives code "EUR" and name "European Union Euro"; "JPY -
            ' " gives "JPY" and an empty name.
            Q1 = Left(MCCodesAR(I), 3)
            Q = Mid(MCCodesAR(I), 7)
            pFNAR(I) = Q1
            pCodeAR(I) = Q1

            pNmAR(I) = Q

        Next I
        CurrencyQuerySub = True


L0:
        'DEBUG
        CommonM.fnDebug("Currency Query Sub Exit " & CurrencyQuerySub & " " & pOutReason)
        Exit Function
L1:

        'Refer to the common error handling.
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Currency Query Sub err=" & Ern & " " & Erd & vbCrLf & WhereAT

        ' This error number exits with False after only a debug line, before any testing-mode stop
        ' or user prompt.
        If Ern = -2147220725 Then
            CommonM.fnDebug(Msg)
            Exit Function
        Else
            'Continue with original error handling.
            If MyTesting Then
                If Ern = 438 Then
                    Resume Next
                End If

                Stop

                Resume

            End If
            ' Error 438 continues with the next statement here without changing CurrencyNdx,
            ' unlike the other handlers in this module.
            If Ern = 438 Then
                Resume Next
            End If

            If Ern = -2147220725 Then
                Exit Function
            End If

            pOutReason = Msg
            ErrorLogHandling.DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & Msg, "Click YES to continue, NO to terminate")
            Resume L0
        End If

    End Function

    ''' <summary>
    ''' Maps a code to its description, loading the list on first use. It returns pCode unchanged
    ''' when the list is unavailable or the code is not found, and sets ThisCurrencyNdx and pOutNdx
    ''' only on a match. "eur" returns "European Union Euro" with index 3, while "JPY" returns an
    ''' empty string because its description is empty.
    ''' </summary>
    Public Function GetCurrencyName(Optional ByRef pCode As String = "", Optional ByRef pOutNdx As Short = -1) As String
        Dim I, iEnd, J, iBug, k As Integer
        Dim Q As String
        Dim a As String
        '============================================================================================
        On Error GoTo L0
        Q = pCode
        ' Only a CurrencyNdx of exactly 0 triggers the load, so after a failure (-44 or -33) the
        ' list is not retried here.
        If CurrencyNdx = 0 Then
            'This reads the entire list. It sets -44 if it fails.
            If Not CurrencyQuerySub(, , , CurrencyNameAR, CurrencyCodeAR, CurrencyDecPlacesIntAR, CurrencySymbolAR, , , CurrencyXRateAR) Then
                CurrencyNdx = -44
            Else
                CurrencyNdx = UBound(CurrencyNameAR)
            End If
        End If
        If CurrencyNdx > 0 Then
            a = UCase(pCode)
            For I = 0 To CurrencyNdx - 1
                ' The comparison ignores case, and an empty pCode never matches.
                If a = UCase(CurrencyCodeAR(I)) And Q <> "" Then
                    Q = CurrencyNameAR(I)
                    ThisCurrencyNdx = I
                    pOutNdx = I
                    Exit For
                End If

            Next I
        End If
        GetCurrencyName = Q

        Exit Function

L0:

        'Refer to the common error handling.
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get Currency Name Err=" & Ern & " " & Erd

        If MyTesting Then
            Stop
            If Ern = 438 Or Ern = -2147220725 Then
                CurrencyNdx = -33
                Resume Next
            End If
            Resume
        End If

        If Ern = 438 Or Ern = -2147220725 Then
            CurrencyNdx = -33
            Resume Next
        End If

        ErrorLogHandling.DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & Msg, "Click YES to continue, NO to terminate")
    End Function

    ''' <summary>
    ''' Divides by CurrencyXRateInputDbl and rounds to 2 places with .NET's default banker's
    ''' rounding. 150 at 1.25 gives 120, and 0.25 at 2 gives 0.125, which rounds to 0.12. A zero
    ''' amount, or a rate of 0 or less, returns the amount unchanged.
    ''' </summary>
    Public Function CurrencyConvert2HomeDbl(ByRef pAmtdbl As Double) As Double
        Dim I As Integer
        On Error GoTo L0
        CurrencyConvert2HomeDbl = pAmtdbl
        If pAmtdbl = 0 Then
            Exit Function
        End If
        If CurrencyXRateInputDbl <= 0 Then
            Exit Function
        End If
        CurrencyConvert2HomeDbl = Math.Round(pAmtdbl / CurrencyXRateInputDbl, 2)

        Exit Function
L0:

        'Refer to the common error handling.
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Currency Convert 2 Home Dbl Err=" & Ern & " " & Erd

        If MyTesting Then
            Stop
            If Ern = 438 Or Ern = -2147220725 Then
                CurrencyNdx = -33
                Resume Next
            End If
            Resume
        End If

        If Ern = 438 Or Ern = -2147220725 Then
            CurrencyNdx = -33
            Resume Next
        End If

        ErrorLogHandling.DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & Msg, "Click YES to continue, NO to terminate")

    End Function


    ''' <summary>
    ''' Converts between two currencies identified by description, not code, using CurrencyXRateAR.
    ''' The amount is divided by the source rate, multiplied by the target rate, then rounded and
    ''' formatted. It returns Val(pAmtStr) and leaves pOutAmtStr as given when multi-currency is
    ''' off, the amount is zero, the names are empty or equal, or either name is not found.
    ''' </summary>
    Public Function CurrencyConvertFrom2(ByRef pAmtStr As String,
                                                ByRef pCurrencyNameFrom As String,
                                                ByRef pCurrencyNameTo As String,
                                                Optional ByRef pCurrencyFromNdx As Integer = -3,
                                                Optional ByRef pCurrencyToNdx As Integer = -3,
                                                Optional ByRef pOutAmtStr As String = "") As Double
        'Use this to deal with inputs that deal with: Quote, BillTo, ShipTo and everything that comes from web or is accounted for in FC.
        Dim I As Integer
        Dim J As Integer
        Dim k As Integer
        Dim AmtDbl As Double
        Dim J1, J2 As Long
        Dim S, IDec, you, U2, U1 As String
        '=============================================================

        On Error GoTo L0

        CurrencyConvertFrom2 = Val(pAmtStr)
        pOutAmtStr = pAmtStr

        'This  is the way to quit if the interface doesn't want MC.
        If CurrencyNdx <= 0 Then
            Exit Function
        End If

        If Val(pAmtStr) = 0 Then
            Exit Function
        End If

        ' This equality check is case-sensitive, so names differing only in case go on to the
        ' lookup and end up with the same rate on both sides.
        If (pCurrencyNameFrom = "" Or pCurrencyNameTo = "" Or pCurrencyNameFrom = pCurrencyNameTo) Then
            Exit Function
        End If
        ' Ok they are NOT equal to each other and Both have stuff in them.

        AmtDbl = Val(pAmtStr)

        S = UCase(pCurrencyNameFrom)
        you = UCase(pCurrencyNameTo)


        ' CommonM.D1, D2, L1 and L2 are shared scratch fields overwritten on every call. -3 marks
        ' "not found", so the check below can tell a missing currency from a rate of 0.
        CommonM.D1 = -3
        CommonM.D2 = -3


        CommonM.L1 = -3
        CommonM.L2 = -3


        ' The loop does not stop at a match, so a later duplicate name would win.
        For I = 0 To CurrencyNdx - 1

            If S = UCase(CurrencyNameAR(I)) Then
                CommonM.D1 = CurrencyXRateAR(I)
                CommonM.L1 = I
            End If

            If you = UCase(CurrencyNameAR(I)) Then
                CommonM.D2 = CurrencyXRateAR(I)
                CommonM.L2 = I
            End If
        Next I

        'An xrate of 0 means assume 1 to 1.
        'If either is negative that means that there was no currency which is an exception.
        If CommonM.D1 = 0 Then
            CommonM.D1 = 1.0
        End If
        If CommonM.D2 = 0 Then
            CommonM.D2 = 1.0
        End If

        ' An unmatched name still holds -3 here, and the amount is returned unconverted.
        If CommonM.D1 < 0 Or CommonM.D2 < 0 Then
            Exit Function
        End If
        ' 100 with source rate 2.0 and target rate 0.5 gives 100 / 2.0 = 50, then 50 * 0.5 = 25.
        CommonM.D3 = AmtDbl / CommonM.D1

        'Step 1 divide into home
        'Step 2 multiply times new currency.
        CommonM.D3 *= CommonM.D2

        'Format back out.
        k = CurrencyHomeDecDigits
        ' L2 is the target's index. With the list as CurrencyQuerySub builds it, every decimal
        ' count is 0, so CurrencyHomeDecDigits applies.
        If CurrencyDecPlacesIntAR(CommonM.L2) > 0 Then
            k = CurrencyDecPlacesIntAR(CommonM.L2)
        End If
        CurrencyConvertFrom2 = Math.Round(CommonM.D3, k)
        ' Builds a pattern with k zeros after the point, e.g. "0.00" for k = 2, so 25 comes back
        ' in pOutAmtStr as "25.00".
        S = "0." & New String("0"c, k)

        pOutAmtStr = VB6.Format(CurrencyConvertFrom2, S)

        Exit Function

L0:

        'Refer to the common error handling.
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Currency Convert Input 2 Purchase Err=" & Ern & " " & Erd

        If MyTesting Then
            Stop
            If Ern = 438 Or Ern = -2147220725 Then
                CurrencyNdx = -33
                Resume Next
            End If
            Resume
        End If

        If Ern = 438 Or Ern = -2147220725 Then
            CurrencyNdx = -33
            Resume Next
        End If

        ErrorLogHandling.DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & Msg, "Click YES to continue, NO to terminate")

    End Function

    ''' <summary>
    ''' Converts a purchase amount into the vendor's currency through CurrencyConvertFrom2. The
    ''' source is CurrencyNameInput, or CurrencyHomeName when pCurrencyInHome is set; the target is
    ''' the vendor's currency name from QBPOSCommon. When the amount is zero it falls back to the
    ''' item's order cost, taken as home currency. Jumps to L0 return the parsed amount, with
    ''' pOutReason saying why.
    ''' </summary>
    Public Function CurrencyConvertPurchase(ByVal pAmtStr As String,
                                                ByRef pName As String,
                                                Optional ByRef pCurrencyFromNdx As Integer = -3,
                                                Optional ByRef pCurrencyToNdx As Integer = -3,
                                                Optional ByRef pOutAmtStr As String = "",
                                                Optional ByRef pCurrencyInHome As Boolean = False,
                                                Optional ByRef pItem As String = "",
                                                Optional ByRef pOutReason As String = "") As Double

        'Use this for xrate in Home Currency. It needs a Vendor Code of something.

        Dim I As Integer
        Dim CurrNameTo As String
        Dim CurrNameTo2 As String
        Dim CurrNameFrom As String
        Dim ItemCodeStr As String
        Dim D1 As Double = -3
        '============================================================
        On Error GoTo L1
        CommonM.fnDebug("Currency Convert Purchase entry " & pAmtStr & " " & pName & "//" & pItem)
        D1 = Val(pAmtStr)
        pOutAmtStr = pAmtStr
        ' CurrNameTo2 carries the amount string passed on to CurrencyConvertFrom2, not a currency
        ' name.
        CurrNameTo2 = pAmtStr

        'This  is the way to quit if the interface doesn't want MC.
        If CurrencyNdx <= 0 Then
            pOutReason = "Index <="
            GoTo L0
        End If

        CurrNameTo = CurrencyNameInput
        If pName = "" Then
            pOutReason = "name is blank "
            GoTo L0
        End If

        CurrNameFrom = ""
        ItemCodeStr = ""
        Dim IIPPtr As IItemInventoryRet = Nothing

        ' A zero amount is replaced by the item's order cost, found through pItem; without an item
        ' or a cost nothing is converted.
        If Val(pAmtStr) = 0 Then
            If pItem = "" Then
                Exit Function
            End If
            I = QBPOSCommon.GetThisItemNdx(pItem, CurrNameFrom, ItemCodeStr, False, True, IIPPtr, "", True, -4, "")
            If I < 0 Then
                Exit Function
            End If

            pOutAmtStr = QBPOSCommon.ItemXOrderCostAR(I)
            If pOutAmtStr = "" Then
                Exit Function
            End If

            CurrNameTo2 = pOutAmtStr
            ' Item costs are treated as home currency.
            CurrNameTo = CurrencyHomeName
        End If

        ' The vendor is looked up by pName only when ThisVendorNdx is negative, so an index left
        ' by an earlier call is reused as it is.
        If QBPOSCommon.ThisVendorNdx < 0 Then
            If pName <> "" Then
                QBPOSCommon.ThisVendorNdx = QBPOSCommon.GetVendorNdx(pName)
            End If
        End If


        If QBPOSCommon.ThisVendorNdx < 0 Then
            Exit Function
        End If

        CurrNameFrom = QBPOSCommon.VendorCurrencyNameAR(QBPOSCommon.ThisVendorNdx)
        If pCurrencyInHome Then
            CurrNameTo = CurrencyHomeName
        End If

        ' CurrencyConvertFrom2 takes amount, source, target, so CurrNameTo is the source here and
        ' the vendor's CurrNameFrom is the target.
        If CurrNameTo <> "" And CurrNameFrom <> "" Then

            'Step 1 divide into home
            'Step 2 multiply times new currency.

            D1 = CurrencyConvertFrom2(CurrNameTo2, CurrNameTo, CurrNameFrom, , , pOutAmtStr)

        End If


L0:
        'DEBUG
        CommonM.fnDebug("Currency Convert Purchase Exit " & D1 & " " & pOutReason)

        Return D1
L1:

        'Refer to the common error handling.
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Currency Convert Input 2 Purchase Err=" & Ern & " " & Erd

        If MyTesting Then
            Stop
            If Ern = 438 Or Ern = -2147220725 Then
                CurrencyNdx = -33
                Resume Next
            End If
            Exit Function
            Resume
        End If

        If Ern = 438 Or Ern = -2147220725 Then
            CurrencyNdx = -33
            Resume Next
        End If
        pOutReason = Msg
        ErrorLogHandling.DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & Msg, "Click YES to continue, NO to terminate")
        Resume L0

    End Function

    ''' <summary>
    ''' Fills each store's rate box from its currency combo. A cached rate above 0 in
    ''' CurrencyXRateAR is used directly; otherwise one is fetched against USD through
    ''' MCSendFor1Curr. Blank and USD selections are skipped, so their boxes keep their current
    ''' text. Rates are written with five decimals, e.g. 1.0782 as "1.07820".
    ''' </summary>
    Public Function GetCurrencyForStoresFromWeb(Optional ByRef pOutReason As String = "") As Boolean

        Dim CurrCode, Name As String
        '=================================================================================================
        On Error GoTo L2
        Dim I, J, k As Integer

        CommonM.fnDebug("Get Currency For Stores Entry  ")
        J = -4
        For Each CommonM.CBO In frmMain.cboCurrency
            I = aaaBase.GetCTLIndex(CommonM.CBO)
            CurrCode = CommonM.CBO.Text
            If CurrCode <> "" Then
                If CurrCode <> USD Then
                    I = I
                    For k = 0 To UBound(CurrencyCodeAR)
                        ' The combo text is compared whole with the three-letter codes, so a
                        ' selected list entry such as "EUR - European Union Euro" finds no cached
                        ' rate here and goes on to a web fetch.
                        If CurrCode = CurrencyCodeAR(k) Then
                            If CurrencyXRateAR(k) > 0 Then
                                frmMain.txtCurrencyXRate(I).Text = VB6.Format(CurrencyXRateAR(k), "0.00000")
                                J = k
                                GoTo L0
                            End If
                        End If
                    Next k
                    Name = Mid(Name, 7)
                    ' Only the first three characters are sent as the code.
                    CurrCode = Left(CurrCode, 3)

                    CommonM.D = -2

                    CommonM.D = MCSendFor1Curr(CurrCode, USD, pOutReason)


                    ' A zero or negative result writes "1.0000" and keeps 1 as the rate.
                    If CommonM.D > 0 Then
                        frmMain.txtCurrencyXRate(I).Text = VB6.Format(CommonM.D, "0.00000")
                    Else
                        'This should NEVER happen
                        CommonM.D = 1
                        frmMain.txtCurrencyXRate(I).Text = "1.0000"
                    End If
                    If J > -1 Then
                        CurrencyXRateAR(J) = CommonM.D
                    End If
                End If
            End If
L0:
        Next CommonM.CBO

        GetCurrencyForStoresFromWeb = True
L1:
        CommonM.fnDebug("Get Currency For Stores Exit " & GetCurrencyForStoresFromWeb & " " & pOutReason)
        Exit Function
L2:

        'Refer to the common error handling.
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get Currency For Stores Err=" & Ern & " " & Erd

        If MyTesting Then
            Stop
            If Ern = 438 Or Ern = -2147220725 Then
                CurrencyNdx = -33
                Resume Next
            End If
            Exit Function
            Resume
        End If

        If Ern = 438 Or Ern = -2147220725 Then
            CurrencyNdx = -33
            Resume Next
        End If
        pOutReason = Msg
        ErrorLogHandling.DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & Msg, "Click YES to continue, NO to terminate")
        Resume L1
    End Function


    ''' <summary>
    ''' Fetches a rate against USD for each list entry that has a description and is not USD, which
    ''' in this list means AUD, CAD, EUR and GBP. Each rate is stored at the matching index in
    ''' CurrencyXRateAR. Each fetch is a blocking web call. The reason from each fetch goes into a
    ''' local and is logged only when the rate is negative, while pOutReason is set only by the
    ''' error handler.
    ''' </summary>
    Public Function GetCurrencyForCountries(Optional ByRef pOutReason As String = "") As Boolean
        Dim Name As String
        '==========================================================================================
        On Error GoTo L1

        Dim CurrCode, CurrName As String
        Dim J As Integer
        Dim I, K As Integer
        CommonM.fnDebug("Get Currency For Countries Entry  ")
        J = -4
        CurrCode = ""
        CurrName = ""
        For I = 0 To UBound(MCCodesAR)
            CurrCode = Left(MCCodesAR(I), 3)
            CurrName = Mid(MCCodesAR(I), 7)
            If CurrName <> "" Then
                If CurrCode <> USD Then
                    For K = 0 To UBound(CurrencyCodeAR)
                        ' Exit For leaves K at the matching index for the store below.
                        If CurrCode = CurrencyCodeAR(K) Then
                            J = I
                            Exit For
                        End If
                    Next K
                    If K > -1 Then
                        CommonM.D = MCSendFor1Curr(CurrCode, USD, Name)
                        If CommonM.D < 0 Then
                            CommonM.fnDebug("Get Currency for countries had problem " & Name)
                        End If
                        ' A 0 from the service is stored as it is and later read as 1 to 1 by
                        ' CurrencyConvertFrom2.
                        CurrencyXRateAR(K) = CommonM.D
                    End If
                End If
            End If
        Next I
        GetCurrencyForCountries = True
L0:
        CommonM.fnDebug("Get Currency for Countries Exit " & GetCurrencyForCountries & " " & pOutReason)
        Exit Function
L1:

        'Refer to the common error handling.
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get Currency for Countries Err=" & Ern & " " & Erd

        If MyTesting Then
            Stop
            If Ern = 438 Or Ern = -2147220725 Then
                CurrencyNdx = -33
                Resume Next
            End If
            Resume
        End If

        If Ern = 438 Or Ern = -2147220725 Then
            CurrencyNdx = -33
            Resume Next
        End If

        pOutReason = Msg
        ErrorLogHandling.DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & Msg, "Click YES to continue, NO to terminate")
        Resume L0
    End Function


    ''' <summary>
    ''' Reloads the currency tables into the module arrays every time it runs, which resets every
    ''' rate in CurrencyXRateAR to 0. It sets CurrencyNdx to the list's upper bound, or to -44 on
    ''' failure. The other arrays and the collection it passes are locals, discarded on return.
    ''' </summary>
    Public Function MCHouseKeeper(Optional ByVal pDoStores As Boolean = False,
                                Optional ByRef pOutReason As String = "") As Boolean
        'MCHouseKeeper:
        'Rerun each time in case something has changed.
        'MCSetup:
        'Run when changing stores in the user gui and when multi-currency is selected,
        'so options are populated in the stores cboCurrency collection.
        '=====================================================================================================
        On Error GoTo L1
        CommonM.fnDebug("MC House Keeper Enter " & DoingMC & " " & frmSettings.optCurrencyNone.Checked)
        '=======================================================================

        Dim aName As String = ""
        Dim a As String = ""
        Dim aAR() As String = Nothing
        Dim aAR2() As String = Nothing
        Dim aAR3() As String = Nothing
        Dim AAr5() As String = Nothing
        Dim AAr6() As String = Nothing
        Dim AAr7() As String = Nothing
        Dim AAr8 As Collection = Nothing

        If Not CurrencyQuerySub(aName, a, aAR,
                                CurrencyNameAR, CurrencyCodeAR,
                                CurrencyDecPlacesIntAR,
                                CurrencySymbolAR,
                                aAR2, aAR3, CurrencyXRateAR,
                                AAr5,
                                AAr6,
                                AAr8,
                                pOutReason) Then
            CurrencyNdx = -44
        Else
            CurrencyNdx = UBound(CurrencyNameAR)

            MCHouseKeeper = True
        End If
L0:
        CommonM.fnDebug("MC House Keeper Exit " & MCHouseKeeper & " " & pOutReason)

        Exit Function
L1:

        'Refer to the common error handling.
        Ern = Err.Number
        Erd = Err.Description
        Msg = "MC House Keeper Err=" & Ern & " " & Erd

        If MyTesting Then
            Stop
            If Ern = 438 Or Ern = -2147220725 Then
                CurrencyNdx = -33
                Resume Next
            End If
            Resume
        End If

        If Ern = 438 Or Ern = -2147220725 Then
            CurrencyNdx = -33
            Resume Next
        End If

        pOutReason = Msg
        ErrorLogHandling.DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & Msg, "Click YES to continue, NO to terminate")
        Resume L0
    End Function


    ''' <summary>
    ''' Entry point for multi-currency setup. With DoingMC off it resets every store rate box to 1,
    ''' disables the store currency controls and returns False. Otherwise it loads the list if
    ''' CurrencyNdx is 0, fetches country rates, refills the store combos and, when pDoStores is
    ''' set, writes each store's rate. Rates must be fetched after the load, because a load zeroes
    ''' them. It returns True only when every step succeeds.
    ''' </summary>
    Public Function MCSetup(Optional ByVal pDoStores As Boolean = False,
                            Optional ByRef pOutReason As String = "") As Boolean
        'MCHouseKeeper:
        'Rerun each time in case something has changed.
        'MCSetup:
        'Run when changing stores in the user gui and when multi-currency is selected,
        'so options are populated in the stores cboCurrency collection.
        '=====================================================================================================
        Dim I As Integer
        On Error GoTo L2
        CommonM.fnDebug("MC Setup Enter " & DoingMC & " " & frmSettings.optCurrencyNone.Checked)

        If Not DoingMC Then
            pOutReason = "not MC"

            For Each CommonM.TXT In frmMain.txtCurrencyXRate
                CommonM.TXT.Text = "1"
                CommonM.TXT.Enabled = False
                'Need to control form components IF NOT DOING MC
            Next CommonM.TXT
            For Each CommonM.CBO In frmMain.cboCurrency
                CommonM.CBO.Enabled = False
                'Need to control form components IF NOT DOING MC
            Next CommonM.CBO

        Else

            ' Only an unloaded list (0) is loaded here; after -44 or -33 the rest of setup is
            ' skipped and False is returned.
            If CurrencyNdx = 0 Then
                If Not MCHouseKeeper(False, pOutReason) Then
                    GoTo L1
                End If
                CurrencyNdx = UBound(CurrencyNameAR)
            End If
            If CurrencyNdx > 0 Then

                ' A failed country fetch skips the combo refill and the store rates, so the
                ' function returns False.
                If Not GetCurrencyForCountries(pOutReason) Then
                    I = I
                Else
                    If PopulateStoreCurrencies(pOutReason) Then

                        If pDoStores Then
                            MCSetup = GetCurrencyForStoresFromWeb(pOutReason)
                        Else
                            MCSetup = True
                        End If

                    End If
                End If

            End If
        End If

L1:
        CommonM.fnDebug("MC Setup Exit " & MCSetup & " " & pOutReason)
        Exit Function
L2:

        'Refer to the common error handling.
        Ern = Err.Number
        Erd = Err.Description
        Msg = "MC Setup Err=" & Ern & " " & Erd

        If MyTesting Then
            Stop
            If Ern = 438 Or Ern = -2147220725 Then
                CurrencyNdx = -33
                Resume Next
            End If
            Resume
        End If

        If Ern = 438 Or Ern = -2147220725 Then
            CurrencyNdx = -33
            Resume Next
        End If
        pOutReason = Msg
        ErrorLogHandling.DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & Msg, "Click YES to continue, NO to terminate")
        Resume L1

    End Function


    ''' <summary>
    ''' Rebuilds every store's currency combo: a blank first item, then each list entry that has a
    ''' description, shown in full, e.g. "EUR - European Union Euro". Items are cleared on every
    ''' call, so repeated calls don't duplicate entries.
    ''' </summary>
    Public Function PopulateStoreCurrencies(Optional ByRef pOutReason As String = "") As Boolean
        'Use this to populate the stores' currency combos.
        Dim I, J, K, iStart, iEnd, iNtwo As Integer
        Dim Q, Q1, Q2, z1 As String
        '============================================================================================

        'Populate Stores
        For Each CommonM.CBO In frmMain.cboCurrency
            CommonM.CBO.Items.Clear()
            CommonM.CBO.Items.Add("")

            For J = 0 To UBound(MCCodesAR)
                Q1 = Left(MCCodesAR(J), 3)
                Q2 = Mid(MCCodesAR(J), 7)

                If Q2 <> "" Then CommonM.CBO.Items.Add(MCCodesAR(J))
            Next J
        Next CommonM.CBO

        PopulateStoreCurrencies = True

    End Function

    ''' <summary>
    ''' Looks up a rate by code and accepts either a bare code or a full combo entry; input longer
    ''' than three characters is cut to its first three. It returns -3 when the input is blank or
    ''' the code is not found, and sets ThisCurrencyNdx on a match. " eur - European Union Euro"
    ''' becomes "EUR" and returns CurrencyXRateAR(3). It has no error handler, so the list must be
    ''' loaded before it is called.
    ''' </summary>
    Public Function MCGetXRateFromCode(ByVal pFrom As String) As Double
        'Given the code of the currency use it to find its Xrate.
        'Strip it down because input could be from controls.
        '=======================================================================================================================================================
        Dim J As Integer = 0
        Dim Q1 As String = ""
        Dim Q2 As String = ""
        Dim z As String = ""
        Dim Q As String = ""
        Dim N As String = ""
        Dim a As String = ""
        MCGetXRateFromCode = -3
        Q = Trim(UCase(pFrom))
        N = Q
        If Len(Q) > 3 Then
            N = Left(Q, 3)
            a = Mid(Q, 7)
        End If

        If Q <> "" Then
            'Look for the currency with the same code then get its XRATE.

            For J = 0 To UBound(CurrencyCodeAR) - 1

                ' Only the first three characters of each stored code are compared, and the search
                ' covers indexes up to UBound - 1.
                Q1 = Left(CurrencyCodeAR(J), 3)
                Q2 = Mid(CurrencyCodeAR(J), 7)

                If N = Q1 Then
                    ThisCurrencyNdx = J
                    MCGetXRateFromCode = CurrencyXRateAR(J)
                    Exit For
                End If
            Next J
        End If
        MCGetXRateFromCode = MCGetXRateFromCode
    End Function


    ''' <summary>
    ''' Reads the rate typed in the current store's box, chosen by aaaBase.ThisStoreNdx. It returns
    ''' 1.0 for a blank box, a non-numeric box or no current store, and reports the last two through
    ''' DoErrorsNoReturnStd, numbering the store from 1 in the message. A box holding "1.07820"
    ''' returns 1.0782.
    ''' </summary>
    Public Function MCGetXRateFromStore(Optional ByRef pOutReason As String = "") As Double
        '==============================================================================
        Dim I As Integer = 0
        Dim Q1 As String = ""
        Dim Q2 As String = ""
        Dim z As String = ""
        Dim Q As String = ""
        Dim N As String = ""
        Dim a As String = ""

        MCGetXRateFromStore = 1.0#


        If aaaBase.ThisStoreNdx > -1 Then
            Q1 = Trim(frmMain.txtCurrencyXRate(aaaBase.ThisStoreNdx).Text)

            If Q1 = "" Then
                pOutReason = "Is blank"
            Else
                If Not IsNumeric(Q1) Then
                    pOutReason = "XRate Not Numeric (" & Q1 & ") for Store " & (aaaBase.ThisStoreNdx + 1)
                    ErrorLogHandling.DoErrorsNoReturnStd(pOutReason, "ERROR", "Click YES to continue, NO to terminate")
                Else
                    MCGetXRateFromStore = Val(Q1)

                End If
            End If
        Else
            pOutReason = "No Store No=" & aaaBase.ThisStoreNdx
            ErrorLogHandling.DoErrorsNoReturnStd(pOutReason, "ERROR", "Click YES to continue, NO to terminate")
        End If

    End Function

End Module
