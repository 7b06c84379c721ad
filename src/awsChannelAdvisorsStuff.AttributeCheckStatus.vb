Imports System.Data.OleDb
Imports System.IO
Imports System.Math
Imports System.Net.Mail
Imports org.phprpc

Partial Module awsChannelAdvisorsStuff

    ''' <summary>
    ''' Polls the requests already sent for the SKUs at indices pStart to pStart+pNoOf-1. Each index
    ''' pairs a request in MyAttrXTTPObjAR with the SOAP body in MyAttribXMLsAR and the SKU in
    ''' SKUsInThisFileAR. It returns True only when the loop runs to its end or when MyTesting
    ''' catches an error. A stop request or any other error returns False.
    ''' </summary>
    Private Function DoCAAttrCheckStatus(pStart As Integer, pNoOf As Integer, ByRef MyAttrPerNdx As Integer, ByRef MyAttrXTTPObjAR() As MSXML2.XMLHTTP40, ByRef SKUsInThisFileAR() As String, ByRef MyAttribXMLsAR() As String, ByRef MyAttrARNotUsed As Object, Optional pCAVOverride As String = "", Optional ByRef pOutReason As String = "") As Boolean
        Const MyTagHdr = "<Attribute>"
        Const MyTagFtr = "</Attribute>"
        Dim n, ndx, pass As Integer
        Dim AttrName, s1, s2, s3, s4, CurrSku, st, MyTestSKU, MyTempURLPostAddress As String
        On Error GoTo ErrHandler

        fnDebug("Do CA Attr Check Status Entered Skus  ", 5, False, True, True, False, False, 100000, 10000000)

        ' Gives the channel two seconds to answer before the first poll.
        Sleep(2000) 'for ch advisors

        FormSettings.txtWebDelayUp.Text = Trim(FormSettings.txtWebDelayUp.Text)

        pass = 0

        Dim Retries, WebDelay, NdxSent, i, NdxToUse As Integer

        Retries = Val(FormSettings.txtRetries.Text)
        WebDelay = Val(FormSettings.txtWebDelay.Text)
        s3 = ""


        ' Out-of-range settings fall back to 5. A blank retries box gives Val 0, so 5 retries are
        ' used; a delay of 45 seconds becomes 5.
        If Retries <= 0 OrElse Retries > 200 Then
            Retries = 5
        End If

        If WebDelay < 0 OrElse WebDelay > 30 Then
            WebDelay = 5
        End If

        ' With pStart=10 and pNoOf=5 this visits indices 10 to 14, stopping early if the SOAP body
        ' array is shorter.
        For n = pStart To pStart + pNoOf - 1
            If n >= MyAttribXMLsAR.Length Then Exit For

            FormWebDownload.lblMsg.Text = "Now getting Channel Advisor's response for Attr #" & n & " SKU=" & SKUsInThisFileAR(n) & " Interface " & FormMain.cboStoreCurrent.Text
            FormWebDownload.lblMsg.Refresh()
            FormMain.lblMsg.Text = FormWebDownload.lblMsg.Text
            FormMain.lblMsg.Refresh()

            fnDebug("DCACS, " & FormWebDownload.lblMsg.Text, 5, False, True, True, False, False, 100000, 10000000)

            Sleep(200)

            Dim daysToKill As Integer = Val(FormSettings.txtTimeOut.Text)

            If i <= 0 Then
                i = 120
            End If

            ' A readyState of 0 means the request was never opened, so that index is skipped
            ' entirely.
            If MyAttrXTTPObjAR(n).readyState <> 0 Then
                ' Polls about once a second. With txtTimeOut set to 30 the loop allows up to 31
                ' checks, roughly 31 seconds, and shows progress every fifth second.
                For i = 0 To daysToKill
                    If MyAttrXTTPObjAR(n).readyState = 4 Then
                        Exit For
                    End If

                    fnDebug("Get CA Inventory Data Get Attrs Sleeping on ndx=" & n, 5, False, True, True, False, False, 100000, 10000000)

                    If i Mod 5 = 0 AndAlso i > 0 Then
                        FormWebDownload.lblMsg.Text = "Waiting for CA Response for Attribute  SKU=" & SKUsInThisFileAR(n) & " Seconds passed=" & i
                        FormWebDownload.lblMsg.Refresh()
                        FormMain.lblMsg.Text = FormWebDownload.lblMsg.Text
                        FormMain.lblMsg.Refresh()
                    End If

                    ' DoEvents keeps the forms painting and lets a Stop click set bStop. The exit
                    ' then sets retB to 2 and leaves the result False.
                    DoEvents()
                    If bStop Then
                        bStopIgnore = True
                        retB = 2
                        GoTo ExitPoint
                    End If
                    Sleep(1000)
                Next

                ' A request that never completed, or completed with anything but 200 OK, counts as
                ' a failed attempt.
                If MyAttrXTTPObjAR(n).readyState <> 4 OrElse (MyAttrXTTPObjAR(n).status <> 200 OrElse MyAttrXTTPObjAR(n).statusText <> "OK") Then
                    st = CStr(MyAttrXTTPObjAR(n).status) & " " & MyAttrXTTPObjAR(n).statusText
                    fnDebug("Get CA Inventory Data Get Attrs timed out waiting on Response ptr=" & n & " Ready State not complete=" & MyAttrXTTPObjAR(n).readyState & " " & st & " " & MyAttribXMLsAR(n), 5, False, True, True, False, False, 100000, 10000000)
                    pass = pass + 1
                    Dim strSoapServer As String = CAInventoryServiceCon
                    ' The service constant holds no scheme, so the full endpoint is always built.
                    ' The version is v6 unless the cart default or pCAVOverride supplies one, and
                    ' the override wins. For example, "v7" gives
                    ' .../ChannelAdvisorAPI/v7/InventoryService.asmx.
                    If LCase(Left(strSoapServer, 4)) <> "http" Then
                        Dim CAVerToUse As String = "v6"
                        If FormCartDefaults.cboAPIVersionCA.Text <> "" Then
                            CAVerToUse = FormCartDefaults.cboAPIVersionCA.Text
                        End If
                        If pCAVOverride <> "" Then
                            CAVerToUse = pCAVOverride
                        End If
                        strSoapServer = "https://api.channeladvisor.com/ChannelAdvisorAPI/" & CAVerToUse & "/InventoryService.asmx"
                    End If
                    ' Retries is always 1 to 200 here, so this converts to True, and the retry
                    ' happens only while pass stays under it.
                    If (Retries AndAlso pass < Retries) Then
                        Sleep(2000) 'for ch advisors

                        ' Attempt to reparse...
                        If MyAttrXTTPObjAR(n).readyState <> 4 Then
                            MyTempURLPostAddress = strSoapServer
                            ' Open connection
                            s1 = "Retrying Attribute Send Cnt=" & pass & " then sleeping for " & WebDelay & "Secs for sku=" & SKUsInThisFileAR(n)
                            fnDebug(s1, 5, False, True, True, False, False, 100000, 10000000)
                            FormWebDownload.lblMsg.Text = s1
                            FormMain.lblMsg.Text = s1
                            FormWebDownload.lblMsg.Refresh()
                            FormMain.lblMsg.Refresh()
                            ' A fresh request object replaces the old one in the caller's array,
                            ' because the array is passed ByRef, and the same SOAP body is posted
                            ' again.
                            MyAttrXTTPObjAR(n) = New MSXML2.XMLHTTPClass()
                            MyAttrXTTPObjAR(n).open("POST", MyTempURLPostAddress)
                            ' Set headers
                            MyAttrXTTPObjAR(n).setRequestHeader("Content-Type", "text/xml")
                            MyAttrXTTPObjAR(n).setRequestHeader("Connection", "close")
                            s2 = CAGetInventoryItemAttributeListActionCon
                            ' Add Namespace to SOAPAction header if one isn't present
                            If Left(LCase(s2), 4) <> "http" Then
                                s2 = CAWebServicesURLCon & s2
                            End If
                            MyAttrXTTPObjAR(n).setRequestHeader("SOAPAction", s2)
                            ' Send the SOAP request
                            MyAttrXTTPObjAR(n).send(MyAttribXMLsAR(n))
                            ' Wait a moment
                            DoEvents()
                            If bStop Then
                                bStopIgnore = True
                                retB = 2
                                GoTo ExitPoint
                            End If

                            Sleep(1000 * WebDelay) 'for ch advisors
                            ' Next adds one back, so the loop revisits this same SKU and waits on
                            ' the resent request.
                            n = n - 1 ' reset ndx so we try again
                        End If
                    Else
                        ' Retries are used up, so this SKU is reported as failed.
                        s1 = "Failed to get attributes for sku=" & SKUsInThisFileAR(n) ' we have already waited maxtries*delaytime
                        pass = 0
                    End If
                    FormWebDownload.lblMsg.Text = s1 & " for Interface=" & FormMain.cboStoreCurrent.Text
                    FormWebDownload.lblMsg.Refresh()
                    FormMain.lblMsg.Text = FormWebDownload.lblMsg.Text
                    FormMain.lblMsg.Refresh()
                    fnDebug("Get CA Inventory Data Get Attrs - " & n & FormWebDownload.lblMsg.Text & " xml=" & MyAttribXMLsAR(n), 5, False, True, True, False, False, 100000, 10000000)
                End If

                If MyAttrXTTPObjAR(n).readyState = 4 Then
                    pass = 0

                    ' sAR is rebuilt for every response. The store's attribute name and size name
                    ' come first when set, followed by the CAAttrsAR names.
                    NdxToUse = QBIndStoreNdx
                    ReDim sAR(NdxToUse)
                    NdxToUse = 0
                    If AttrNamesAR(0) <> "" Then
                        sAR(NdxToUse) = AttrNamesAR(0)
                        NdxToUse = NdxToUse + 1
                    End If
                    If SizeNamesAR(0) <> "" Then
                        sAR(NdxToUse) = SizeNamesAR(0)
                        NdxToUse = NdxToUse + 1
                    End If


                    ' Status, MessageCode and Message are read from the SOAP reply to tell a
                    ' rejected SKU from a good attribute list.
                    st = GetTagData(MyAttrXTTPObjAR(n).responseText, "<Status>", 1, "<", ">", 0, 0, 0)
                    s2 = GetTagData(MyAttrXTTPObjAR(n).responseText, "<MessageCode>", 1, "<", ">", 0, 0, 0)
                    s1 = GetTagData(MyAttrXTTPObjAR(n).responseText, "<Message>", 1, "<", ">", 0, 0, 0)

                    ' Failure is either a "Failure" status or any nonzero message code.
                    If (st = "Failure" OrElse Val(s2) <> 0) Then
                        pOutReason = "Get Attribute failed " & st & " " & s2 & " " & s1 & " Sku=" & SKUsInThisFileAR(n)
                        If s1 <> "" AndAlso s1.Contains("does not exists") Then
                            pOutReason = "SKU not found in Channel Advisor " & pOutReason
                        End If
                        st = SKUsInThisFileAR(n)
                        ' The SKU is always found, at least at n, so index n gets a "~" prefix.
                        ' For example, ABC becomes ~ABC, marking it as unknown to the channel.
                        i = Array.IndexOf(SKUsInThisFileAR, st)
                        If i > -1 Then
                            SKUsInThisFileAR(n) = "~" & SKUsInThisFileAR(n) 'Mark as no find

                        End If
                        SKUsAttributeNdxAR(ThisStoreNdx) += 1

                    Else
                        For i = 0 To CAAttrsAR.Length - 1
                            If CAAttrsAR(i) <> "" Then
                                sAR(NdxToUse) = CAAttrsAR(i)
                                NdxToUse = NdxToUse + 1
                            End If
                        Next
                        ' Trims sAR to the names actually filled. Two store names plus three extra
                        ' names leave indices 0 to 4. With no names at all, sAR ends up empty.
                        ReDim Preserve sAR(NdxToUse - 1)
                        ' The response is parsed against the names in sAR into the module's
                        ' attribute arrays; any failure text comes back in pOutReason.
                        MyAttrARNotUsed = CAParseAttributeList(MyAttrXTTPObjAR(n).responseText, SKUsAttributeDataAR, SKUsAttributeNdxAR, False, sAR, True, True, "AttributeInfo", pOutReason)

                    End If

                Else
                    fnDebug("Time out waiting for a response ", 5, False, True, True, False, False, 100000, 10000000)
                End If
            End If
        Next
        ' -1 converts to True for the Boolean result.
        DoCAAttrCheckStatus = -1
ExitPoint:
        fnDebug("Do CA Attr Check Status Exit " & DoCAAttrCheckStatus & " " & pOutReason & " Ptr=" & n, 5, False, True, True, False, False, 100000, 10000000)
        Exit Function
ErrHandler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do CA Attr Check Status Err=" & Ern & " " & Erd
        ' Error 70 prompts the user. Answering Yes resumes at the statement that failed, so the
        ' same step is tried again.
        If Ern = 70 Then
            Msg = "Output file is being held by another process. Please free it then hit Yes." & x & Msg & x & Fn & x
            DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", vbYesNoCancel, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
            If retB = MsgBoxResult.Yes Then Resume
        ElseIf MyTesting Then
            Stop
            DoCAAttrCheckStatus = -1
            Resume ExitPoint
            Resume
        Else
            ' Any other error outside testing is passed back through pOutReason and reported as
            ' critical before the function exits.
            pOutReason = Msg
            DoErrorsNoReturnStd(Msg, "CRITICAL", "Click YES to continue, NO to terminate", vbYesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            Resume ExitPoint
        End If
    End Function

    Private Sub DoAttrSleep(MyAttrPerNdx As Integer)

    End Sub

End Module
