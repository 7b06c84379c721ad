Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.IO.File
Imports System.Net.Mail
Imports System.Runtime.InteropServices
Imports Interop.Excel
Imports CURRENCY = Interop.qbposfc4.Currency
Imports System.Environment

Imports aaaQBPOSdrvr = Interop.qbposfc4
Imports DTLItem2 = Interop.qbposfc4.IPaymentDetailItem2
Imports DTLLedger = Interop.qbposfc4.IPaymentDetailLedger
Imports DTLSDO = Interop.qbposfc4.ISales_DetailSODetail
Imports DTLSItem2 = Interop.qbposfc4.ISales_DetailItem2
Imports GLExpAccnt = Interop.qbposfc4.IJournal_ExpenseAccount
Imports GLItem = Interop.qbposfc4.IJournal_Item
Imports GLPr = Interop.qbposfc4.IFullGroupPricing_GroupPriceItem
Imports InvItemAdjust = Interop.qbposfc4.IInventoryItem_InventoryAdjustment
Imports InvLocAdjust = Interop.qbposfc4.IInventoryLocation_InventoryAdjustment

Partial Module QBPOSCommon

    ''' <summary>
    ''' Fills frmMain.cboServers with one entry per POS server and returns True once at least one
    ''' entry is added. GetNewServersNew is tried first, and the SDK's POSServers XML is parsed here
    ''' only when it returns False. pOutReason is cleared on entry and passed on to
    ''' GetNewServersNew. Any error jumps to EndErrHandler, which can prompt for an install or
    ''' manual entry, or end the program through CloseEnd.
    ''' </summary>
    Public Function GetNewServers(Optional ByRef pOutReason As String = "") As Boolean
        Dim sCompName As String
        Dim RetANS As Boolean
        Dim i As Int16
        Dim sConnStr, sConnStr1, sXML As String
        Dim sVersion As String
        Dim bRet, bOK As Boolean
        Dim sMsg As String, sData As String
        Dim nList, nNode As MSXML2.IXMLDOMNodeList
        Dim Novi As MSXML2.IXMLDOMNode, node As MSXML2.IXMLDOMNode
        Dim oXMLDOM As MSXML2.DOMDocument40
        Dim oSessMgr As Interop.qbposfc4.QBPOSSessionManager
        Dim iRet As Integer

        Dim bRetB As Boolean = False
        Dim sServer As String = ""
        Dim sDataFolder As String = ""
        ' Default version offered in the manual-entry prompt.
        Dim sVer As String = "11"

        pOutReason = ""

        ' Every failure below, including creation of the COM objects, lands in EndErrHandler;
        ' WhereAT keeps the last step reached so the exit log shows where it stopped.
        On Error GoTo EndErrHandler

        fnDebug("Get New Servers Entered ", 5, False, True, True, False, False, 100000, 10000000)
        WhereAT = "GNS, Start 1"
        oSessMgr = New Interop.qbposfc4.QBPOSSessionManager
        WhereAT = "GNS, Start 2"
        ' Creating DOMDocument40 is where a missing MSXML 4 surfaces as error 429.
        oXMLDOM = New MSXML2.DOMDocument40
        WhereAT = "GNS, Start 3"
        WhereAT = "GNS, Start 4"
        WhereAT = "GNS, Start 5"
        WhereAT = "GNS, After start "

        B = frmMain.chkQBPOSPractice.Checked

        ' The newer lookup is tried first, and its result stands unless it found nothing.
        bRetB = GetNewServersNew(pOutReason)
        If bRetB = False Then
            WhereAT = "GNS, Before QBSessMan "
            ' POSServers returns the server list as an XML string; the practice-mode checkbox
            ' value read just above is passed in.
            sXML = oSessMgr.POSServers(B)
            sData = ""
            WhereAT = "GNS, After start 2"
            bOK = oXMLDOM.loadXML(sXML)
            WhereAT = "GNS, After start 3"

            If MyTesting Then
                XMLDeb(sXML, False, "", "", "POSservers")
            End If

            fnDebug("Get New Servers " & sXML, 5, False, True, True, False, False, 100000, 10000000)

            ' A parse failure is only shown on lblMsg; the empty document then yields no POSServer
            ' nodes, so the combo keeps just its blank item and the function returns False.
            If bOK = False Then
                sData = "loadXML failed, reason: " & oXMLDOM.parseError.reason
                frmMain.lblMsg.Text = sData
            End If
            Dim iServerCnt As Int16
            iServerCnt = -1
            nList = oXMLDOM.getElementsByTagName("POSServer")
            frmMain.cboServers.Items.Clear()
            ' A blank first item is always added, so real servers start at index 1.
            frmMain.cboServers.Items.Add("")
            For i = 0 To nList.length - 1
                WhereAT = "GNS, After start i=" & i
                ' The entry text is built from the children in order and added when Version is
                ' seen, e.g. ServerName POS1, CompanyName Shop, Version 11 gives "POS1 - Shop -
                ' 11"; sCompName is reset only by a ServerName child.
                For Each Novi In nList.item(i).childNodes()
                    If Novi.nodeName = "ServerName" Then
                        sCompName = Novi.text
                    End If
                    If Novi.nodeName = "CompanyName" Then
                        sCompName = sCompName & " - " & Novi.text
                    End If
                    If Novi.nodeName = "Version" Then
                        sVersion = Novi.text
                        sCompName = sCompName & " - " & sVersion
                        iServerCnt = iServerCnt + 1
                        fnDebug("Get New Servers Found " & sCompName, 5, False, True, True, False, False, 100000, 10000000)

                        frmMain.cboServers.Items.Add(sCompName)
                        bRetB = True
                    End If
                    fnDebug("Get New Servers Found " & sCompName & Novi.nodeName & "=" & Novi.text, 5, False, True, True, False, False, 100000, 10000000)
                Next
            Next
        End If
' Normal exit, also reached through Resume Lx after manual entry.
Lx:
        fnDebug("Get New Servces Exit " & bRetB & " " & pOutReason & " " & WhereAT, 5, False, True, True, False, False, 100000, 10000000)
        Return bRetB
' Logs the error, then handles error 429 and the catastrophic-failure case; any other error is
' reported and RetANS is returned, which is never assigned and so is False.
EndErrHandler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get New Servers Err=" & Ern & " Hex(" & Hex(Ern) & " ) " & Erd
        fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)

        If Ern = ErrActiveXNotInstalled Then
            Dim sDenver As String = ""
            Dim sFullpath As String = ""
            Dim sMsiName As String = "msxml.msi"
            sFullpath = LorveTorPath & sMsiName

            Msg = "It looks like MSXML (" & sMsiName & ") is not installed to get list of servers. Hit YES to Download MSXML, No to Enter info now " & vbCrLf & vbCrLf & Msg & vbCrLf & vbCrLf
            ' retB is read next as the user's answer: No leads to manual entry, anything else to
            ' the install path.
            DoErrorsNoReturnCancelStop(Msg, "CRITICAL" & vbTab & Msg, "", MsgBoxStyle.YesNoCancel, CType(-99, MsgBoxResult), True, False, True, MsgBoxResult.Ok, True, Nothing)
            If retB = vbNo Then
                ' Manual entry: each blank or cancelled InputBox calls CloseEnd.
                sServer = InputBox("Enter QBPOS Server name, blanks or cancel to terminate", , ComputerName)
                If sServer = "" Then
                    CloseEnd()
                End If
                sDataFolder = InputBox("Enter QBPOS data folder name, blanks or cancel to terminate",, sDataFolder)
                If sDataFolder = "" Then
                    CloseEnd()
                End If

                sDataFolder = sDataFolder
                ' Only the last path segment is kept, e.g. "C:\POS\Shop" becomes "Shop".
                sAR = Split(sDataFolder, "\")
                If sAR.Length > 0 Then
                    sDataFolder = sAR(sAR.Length - 1)
                End If

                sVer = InputBox("Enter QBPOS version number, blanks or cancel to terminate",, sVer)
                If sVer = "" Then
                    CloseEnd()
                End If

                ' With server POS1, folder Shop and version 11, the entry is those three values
                ' separated by QBPOSConnStrDlm; it is added and selected in the combo.
                sXML = sServer & QBPOSConnStrDlm & sDataFolder & QBPOSConnStrDlm & sVer
                fnDebug("Get New Servers - no using " & sXML, 5, False, True, True, False, False, 100000, 10000000)
                aaaBase.FormMain.cboServers.Items.Add(sXML)
                aaaBase.FormMain.cboServers.Text = sXML
                bRetB = True
                ' Leaves the handler and returns True through the normal exit log.
                Resume Lx
            End If

            ' Both branches test the same path, LorveTorPath & sMsiName, so sDenver is set only
            ' when msxml.msi sits in LorveTorPath.
            If My.Computer.FileSystem.FileExists(sFullpath) Then
                sDenver = LorveTorPath
            Else
                sFullpath = LorveTorPath & sMsiName
                If My.Computer.FileSystem.FileExists(sFullpath) Then
                    sDenver = LorveTorPath
                End If
            End If
            If sDenver <> "" Then
                Msg = "It looks like " & sMsiName & " is not installed.  Install it now?" & vbCrLf & vbCrLf & Msg
                DoErrorsNoReturn(Msg, "CRITICAL", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
                If retB = vbYes Then
                    fnDebug("Get New Servers Shelling " & sFullpath, 5, False, True, True, False, False, 100000, 10000000)
                    ' Errors from Shell are captured here so a failed launch is only logged rather
                    ' than re-entering this handler.
                    On Error Resume Next
                    iRet = Shell("msiexec /i """ & sFullpath & """", AppWinStyle.MaximizedFocus)
                    Ern = Err.Number
                    Erd = Err.Description
                    On Error GoTo EndErrHandler
                    sMsg = ""
                    If Ern <> 0 Then
                        sMsg = Ern & " Hex(" & Hex(Ern) & ") " & Erd
                    End If
                    fnDebug("Get New Servers Shelling return " & sFullpath & " " & sMsg & " result=" & iRet, 5, False, True, True, False, False, 100000, 10000000)
                    CloseWmsg("Please restart after install of " & sMsiName & " is complete")
                    ' Waits one minute before asking whether the install has finished.
                    Sleep(60000)
                    retB = MsgBox("After " & sMsiName & " is fully installed hit OK. No to terminate", vbYesNo)
                    If retB = vbNo Then
                        CloseEnd()
                    End If
                    ' Resume retries the statement that raised the error, so the object creation
                    ' runs again after the install; if it still fails, this handler runs again.
                    Resume
                Else
                    CloseEnd()
                End If
            Else
                Msg = sMsiName & " was not found in our folders.  Download from our web site or terminate?" & vbCrLf
                DoErrorsNoReturn(Msg, "CRITICAL", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
                fnDebug("Get New Servers Shellex " & sMsiName, 5, False, True, True, False, False, 100000, 10000000)
                ' Opens the download address through ShellExecute, then waits and retries the
                ' failing statement the same way as after a local install.
                iRet = ShellExecute(0, vbNullString, "https://www.vendor.example/downloads/" & sMsiName, vbNullString, LorveTorPath, 1)
                fnDebug("Get New Servers Shellex return " & sMsiName & " return=" & iRet, 5, False, True, True, False, False, 100000, 10000000)
                Sleep(60000)
                retB = MsgBox("Reply Yes after install of " & sMsiName & " is complete", vbYesNo)
                If retB = vbNo Then
                    CloseEnd()
                End If
                Resume
            End If
            CloseWmsg("Restart after " & sMsiName & " have been installed")
        End If
        MsgBox(Msg)

        ' Second fallback: this error number together with "Catastrophic" in the description leads
        ' to manual entry in the same "name - company - version" form as the XML list, returning
        ' True straight away.
        If Ern = &H8000FFFF And InStr(Erd, "Catastrophic") > 0 Then
            Dim sAns As String
            Dim sSubName As Object = "CompanyName"
            sCompName = InputBox(Msg & vbCrLf & vbCrLf & "Get QBPOS Servers has failed: Enter Computer name where the QBPOS server is:", , ComputerName)
            If sCompName = "" Then
                CloseEnd()
            End If
            frmMain.FolderBrowserDialog1.Description = "Find QBPOS Folder "
            frmMain.FolderBrowserDialog1.RootFolder = Environment.SpecialFolder.Personal
            If frmMain.FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                sSubName = System.IO.Path.GetFileName(frmMain.FolderBrowserDialog1.SelectedPath)
            End If
            sSubName = InputBox("Enter Folder/Company Name", , sSubName)
            If sSubName = "" Then
                CloseEnd()
            End If

            sAns = InputBox("Enter QBPOS Version", , "8")
            If sAns = "" Then
                CloseEnd()
            End If

            sCompName = sCompName & " - " & sSubName & " - " & sAns
            frmMain.cboServers.Items.Add(sCompName)
            fnDebug("Get New Servers Exit in ErrX=" & Msg, 5, False, True, True, False, False, 100000, 10000000)
            Return True
        End If
        ' In testing, Stop breaks into the debugger and Resume retries the failing statement.
        If MyTesting Then
            Stop
            Resume
        End If
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Return RetANS
    End Function
    ''' <summary>
    ''' Reads pObj.ListID into pDat through QBPOSGetVal; pDat stays "" when pObj is Nothing or the
    ''' read fails, since errors are suppressed.
    ''' </summary>
    Public Sub QBPOSGetValID(ByVal pObj As Object, ByRef pDat As Object)
        pDat = ""

        On Error Resume Next
        If pObj Is Nothing = False Then
            QBPOSGetVal(pObj.ListID, pDat)
        End If
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Same as QBPOSGetValID but reads FullName; errors stay suppressed until the procedure exits.
    ''' </summary>
    Sub QBPOSGetValFN(ByVal pObj As Object, ByRef pDat As Object)
        pDat = ""

        On Error Resume Next 'QuickBooks POS gives an error if the field is empty
        If pObj Is Nothing = False Then
            QBPOSGetVal(pObj.FullName, pDat)
        End If
    End Sub

    ''' <summary>
    ''' pDat's current type picks the default, "" for String or Object variables and 0 otherwise,
    ''' and that default is kept when the read fails; e.g. a Double pDat with an empty field ends as
    ''' 0. pAsString reads GetAsString instead of getValue, and pUCase upper-cases the result.
    ''' </summary>
    Sub QBPOSGetVal(ByVal pObj As Object, ByRef pDat As Object, Optional ByVal pUCase As Boolean = False, Optional ByVal pAsString As Boolean = False)
        Dim Ern As Int32 = 0
        Dim Erd As String = ""

        On Error Resume Next 'QuickBooks POS gives an error if the field is empty

        If VarType(pDat) = VariantType.String OrElse VarType(pDat) = VariantType.Object Then 'string or SDK Object
            pDat = ""
        Else
            pDat = 0
        End If

        If pObj Is Nothing = False Then
            If pAsString Then
                pDat = pObj.GetAsString
            Else
                pDat = pObj.getValue
            End If
        End If
        If pUCase Then
            pDat = UCase(pDat)
        End If
    End Sub

    ''' <summary>
    ''' Writes pDat into an SDK field. Empty text is skipped unless pBlanksOK is set. When the
    ''' field's maximum length is positive and exceeded, the text is either parked in pQBPOSXMLAR
    ''' and replaced by a keyword, or cut to the maximum with a logged warning. A value the field
    ''' rejects is reported, and Cancel sets bStop.
    ''' </summary>
    Sub QBPOSSetVal(ByVal pObj As Object,
                    ByVal pDat As String,
                    Optional ByVal pBlanksOK As Boolean = False,
                    Optional ByVal pLenFixStr As String = "",
                    Optional ByRef pQBPOSXMLAR() As String = Nothing,
                    Optional ByRef pQBPOSXMLNdx As Int16 = 0,
                    Optional ByVal pWriteErrToLog As Boolean = True)

        Dim sDat As String = ""
        Dim sMsg As String = ""
        Dim iLen As Object

        On Error GoTo Err2
        ' With pBlanksOK False, empty text never reaches setValue, so the field is not written.
        If Len(pDat) = 0 AndAlso pBlanksOK = False Then Exit Sub

        On Error Resume Next
        ' GetMaxLength errors are ignored; the length handling below runs only when Val(iLen) is
        ' positive.
        iLen = pObj.GetMaxLength()
        On Error GoTo 0
        If MyTesting Then
        End If
        sDat = pDat

        If Len(pDat) > Val(iLen) AndAlso Val(iLen) > 0 Then
            Msg = "Length (" & Len(pDat) & ") Exceeded Maximum len of " & iLen & " - truncating to " & pDat
            ' Keyword mode needs both pLenFixStr and frmSpecial's checkbox: the full text is
            ' stored at pQBPOSXMLNdx and the field gets a placeholder, e.g. pLenFixStr "Desc" at
            ' index 3 gives "%desc03%", after which the index moves to 4.
            If pLenFixStr <> "" AndAlso frmSpecial.chkPOSXMLDescLenFix.Checked Then
                sDat = "%" & LCase(pLenFixStr) & Format$(pQBPOSXMLNdx, "00") & "%"
                sMsg = " using XML KW " & sDat

                On Error Resume Next
                ' UBound fails on an unallocated array, which restarts the index at 0 and
                ' allocates 41 slots.
                Dim i1 As Int16 = UBound(pQBPOSXMLAR)
                Ern = Err.Number
                Erd = Err.Description
                On Error GoTo Err2
                If Ern <> 0 Then
                    pQBPOSXMLNdx = 0
                    ReDim pQBPOSXMLAR(pQBPOSXMLNdx + 40)
                End If
                ' When the index has run past the end, the array grows to ten beyond it and keeps
                ' earlier entries.
                If pQBPOSXMLNdx > UBound(pQBPOSXMLAR) Then
                    ReDim Preserve pQBPOSXMLAR(pQBPOSXMLNdx + 10)
                End If
                pQBPOSXMLAR(pQBPOSXMLNdx) = pDat
                pQBPOSXMLNdx = pQBPOSXMLNdx + 1
            Else
                If pWriteErrToLog Then
                    WriteErr("WARNING" & vbTab & InCntWorkingOn & vbTab & aaaBase.OrderIDStr & vbTab & Msg, True)
                End If
                ' Otherwise the text is cut to the maximum, e.g. a 45-character value with a
                ' maximum of 40 keeps its first 40 characters.
                sDat = Left(sDat, iLen)
            End If
            fnDebug(Msg & sMsg, 5, False, True, True, False, False, 100000, 10000000)
        End If

        ' From here a rejection by setValue goes to Err1, while errors in the checks above go to
        ' Err2.
        On Error GoTo Err1
        pObj.setValue(sDat)
        Exit Sub
Err1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Error - data (" & sDat & ") is not acceptable to QuickBooks Point Of Sale®, rec=" & InCnt & vbCrLf &
                            Err.Number & " " & Err.Description
        DoErrorsNoReturnCancelStop(Msg, "ERROR",
                             "Click YES to continue, NO to terminate, Cancel to STOP ",
                             MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        If MyTesting Then
            Stop
            Exit Sub
            Resume
        End If

        ' Cancel on the prompt sets bStop; Yes and No just return.
        If retB = vbCancel Then
            bStop = True
        End If
        Exit Sub
Err2:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "QBPOS Set Val Err=" & Ern & " " & Erd
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & InCnt & vbTab & Msg, "Click YES to continue, NO to terminate",
                         MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        If MyTesting Then
            Stop
            Exit Sub
            Resume
        End If
    End Sub
    ''' <summary>
    ''' Passes pDat to pObj.Add unless its length is 0.
    ''' </summary>
    Sub QBPOSAddVal(ByVal pObj As Object,
                    pDat As Object)

        If Len(pDat) = 0 Then Exit Sub
        pObj.Add(pDat)
    End Sub

    ''' <summary>
    ''' Sets pobj.FullName, cutting the text to the field's maximum length when that is positive; blank
    ''' text is skipped unless pBlanksOK. Unlike QBPOSSetVal, an error from setValue is not handled
    ''' here and goes to the caller.
    ''' </summary>
    Sub QBPOSSetValFN(ByVal pobj As Object, ByVal pDat As String, Optional ByVal pBlanksOK As Boolean = False)
        Dim iLen As Object

        If Len(pDat) = 0 And pBlanksOK = False Then Exit Sub

        On Error Resume Next
        iLen = pobj.FullName.GetMaxLength()
        On Error GoTo 0

        If Len(pDat) > Val(iLen) And Val(iLen) > 0 Then
            pDat = Left$(pDat, iLen)
        End If
        pobj.FullName.setValue(pDat)
    End Sub

End Module
