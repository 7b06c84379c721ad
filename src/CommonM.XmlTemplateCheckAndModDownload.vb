Partial Module CommonM


    Public Function CheckXMLTemplate(pTemplateName As String, pTemplateMinDateStr As String, pTemplateMinVer As String, pDateTag As String, Optional pExternalInfoTag As String = "") As Boolean
        ' While SelXML is True, the function logs the call and returns True at once, so the
        ' template is accepted without being opened. Because it is Static, nothing outside this
        ' function can change it.
        Static SelXML As Boolean = True
        Dim Pos As Integer
        Dim EndPos As Integer
        Dim ExtPos As Integer
        Dim ExtEnd As Integer
        Dim XMlDateString As String
        Dim DateString As String
        Dim strVersion As String
        Dim XMLVerString As String
        Dim dateTemplateCreated As Date
        Dim xml As String
        Dim RetVal As Boolean
        Dim templateDate As Date
        Dim templateVer As String
        Dim tempStr As String
        Dim sDate As String
        Dim sModified As String
        Dim sVer As String
        Dim TryCnt As Integer

        On Error GoTo L0

        fnDebug("Check XML Template " & pTemplateName & " " & SelXML, 5, False, True, True, False, False, 100000, 10000000L)

        ' The rest of the function runs only when SelXML is False.
        If SelXML Then
            Return True
        End If

        ' Each pass reads the template again, so a file downloaded during one pass is checked on
        ' the next. Every path leaves through Exit Do except the retry Continue Do.
        Do
            TheFFN = XMLPath & pTemplateName
            ' A missing template cannot be compared, so the function returns False after the
            ' dialog, whatever the user answers.
            If Not My.Computer.FileSystem.FileExists(TheFFN) Then
                Msg = "Required Template file not found " & vbCrLf & TheFFN & NL2 & "Downloaded cannot be done " & pTemplateName
                ErrorLogHandling.DoErrorsNoReturnCancelStop(Msg, "ERROR", MsgYesNoCancelStop, MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                If retB = MsgBoxResult.Cancel Then frmWebDownLoad.lblMsg.Text = "Cancelled (WDCR 00628D) " & Msg
                RetVal = False
                Exit Do
            End If

            ' check Create and last mod date
            tempStr = ""
            With SysFileObj.GetFile(TheFFN)
                dateTemplateCreated = .DateCreated
                sModified = .DateLastModified
            End With
            tempStr &= "Created=" & dateTemplateCreated & " Modifiled=" & sModified & " " & XMlDateString
            fnDebug("Template file " & pTemplateName & " " & tempStr, 5, False, True, True, False, False, 100000, 10000000L)
            ' Outside testing, any runtime error from here on moves to the next statement instead
            ' of L0. A bad date or version then leaves the variables at their defaults and the
            ' check continues.
            If Not MyTesting Then
                On Error Resume Next
            End If

            Dim reader As IO.TextReader
            reader = New IO.StreamReader(TheFFN)
            xml = reader.ReadToEnd()
            reader.Close()

            DateString = ""
            RetVal = True

            ' The date text is whatever follows pDateTag up to the next "<". For example, a tag of
            ' "<Updated>" followed by "stamp 3.7<" gives DateString "stamp 3.7".
            Pos = InStr(xml, pDateTag)
            If Pos > 0 Then 'is the Date TAG there
                Pos += Len(pDateTag)
                EndPos = InStr(Pos, xml, "<")
                If EndPos > 0 Then 'get the date and version number
                    DateString = Trim(Mid(xml, Pos, (EndPos - Pos)))
                    XMlDateString = "Last Update info=" & DateString
                    tempStr = XMlDateString
                    ' date from

                    Pos = InStr(DateString, "T")
                    If Pos = 0 Then
                        Pos = InStr(DateString, " ")
                    End If
                    If Pos > 0 Then
                        sDate = Trim(Left(DateString, Pos - 1))
                        ' date to
                        If IsDate(sDate) Then
                            templateDate = CDate(sDate)
                        End If
                        ' ver from
                        sVer = Trim(Mid(DateString, Pos + 1))
                        ' Colons count as version separators too, and each part is zero-padded to
                        ' four digits. For example, "12:5.3" becomes "0012", "0005" and "0003",
                        ' joined as "001200050003".
                        sAR = Split(Replace(sVer, ":", "."), ".")
                        sarCnt = UBound(sAR)
                        For Pos = 0 To sarCnt
                            sAR(Pos) = Format(Val(sAR(Pos)), "0000")
                        Next
                        templateVer = Join(sAR, "")
                        ' ver to
                    End If

                    If IsDate(tempStr) Then
                        templateDate = CDate(sDate)
                    End If

                    ' The minimum version is padded the same way, so the string comparison below
                    ' orders versions numerically, provided both have the same number of parts.
                    sAR = Split(pTemplateMinVer, ".")
                    sarCnt = UBound(sAR)
                    For Pos = 0 To sarCnt
                        sAR(Pos) = Format(Val(sAR(Pos)), "0000")
                    Next
                    strVersion = Join(sAR, "")

                    ' The external info is only read and logged. It plays no part in deciding
                    ' whether the template is legacy.
                    If pExternalInfoTag <> "" Then
                        ExtPos = InStr(xml, pExternalInfoTag)
                        If ExtPos > 0 Then 'is the info TAG there
                            ExtPos += Len(pExternalInfoTag)
                            ExtEnd = InStr(ExtPos, xml, "<")
                            If ExtEnd > 0 Then 'get the external info
                                XMLVerString = Trim(Mid(xml, ExtPos, (ExtEnd - ExtPos)))
                                fnDebug("Check XML Template - External info=" & XMLVerString, 5, False, True, True, False, False, 100000, 10000000L)
                            End If
                        End If
                    End If

                    If XMLVerString = "" Then
                        fnDebug("Check XML Template - External info is blank", 5, False, True, True, False, False, 100000, 10000000L)
                    Else
                        fnDebug("Check XML Template - External info=" & XMLVerString, 5, False, True, True, False, False, 100000, 10000000L)
                    End If


                    ' The warning is shown when either the date test or the version string
                    ' comparison triggers it. With the Resume Next above, a failing CDate does not
                    ' stop the check.
                    If Not (
                            (
                                (templateDate = DateNull) _
                                OrElse (templateDate >= CDate(pTemplateMinDateStr)) _
                                OrElse (pTemplateMinDateStr = "") _
                            ) _
                        ) _
                        OrElse (templateVer < strVersion) Then
                        ' this template is legacy
                        Msg = aaaBase.FormStores.cboCart(aaaBase.ThisStoreNdx).Text _
                         & " Template for Interface " & aaaBase.FormStores.cboStoreCurrent.Text _
                         & " is backleveled " & vbCrLf _
                         & vbCrLf _
                         & pTemplateName & " has date " & sDate & " (" _
                            & DateString & ") " & vbCrLf _
                         & vbCrLf _
                         & "Expected " & pTemplateMinDateStr & " " & pTemplateMinVer & vbCrLf _
                         & vbCrLf _
                         & "Import may not function properly" & vbCrLf _
                         & vbCrLf
                        ErrorLogHandling.DoErrorsNoReturnCancelStop(Msg, "WARNING" & t & Msg, "Click YES, to download, No to terminate, Cancel to cancel process", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                        ' Cancel ends the check with False.
                        If retB = MsgBoxResult.Cancel Then
                            frmWebDownLoad.lblMsg.Text = "Cancelled by user (WDCR00752)" & Msg
                            RetVal = False
                            Exit Do
                        End If
                        ' Yes sends the user to download the template into XMLPath and then loops
                        ' back to read it again.
                        If retB = MsgBoxResult.Yes Then
                            Msg = "Click Yes after you have SAVED the xml file in our XML Folder" & vbCrLf _
                    & XMLPath & vbCrLf _
                    & "No to terminate, Cancel to ignore and continue"
                            ' Each successful download counts one try. The first four retry the
                            ' loop; on the fifth the function gives up and returns False.
                            If DownloadNewMod(pTemplateName, True, False, "XMLs", "", XMLPath) Then
                                TryCnt += 1
                                If TryCnt < 5 Then
                                    Continue Do
                                End If
                                RetVal = False
                                Exit Do
                            End If
                        End If
                    End If
                End If
            End If
            ' Reached when the date tag or its closing "<" is missing, when the template passes,
            ' or when the user answers No. All of these return True.
            RetVal = True
            Exit Do
        Loop
        fnDebug("Check XML Template Name-" & pTemplateName & " Date Created=" & dateTemplateCreated & " DateVer=" & DateString & " Ret" & RetVal, 5, False, True, True, False, False, 100000, 10000000L)
        Return RetVal
' Only errors raised before Resume Next was switched on, or while testing, land here. Error 380
' resumes the next statement, and otherwise the function logs the error and returns the default
' False.
L0:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Load Err=" & Ern & " " & Erd
        If Ern = 380 Then
            Resume Next
        End If
        If MyTesting Then
            Stop
            Resume
        End If
        If Ern = 380 Then Resume Next
        ErrorLogHandling.DoErrorsNoReturn(Msg, Info & t & t & t & t & Msg, MsgYesNo, MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    End Function

    Public Function DownloadNewMod(ByVal pMod As String _
    , Optional ByVal pDoMsg As Boolean = True _
    , Optional ByVal pRename As Boolean = True _
    , Optional ByVal pSubFolder As String = "downloads" _
    , Optional ByVal pMsg As String = "" _
    , Optional ByVal pSavePath As String = "" _
    ) As Boolean
        Dim Ndx As Integer = 0
        Dim Cnt As Integer = 0
        Dim DestFFN As String = ""
        Dim DestFFNBak As String = ""
        Dim WF As String = ""
        Dim URL As String

        ' The browser is started in the application folder unless pSavePath names another folder.
        ' The backup below always uses the production exe path instead.
        Dim xPath As String = My.Application.Info.DirectoryPath
        If pSavePath <> "" Then
            xPath = pSavePath
        End If

        On Error GoTo L0

        ' Cleared so that an exit before any dialog does not leave an older answer in retB.
        retB = 0
        fnDebug("Down load New Mod Entered " & pMod & ", prename=" & pRename, 5, False, True, True, False, False, 100000, 10000000L)
        ' When a lead-in message is given, any answer other than Yes leaves the function returning
        ' False before anything is downloaded.
        If pMsg <> "" Then
            ErrorLogHandling.DoErrorsNoReturnCancelStop(pMsg, "ERROR", MsgYesNoCancelStop, MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, False, Nothing)
            If retB = MsgBoxResult.Cancel Then
                frmWebDownLoad.lblMsg.Text = "Cancelled (WDCR 00628D) " & Msg
            End If
            If retB <> MsgBoxResult.Yes Then
                Exit Function
            End If
        End If

        DestFFN = OSCommon.LorveTorProdExePath & pMod
        URL = "https://www.softwarevendor.example/" & pSubFolder & "/" & pMod
        fnDebug("Download New Mod URL=" & URL, 5, False, True, True, False, False, 100000, 10000000L)

        ' With pRename set, an existing copy of the module is kept as "<module>.bak", replacing
        ' any older backup first. The original stays in place until the user overwrites it.
        If (pRename) And (My.Computer.FileSystem.FileExists(DestFFN)) Then ' It does exist.!
            DestFFNBak = DestFFN & ".bak"
            fnDebug("Download New Mod Rename " & DestFFN & " " & DestFFNBak, 5, False, True, True, False, False, 100000, 10000000L)
            If My.Computer.FileSystem.FileExists(DestFFNBak) Then
                fnDebug("Download New Mod kill " & DestFFNBak, 5, False, True, True, False, False, 100000, 10000000L)
                Kill(DestFFNBak)
            End If
            SysFileObj.CopyFile(DestFFN, DestFFNBak, True)
        End If
        If pDoMsg Then
            ' Opens the download URL with the default handler. The user must save the file
            ' themselves, then confirm in the dialog that follows.
            retB = ShellExecute(0, Nothing, URL, Nothing, xPath, 1)
            Msg = "Click Yes after the file has been saved, No to terminate. Must be saved in " & xPath & vbCrLf & vbCrLf _
        & "You may have to save it then copy and paste into the above folder. Please note some browsers may put a suffix after the module if it is already there. This must be removed."
            ErrorLogHandling.DoErrorsNoReturnCancelStop(Msg, "ERROR", "", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, False, Nothing)
            If retB = MsgBoxResult.Cancel Then
                Exit Function
            End If
        End If
        ' True means the user was sent to the download and did not cancel. It does not mean the
        ' file arrived, which CheckXMLTemplate finds out by reading the file again.
        DownloadNewMod = True
        Exit Function

L0:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Down load New Mod Err=" & Ern & " " & Erd & " " & WhereAT
        If MyTesting Then
            Stop
            Resume
        End If
        ' After this dialog the function ends and returns the default False.
        Msg = Msg & NL2 & "You may continue but output may be incorrect" & vbCrLf
        ErrorLogHandling.DoErrorsNoReturnCancelStop(Msg, "ERROR" & t & t & t & t & Msg, MsgYesNoCancelStop, MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    End Function

    Public Function PhoneNoClean(pS As String) As String
        ' Strips brackets, braces, spaces, dots, hyphens, parentheses, slashes, commas and pipes,
        ' leaving every other character. For example, "(555) 123-4567" becomes "5551234567".
        Return Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(pS, "[", ""), "]", ""), "{", ""), "}", ""), " ", ""), ".", ""), "-", ""), "(", ""), ")", ""), "\", ""), "/", ""), ",", ""), "|", "")
    End Function

    Public Function GetAmt(ByVal pNdx As Short, Optional ByVal pFlds() As String = Nothing _
           , Optional ByVal pOffset As Short = 0 _
           , Optional ByRef pOutIsDefined As Boolean = False _
           , Optional ByRef pOutAmtDbl As Double = 0 _
           , Optional ByRef pOutAmtStr As String = "" _
           , Optional ByRef pOutReason As String = "" _
           ) As String
        Dim FixFlag As Boolean
        Dim Ndx As Short = 0
        Dim Cnt As Short = 0
        Dim xStr As String = ""
        Dim SrcFFN As String = ""
        Dim DestFFN As String = ""
        Dim Op As String = ""
        Dim WF As String = ""
        Dim Flds() As String
        Dim Amt As Double = 0
        Dim OptStr As String

        On Error GoTo L6

        ' All outputs are reset first, so an early exit never leaves values from a previous call.
        pOutReason = ""
        pOutIsDefined = False
        pOutAmtDbl = 0
        pOutAmtStr = ""

        ' A negative index and an unmapped column both jump to L0, so the caller gets "0.00" and
        ' the reason explains why.
        If pNdx < 0 Then
            pOutReason = "Bad Ndx " & pNdx
            GoTo L0
        End If

        ' Uses the shared record fields unless the caller passes its own array.
        Flds = CommonM.Flds
        If pFlds IsNot Nothing Then Flds = pFlds

        If CommonHeadingsM.TheNdxAR(pNdx) < 0 Then
            pOutReason = "Not Defined "
            GoTo L0
        End If

        ' GetIfThere fills the raw text and pOutIsDefined. FixAmt then normalises the text before
        ' the numeric test.
        CommonHeadingsM.GetIfThere(pOutAmtStr, CommonHeadingsM.TheNdxAR, pNdx, Flds, False, pOffset, True, pOutIsDefined, True)
        pOutAmtStr = FixAmt(pOutAmtStr, FixFlag, True)
        GetAmt = pOutAmtStr
        If pOutIsDefined AndAlso IsNumeric(pOutAmtStr) Then

            pOutAmtStr = pOutAmtStr
            pOutAmtDbl = Val(pOutAmtStr)
            D = pOutAmtDbl
            ' An optional per-column rule of one operator followed by a number scales the amount
            ' and rounds it to 2 places. For example, "1234" with the rule "/100" gives 12.34. A
            ' rule whose number part is not numeric is ignored.
            OptStr = CommonHeadingsM.GetOptIfThere(pNdx)
            If OptStr <> "" Then
                OptStr = Replace(OptStr, """", "")
                WF = Trim(Mid(OptStr, 2))
                Op = Left(OptStr, 1)
                If IsNumeric(WF) Then
                    Amt = Val(WF)
                    If Op = "/" Then
                        D = Math.Round(pOutAmtDbl / Amt, 2)
                    ElseIf Op = "*" Then
                        D = Math.Round(pOutAmtDbl * Amt, 2)
                    End If
                    pOutAmtDbl = D
                End If
            End If
        Else
            pOutReason = "Not Defined or not numeric "
        End If


' Every path ends here, including the error path by way of Resume L0. A positive conversion rate
' is applied last. For example, 12.34 at a rate of 1.5 gives 18.51, returned as "18.51".
L0:
        If MultiCurrency.ThisXRateToBaseDbl > 0 Then pOutAmtDbl *= MultiCurrency.ThisXRateToBaseDbl
        GetAmt = Format(pOutAmtDbl, "0.00")

        ' Only results that carry a reason, such as a missing column or non-numeric text, are
        ' logged.
        If GetAmt = "" OrElse pOutReason <> "" Then
            fnDebug("Get Amt Exit " & GetAmt & " " & pOutReason _
             & " Is Defined=" & pOutIsDefined _
             & " offset=" & pOffset, 10, False, True, True, False, False, 100000, 10000000L)
        End If
        Exit Function

L6:
        Ern = Err.Number
        Erd = Err.Description
        ' The error text becomes pOutReason, so callers can see why the amount is "0.00" or
        ' incomplete.
        pOutReason = "Get Amt Err=" & Ern & " " & Erd & " " & WhereAT
        If MyTesting Then
            Stop
            Resume
        End If
        pOutReason &= NL2 & "You may continue but output may be incorrect" & vbCrLf
        ErrorLogHandling.DoErrorsNoReturnCancelStop(pOutReason, "ERROR" & t & t & t & t & pOutReason, MsgYesNoCancelStop, MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume L0

    End Function

    Public Function DoMD5(ByRef pS As String) As String
        Dim DllFFN As String
        Dim ModName As String
        Dim WF As String = ""
        Dim Tried As Boolean

        On Error GoTo L0
        ' Hashing is delegated entirely to OSCommon.getMD5Hash. The code below runs only when that
        ' call raises an error.
        Return OSCommon.getMD5Hash(pS)

L0:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do MD5 Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
        End If
        fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000L)
        ' Error 438 is treated as meaning the support classes are not installed. Yes opens the
        ' installer download and ends the program, and Cancel returns Nothing without showing the
        ' error dialog.
        If Ern = 438 And Not Tried Then
            Tried = True
            ModName = "LorveTorSupportClasses.msi"
            retB = MsgBox("The LorveTor Support Classes seems not to be installed" & vbCrLf & "Download it now?" & vbCrLf & vbCrLf & "You will have to re-start the program AFTER it has been INSTALLED (not just downloaded", MsgBoxStyle.YesNoCancel)
            If retB = MsgBoxResult.Cancel Then
                Exit Function
            End If
            If retB = MsgBoxResult.Yes Then
                retB = ShellExecute(0, Nothing, "https://www.softwarevendor.example/downloads/" & ModName, Nothing, OSCommon.AaaTeXEXEPath, 1)
                ErrorLogHandling.CloseWmsg("Closing per user - please re-start AFTER module has been INSTALLED")
                CloseEnd()
            End If
        ElseIf Ern = 429 Then
            DllFFN = OSCommon.LorveTorProdExePath & "SupportingClasses.dll"
            If Not My.Computer.FileSystem.FileExists(DllFFN) Then
                Msg = "The supporting classes dll was not found in " & OSCommon.LorveTorProdExePath & NL2 & DllFFN & NL2 & "Please download it"
            End If
        End If
        ' Unless the program was closed above, the error is shown and the function returns
        ' Nothing.
        ErrorLogHandling.DoErrorsNoReturn(Msg, "ERROR" & t & t & t & t & Msg, MsgYesNo, MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    End Function

End Module
