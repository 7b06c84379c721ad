Option Strict Off
Option Explicit On

Imports System.Xml
Imports System.Web
Imports Newtonsoft.Json

Imports SD = System.Drawing
Imports ADODB
Imports Excel = Microsoft.Office.Interop.Excel
Imports MSXML2
Imports System.Security.Cryptography
Imports org.phprpc

Partial Module awsChannelAdvisorsStuff


#Region "XML Section"

    ' ********************************************************************************************************
    '   XMLSoapDoRequestCheckStatus
    ' ********************************************************************************************************
    Public Function XMLSoapDoRequestCheckStatus(pXML As String, ByRef MyStoreNdx As Integer, ByRef pOutFaultMessage As String, ByRef pOutXMLResponse As String, mEndString As String, pReportErr As Boolean, ByRef pOutNoMore As Boolean, ByRef pXMLHttpObj As MSXML2.XMLHTTP, Optional ByRef pOutReason As String = "") As Boolean

        ' The search positions used with InStr are Integer like its result, so a match past
        ' position 32767 is handled the same as any other position.
        Dim s As Short = 0
        Dim e As Integer = 0
        Dim b As Integer = 0

        Dim BeginString As Integer
        Dim EndString As Integer = 0
        Dim LenString As Short = 0

        Dim soapMethod As String = ""

        Dim strResp As String = ""
        Dim S1 As String = ""
        Dim S2 As String = ""
        Dim pFaultCode As String = ""
        Dim pFaultString As String = ""

        ' Any runtime error jumps to ErrorHandler1, which logs it, leaves the reason in pOutReason
        ' and returns False.
        On Error GoTo ErrorHandler1

        S1 = pXML
        ' This position picks the branch: zero means there is no SOAP fault element, and any other
        ' value starts the fault-string path below.
        BeginString = InStr(S1, "<faultstring>")
        ' With no fault string, the reply still counts as failed if it holds a Failure status
        ' (matched case-sensitively) or is exactly the bare Bad Request page.
        If (BeginString = 0) AndAlso ((InStr(S1, "<Status>Failure</Status>", CompareMethod.Binary) > 0) OrElse S1 = "<html><body>Bad Request</body></html>" OrElse (InStr(S1, "</faultcode><faultstring>") > 0)) Then

            Msg = "Failure getting XML Page " & frmMain.txtStoreName(MyStoreNdx).Text
            CommonM.fnDebug("Web Do, XML " & Msg & x & S1, 5, False, True, True, False, False, 100000, 10000000L)
            e = InStr(S1, "<Message>")
            If e > 0 Then
                ' This skips past the opening tag so Mid takes only the message text. For S1 =
                ' "<Message>Bad</Message>", e goes from 1 to 10, b = 13, and Mid(S1, 10, 3) =
                ' "Bad".
                e = e + Len("<Message>")
                b = InStr(e, S1, "<")
                If b > 0 Then
                    pFaultCode = Mid(S1, e, b - e)
                    pOutFaultMessage = pFaultCode
                    pOutReason = "Error Code " & pOutFaultMessage
                End If
            Else
                e = InStr(S1, "<Message>")
                If e > 0 Then
                    e = e + Len("<Message>")
                    b = InStr(e, S1, "<")
                    If b > 0 Then
                        pFaultCode = Mid(S1, e, b - e - 1)
                        pOutFaultMessage = pFaultCode
                        pOutReason = "Error Code 2 " & pOutFaultMessage
                    End If
                End If
            End If
            ' A line break after every ">" makes the logged and returned XML readable. "<a>1</a>"
            ' becomes "<a>" & vbCrLf & "1</a>" & vbCrLf.
            S1 = Replace(S1, ">", ">" & vbCrLf)
            pOutXMLResponse = S1
            ' The prefix applies even when no Message element was found, so pOutReason is never
            ' empty on this path.
            pOutReason = "Error response " & pOutReason
        Else

            If (BeginString > 0) Then
                CommonM.fnDebug("XML Soap Do Request Check Status, XML " & Msg & x & S1, 5, False, True, True, False, False, 100000, 10000000L)
                ' This adds the 13 characters of "<faultstring>", so the text runs from just after
                ' that tag up to the closing tag.
                BeginString = BeginString + Len("<faultstring>")
                EndString = InStr(BeginString, S1, "</faultstring>")
                Msg = "At least 1 failure to reset the export state occurred "
                If (EndString > 0) Then
                    ' The fault text is returned trimmed, while the raw XML is not copied to
                    ' pOutXMLResponse on this branch.
                    pOutFaultMessage = Trim(Mid(S1, BeginString, EndString - BeginString))
                    Msg = "Failure in communicating. Fault String=" & vbCrLf & Trim(Mid(S1, BeginString, EndString - BeginString)) & " Interface " & frmMain.txtStoreName(MyStoreNdx).Text
                    ' Line breaks are flattened so the whole message fits the single status label.
                    FormWebDownload.lblMsg.Text = Replace(Msg, x, " ")
                    If pReportErr Then
                        DoErrorsNoReturnCancelStop(Msg, "ERROR" & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                        ' retB is the shared answer from the dialog. The value 2
                        ' (MsgBoxResult.Cancel) stops processing, with the function still
                        ' returning False.
                        If retB = MsgBoxResult.Cancel Then
                            frmWebDownLoad.lblMsg.Text = "Cancelled (XMLDO00343) " & Msg
                            GoTo QuickExit1
                        End If
                    Else
                        CommonM.fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000L)
                        If retB = 2 Then
                            frmWebDownLoad.lblMsg.Text = "Cancelled (XMLDO00343B) " & Msg
                            GoTo QuickExit1
                        End If
                    End If
                Else
                    Msg = "Error in communications. For Interface " & frmMain.txtStoreName(MyStoreNdx).Text
                    If pReportErr Then
                        DoErrorsNoReturnCancelStop(Msg, "ERROR" & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                        If retB = MsgBoxResult.Cancel Then
                            frmWebDownLoad.lblMsg.Text = "Cancelled (XMLDO00343E) " & Msg
                            GoTo QuickExit1
                        End If
                    Else
                        CommonM.fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000L)
                    End If
                    S1 = Replace(S1, ">", ">" & vbCrLf)
                    pOutXMLResponse = S1
                    ' This sets the shared retB to 2 so later code sees the same state as a user
                    ' Cancel.
                    retB = 2
                    pOutReason = "Error Code 3 " & pOutXMLResponse
                End If
            Else
                If (InStr(S1, "<faultstring>") > 0) Then
                    Msg = "At least 1 failure to reset the export state occurred "
                    CommonM.fnDebug("XML Soap Do Request Check Status, XML " & Msg & x & S1, 5, False, True, True, False, False, 100000, 10000000L)
                    S1 = Replace(S1, ">", ">" & vbCrLf)
                    pOutXMLResponse = S1
                    retB = 2
                    pOutReason = "Error Code 4 " & pOutXMLResponse
                Else
                    ' mEndString is the marker for "no more data". A reply that contains it, or
                    ' the same marker with all spaces removed, sets pOutNoMore. For example,
                    ' "<Done> true" is also found as "<Done>true".
                    If InStr(S1, mEndString) > 0 Then
                        pOutNoMore = True
                    Else
                        If InStr(S1, Replace(mEndString, " ", "")) > 0 Then
                            pOutNoMore = True
                        End If
                    End If
                    S1 = Replace(S1, ">", ">" & vbCrLf)
                    ' pXMLHttpObj must still hold the finished request here, because its headers
                    ' are read only on this success path.
                    txtResponseHeaders = pXMLHttpObj.getAllResponseHeaders()
                    txtResponse = S1
                    pOutXMLResponse = S1
                    S2 = Replace(mEndString, " ", "")
                    ' This is the only assignment of True. Every fault, failure or error path
                    ' leaves the default False.
                    XMLSoapDoRequestCheckStatus = True
                End If
            End If
        End If
        Exit Function

