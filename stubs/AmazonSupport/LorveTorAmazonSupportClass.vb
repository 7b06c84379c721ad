' Stand-in for the maker's Amazon support module LorveTorAmazonSupportClass.dll, whose AmazonClass
' awsAmazonModule.AmazonAPIGet calls for the Amazon{API}, AmazonFBA{API} and AmazonSettlement{API}
' downloads; built beside the program at the version its housekeeper (AmazonAPIHouseKeeper) compares.
Imports System.Net
Imports System.Security.Cryptography
Imports System.Text
Imports System.Text.RegularExpressions

Namespace LorveTorAmazonSupportClass
    ''' <summary>
    ''' The maker's Amazon support class, written from its one caller, awsAmazonModule.AmazonAPIGet.
    ''' AmazonDoFunction runs the download that AmazonArgStr asks for through the Amazon MWS Reports
    ''' API: requests signed with Signature Version 2 (HmacSHA256) and posted to Amazon's endpoint
    ''' for the country. The reports are saved as the files the arguments name.
    ''' </summary>
    Public Class AmazonClass
        ''' <summary>
        ''' The developer's MWS credentials that sign every request.
        ''' </summary>
        Private Const AccessKeyId As String = "YOUR_MWS_ACCESS_KEY_ID"
        Private Const SecretKey As String = "YOUR_MWS_SECRET_KEY"
        Private Const ReportsVersion As String = "2009-01-01"
        Private Const OrdersReport As String = "_GET_FLAT_FILE_ORDERS_DATA_"
        Private Const FBAReport As String = "_GET_AMAZON_FULFILLED_SHIPMENTS_DATA_"
        Private Const SettlementReport As String = "_GET_V2_SETTLEMENT_REPORT_DATA_FLAT_FILE_V2_"
        ''' <summary>
        ''' A requested report is asked for again every PollSecs seconds, at most PollMax times.
        ''' </summary>
        Private Const PollSecs As Integer = 15, PollMax As Integer = 80
        Private Shared ReadOnly ArgKeys() As String = {"startDate", "endDate", "LogPath", "file", "filefba", "country"}

        Public AmazonMarketplaceId As String = ""
        Public AmazonMerchantId As String = ""
        ''' <summary>
        ''' "command key value key value ...": the command is download, downloadfba,
        ''' DownloadOrdersAndByDateAndFBA or GetSettlementReport; the keys are startDate, endDate,
        ''' LogPath, file, filefba (paths with "~" for each space) and country.
        ''' </summary>
        Public AmazonArgStr As String = ""
        ''' <summary>
        ''' Why the last AmazonDoFunction failed. Shared, so any instance reads it.
        ''' </summary>
        Public Shared AmazonResultsReason As String = ""

        Private mArgs As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Private mEndPoint As String = ""

        ''' <summary>
        ''' Runs the command. On success pOutMsg says so, followed for settlement reports by a tab
        ''' and the name of each file saved. On failure it returns False, pOutReason names the
        ''' command and AmazonResultsReason tells why ("No report ..." when Amazon has no
        ''' settlement report for the dates).
        ''' </summary>
        Public Function AmazonDoFunction(ByRef pOutMsg As String, Optional ByRef pOutReason As String = "") As Boolean
            Dim lCmd As String = ""
            Dim lFiles As New List(Of String)

            pOutReason = ""
            AmazonResultsReason = ""
            Try
                lCmd = ParseArgs()
                mEndPoint = CountryEndPoint(Arg("country"))
                Log(lCmd & " from " & mEndPoint & " merchant=" & AmazonMerchantId)
                Select Case lCmd.ToLower
                    Case "download"
                        GetReportFile(OrdersReport, Arg("file"))
                    Case "downloadfba"
                        GetReportFile(FBAReport, Arg("file"))
                    Case "downloadordersandbydateandfba"
                        GetReportFile(OrdersReport, Arg("file"))
                        GetReportFile(FBAReport, Arg("filefba"))
                    Case "getsettlementreport"
                        lFiles = GetSettlementFiles(Arg("file"))
                        If lFiles.Count = 0 Then Throw New Exception("No report available from " & Arg("startDate") & " to " & Arg("endDate"))
                    Case Else
                        Throw New ArgumentException("Unknown Amazon function " & lCmd)
                End Select
                pOutMsg = "Amazon " & lCmd & " complete"
                For Each lFile As String In lFiles
                    pOutMsg &= vbTab & lFile
                Next
                Log(pOutMsg)
                Return True
            Catch ex As Exception
                AmazonResultsReason = ex.Message
                pOutReason = "Amazon " & lCmd & " failed"
                Log(pOutReason & " " & ex.Message)
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Splits AmazonArgStr into the command and its key values; a value runs up to the next
        ''' key, so a folder with spaces stays whole, and "~" in a file path is a space.
        ''' </summary>
        Private Function ParseArgs() As String
            Dim lCmd As String = "", lKey As String = ""
            mArgs.Clear()
            For Each lWord As String In Split(Trim(AmazonArgStr), " ")
                If lWord = "" Then Continue For
                If lCmd = "" Then
                    lCmd = lWord
                ElseIf Array.Exists(ArgKeys, Function(k) String.Equals(k, lWord, StringComparison.OrdinalIgnoreCase)) Then
                    lKey = lWord
                    mArgs(lKey) = ""
                ElseIf lKey <> "" Then
                    mArgs(lKey) = Trim(mArgs(lKey) & " " & lWord)
                End If
            Next
            If mArgs.ContainsKey("file") Then mArgs("file") = Replace(mArgs("file"), "~", " ")
            If mArgs.ContainsKey("filefba") Then mArgs("filefba") = Replace(mArgs("filefba"), "~", " ")
            Return lCmd
        End Function

        Private Function Arg(ByVal pKey As String) As String
            If mArgs.ContainsKey(pKey) Then Return mArgs(pKey)
            Return ""
        End Function

        Private Shared Function CountryEndPoint(ByVal pCountry As String) As String
            Select Case UCase(pCountry)
                Case "CA" : Return "https://mws.amazonservices.ca"
                Case "MX" : Return "https://mws.amazonservices.com.mx"
                Case "UK", "GB", "DE", "FR", "IT", "ES" : Return "https://mws-eu.amazonservices.com"
                Case "IN" : Return "https://mws.amazonservices.in"
                Case "JP" : Return "https://mws.amazonservices.jp"
                Case "AU" : Return "https://mws.amazonservices.com.au"
                Case Else : Return "https://mws.amazonservices.com"
            End Select
        End Function

        ''' <summary>
        ''' Requests a report for the dates given, waits until Amazon has made it, and saves it
        ''' as pFFn.
        ''' </summary>
        Private Sub GetReportFile(ByVal pReportType As String, ByVal pFFn As String)
            Dim lParms As New Dictionary(Of String, String)
            Dim lReply As String, lStatus As String = "", lTry As Integer

            lParms("ReportType") = pReportType
            lParms("MarketplaceIdList.Id.1") = AmazonMarketplaceId
            If Arg("startDate") <> "" Then lParms("StartDate") = Arg("startDate")
            If Arg("endDate") <> "" Then lParms("EndDate") = Arg("endDate")
            Dim lRequestId As String = Tag(CallMws("RequestReport", lParms), "ReportRequestId")
            If lRequestId = "" Then Throw New Exception("Amazon gave no report request ID for " & pReportType)
            For lTry = 1 To PollMax
                lReply = CallMws("GetReportRequestList", New Dictionary(Of String, String) From {{"ReportRequestIdList.Id.1", lRequestId}})
                lStatus = Tag(lReply, "ReportProcessingStatus")
                Select Case lStatus
                    Case "_DONE_"
                        SaveReport(Tag(lReply, "GeneratedReportId"), pFFn)
                        Exit Sub
                    Case "_DONE_NO_DATA_"
                        Throw New Exception("No report data for " & pReportType & " from " & Arg("startDate") & " to " & Arg("endDate"))
                    Case "_CANCELLED_"
                        Throw New Exception("Amazon cancelled report " & pReportType)
                End Select
                Threading.Thread.Sleep(PollSecs * 1000)
            Next
            Throw New Exception("Report " & pReportType & " not ready, status=" & lStatus)
        End Sub

        ''' <summary>
        ''' Saves every settlement report available between the dates given, each as pFFn with
        ''' "_" and the report ID before its extension, and returns the file names.
        ''' </summary>
        Private Function GetSettlementFiles(ByVal pFFn As String) As List(Of String)
            Dim lParms As New Dictionary(Of String, String)
            Dim lFiles As New List(Of String)
            Dim lFFn As String

            lParms("ReportTypeList.Type.1") = SettlementReport
            lParms("MaxCount") = "100"
            If Arg("startDate") <> "" Then lParms("AvailableFromDate") = Arg("startDate")
            If Arg("endDate") <> "" Then lParms("AvailableToDate") = Arg("endDate")
            For Each lReportId As String In Tags(CallMws("GetReportList", lParms), "ReportId")
                lFFn = pFFn & "_" & lReportId
                If InStrRev(pFFn, ".") > InStrRev(pFFn, "\") Then lFFn = Left(pFFn, InStrRev(pFFn, ".") - 1) & "_" & lReportId & Mid(pFFn, InStrRev(pFFn, "."))
                SaveReport(lReportId, lFFn)
                lFiles.Add(lFFn)
            Next
            Return lFiles
        End Function

        Private Sub SaveReport(ByVal pReportId As String, ByVal pFFn As String)
            If pReportId = "" Then Throw New Exception("Amazon gave no report ID")
            IO.File.WriteAllText(pFFn, CallMws("GetReport", New Dictionary(Of String, String) From {{"ReportId", pReportId}}), New UTF8Encoding(False))
            Log("Report " & pReportId & " saved as " & pFFn)
        End Sub

        ''' <summary>
        ''' Posts one MWS action with the common parameters, signed over "POST", the host, the path
        ''' and the parameters sorted by name; returns the reply, or raises Amazon's error message.
        ''' </summary>
        Private Function CallMws(ByVal pAction As String, ByVal pParms As Dictionary(Of String, String)) As String
            Dim lUri As New Uri(mEndPoint)
            Dim lSig As String

            pParms("Action") = pAction
            pParms("AWSAccessKeyId") = AccessKeyId
            pParms("Merchant") = AmazonMerchantId
            pParms("SignatureMethod") = "HmacSHA256"
            pParms("SignatureVersion") = "2"
            pParms("Timestamp") = DateTime.UtcNow.ToString("yyyy-MM-dd'T'HH:mm:ss'Z'", Globalization.CultureInfo.InvariantCulture)
            pParms("Version") = ReportsVersion
            Dim lKeys As New List(Of String)(pParms.Keys)
            lKeys.Sort(AddressOf String.CompareOrdinal)
            Dim lQuery As String = String.Join("&", lKeys.ConvertAll(Function(k) UrlEncode(k) & "=" & UrlEncode(pParms(k))))
            Dim lToSign As String = "POST" & vbLf & lUri.Authority.ToLower & vbLf & lUri.AbsolutePath & vbLf & lQuery
            Using lHmac As New HMACSHA256(Encoding.UTF8.GetBytes(SecretKey))
                lSig = Convert.ToBase64String(lHmac.ComputeHash(Encoding.UTF8.GetBytes(lToSign)))
            End Using
            Using lWeb As New WebClient()
                lWeb.Encoding = Encoding.UTF8
                lWeb.Headers(HttpRequestHeader.ContentType) = "application/x-www-form-urlencoded; charset=utf-8"
                Try
                    Return lWeb.UploadString(lUri, "POST", lQuery & "&Signature=" & UrlEncode(lSig))
                Catch ex As WebException When ex.Response IsNot Nothing
                    Using lReader As New IO.StreamReader(ex.Response.GetResponseStream())
                        Dim lReply As String = lReader.ReadToEnd()
                        Throw New Exception(pAction & " " & Tag(lReply, "Code") & " " & Tag(lReply, "Message") & " " & ex.Message)
                    End Using
                End Try
            End Using
        End Function

        ''' <summary>
        ''' RFC 3986 encoding, as the signature needs: only letters, digits and "-_.~" stay.
        ''' </summary>
        Private Shared Function UrlEncode(ByVal pS As String) As String
            Dim lOut As New StringBuilder
            For Each lByte As Byte In Encoding.UTF8.GetBytes(pS)
                If (lByte >= 65 AndAlso lByte <= 90) OrElse (lByte >= 97 AndAlso lByte <= 122) OrElse (lByte >= 48 AndAlso lByte <= 57) OrElse "-_.~".IndexOf(ChrW(lByte)) >= 0 Then
                    lOut.Append(ChrW(lByte))
                Else
                    lOut.Append("%" & lByte.ToString("X2"))
                End If
            Next
            Return lOut.ToString
        End Function

        Private Shared Function Tags(ByVal pXML As String, ByVal pName As String) As List(Of String)
            Dim lOut As New List(Of String)
            For Each lMatch As Match In Regex.Matches(pXML, "<(?:\w+:)?" & pName & ">(.*?)</", RegexOptions.Singleline)
                lOut.Add(Trim(lMatch.Groups(1).Value))
            Next
            Return lOut
        End Function

        Private Shared Function Tag(ByVal pXML As String, ByVal pName As String) As String
            Dim lAll As List(Of String) = Tags(pXML, pName)
            If lAll.Count = 0 Then Return ""
            Return lAll(0)
        End Function

        ''' <summary>
        ''' Adds a line to LorveTorAmazon.log in the LogPath folder; logging never stops a download.
        ''' </summary>
        Private Sub Log(ByVal pText As String)
            If Arg("LogPath") = "" Then Exit Sub
            Try
                IO.File.AppendAllText(Arg("LogPath") & If(Arg("LogPath").EndsWith("\"), "", "\") & "LorveTorAmazon.log", Now.ToString("yyyy-MM-dd HH:mm:ss") & vbTab & pText & vbCrLf)
            Catch ex As Exception
            End Try
        End Sub
    End Class
End Namespace
