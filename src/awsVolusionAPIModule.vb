Imports System.Net.Cache
Imports System.Xml
Imports System.IO
Imports System.Web
Imports MSXML2
Imports VelmeLor.XMLSoapM
Imports VelmeLor.SpecialCharReplacmentsM
Imports VelmeLor.BigCommerceAPI


''' <summary>
''' Downloads orders from a Volusion store one order ID at a time and turns the saved responses into
''' an import file. VolusionAPIGet reads the store settings and the chosen range from the shared
''' forms, builds each request URL through VAPIReplace, waits for the XMLHTTP request to complete,
''' and writes each response to its own XML file while listing those paths in a names file. After
''' the loop it hands the work to XMLSoap2tdtSub, falling back to XML2FileM.XMLNames2File over the
''' collected paths. Every exit passes through ExitProc, which returns EndOK and closes the open
''' files.
''' </summary>
Module awsVolusionAPIModule


#Region "Volusion API"

    Public Const VolusionAPIXMLModule = "XMLSoap2tdtNP.exe"
    Public Const VolusionAPITemplate = "VolusionTemplate.xml"
    Public Const VolusionAPIURL = "http://www.%co%.com/net/WebService.aspx?Login=%user%&EncryptedPassword=%pswd%" &
          "&API_Name=Generic\Orders&SELECT_Columns=*,o.OrderID"
    Public Const VolusionAPIURLOnly = "http://www.%co%.com/net/WebService.aspx"
    Public Const VolusionAPILoginOnly = "?Login=%user%&EncryptedPassword=%pswd%&API_Name=Generic\Orders&SELECT_Columns=*,o.OrderID"


    Private Const VAPILogin As String = "&Login=%user%&EncryptedPassword=%pswd%"
    Private Const VAPIWhere As String = "&SELECT_Columns=*"
    ''' <summary>
    ''' Body returned when a query matches no orders; finding it in a response ends the download
    ''' loop.
    ''' </summary>
    Private Const VAPINoDataStr As String = "<xmldata />"

    ''' <summary>
    ''' Returns True once at least one order response was saved with data, even if a later order
    ''' failed.
    ''' </summary>
    Public Function VolusionAPIGet() As Boolean
        Dim MaxDebug As Integer
        Dim bUsingDateRange As Boolean
        Dim EndOK As Boolean
        Dim I As Integer
        Dim URL, WebURL, URLx As String
        Dim X As Integer
        Dim TheFiles() As String
        Dim OrderIDRng As Double()
        Dim NumOrders As Integer
        Dim TheFNN As String
        Dim MainF As String
        Dim OutFFN, OutFN As String
        Dim XMLFile As String

        Const SndHook As Integer = -33
        Dim XMLHTTPReq As XMLHTTP
        Dim myReport As String

        ' One request object is created here and reused for every order in the loop.
        XMLHTTPReq = New XMLHTTPClass()

        On Error GoTo ErrorHandler
        ' With no base URL the cart setup runs first; if it fails the function returns False
        ' without downloading.
        If FormStores.txtBaseURL(ThisStoreNdx).Text = "" Then
            If Not frmMain.CartSetup() Then GoTo ExitProc
        End If
        frmWebDownLoad.lblMsg.Text = "Getting orders from Volusion API"
        ' The default range is the one pass 0 with NumOrders 0, which applies when no range option
        ' sets other values.
        ReDim OrderIDRng(1)
        OrderIDRng(0) = 0
        OrderIDRng(1) = 0
        NumOrders = 0

        With frmWebDownLoad
            ' Date-based selections are rejected because requests filter by order ID only.
            If .optLastOrder(ThisStoreNdx).Checked Or .optDateRange(ThisStoreNdx).Checked Or .optLastOrderDate(ThisStoreNdx).Checked Then
                .lblMsg.Text = "Dates Not supported for this cart "
                MsgBox(.lblMsg.Text)
                GoTo ExitProc
            ElseIf .optIDRange(ThisStoreNdx).Checked Then
                If Not IsNumeric(.txtFromOrderID(ThisStoreNdx).Text) Then
                    .lblMsg.Text = "Last Order ID must be numeric "
                    MsgBox(frmWebDownLoad.lblMsg.Text)
                    GoTo ExitProc
                End If
                ' The range starts at the entered ID and spans 1000 IDs; for example 1500 gives
                ' 1500 to 2499.
                OrderIDRng(0) = Val(.txtFromOrderID(ThisStoreNdx).Text)
                OrderIDRng(1) = OrderIDRng(0) + 999
                NumOrders = 999
                .lblMsg.Text = "Range limited to 999 orders"
            ElseIf .optOrderRange(ThisStoreNdx).Checked Then
                If Not IsNumeric(.txtFromOrder(ThisStoreNdx).Text) Or Not IsNumeric(.txtToOrder(ThisStoreNdx).Text) Then
                    .lblMsg.Text = "From / To Order IDs must be numeric "
                    MsgBox(frmWebDownLoad.lblMsg.Text)
                    GoTo ExitProc
                End If
                OrderIDRng(0) = Val(.txtFromOrder(ThisStoreNdx).Text)
                OrderIDRng(1) = Val(.txtToOrder(ThisStoreNdx).Text)
                ' The count includes both ends: From 100 and To 120 give 21 orders, while To below
                ' From gives zero or less and stops.
                NumOrders = OrderIDRng(1) - OrderIDRng(0) + 1
                If NumOrders <= 0 Then
                    .lblMsg.Text = "From is < To Order "
                    MsgBox(frmWebDownLoad.lblMsg.Text)
                    GoTo ExitProc
                End If
                If NumOrders > 400 Then
                    .lblMsg.Text = "Warning. Request for move than 400 orders. Requested =" _
                        & NumOrders & " Please confirm. "
                    retB = MsgBox(.lblMsg.Text, vbYesNo)
                    If retB = vbNo Then GoTo ExitProc
                End If
            ElseIf .optIDRange(ThisStoreNdx).Checked Then
                If Not IsNumeric(.txtFromOrderID(ThisStoreNdx).Text) Or
                        Not IsNumeric(.txtToOrderID(ThisStoreNdx).Text) Then
                    .lblMsg.Text = "From / To Order IDs must be numeric "
                    MsgBox(frmWebDownLoad.lblMsg.Text)
                    GoTo ExitProc
                End If

                OrderIDRng(0) = Val(.txtFromOrder(ThisStoreNdx).Text)
                OrderIDRng(1) = Val(.txtToOrder(ThisStoreNdx).Text)
                NumOrders = OrderIDRng(1) - OrderIDRng(0)
                If NumOrders < 0 Then
                    .lblMsg.Text = "From is < To Order "
                    MsgBox(frmWebDownLoad.lblMsg.Text)
                    GoTo ExitProc
                ElseIf NumOrders > 100 Then
                    .lblMsg.Text = "Warning. Request for move than 100 orders. Requested =" & NumOrders &
                        " Please confirm. "
                    retB = MsgBox(.lblMsg.Text, vbYesNo)
                    If retB = vbNo Then GoTo ExitProc
                End If
            ElseIf .optNoParms(ThisStoreNdx).Checked Then 'no parms
            Else
            End If
        End With

        On Error Resume Next
        ' Kill raises an error when no file matches the pattern, so errors are ignored for this
        ' call alone.
        Kill(ProdPath & "LorveTorDownLoad" & CartProfile & "*.xml")
        On Error GoTo ErrorHandler
        TheFNN = "LorveTorDownload" & FormStores.cboStoreCurrent.Text
        TheFN = TheFNN & "FileNames.dat"
        TheFFN = Pth & TheFN
        MainF = TheFFN

        ReDim TheFiles(20)
        ' This file receives the path of every saved response, one per line, and its path is also
        ' kept in FileNamesFFn.
        MaxDebug = FreeFile()
        FileNamesFFn = TheFFN
        TheFFN = MainF
        FileOpen(MaxDebug, MainF, OpenMode.Output)

        ' Each pass requests, saves and checks one order ID; a timeout jumps to ErrorSkip and
        ' moves on to the next ID.
        For X = OrderIDRng(0) To OrderIDRng(1)

            frmWebDownLoad.lblMsg.Text = "Doing Volusion Output File # " & X
            DoEvents()
            ' A stop request clears the flag, sets retB to vbCancel and leaves with EndOK as
            ' earlier orders set it.
            If bStop Then
                bStop = False
                retB = vbCancel
                GoTo ExitProc
            End If

            WebURL = Trim(FormStores.txtBaseURL(ThisStoreNdx).Text) _
            & Trim(FormStores.txtCartPath(ThisStoreNdx).Text)

            URL = VAPIReplace(WebURL)

            frmWebDownLoad.lblMsg.Text = "Sending URL " & X & " to " & CartProfile
            frmWebDownLoad.lblMsg.Refresh()

            ' With NumOrders zero no WHERE filter is added, so the one pass requests the unfiltered
            ' order list.
            If NumOrders > 0 Then
                URL = URL & "&WHERE_Column=o.OrderID&WHERE_Value=" & X
            End If

            URLx = ""
            TheFN = "LorveTorVolusionAPI" & Format(X, "000") & URLx & ".XML"
            TheFFN = ProdPath & TheFN

            ' TheFiles is indexed by order ID and grows on demand: ID 21 against an upper bound of
            ' 20 resizes it to 31, and lower slots stay empty when the range starts high.
            If X > UBound(TheFiles) Then
                ReDim Preserve TheFiles(X + 10)
            End If

            TheFiles(X) = TheFFN

            XMLResponse = ReplaceSpecChars2Norm(XMLResponse)

            FileOpen(77, TheFFN, OpenMode.Output)
            PrintLine(77, XMLResponse)
            FileClose(77)

            frmWebDownLoad.lblMsg.Text = "Writing file " & TheFN

            Dim QueryParameters As String
            QueryParameters = ""
            If MyTesting Then
            End If
            Dim readyState As Integer

            fnDebug("Volusion API Get About to send ", 5)

            readyState = XMLHTTPReq.readyState
            ' The third argument False makes the request synchronous, so send returns only after
            ' the exchange ends and the wait loop below normally finds readyState already at 4.
            XMLHTTPReq.open("POST", URL, False)

            XMLHTTPReq.setRequestHeader("Content-Type", "text/xml; charset=utf-8")
            XMLHTTPReq.setRequestHeader("Connection", "close")
            XMLHTTPReq.setRequestHeader("Content-Action", "Volusion_API")

            DoEvents()
            If bStop Then
                bStop = False
                retB = vbCancel
                GoTo ExitProc
            End If


            ' The body is empty; login, query and filter all travel in the URL.
            XMLHTTPReq.send(QueryParameters)

            Dim timeOut As Integer
            ' The timeout is in seconds and compared against Timer, and zero or less means waiting
            ' without limit; the web delay is converted from seconds to milliseconds for Sleep.
            timeOut = Val(frmSettings.txtTimeOut.Text)
            Dim sleepTime As Integer
            sleepTime = Val(frmSettings.txtWebDelay.Text) * 1000
            Dim startTime As Integer
            startTime = DateAndTime.Timer
            Dim currTime As Integer

            Do Until XMLHTTPReq.readyState = 4

                Dim WasTime As Integer
                WasTime = currTime
                If currTime < WasTime Then
                    'Add a 24 hour's worth of seconds to the current time
                    startTime = DateAndTime.Timer
                    currTime = DateAndTime.Timer + 86400
                Else
                    currTime = DateAndTime.Timer
                End If

                If timeOut > 0 AndAlso currTime - startTime >= timeOut Then
                    Msg = "Time out waiting for Volusion API " & frmMain.cboStoreCurrent.Text
                    fnDebug(Msg, 5)
                    frmWebDownLoad.lblMsg.Text = Msg
                    frmMain.lblMsg.Text = Msg
                    TheFiles(X) = ""
                    GoTo ErrorSkip
                Else
                    Sleep(sleepTime)
                End If
            Loop

            XMLResponse = XMLHTTPReq.responseText
            ' Splitting adjacent tags puts one element per line in the saved file.
            XMLResponse = Replace(XMLResponse, "><", ">" & vbCrLf & "<")

            ' An empty reply ends the loop rather than skipping to the next ID, and the orders saved
            ' before it go on to the conversion step.
            If XMLResponse = "" Then
                frmMain.lblMsg.Text = "Failed - no response "
                frmWebDownLoad.lblMsg.Text = "Failed - no response "
                fnDebug(frmMain.lblMsg.Text, 5)
                Exit For
            End If

            If MyTesting Then XMLDeb(XMLResponse, False, , , "VolResp123.xml")

            FileOpen(77, TheFFN, OpenMode.Output)
            XMLResponse = ReplaceSpecChars2Norm(XMLResponse)
            PrintLine(77, XMLResponse)
            FileClose(77)
            ' Only responses that were actually received are listed in the names file.
            PrintLine(MaxDebug, TheFFN)

            ' The check ignores case because the response is lowercased before searching.
            If InStr(LCase(XMLResponse), "xmldata") = 0 Then
                frmWebDownLoad.lblMsg.Text = "Volusion API Failed not getting XMLDATA store=" & FormStores.cboStoreCurrent.Text
                fnDebug(frmWebDownLoad.lblMsg.Text, 5)
                Exit For
            End If

            I = InStr(XMLResponse, VAPINoDataStr)
            If I > 0 Then
                frmWebDownLoad.lblMsg.Text = "Volusion API Failed no data store=" & FormStores.cboStoreCurrent.Text
                fnDebug(frmWebDownLoad.lblMsg.Text, 5)
                Exit For
            End If

            ' Set only after a response passed both checks, and never reset by a later failure.
            EndOK = True

ErrorSkip:
        Next
        If Not EndOK Then GoTo ExitProc

        ' After a full loop X is one past the upper bound, and after Exit For it is the failing
        ' ID, so trimming to X - 1 drops that slot; for example a no-data reply at ID 5 keeps
        ' slots 0 to 4.
        ReDim Preserve TheFiles(X - 1)

        OutFFN = ProdPath & "LorveTorDownload" & frmMain.cboStoreCurrent.Text & ".tdt"
        OutFN = ProdPath & "LorveTorDownload" & frmMain.cboStoreCurrent.Text
        FileToImport = OutFN & ".tdt"
        frmWebDownLoad.lblMsg.Text = "Convert XTE format to tdt for File To Import=" & FileToImport
        frmWebDownLoad.WB.Visible = False
        frmWebDownLoad.ssTabWebs.Visible = True
        If MaxDebug > 0 Then FileClose(MaxDebug)


        DoEvents()
        If bStop Then
            bStop = False
            retB = vbCancel
            GoTo ExitProc
        End If

        ' Report settings passed to XMLSoap2tdtSub; they name the same template as
        ' VolusionAPITemplate.
        myReport = ",OrderDetails,,T,,,,,,VolusionTemplate.xml,,T,Orders"  'didnt bother to set the "email errors?" to T, since it defaults

        bUsingDateRange = True


        XMLFile = Pth & TheFNN & ".XML"
        ' If the converter fails, the saved files are merged directly into FileToImport; if that
        ' also fails FileToImport is cleared and the download controls are re-enabled.
        If Not XMLSoap2tdtSub(XMLFile, SndHook, myReport, "XMLSoap2TdtNP", "") Then
            If Not XML2FileM.XMLNames2File(TheFiles, FileToImport) Then
                FileToImport = ""
                frmWebDownLoad.SetCtls(True)
                If retB = vbCancel Then GoTo ExitProc
            Else
            End If
        End If
ExitProc:
        VolusionAPIGet = EndOK
        ' Errors are ignored from here on so that closing an already closed file does not re-enter
        ' the handler.
        On Error Resume Next
        If MaxDebug > 0 Then FileClose(MaxDebug)
        FileClose(77)
        Exit Function

' In testing mode execution stops in the debugger and Resume retries the failing line; otherwise
' the user is asked how to proceed and the function ends through ExitProc.
ErrorHandler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Volusion API Get Err=" & Ern & " Hex(" & Hex(Ern) & ") " & Erd
        If MyTesting Then
            Stop
            Resume
        End If

        DoErrorsNoReturnCancelStop(Msg, "CRITICAL" & vbTab & Msg,
            "Click YES to continue, NO to terminate, Cancel to STOP ",
             vbYesNoCancel, vbNo, False, False, True, vbOK, True)
        If retB = vbCancel Then frmWebDownLoad.lblMsg.Text = "Cancelled (VAPIG000219) " & Msg
        GoTo ExitProc
    End Function


    ''' <summary>
    ''' Fills the URL placeholders for the current store: the cart ID goes into both %co% and
    ''' %user%, and the stored password is decoded before it replaces %pswd%.
    ''' </summary>
    Private Function VAPIReplace(ByVal pS As String) As String

        Dim SkpAuth As String
        SkpAuth = ""
        SkpAuth = FormStores.txtPW(ThisStoreNdx).Text
        SkpAuth = DecodePSWD(SkpAuth)

        VAPIReplace = Replace(Replace(Replace(pS,
                                              "%co%", FormStores.txtCartID(ThisStoreNdx).Text),
                                              "%user%", FormStores.txtCartID(ThisStoreNdx).Text),
                                              "%pswd%", SkpAuth)
    End Function
#End Region
End Module