QuickExit1:
        Exit Function

ErrorHandler1:
        CommonM.Ern = Err.Number
        CommonM.Erd = Err.Description
        pOutReason = "XML Soap Do Request Check Status Err=" & CommonM.Ern & " " & CommonM.Erd
        ' When MyTesting is set, this breaks into the debugger and retries the failing line
        ' instead of logging.
        If MyTesting Then Stop : Resume
        CommonM.fnDebug(pOutReason, 5, False, True, True, False, False, 100000, 10000000L)
        ' Resuming at QuickExit1 clears the error state and exits with the result still False.
        Resume QuickExit1
    End Function
#End Region


    '--------------------------------------------------------------
    '   SoapProductStockBuild - builds XML product stock segment
    '--------------------------------------------------------------
    Public Const SoapProductStockArrayBegin As String = "<StockArray><ProductStock><ProductCode>string</ProductCode><Stock>int</Stock></ProductStock>"
    ''' <summary>
    ''' This closing tag is appended after the stock template has passed through
    ''' SoapProductStockReplace.
    ''' </summary>
    Public Const SoapProductStockArrayEnd As String = "</StockArray>"

    Public Function SoapProductStockBuild(ByRef pXMLseg As Object) As Boolean
        ' The segment is rebuilt from the constant template on each call, so any earlier content
        ' of pXMLseg is discarded.
        pXMLseg = SoapProductStockArrayBegin
        SoapProductStockReplace(pXMLseg)
        pXMLseg = pXMLseg & SoapProductStockArrayEnd
        Return True
    End Function
    Public Function SoapProductStockReplace(ByRef pS As String) As Boolean

    End Function


