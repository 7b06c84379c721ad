''' <summary>
''' Checks a remote server for a newer product version and for license state, then offers to launch
''' the update download. ProductUpdateRequestVer builds a query URL (with decrypted
''' activation-registration data when a registration file exists and the product is not a trial) and
''' starts navigation in the embedded browser WB. ProductUpdateGetVer then polls WB until the page
''' is interactive or complete, reads the body text and hands it to DoProductVerParsing. That parser
''' splits the delimited reply, sets shared license state (end dates, status, company limits, trial
''' flag) and returns a zero-padded version string. ProductUpdateCheckIfThereIsUpdate compares that
''' string with AppVerFormat4; the two check routines chain request, read, compare, a user prompt
''' and ProductUpdateGetUpdate, so a request must already be in flight before any read.
''' </summary>
Friend Class frmProductUpdate
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Initial value for the request URL in ProductUpdateRequestVer; that method rebuilds the URL
	''' from the module type before it uses it.
	''' </summary>
	Dim GetVerCtlURL As String = LorveTorShoppingCartIntegratorM.AaaTeXSSLURL & "LorveTorGetVerCtl4.php?fn=VelmeLor"

    ''' <summary>
    ''' Interactive check: starts a request, reads the reply without issuing a second request,
    ''' compares versions and asks the user whether to download.
    ''' </summary>
    Public Sub mnuCheckForUpdate_Click()
        Dim ua As Short
        Dim UpdateVer As String = ""

        Dim i As Short
        Dim j As Short
        Dim Ver1 As String = ""
        Dim Ver2 As String = ""
        Dim Ver3 As String = ""

        Dim TmpStr As String = ""
        Dim LOK As Boolean = False

        Static InHere As Boolean
        Dim ResultVer As String
        Dim Pgm As String
        Dim TmpStr2 As String
        Dim l As Short
        Dim s As Short

        If InHere Then
            ' do nothing
        Else
            InHere = True
        End If
        Dim rt As Boolean
        Dim rs As Boolean = True

        Pgm = "VelmeLor"
        ' If navigation could not even be started, rs stays False and the routine ends without
        ' showing any message.
        rt = ProductUpdateRequestVer(Pgm)
        If Not rt Then
            rs = False
        End If
        If rs Then
            Dim rOutReason As String = ""
            Dim pDoVerRawInLogFile As Boolean = False
            ' Positional arguments map to pPgm, pOutReason, pOutVerRaw and pDoRequestVer. Msg
            ' receives the reason, rOutReason receives the raw version text, and False stops a
            ' second navigation.
            TmpStr = ProductUpdateGetVer("", Msg, rOutReason, pDoVerRawInLogFile)
            ' An empty result covers a timeout, an error page, a missing document or a reply that
            ' yielded no version.
            If TmpStr <> "" Then
                rOutReason = ""
                ' Ver3 is filled ByRef with the server's unpadded version text so the prompt shows
                ' it as the server wrote it.
                If ProductUpdateCheckIfThereIsUpdate(Ver3, rOutReason) Then
                    retB = MyMsgBox("There is an update availble (" & Ver3 & "). Do you want to download it?", MsgBoxStyle.YesNo)
                    If retB = MsgBoxResult.Yes Then
                        ' Yes sets LOK so the program closes after the download starts. No still
                        ' starts the download but keeps running. Cancel leaves without
                        ' downloading.
                        retB = MyMsgBox("You must close down this program before running the update. Close now?" & vbCrLf & vbCrLf & "Restart program after update is completely installed", MsgBoxStyle.YesNoCancel)
                        LOK = (retB = MsgBoxResult.Yes)
                        If retB = MsgBoxResult.Cancel Then
                            Exit Sub
                        End If
                        rOutReason = ""
                        ' ProductUpdateGetUpdate returns True on every path, so CloseEnd runs
                        ' exactly when the user answered Yes.
                        If Not ProductUpdateGetUpdate(rOutReason) Then
                            ua = ua
                        Else
                            If LOK Then
                                CloseEnd()
                            End If
                        End If
                    End If
                Else
                    Ver1 = AppVer
                    ' InStr is 1-based and returns 0 when absent. For AppVer "2.1 Beta 3", "BETA"
                    ' is found at 5 and Left(AppVer, 4) trimmed gives "2.1".
                    ua = CShort(InStr(Ver1.ToUpper(), "BETA", CompareMethod.Binary))
                    If ua > 0 Then
                        Ver1 = Trim(Strings.Left(AppVer, ua - 1))
                    End If
                    retB = MyMsgBox("There is no update available - this is the latest version " & Ver1)

                End If

            Else
                retB = MyMsgBox("Update information is not available at this time")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same sequence as mnuCheckForUpdate_Click, but it shows AppVer unmodified and reports whether
    ''' the sequence ran to the end.
    ''' </summary>
    Public Function DoCheckForUpdate(Optional ByRef pOutReason As String = "") As Boolean
        ' Stays False only when the user cancels the close-down prompt, because Exit Function
        ' skips the final assignment.
        DoCheckForUpdate = False
        Dim ua As Short
        Dim UpdateVer As String = ""

        Dim i As Short
        Dim j As Short
        Dim Ver1 As String = ""
        Dim Ver2 As String = ""
        Dim Ver3 As String = ""

        Dim TmpStr As String = ""
        Dim LOK As Boolean = False

        Static InHere As Boolean
        Dim ResultVer As String
        Dim Pgm As String
        Dim TmpStr2 As String
        Dim l As Short
        Dim s As Short

        If InHere Then
            ' do nothing
        Else
            InHere = True
        End If
        Dim rt As Boolean
        Dim rs As Boolean = True

        Pgm = "VelmeLor"
        rt = ProductUpdateRequestVer(Pgm)
        If Not rt Then
            rs = False
        End If
        If rs Then
            Dim rOutReason As String = ""
            Dim pDoVerRawInLogFile As Boolean = False
            TmpStr = ProductUpdateGetVer("", Msg, rOutReason, pDoVerRawInLogFile)
            If TmpStr <> "" Then
                rOutReason = ""
                If Not ProductUpdateCheckIfThereIsUpdate(Ver3, rOutReason) Then
                    retB = MyMsgBox("There is no update available - this is the latest version " & AppVer)
                Else
                    retB = MyMsgBox("There is an update available (" & Ver3 & "). Do you want to download it?", MsgBoxStyle.YesNo)
                    If retB = MsgBoxResult.Yes Then
                        retB = MyMsgBox("You must close down this program before running the update. Close now?" & vbCrLf & vbCrLf & "Restart program after update is completely installed", MsgBoxStyle.YesNoCancel)
                        LOK = (retB = MsgBoxResult.Yes)
                        If retB = MsgBoxResult.Cancel Then
                            Exit Function
                        End If
                        rOutReason = ""
                        If Not ProductUpdateGetUpdate(rOutReason) Then
                            ua = ua
                        Else
                            If LOK Then
                                CloseEnd()
                            End If
                        End If
                    End If
                End If
            Else
                retB = MyMsgBox("Update information is not available at this time")
            End If
        End If
        ' Reached on every other path, including a failed request or an unavailable reply, so True
        ' means the check ran, not that an update was found.
        DoCheckForUpdate = True


    End Function




    ''' <summary>
    ''' Returns True unconditionally.
    ''' </summary>
    Public Function Logical_Form_Load() As Boolean

		Logical_Form_Load = True
	End Function
	
	Private Sub frmProductUpdate_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Static InHere As Boolean
        Dim ua As Short
        Dim UpdateVer As String
        Dim Msg As String
        If InHere Then
            Msg = "frmUp Form_Load Entered Been Here Before"
            fnDebug(Msg)
            Exit Sub
        Else
            InHere = True
            CreateCtlCollection(Me)
            Me.lblCopyRight.Text = My.Application.Info.Copyright
            Dim rt As Boolean
            Dim Pgm As String = "VelmeLor"
            Dim OutReason As String = ""
            ' The result is not checked here; failures have already been logged inside
            ' ProductUpdateRequestVer.
            rt = ProductUpdateRequestVer(Pgm, False, OutReason)
        End If


    End Sub
    ''' <summary>
    ''' Starts the version-info navigation and returns True once WB.Navigate was called, not when
    ''' the reply arrives. pDoCompanies chooses which company names are sent when thisPV is 9 or
    ''' more.
    ''' </summary>
    Public Function ProductUpdateRequestVer(Optional ByRef pPgm As String = "", Optional pDoCompanies As Boolean = False, Optional ByRef pOutReason As String = "") As Boolean
        pOutReason = ""
        Dim ua As Short
        Dim ub As Short
        Dim lv1 As Short
        Dim lv2 As Short
        Dim lv3 As Short
        Dim s1 As String
        Dim s2 As String
        Dim uc As Short
        Dim ud As Short
        Dim ri As Boolean
        Dim lmoduleType As String = "VelmeLor"

        If pPgm <> "" Then lmoduleType = pPgm

        Dim ru As String = GetVerCtlURL
        Try

            Dim r As Uri


            fnDebug("Product Update Request Ver Entered " & lmoduleType)


            ' fn carries the module type, which defaults to the fixed product code unless pPgm is
            ' non-empty.
            ru = LorveTorShoppingCartIntegratorM.AaaTeXSSLURL & "LorveTorGetVerCtl4.php?fn=" & lmoduleType

            If MyTesting Then

            End If
            ' The dl value matches the first delimiter DoProductVerParsing splits the reply on.
            ru = ru & "&dl=" & "|||"

            ' TheFFN keeps the registration file path for the deletion branch below.
            TheFFN = CTLPath & ActRegFn

            If MyTesting Then


            End If
            Dim s3 As String
            Dim s4 As String


            ' Registration data is added only for non-trial runs whose registration file exists;
            ' otherwise the URL carries just fn and dl.
            If Not pvTrial Then
                If My.Computer.FileSystem.FileExists(CTLPath & ActRegFn) Then
                    s1 = My.Computer.FileSystem.ReadAllText(CTLPath & ActRegFn)
                    s2 = s1
                    fnDebug("PURV ActReg=" & s1)

                    ' Decryption problems are reported through pOutReason, and the Else branch
                    ' below inspects that text.
                    s2 = StringCipher.Decrypt(s1, "YOUR_ACTREG_KEY", False, pOutReason)
                    ' Layout of the decrypted text: character 6 must be "2"; characters 4-5 give
                    ' lv1; 7-9 give lv2; 10-11 give lv3; then lv2 characters of name, lv1
                    ' characters of s3 and lv3 characters of s4 from position 12. With lv2=10,
                    ' lv1=5 and lv3=3, the name is 12-21, s3 is 22-26 and s4 is 27-29.
                    If Mid(s2, 6, 1) = "2" AndAlso IsNumeric(Mid(s2, 4, 2)) AndAlso IsNumeric(Mid(s2, 7, 5)) AndAlso IsNumeric(Mid(s2, 10, 2)) Then
                        lv1 = CShort(Val(Mid(s2, 4, 2)))
                        lv2 = CShort(Val(Mid(s2, 7, 3)))
                        lv3 = CShort(Val(Mid(s2, 10, 2)))
                        ActRegName = Mid(s2, 12, lv2)
                        s3 = Mid(s2, 12 + lv2, lv1)
                        s4 = Mid(s2, 12 + lv1 + lv2, lv3)
                        ' QBCompanyName is sent as-is unless QBPOSCommon.QBCompanyName is
                        ' non-empty, in which case the escaped form of that value replaces it.
                        Dim vbasename As String = QBCompanyName
                        If QBPOSCommon.QBCompanyName <> "" Then
                            vbasename = Uri.EscapeDataString(QBPOSCommon.QBCompanyName)
                        End If

                        ' If we are multicompany and have not pDoCompanies is set as arg to function then 
                        ' use the companies specifically selected from form
                        If pDoCompanies AndAlso thisPV >= 9 Then
                            ' Only a list with 1 to 199 entries is sent. ["A","B"] becomes "A_._B"
                            ' before escaping, the same separator DoProductVerParsing splits s(9)
                            ' on.
                            If ProductCompanies.QBCompanySelectedFromFormLO IsNot Nothing _
                                    AndAlso ProductCompanies.QBCompanySelectedFromFormLO.Count > 0 _
                                    AndAlso ProductCompanies.QBCompanySelectedFromFormLO.Count < 200 Then
                                vbasename = String.Join("_._", ProductCompanies.QBCompanySelectedFromFormLO.ToArray)
                                vbasename = Uri.EscapeDataString(vbasename)

                            End If
                        ElseIf pDoCompanies = False AndAlso thisPV >= 9 Then
                            ' An empty basename asks the server for every company.
                            vbasename = "" ' get them all
                        End If

                        ' The Boolean values render as "True" or "False". The whole decrypted
                        ' registration text goes in ard, which is kept last so the exit log can
                        ' mask it.
                        ru = ru & "&basename=" & vbasename & "&org=" & Uri.EscapeDataString(RegisteredOrg) & "&tr=" & pvTrial & "&prodid=" & "POSEI1" & "&pv=" & thisPV & "&issamp=" & IsSampleCompany & "&ard=" & Uri.EscapeDataString(s2)
                    Else
                        ' A decrypt error deletes the registration file and resets thisPV to 0,
                        ' except when the company name starts with a specific prefix. A malformed
                        ' layout without a decrypt error is only logged.
                        If pOutReason.Contains("Decrypt Err=") Then
                            B = True
                            B = Not QBCompanyName.StartsWith("Eltavel's Pizza")


                            fnDebug("Product Update Request Ver - killing actreg - Decrypt Err " & pOutReason)
                            If B Then
                                If My.Computer.FileSystem.FileExists(TheFFN) Then
                                    Try
                                        ' Clearing the attributes lets Kill delete a read-only
                                        ' file; any deletion failure is swallowed and thisPV keeps
                                        ' its value.
                                        SetAttr(TheFFN, vbNormal)
                                        Kill(TheFFN)
                                        thisPV = 0
                                    Catch ex As Exception
                                        iNop = iNop
                                    End Try
                                End If
                            End If
                        Else
                            fnDebug("PURV no ActReg")
                        End If
                    End If
                End If
            End If


            ' Constructing the Uri from the escaped text throws on a malformed address, sending
            ' control to the Catch before any navigation starts.
            r = New Uri(Uri.EscapeUriString(ru))
            ' Navigate only starts loading; ProductUpdateGetVer later waits on WB.ReadyState to
            ' read the result.
            WB.Navigate(ru)
            ProductUpdateRequestVer = True
        Catch ex As Exception
            pOutReason = "Product Update request Ver Err=" & Err.Number & " " & ex.Message
            If Not ex.InnerException Is Nothing Then
                pOutReason &= " " & ex.InnerException.Message
            End If
            Dim s As String = Strings.Right(ex.StackTrace, 10)
            If MyTesting Then
                Debugger.Break()
            End If
            DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & pOutReason)
        End Try
        ' Everything from "&ard=" on is replaced, so "...&issamp=False&ard=XYZ" is logged as
        ' "...&issamp=False&ard=***".
        Dim LogU As String = ru
        If LogU.Contains("&ard=") Then
            LogU = LogU.Substring(0, LogU.IndexOf("&ard=")) & "&ard=***"
        End If
        fnDebug("Product Update Request Ver Exit " & ProductUpdateRequestVer & " Reason=" & pOutReason & " u=" & LogU)
    End Function
    ''' <summary>
    ''' Returns the zero-padded version from the loaded page, or "" on timeout, error page or
    ''' exception. pOutVerRaw receives the unpadded version, and pDoRequestVer first starts a fresh
    ''' navigation.
    ''' </summary>
    Public Function ProductUpdateGetVer(Optional ByRef pPgm As String = "", Optional ByRef pOutReason As String = "", Optional ByRef pOutVerRaw As String = "", Optional ByRef pDoRequestVer As Boolean = False) As String
        Dim ub As Short
        ProductUpdateGetVer = ""
        Try
            ' Cleared so an expiry message from an earlier call cannot survive;
            ' DoProductVerParsing refills it ByRef.
            ProductMsgDate = ""
            pOutReason = ""
            Dim lmoduleType As String = "VelmeLor"
            If pPgm <> "" Then lmoduleType = pPgm
            Dim Stime As Integer
            Dim Ntime As Integer
            Dim ua As Short
            If pDoRequestVer Then
                If Not ProductUpdateRequestVer(lmoduleType, False) Then
                    pOutReason = "Product Update Request Ver failed " & pOutReason
                    GoTo L8
                End If
            End If


            Dim v3 As Integer
            ' Timer counts seconds since midnight, so elapsed time wraps. With Stime 86390 and
            ' Ntime 10, v3 is -86380, corrected to 20.
            Stime = CInt(DateAndTime.Timer)
            ' Polls every half second until the page is Interactive or Complete. DoEvents pumps
            ' messages so the browser control on this thread can make progress.
            While Not ((WB.ReadyState = WebBrowserReadyState.Complete) OrElse (WB.ReadyState = WebBrowserReadyState.Interactive))
                If (WB.ReadyState = WebBrowserReadyState.Complete) OrElse (WB.ReadyState = WebBrowserReadyState.Interactive) Then Exit While

                Dim rs As Boolean = True

                Sleep(500)
                DoEvents()
                Dim vv As Object
                If WB.Document Is Nothing OrElse WB.Document.DomDocument Is Nothing Then
                    fnDebug("Get Web retry it, document is nothing, status =" & WB.ReadyState)
                Else
                    vv = WB.Document.DomDocument
                    ' Counts polls that had a document; past 100 it shows progress and restarts
                    ' from 0.
                    ub = CShort(ub + 1)
                    If ub > 100 Then
                        Me.lblMsg.Text = "Time=" & CStr(v3) & ", status=" & WB.ReadyState
                        Me.lblMsg.Refresh()
                        ub = 0
                    End If

                End If
                Ntime = CInt(DateAndTime.Timer)
                v3 = Ntime - Stime
                If v3 < 0 Then v3 = v3 + 86400
                Me.lblMsg.Text = "Nav Loop - Timer=" & CStr(v3) & " " & CStr(Ntime) & ", Status = " & WB.ReadyState

                ' More than 120 elapsed seconds abandons the read and returns "" through L8.
                If v3 > 120 Then
                    Msg = "Time out attempting to get version info "

                    pOutReason = Msg
                    fnDebug(Msg)
                    Me.lblMsg.Text = Replace(Msg, vbCrLf, " ")
                    WB.Visible = False
                    GoTo L8
                End If

            End While
            Me.Refresh()

            ' A missing DOM document or body is reported as INFO and yields "".
            If WB.Document.DomDocument Is Nothing Then
                Msg = "Get Web Document is nothing trying to get Product info from LorveTor's server"
                pOutReason = Msg
                DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & Msg)
                GoTo L8
            End If
            If WB.Document.DomDocument.Body Is Nothing Then
                Msg = "Get Web Document body is nothing trying to get Product info from LorveTor's server"
                pOutReason = Msg
                DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & Msg)
                GoTo L8
            End If

            Dim TS As String = WB.Document.DomDocument.Body.innertext
            If TS <> "" Then
                ' Known browser error-page text means no connection. The host-name file is
                ' downloaded again, replacing any old copy, and the routine returns "" either way.
                If TS.Contains("Navigation to the webpage was canceled") OrElse TS.Contains("The page can't be displaced") Then  'Navigation to the webpage was canceled
                    Dim MadeHostFile As Boolean
                    If Not MadeHostFile Then
                        If My.Computer.FileSystem.FileExists(ProdPath & "HostName.txt") Then

                            Kill(ProdPath & "HostName.txt")

                        End If
                        Try
                            My.Computer.Network.DownloadFile("https://www.lorvetor.example/HostName.txt", ProdPath & "HostName.txt")
                        Catch ex As Exception
                            iNop = iNop
                        End Try
                        ' A caught exception fills the Err object, so a non-zero number here means
                        ' the download failed and any partial file is removed.
                        Ern = Err.Number
                        Erd = Err.Description
                        If Ern <> 0 Then
                            pOutReason = "Error downloading HostName.text " & CStr(Ern) & " " & Erd
                            If My.Computer.FileSystem.FileExists(ProdPath & "HostName.txt") Then

                                Kill(ProdPath & "HostName.txt")

                            End If
                            GoTo L8
                        End If
                    End If
                    pOutReason = "Unable to connect to host"
                    Me.lblMsg.Text = pOutReason
                    GoTo L8
                Else
                    fnDebug("Product Update Get Ver data=" & TS)
                    If MyComputer Then


                    End If
                    ' A reply starting with "__" goes through phpSecure.makeInSecurePhp before it
                    ' is parsed.
                    If TS.StartsWith("__") Then
                        TS = phpSecure.makeInSecurePhp(TS)
                    End If
                    ProductUpdateGetVer = DoProductVerParsing(TS, ProductMsgDate, pOutVerRaw, "|||", pOutReason)
                End If
            End If
        Catch ex As Exception
            pOutReason = "Product Update Get Ver Err=" & Err.Number & " " & ex.Message
            If Not ex.InnerException Is Nothing Then
                pOutReason &= " " & ex.InnerException.Message
            End If
            If MyTesting Then
                Debugger.Break()
            End If
            DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & pOutReason)
        End Try
