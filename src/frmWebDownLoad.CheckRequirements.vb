Partial Friend Class frmWebDownLoad
    Inherits System.Windows.Forms.Form
#Region "Web Load (Download/Upload) Functions"

    ''' <summary>
    ''' Returns True only after every check passes; any Exit Function before the end returns the
    ''' default False. pOutReason is cleared at the start and set only by the shared module and XSLT
    ''' checks near the end, so a caller can read why those two checks failed.
    ''' </summary>
    Private Function CheckRequirements(Optional ByRef pOutReason As String = "") As Boolean
        Dim I As Short
        Dim J As Short
        Dim K As Short
        Dim M As Short
        Dim N As Short
        Dim A As String
        Dim Tx As String
        Dim P As String
        Dim Ve As String
        Dim T As String
        Dim BfN As String
        Dim WSln As Short = -4
        Dim PayMod As Boolean
        Dim DLmod As String
        Dim DLURL As String
        Dim XSLTFn As String
        Dim XSLTD As String
        ' Resets outWebCntLng before any check can exit, so it never keeps a value from an earlier
        ' run.
        outWebCntLng = 0

        On Error GoTo ErrorHandler

        ' Clears the shared prompt answer, so later tests of retB only see answers given during
        ' this call.
        retB = 0
        pOutReason = ""

        ' Each selected order option needs its text box filled. The user is told, the box gets
        ' focus, and the function returns False.
        If optLastOrder(ThisStoreNdx).Checked And txtLastOrder(ThisStoreNdx).Text = "" Then
            MyMsgBox("Last order # checked but last order # is blank")
            txtLastOrder(ThisStoreNdx).Focus()
            Exit Function
        End If

        If optLastID(ThisStoreNdx).Checked And txtLastOrderID(ThisStoreNdx).Text = "" Then
            MyMsgBox("Last OrderID checked but last OrderID is blank")
            txtLastOrderID(ThisStoreNdx).Focus()
            Exit Function
        End If

        ' Range checks fail only when both ends are blank. For example, From "100" with To ""
        ' passes.
        If optIDRange(ThisStoreNdx).Checked And txtFromOrderID(ThisStoreNdx).Text = "" And txtToOrderID(ThisStoreNdx).Text = "" Then
            txtFromOrderID(ThisStoreNdx).Focus()
            MyMsgBox("OrderID Range checked but Range is blank")
            Return False
        End If

        If optOrderRange(ThisStoreNdx).Checked And txtFromOrder(ThisStoreNdx).Text = "" And txtToOrder(ThisStoreNdx).Text = "" Then
            txtFromOrder(ThisStoreNdx).Focus()
            MyMsgBox("Order# Range checked but Range is blank")
            Return False
        End If

        ' ChannelAdvisors is chosen by CartProfile. The other platforms are chosen by the store's
        ' cart combo text.
        If CartProfile = "ChannelAdvisors" Then
            ' Unlike ProStores, this exe is looked for under LorveTorProdExePath.
            Tx = OSCommon.LorveTorProdExePath & "XMLSoap2tdt.exe"
            If Not My.Computer.FileSystem.FileExists(Tx) Then
                Msg = "Required exe not found " & vbCrLf & Tx & vbCrLf & vbCrLf & "Downloaded cannot be done "
                DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", vbYesNoCancel, vbNo, False, False, True, vbOK, True)
                ' retB = 2 is the Cancel answer (vbCancel). Whatever the answer, the function then
                ' returns False.
                If retB = MsgBoxResult.Cancel Then
                    lblMsg.Text = "Cancelled (WDCR 00628D) " & Msg
                End If
                Exit Function
            End If

            ' Logs the version after the file is known to exist.
            A = SysFileObj.GetFileVersion(Tx)
            fnDebug("File Version of XML Soap 2 Tdt " & Tx & " is " & A)
            Tx = XMLPath & "ChannelAdvisorsTemplate.xml"
            If Not My.Computer.FileSystem.FileExists(Tx) Then
                Msg = "Required Template file not found " & vbCrLf & Tx & vbCrLf & vbCrLf & "Downloaded cannot be done ChannelAdvisorsTemplate.xml"
                DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", vbYesNoCancel, vbNo, False, False, True, vbOK, True)
                If retB = MsgBoxResult.Cancel Then
                    lblMsg.Text = "Cancelled (WDCR 00628D) " & Msg
                End If
                Exit Function
            End If

            Dim TemplateFile As Scripting.File = SysFileObj.GetFile(Tx)
            ' Passes the template name, a date, a version string and two element tags. A False
            ' result ends the check with False.
            If Not CheckXMLTemplate("ChannelAdvisorsTemplate.xml", "2011-01-21",
                                   "0.0.0.6", "<q0:LastUpdateDate>", "<q0:OrderTimeGMT>") Then
                Exit Function
            End If
            ' Re-arms the error handler after the template check.
            On Error GoTo ErrorHandler
        Else
            ' The ProStores exe comes from LorveTorProductProgramFiles and its template from
            ' CMDPath, not XMLPath.
            If FormStores.cboCart(ThisStoreNdx).Text = "ProStores" Then
                Tx = OSCommon.LorveTorProductProgramFiles & "XMLSoap2tdtNP.exe"
                If Not My.Computer.FileSystem.FileExists(Tx) Then
                    Msg = "Required exe not found " & vbCrLf & Tx & vbCrLf & vbCrLf & "Downloaded cannot be done "
                    DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", vbYesNoCancel, vbNo, False, False, True, vbOK, True)
                    If retB = MsgBoxResult.Cancel Then
                        lblMsg.Text = "Cancelled (WDCR 00628D) " & Msg
                    End If
                    Exit Function
                End If

                A = SysFileObj.GetFileVersion(Tx)
                fnDebug("File Version of XML Soap 2 Tdt " & Tx & " is " & A)
                Tx = CMDPath & "ProStoresTemplate.xml"
                If Not My.Computer.FileSystem.FileExists(Tx) Then
                    Msg = "Required Template file not found " & vbCrLf & Tx & vbCrLf & vbCrLf & "Downloaded cannot be done ProStoresTemplate.xml"
                    DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", vbYesNoCancel, vbNo, False, False, True, vbOK, True)
                    If retB = MsgBoxResult.Cancel Then
                        lblMsg.Text = "Cancelled (WDCR 00628D) " & Msg
                    End If
                    Exit Function
                End If

                File = SysFileObj.GetFile(Tx)
                ' Tx is reused as a log line holding the template's created and modified times.
                Tx = Tx & "Created=" & File.DateCreated & " Modifiled=" & File.DateLastModified
                fnDebug("Template file " & Tx)
            ElseIf frmMain.cboCart(ThisStoreNdx).Text = "PayPal{XML}" Then
                ' The exe name comes from aWSPayPalXMLSoap.PayPalXMLSoapMod rather than a fixed
                ' string.
                Tx = OSCommon.LorveTorProdExePath & aWSPayPalXMLSoap.PayPalXMLSoapMod
                If Not My.Computer.FileSystem.FileExists(Tx) Then
                    Msg = "Required exe not found " & vbCrLf & Tx & vbCrLf & vbCrLf & "Downloaded cannot be done "
                    DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", vbYesNoCancel, vbNo, False, False, True, vbOK, True)
                    If retB = MsgBoxResult.Cancel Then
                        lblMsg.Text = "Cancelled (WDCR 00628PX) " & Msg
                    End If
                    Exit Function
                End If

                A = SysFileObj.GetFileVersion(Tx)
                fnDebug("File Version of " & aWSPayPalXMLSoap.PayPalXMLSoapMod & " is " & A)

                Tx = XMLPath & "PayPalTemplate.xml"
                If Not My.Computer.FileSystem.FileExists(Tx) Then
                    Msg = "Required Template file not found " & vbCrLf & Tx & vbCrLf & vbCrLf & "Downloaded cannot be done " & vbCrLf & Tx
                    DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", vbYesNoCancel, vbNo, False, False, True, vbOK, True)
                    If retB = MsgBoxResult.Cancel Then
                        lblMsg.Text = "Cancelled (WDCR 00628PX) " & Msg
                    End If
                    Exit Function
                End If

                On Error GoTo ErrorHandler
                File = SysFileObj.GetFile(Tx)
                Tx = Tx & "Created=" & File.DateCreated & " Modifiled=" & File.DateLastModified & " " & BfN
                fnDebug("Template file " & Tx)
            ElseIf FormStores.cboCart(ThisStoreNdx).Text = "3DCart{API}" Then
                ' The 3DCart and BusinessCatalyst branches do not test for files here. They set
                ' DLmod and XSLTFn, and the shared checks below test those files.
                DLmod = aws3DCartSupport.a3dCartXMLSoapMod
                Tx = OSCommon.LorveTorProdExePath & DLmod
                A = SysFileObj.GetFileVersion(Tx)
                fnDebug("File Version of " & DLmod & " Downloader module " & Tx & " Is " & A)
                XSLTFn = CartProfile & ".XSLT"
                XSLTD = "2013-06-08"
            Else
                ' Four cart names share XMLConverter.exe; the XSLT is the one weltaVioGetOrders gives it, named by the cart.
                If FormStores.cboCart(ThisStoreNdx).Text = "BusinessCatalyst{API}" OrElse CartProfile = "weltaVio" OrElse FormStores.cboCart(ThisStoreNdx).Text = "weltaVio" OrElse FormStores.cboCart(ThisStoreNdx).Text = "weltaVio{API}" Then
                    DLmod = "XMLConverter.exe"
                    Tx = OSCommon.LorveTorProdExePath & DLmod
                    A = SysFileObj.GetFileVersion(Tx)
                    fnDebug("File Version of eBay Downloader module " & Tx & " Is " & A)
                    XSLTFn = FormStores.cboCart(ThisStoreNdx).Text & ".XSLT"
                End If
            End If
        End If

        ' The shared module check rebuilds the path under LorveTorProductProgramFiles, whatever
        ' folder was used to log the version above.
        If DLmod <> "" Then
            Tx = OSCommon.LorveTorProductProgramFiles & DLmod
            If Not My.Computer.FileSystem.FileExists(Tx) Then
                ' The prompt text also goes into pOutReason for the caller.
                pOutReason = "Required exe for " & CartProfile & " was not found " & vbCrLf & Tx & vbCrLf & vbCrLf & "Downloaded cannot be done for " & FormStores.cboCart(ThisStoreNdx).Text & vbCrLf & vbCrLf & "Download module from our site? "
                DoErrorsNoReturnCancelStop(pOutReason, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", vbYesNoCancel, vbNo, False, False, True, vbOK, True)
                If retB = MsgBoxResult.Cancel Then 'Cancel
                    Exit Function
                ElseIf retB = MsgBoxResult.Yes Then
                    If Not DownloadNewModNewWay(Tx, , True, "downloads", , , , pOutReason) Then
                        If retB = 2 Then Exit Function
                    End If
                End If
                ' After a missing-module prompt the function always returns False, even when the
                ' download succeeded. The check has to run again to pass.
                Exit Function
            End If
        End If

        ' Unlike the module check, a successful XSLT download into XMLPath falls through to the
        ' True result in the same call.
        If XSLTFn <> "" Then
            Tx = XMLPath & XSLTFn
            If Not My.Computer.FileSystem.FileExists(Tx) Then
                pOutReason = "Required support file for " & CartProfile & " was not found " & vbCrLf & Tx & vbCrLf & vbCrLf & "Downloaded cannot be done for " & FormStores.cboCart(ThisStoreNdx).Text & vbCrLf & vbCrLf & "Download module from our site? "
                DoErrorsNoReturnCancelStop(pOutReason, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", vbYesNoCancel, vbNo, False, False, True, vbOK, True)
                ' Cancel or a failed download ends with False. Otherwise the code goes on toward
                ' True.
                If retB = MsgBoxResult.Cancel Then Exit Function
                If retB = MsgBoxResult.Yes Then
                    If Not DownloadNewModNewWay(XSLTFn, , True, "XMLs", , XMLPath, , pOutReason) Then
                        If retB = 2 Then Exit Function
                        Exit Function
                    End If
                End If
            End If
        End If

        ' Reached only when no earlier branch exited.
        CheckRequirements = True
        Exit Function
' Error number and description are kept in Ern and Erd for the messages below.
ErrorHandler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Web Download Check Requirements  Err=" & Ern & " " & Erd
        ' Error 70 is VB's "Permission denied", shown here as a file held by another process. Yes
        ' retries the failing statement. Any other answer resets the form controls and closes file
        ' number 5, and the function returns False.
        If Ern = 70 Then
            Msg = "Output file is being held by another process. Please free it then hit Yes." & vbCrLf & Msg & vbCrLf & TheFN & vbCrLf
            DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", vbYesNoCancel, vbNo, True, False, True, vbOK, True)
            If retB = MsgBoxResult.Yes Then Resume
            SetCtls()
            FileClose(5)
        Else
            ' While MyTesting is set, the code breaks into the debugger and then retries the
            ' failing statement.
            If MyTesting Then
                Stop
                Resume
            End If
            ' Error 5, "Invalid procedure call or argument", skips the failing statement and
            ' carries on with the checks.
            If Ern = 5 Then Resume Next
            ' Any other error is reported as critical, the controls are reset, and the function
            ' returns False.
            DoErrorsNoReturnStd(Msg, "CRITICAL", "Click YES to continue, NO to terminate", vbYesNo, vbNo, False, False, True, vbOK, True)
            SetCtls()
        End If

    End Function
#End Region


End Class