''' <summary>
''' Each element holds its own keyword as placeholder text, which SoapCustomerReplace swaps for the
''' matching value.
''' </summary>
Public Const SoapCustomerArrayBegin As String = "<CustomerArray><CustomerDetail><AccountID>AccountID</AccountID><CompanyName>CompanyName</CompanyName><Address1>Address1</Address1><Addres2>Addres2</Addres2><State>State</State><ZipCode>ZipCode</ZipCode><Country>Country</Country><ContactTitle>ContactTitle</ContactTitle><ContactFirstName>ContactFirstName</ContactFirstName><ContactSurname>ContactSurname</ContactSurname><Username>Username</Username><Password>Password</Password><AccountStatus>AccountStatus</AccountStatus><PriceListID>PriceListID</PriceListID><Accountbalance>Accountbalance</Accountbalance><CreditLimit>CreditLimit</CreditLimit><SettlementDiscount>SettlementDiscount</SettlementDiscount><ResellerPermitID>ResellerPermitID</ResellerPermitID><PaymentMethod>%PaymentMethod%</PaymentMethod><Deleted>Deleted</Deleted></CustomerDetail>"
Public Const SoapCustomerArrayEnd As String = "</CustomerArray></CustomerManager>"

Public Function SoapCustomerBuild(ByRef pXMLseg As String, ByRef SoapKeyWordsAR() As String, SoapKeyValAR() As String) As Boolean
        ' The template is copied fresh each call, and its keywords are substituted before the
        ' closing tags are added.
        pXMLseg = SoapCustomerArrayBegin
    SoapCustomerReplace(pXMLseg, SoapKeyWordsAR, SoapKeyValAR)
    pXMLseg = pXMLseg & SoapCustomerArrayEnd
    Return True
End Function

Public Function SoapCustomerReplace(ByRef pS As String, ByRef SoapKeyWordsAR() As String, ByRef SoapKeyValAR() As String) As Boolean
    Dim kw As Short

    ' The arrays are passed to XMLSoapM.SoapSetKWCustomers before the loop reads them, so whatever
    ' that call leaves in them is what gets substituted.
    XMLSoapM.SoapSetKWCustomers(SoapKeyWordsAR, SoapKeyValAR)
    ' Keywords and values pair up by index, so SoapKeyValAR needs an entry for every index up to
    ' UBound(SoapKeyWordsAR), or the lookup fails.
    For kw = 0 To UBound(SoapKeyWordsAR)
        If SoapKeyWordsAR(kw) <> "" Then
            ' Replace swaps every occurrence of the keyword anywhere in the string, tag names
            ' included, and each later keyword works on the result of the earlier ones.
            pS = Replace(pS, SoapKeyWordsAR(kw), SoapKeyValAR(kw))
        End If
    Next kw
    Return True
End Function
End Module