' Every exit path, including the Catch, passes here so the result is logged and WB is hidden.
L8:
        fnDebug("Product Update Get Ver Exit " & ProductUpdateGetVer & " " & pOutReason)
        WB.Visible = False

    End Function
    ''' <summary>
    ''' Reply fields after splitting: 0 version, 1 message appended to pOutReason, 3 status, 4 end
    ''' date, 5 update end date, 6 database PV, 7 companies per license, 8 additional licences, 9
    ''' company list. Sets shared license state and returns the version padded to four digits per
    ''' part.
    ''' </summary>
    Private Function DoProductVerParsing(pS As String, ByRef pProductMsgDate As String, ByRef pOutVerRaw As String, Optional pDLM As String = "|||", Optional ByRef pOutReason As String = "") As String
        Dim x As Integer
        Dim ua, ub, uc, ud, lv1, lv0, lv2, i1 As Integer
        Dim lv3, TS As String
        Dim Ver1 As String
        Dim lVal As String = ""
        Dim ue, uf, ug As Boolean
        Dim uh As Boolean
        Dim ReturnVal As String = ""
        Dim e As Boolean
        Dim q As Boolean

        Dim s() As String, c As Integer = 0, FoundErr As Integer = 0

        Dim sx() As String = Nothing

        retB = 0

        pOutReason = ""
        Dim rk As Boolean

        Dim sy As String
        Dim sz As Short
        Dim ta As Boolean
        Dim tb As Boolean
        Try
            lv3 = pS
            pProductMsgDate = ""

            ' With fewer than 4 fields the reply is split again on "|". "1.2|msg|x|0" yields one
            ' field on "|||" and four on "|".
            s = Split(pS, pDLM)

            c = UBound(s)

            If s.Length < 4 Then


                If pDLM = "|||" Then

                    pDLM = "|"

                    s = Split(pS, pDLM)

                    c = UBound(s)


                End If
            End If
            sy = "DPVP, Length=" & s.Length
            sz = 5


            ta = False

            tb = True

            fnDebug(sy, sz, ta, tb)

            If c > -1 Then
                Ver1 = s(0)
                pOutVerRaw = Ver1
                ' Each part is padded to four digits, so "2.10.3" becomes "0002.0010.0003" and
                ' "2.9" becomes "0002.0009", making string comparison follow numeric order. Val
                ' turns a non-numeric part into 0000.
                sx = Split(Ver1, ".")
                lv0 = UBound(sx)
                lVal = ""
                For z As Integer = 0 To lv0
                    lVal = lVal & Format(Val(sx(z)), "0000") & "." 'leading zeros - makes compare pads left with zeros
                Next
                If Strings.Right(lVal, 1) = "." Then
                    lVal = Strings.Left(lVal, Len(lVal) - 1)
                End If
                ReturnVal = lVal
                If MyTesting Then
                    If s.Length = 3 Then
                    End If
                End If
                ' Both end dates reset to the default Date so that an absent field later reads as
                ' no date.
                ProductEndDate = CDate(Nothing)
                ProductUpdateEndDate = CDate(Nothing)
                ' Optional fields are read only when present. An invalid value is logged and
                ' leaves the earlier shared value in place; only an invalid PV sets pOutReason.
                If s.Length > 3 Then
                    If IsNumeric(s(3)) Then
                        ProductStatus = CInt(s(3))
                    Else


                        sy = "DPVP, Product status invalid=" & s(3)
                        sz = 5

                        ta = False
                        tb = True


                        fnDebug(sy, sz, ta, tb)


                    End If
                End If
                If s.Length > 4 Then
                    If IsDate(s(4)) Then
                        ProductEndDate = CDate(s(4))
                    Else


                        sy = "DPVP, Product End date is not a date=" & s(4)
                        sz = 5


                        ta = False

                        tb = True

                        fnDebug(sy, sz, ta, tb)


                    End If
                End If
                If s.Length > 5 Then
                    If IsDate(s(5)) Then
                        ProductUpdateEndDate = CDate(s(5))
                    End If
                End If

                If s.Length > 6 Then
                    If IsNumeric(s(6)) Then
                        ProductDBPV = CInt(s(6))
                    Else


                        sy = "DPVP, PV is not valid=" & s(6)
                        sz = 5

                        ta = False
                        tb = True
                        fnDebug(sy, sz, ta, tb)


                        pOutReason = "Invalid data from server "
                    End If
                End If
                If s.Length > 7 Then
                    If IsNumeric(s(7)) Then
                        ProductMaxCompaniesPerLicense = CShort(Val(s(7)))
                    Else


                        sy = "DPVP, MaxCompanies is not valid=" & s(7)
                        sz = 5


                        ta = False


                        tb = True


                        fnDebug(sy, sz, ta, tb)


                    End If
                End If
                If s.Length > 8 Then
                    If IsNumeric(s(8)) Then
                        ProductMaxAddtlLicences = CShort(Val(s(8)))
                    Else


                        sy = "DPVP, Addional Licences is not valid=" & s(8)
                        sz = 5

                        ta = False
                        tb = True


                        fnDebug(sy, sz, ta, tb)



                    End If
                End If
                ' Zero companies per license falls back to ProductDiamondMaxCompaniesCon when
                ' thisPV is 9 or more, and otherwise to 1.
                If thisPV >= 9 AndAlso ProductMaxCompaniesPerLicense = 0 Then
                    ProductMaxCompaniesPerLicense = ProductDiamondMaxCompaniesCon
                End If
                If ProductMaxCompaniesPerLicense = 0 Then
                    ProductMaxCompaniesPerLicense = 1
                End If

                ' With 2 additional licences and 3 companies each, (2+1)*3 gives 9. CShort
                ' overflow throws into the Catch.
                ProductTotalCompaniesSupported = CShort((ProductMaxAddtlLicences + 1) * ProductMaxCompaniesPerLicense)
                If ProductTotalCompaniesSupported = 0 Then
                    ProductTotalCompaniesSupported = 1
                End If
                If ProductDBPV >= 9 AndAlso ProductTotalCompaniesSupported > 1 Then
                    If s.Length > 9 Then
                        If s(9) <> "" Then
                            TS = s(9).Trim()
                            If TS <> "" Then
                                ' Uppercased and split on "_._", the separator
                                ' ProductUpdateRequestVer joins with.
                                ProductCompanies.QBCompanySelectedFromFormLO = New List(Of String)(Split(TS.ToUpper(), "_._"))
                            End If
                        Else


                            sy = "DPVP, Companies (BaseName) is blank"
                            sz = 5

                            ta = False
                            tb = True
                            fnDebug(sy, sz, ta, tb)


                        End If
                    End If
                End If
                ' An end date earlier than five days from today triggers the expiring-soon
                ' warning: with the end three days away, the date five days ahead is later, so it
                ' warns.
                Dim gracedateStart As Date = DateAdd(DateInterval.Day, 5, Today)

                ' License enforcement is skipped entirely when MyTesting is set.
                If Not MyTesting Then
                    e = Not pvTrial
                    ' q marks a non-trial, non-empty reply with at least four fields but no valid
                    ' end date; it drives the registration deletion further down.
                    q = e AndAlso pS <> "" AndAlso s.Length > 3 AndAlso ProductEndDate = CDate(Nothing)
                    ' Three tiers are checked in order. With 10 grace days and the end at day 0:
                    ' day 11 is expired and switches to trial; day 5 is in grace; day -3 is
                    ' expiring soon.
                    If ProductEndDate > CDate(Nothing) Then

                        ProductEndGraceDateEnd = DateAdd(DateInterval.Day, ProductEndGraceDays, ProductEndDate)
                        If Today > ProductEndGraceDateEnd Then
                            pProductMsgDate = "Product has not been renewed and grace period exceeded (now expired). Should have been renewed on " & ProductEndDate.ToString(RegistryDateFormat)
                            FormMain.Text &= " " & pProductMsgDate
                            FormMain.lblMsg.Text = pProductMsgDate & " " & FormMain.lblMsg.Text
                            pvTrial = True
                            DoErrorsNoReturn(pProductMsgDate & " You can pay from our web site.  Use our Help, Pay for Renewal menu", "WARNING" & vbTab & vbTab & vbTab & pProductMsgDate, "", MsgBoxStyle.OkOnly, MsgBoxResult.No, True)

                        ElseIf Today > ProductEndDate Then
                            pProductMsgDate = "Product has not been renewed and has expired. Should have been renewed on " & ProductEndDate.ToString(RegistryDateFormat) & " now in grace period "
                            FormMain.Text &= " " & pProductMsgDate

                            FormMain.lblMsg.Text = pProductMsgDate & " " & FormMain.lblMsg.Text

                            DoErrorsNoReturn(pProductMsgDate, "WARNING" & vbTab & vbTab & vbTab & pProductMsgDate, "", MsgBoxStyle.OkOnly, MsgBoxResult.No, True)

                        ElseIf gracedateStart > ProductEndDate Then
                            pProductMsgDate = "Expiring in a few days " & CStr(ProductEndDate) & " Please renew from our Help, Pay for Renewal menu "
                            FormMain.Text &= " " & pProductMsgDate
                            FormMain.lblMsg.Text = pProductMsgDate & FormMain.lblMsg.Text
                            FormMain.Refresh()

                            DoErrorsNoReturn(pProductMsgDate, "WARNING" & vbTab & vbTab & vbTab & pProductMsgDate, "", MsgBoxStyle.OkOnly, MsgBoxResult.No, True)

                        End If
                        pOutReason = pProductMsgDate
                    End If
                    If pProductMsgDate = "" AndAlso ProductUpdateEndDate > CDate(Nothing) Then

                        If Today > ProductUpdateEndDate Then


                        End If
                    End If
                    ' A status below 0 or at 10 and above disables the main tabs and switches to
                    ' trial, but only while the tabs are still enabled.
                    If FormMain.SSTab1.Enabled AndAlso (ProductStatus < 0 OrElse ProductStatus >= 10) Then
                        pProductMsgDate = "Your Account Status with us is not active - code(" & CStr(ProductStatus) & ") this must be corrected before this program will function.  Contact LorveTor Support"
                        FormMain.Text &= " " & pProductMsgDate
                        FormMain.lblMsg.Text = pProductMsgDate & FormMain.lblMsg.Text
                        FormMain.Refresh()
                        pOutReason = pProductMsgDate
                        pvTrial = True
                        FormMain.SSTab1.Enabled = False

                        DoErrorsNoReturn(pProductMsgDate, "WARNING" & vbTab & vbTab & vbTab & pProductMsgDate, "", MsgBoxStyle.OkOnly, MsgBoxResult.No, True)


                    End If
                    ' Runs whether the tabs were just disabled or were already off, so download
                    ' commands and menus always follow SSTab1.
                    If Not FormMain.SSTab1.Enabled Then


                        FormMain.SSTab1.Enabled = False
                        FormMain.cmdAllDownloads.Enabled = False
                        FormMain.cmdDownload.Enabled = False
                        FormMain.cmdDownloadItems.Enabled = False
                        FormMain.cmdGo.Enabled = False
                        FormMain.mnuFile.Enabled = False
                        FormMain.mnuDownload.Enabled = False

                    End If

                    If pProductMsgDate <> "" Then
                        WriteLog(pProductMsgDate)

                    End If

                    ' A q reply deletes the registration file (with the same company-name prefix
                    ' exemption) and sets trial with PV 0, but only when the file exists.
                    If Not MyTesting AndAlso Not pvTrial AndAlso q Then
                        TheFFN = CTLPath & ActRegFn
                        If My.Computer.FileSystem.FileExists(CTLPath & ActRegFn) Then
                            uh = True
                            uh = Not QBCompanyName.StartsWith("Eltavel's Pizza")
                            fnDebug("Do Product Update - killing actreg " & CStr(q))
                            If uh Then

                                Kill(CTLPath & ActRegFn)

                            End If
                            pvTrial = True
                            thisPV = 0
                            pOutReason = "Invalid data return from server "
                        End If
                    End If
                End If
                ' c is UBound, so the server message in s(1) is appended when there are at least
                ' two fields.
                If c > 0 Then
                    pOutReason = pOutReason & s(1)
                End If
            End If
        Catch ex As Exception
            Ern = Err.Number
            pOutReason = "Product Update Get Ver Err=" & Err.Number & " " & ex.Message
            If Not ex.InnerException Is Nothing Then
                pOutReason &= " " & ex.InnerException.Message
            End If
            If MyTesting AndAlso ex.StackTrace IsNot Nothing Then
                pOutReason &= " " & ex.StackTrace.ToString
            End If
            If MyTesting Then

                Debugger.Break()

            End If
            fnDebug(pOutReason)

        End Try
        ' Ver1 is reused for the log: the field count, plus the raw reply when there are fewer
        ' than five fields or no end date.
        Ver1 = "nothing"
        If Not s Is Nothing Then
            Ver1 = CStr(s.Length)
        End If

        If Not (s IsNot Nothing AndAlso s.Length > 4) OrElse ProductEndDate = CDate(Nothing) Then
            Ver1 &= " " & pS
        End If

        fnDebug("Do Product Ver Parsing Exit " & ReturnVal & " " & pOutReason & " Kill=" & CStr(q) & " EndDate=" & CStr(ProductEndDate) & " MySarLen=" & Ver1)
        WB.Visible = False
        DoProductVerParsing = ReturnVal

    End Function
    ''' <summary>
    ''' Returns True only when the server version is greater than AppVerFormat4. With AppVerFormat4
    ''' empty it returns False without reading. It never starts a new request.
    ''' </summary>
    Public Function ProductUpdateCheckIfThereIsUpdate(Optional ByRef pOutUpdateVer As String = "", Optional ByRef pOutReason As String = "") As Boolean

        ' Any runtime error is logged and returns False through L8; under MyTesting it stops and
        ' retries the failing line.
        On Error GoTo LE
        pOutReason = ""

        Dim UpdateVer As String
        Dim uc As Boolean
        Dim ud As Boolean
        If AppVerFormat4 = "" Then

        Else
            If WB.ReadyState = WebBrowserReadyState.Complete OrElse (WB.ReadyState = WebBrowserReadyState.Interactive) Then
                UpdateVer = ProductUpdateGetVer("", pOutReason, pOutUpdateVer, False)
            Else

                UpdateVer = ProductUpdateGetVer("", pOutReason, pOutUpdateVer, False) 'False means do not request version this is a recurse vs an initial run from another fn
            End If
            ud = True

            If UpdateVer <> "" Then
                ' Compares padded strings, so "0002.0010.0000" is greater than "0002.0009.0005".
                If UpdateVer > AppVerFormat4 Then
                    ProductUpdateCheckIfThereIsUpdate = True
                    ' AppVerNewAvail and the ByRef output both hold the unpadded server version
                    ' for display.
                    AppVerNewAvail = pOutUpdateVer
                    pOutUpdateVer = pOutUpdateVer
                End If

            End If
        End If
L8:
        Exit Function
LE:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Product Update Check If THere Is Update Err=" & CStr(Ern) & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        fnDebug(Msg)
        Resume L8

    End Function
    ''' <summary>
    ''' Opens the download address with the shell's default handler, using AaaTeXEXEPath as the
    ''' working directory and show command 1 (normal window).
    ''' </summary>
    Public Function ProductUpdateGetUpdate(Optional ByRef pPgm As String = "") As Boolean

        Dim ua As Short
        Dim lmoduleType As String = "VelmeLor"
        If pPgm <> "" Then lmoduleType = pPgm
        Dim URL As String = "https://www.lorvetor.example/downloads/VelmeLorUpdate.exe"

        retB = ShellExecute(0, vbNullString, URL, vbNullString, AaaTeXEXEPath, 1)

        ' True is returned whatever ShellExecute reported; its result only lands in retB.
        ProductUpdateGetUpdate = True


    End Function

End Class
