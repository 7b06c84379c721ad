Imports System.Runtime.CompilerServices

Partial Module CommonM

    ''' <summary>
    ''' Walks the controls stored for pForm and disables those whose Tag or ToolTip names an edition
    ''' above thisPV. It then applies the testing, internal and "{DESKTOP}" markers. Returns True
    ''' after a full pass and False when the form has no stored collection. On an error outside
    ''' testing it returns SetPVEnables, which stays False because nothing assigns it before the
    ''' handler.
    ''' </summary>
    Public Function SetPVEnables(ByRef pForm As Form, Optional ByRef pTesting As String = "for testing", _
                       Optional ByRef pSetOff As Boolean = True, _
          Optional ByRef pVisibleTesting As Boolean = False, _
          Optional ByRef pVisibleInternal As Boolean = False, _
          Optional ByRef pInternal As String = "internal use", _
          Optional ByVal pToolTip As ToolTip = Nothing) As Boolean

        Dim p1 As Short = 0
        Dim p2 As Short = 0
        Dim p3 As Short = 0
        Dim p4 As Short = 0
        Dim p5 As Short = 0
        On Error GoTo ErrHand
        'the idea here is to search the control tags for the pvlevel of the application key and turn enables off an appropriate screen controls
        'i.e. control is enabled=true... (all key controls that are disabled by default may need to be checked or not to be fnEnabled("key"))
        'set enabled true, or if levels; check the tag value- if less than or equal to pvlevel then enabled=false, disabled=false 

        Dim SPV As String
        SPV = "Set PV Enables " & pForm.Name & ", thisPV=" & thisPV
        fnDebug(SPV, 5, False, True, True, False, False, 100000, 10000000)

        WhereAT = "SetPVE,  Entry "
        Dim frmIndx As Short
        ' The index from GetARCollNdxFromFormName is 1-based, with 0 meaning not found, so the
        ' collection used below is CtlCollectionAR(frmIndx - 1).
        frmIndx = GetARCollNdxFromFormName(pForm.Name)
        If frmIndx = 0 Then
            Msg = "Set PV Enables Cannot find name in collection " & pForm.Name
            fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)
            retB = 0
            SetPVEnables = False
            Exit Function
        End If

        If frmIndx - 1 > UBound(CtlCollectionAR) Then
            Msg = "Set PV Enables Cannot Index > collection count " & pForm.Name
            fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)
            retB = 0
            SetPVEnables = False
            Exit Function
        End If

        Dim A As String
        Dim ctlVal As Object
        Dim bTT As String
        Dim C As String
        Dim CtrlT As String
        Dim CtrlE As Boolean
        Dim CtrlV As Boolean
        Dim CtrlX As String
        Dim CtrlI As Object
        Dim CtlName As String
        Dim wA As String
        Dim CtlLev As String
        Dim CtrlL As Short
        Dim chkLvl As Short
        Dim ctlColl As Collection = CtlCollectionAR(frmIndx - 1)
        For Each CTL In CtlCollectionAR(frmIndx - 1)

            CtrlT = ""
            CtrlX = ""
            CtlName = ""
            ' These values are reset for every control so nothing carries into the next one, and
            ' chkLvl = -2 means no edition level matched.
            CtrlL = -34
            CtrlV = True
            CtrlE = True
            ctlVal = ""
            chkLvl = -2
            CtrlI = ""

            ' Resume Next lets the remaining reads run when one of them fails, for example when no
            ' ToolTip was passed or a control has no Tag.
            On Error Resume Next
            CtrlT = ""
            A = UCase(CTL.Tag)
            p1 = InStr(A, "\")
            If p1 > 0 Then CtrlT = Trim(Mid(A, p1 + 1))
            bTT = pToolTip.GetToolTip(CTL).ToString
            A = A & bTT
            ' CtrlT ends up as the upper-cased Tag followed by the ToolTip text, replacing the
            ' part after "\" taken just above, so markers may sit in either place.
            CtrlT = A
            CtrlE = CTL.Enabled
            CtlName = CTL.Name
            CtrlX = CTL.Tag
            CtrlV = CTL.Visible
            On Error GoTo ErrHand
            If CtlName = frmMain.cmdTest.Name Then p1 = p1

            If Len(CtrlT) = 0 Then GoTo NextControl
            '23-1
            If CtlName = "opts" Or CtlName = "chks" Or CtlName = "dtps" Or _
                CtlName = "cmds" Or CtlName = "cbos" Or CtlName = "lbls" Then GoTo NextControl
            If CtlName = "chkAddItem" Then p1 = p1

            WhereAT = "SetPVE,  aaaaaaaa "
            ' Parses "(level EDITION)" or "(level VERSION)". For "(PRO EDITION)", p1=1, the first
            ' space is at 5 so p3=6, and p4 falls back to the ")" at 13. That gives wA="EDITION"
            ' and ctlVal=Mid(CtrlT,2,3)="PRO".
            p1 = InStr(CtrlT, "(")
            If p1 > 0 Then
                p3 = InStr(p1 + 1, CtrlT, " ")
                If p3 = 0 Then GoTo NextControl
                p3 = p3 + 1
                p4 = InStr(p3, CtrlT, " ")
                If p4 = 0 Then p4 = InStr(p3, CtrlT, ")")
                wA = UCase(Trim(Mid(CtrlT, p3, p4 - p3)))
                If wA <> "EDITION" And wA <> "VERSION" Then GoTo NextControl
                p1 = p1
                ctlVal = Trim(Mid(CtrlT, p1 + 1, p3 - p1 - 1))
            Else
                ' Without "(", a "{word" marker is read into CtrlI. For "{DESKTOP}" with no space,
                ' p2=Len=9 and Mid(CtrlT,2,7) gives "DESKTOP", dropping the closing brace.
                p1 = InStr(CtrlT, "{")
                If p1 > 0 Then
                    p2 = InStr(p1 + 1, CtrlT, " ")
                    If p2 = 0 Then p2 = Len(CtrlT)
                    CtrlI = UCase(Trim(Mid(CtrlT, p1 + 1, p2 - p1 - 1)))
                End If
            End If

            If Len(CtrlT) = 0 Then GoTo NextControl
            CtlLev = UCase(ctlVal)
            ' chkLvl becomes the position of ctlVal in pvLevelsAR. A level equal to pvLevelsAR(1)
            ' is never matched, so such controls keep chkLvl=-2 and are never disabled by level.
            For p1 = 0 To UBound(pvLevelsAR)
                C = UCase(pvLevelsAR(p1))
                If Len(C) > 0 Then
                    If Len(CtrlT) > 0 Then
                        If Len(ctlVal) > 0 And (UCase(ctlVal) <> UCase(pvLevelsAR(1))) Then

                            If C = CtlLev Then
                                chkLvl = p1
                                Exit For
                            End If
                        End If
                    End If
                End If
            Next p1

            WhereAT = "SetPVE,  bbbbbbbbb "
            ' With thisPV=1, a control tagged with the level stored at index 3 is disabled, while
            ' unmatched controls (-2) are left as they are.
            If chkLvl > thisPV And chkLvl > -1 Then
                CTL.Enabled = False
                ' A CheckBox is cleared only when pSetOff is True, but a RadioButton is always
                ' cleared so a disabled option cannot stay selected.
                If TypeOf CTL Is CheckBox Then
                    CHK = CTL
                    If pSetOff Then CHK.Checked = False
                ElseIf TypeOf CTL Is RadioButton Then
                    OPT = CTL
                    OPT.Checked = False
                End If
            End If

' Every control reaches this point, including those skipped by the parsing above, so the testing
' and internal markers apply even without an edition tag.
NextControl:

            If Len(pTesting) > 0 Then
                If InStr(UCase(CtrlT), UCase(pTesting)) > 0 Then
                    ' While MyTesting is on, marked controls are forced enabled and visible;
                    ' otherwise they are disabled and their visibility comes from pVisibleTesting.
                    If MyTesting Then
                        CTL.Enabled = True
                        CTL.Visible = True
                    Else
                        CTL.Enabled = False
                        CTL.Visible = pVisibleTesting
                    End If
                Else
                End If
            End If
            If Len(pInternal) > 0 Then
                If InStr(UCase(CtrlT), UCase(pInternal)) > 0 Then
                    If MyTesting Then
                        CTL.Enabled = True
                        CTL.Visible = True
                    Else


                        CTL.Enabled = False
                        ' Same handling as the testing marker, but with visibility taken from
                        ' pVisibleInternal.
                        CTL.Visible = pVisibleInternal
                    End If
                Else
                End If
            End If

            If Len(CtrlI) > 0 Then
                If CtrlI = "DESKTOP" And DoingQBOE And Not MyTesting Then
                    CTL.Enabled = False
                    If TypeOf CTL Is RadioButton Then
                        OPT = CTL
                        OPT.Checked = False
                    ElseIf TypeOf CTL Is CheckBox Then
                        CHK = CTL
                        CHK.Checked = False
                    End If
                    ' Exit For ends the whole scan at the first DESKTOP control found while
                    ' DoingQBOE, so later controls get none of the handling above.
                    Exit For
                End If
            End If
        Next

        SPV = "Set PV Enables Exit " & pForm.Name & ", thisPV=" & thisPV
        fnDebug(SPV, 5, False, True, True, False, False, 100000, 10000000)

        Return True

ErrHand:

        ' In testing, Resume retries the failing line after the break; otherwise the error is
        ' reported through DoErrorsNoReturn.
        Ern = Err.Number : Erd = Err.Description
        Msg = "Set PV Enables Err=" & Ern & " " & Erd
        If MyTesting Then
            Debugger.Break()
            Resume
        End If
        DoErrorsNoReturn(Msg, "INFO" & vbTab & Msg, MsgYesNo, MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Return SetPVEnables


    End Function

    ''' <summary>
    ''' Makes two passes over one folder, then recurses into each subfolder. Files and folders add
    ''' to the ByRef counters across all levels, so the caller must start them at zero. The function
    ''' itself always returns Nothing; byte totals come back only through pOutTotalSize.
    ''' </summary>
    Private Function FindFilesAPI(ByRef path As String, _
                ByRef SearchStr As String, _
                ByRef pOutFileCount As Short, _
                ByRef pOutDirCount As Short, _
    Optional ByRef pOutTotalSize As Double = 0)

        ' A trailing backslash is needed because file and folder names are appended straight onto
        ' path below.
        If Right(path, 1) <> "\" Then path = path & "\"

        Dim dirNames() As String
        Dim nDir As Short = 0
        ' dirNames always keeps one empty slot past the nDir names found, since it is grown right
        ' after each folder is stored.
        ReDim dirNames(nDir)

        Dim pos As Short
        Dim WFD As WIN32_FIND_DATA
        Dim SearchHandle As Integer
        Dim success As Short = -1
        Dim testDFT As FILETIME
        Dim SysDFT As SYSTEMTIME
        Dim ModDate, CreDate As String
        Dim MySize As Double
        ' The first pass uses "*" so subfolders are found even when SearchStr would not match
        ' their names.
        SearchHandle = FindFirstFile(path & "*", WFD)
        If SearchHandle <> INVALID_HANDLE_VALUE Then
            Do While success <> 0
                Dim dirtest As String = StripNulls(WFD.cFileName)
                If dirtest <> "." And dirtest <> ".." Then
                    ' Directory status comes from GetFileAttributes on the full path, and the
                    ' masked Integer counts as True when nonzero.
                    If (GetFileAttributes(path & dirtest) And FILE_ATTRIBUTE_DIRECTORY) Then
                        dirNames(nDir) = dirtest
                        pOutDirCount += 1
                        nDir += 1
                        ReDim Preserve dirNames(nDir)
                    End If
                End If

                success = FindNextFile(SearchHandle, WFD)
            Loop
            success = FindClose(SearchHandle)
        Else
            pos = pos
        End If

        ' The second pass uses SearchStr and counts only entries that are not directories.
        SearchHandle = FindFirstFile(path & SearchStr, WFD)
        success = -1
        If SearchHandle <> INVALID_HANDLE_VALUE Then
            Do While success <> 0
                Dim filTest As String = StripNulls(WFD.cFileName)
                If filTest <> "." And filTest <> ".." And (GetFileAttributes(path & filTest) And FILE_ATTRIBUTE_DIRECTORY) <> FILE_ATTRIBUTE_DIRECTORY Then
                    MySize = MySize + (WFD.nFileSizeHigh * 4294967296.0#) + (WFD.nFileSizeLow And &HFFFFFFFFL)
                    pOutFileCount += 1
                    FileTimeToLocalFileTime(WFD.ftCreationTime, testDFT)
                    FileTimeToSystemTime(testDFT, SysDFT)
                    CreDate = SysDFT.wMonth & "/" & SysDFT.wDay & "/" & SysDFT.wYear & " " & SysDFT.wHour & ":" & SysDFT.wMinute & ":" & SysDFT.wSecond

                    FileTimeToLocalFileTime(WFD.ftLastWriteTime, testDFT)
                    FileTimeToSystemTime(testDFT, SysDFT)
                    ModDate = SysDFT.wMonth & "/" & SysDFT.wDay & "/" & SysDFT.wYear & " " & SysDFT.wHour & ":" & SysDFT.wMinute & ":" & SysDFT.wSecond
                End If

                success = FindNextFile(SearchHandle, WFD)
            Loop
            success = FindClose(SearchHandle)
        End If

        If nDir > 0 Then
            For pos = 0 To nDir - 1
                Dim subSize As Double = 0
                ' The recursive call adds 0 because the function returns Nothing, so the subfolder
                ' size arrives only through subSize on the next line.
                MySize += FindFilesAPI(path & dirNames(pos) & "\", SearchStr, pOutFileCount, pOutDirCount, subSize)
                MySize += subSize
            Next
        End If
        ' pOutTotalSize is a Double, so IsNothing is False and the total is always written back.
        If Not IsNothing(pOutTotalSize) Then pOutTotalSize = MySize
        Return Nothing
    End Function
    ''' <summary>
    ''' Fills each date output the caller passes as non-Nothing from the Scripting File object held
    ''' in File.
    ''' </summary>
    Public Function GetFileData(ByRef pFFn As Object, _
                            Optional ByRef pOutModDate As Object = Nothing, _
                            Optional ByRef pOutCreDate As Object = Nothing, _
                Optional ByRef pOutAccDate As Object = Nothing) As Boolean

        Dim fsObj As New Scripting.FileSystemObject
        ' This also sets the module-level SysFileObj, which the TextStream branch of
        ' XMLWriteToFile uses.
        SysFileObj = CreateObject("Scripting.FileSystemObject")
        If fsObj.FileExists("c:\x") Then
            File = fsObj.GetFile("c:\x")
        End If

        If My.Computer.FileSystem.FileExists("C:\x") Then
            File = SysFileObj.GetFile("c:\x")
            ' The result stays False unless My.Computer.FileSystem finds the file.
            GetFileData = True
        End If

        If Not IsNothing(pOutModDate) Then
            pOutModDate = File.DateLastModified
        End If
        If Not IsNothing(pOutCreDate) Then
            pOutCreDate = File.DateCreated
        End If
        ' 5/23-1
        If Not IsNothing(pOutAccDate) Then
            pOutAccDate = File.DateLastAccessed
        End If

    End Function
    Public Function RepWNL(ByRef pStr As Object) As String
        ' Adds a line break after every ">", so "<a><b/>" becomes "<a>", a newline, "<b/>", a
        ' newline.
        RepWNL = Replace(pStr, ">", ">" & vbCrLf)
    End Function

    ''' <summary>
    ''' Picks a debug file name and passes the text to XMLWriteToFile.
    ''' </summary>
    Public Function XMLDeb(ByRef pS As String, Optional ByRef pNL As Boolean = False, _
                 Optional ByRef pEnding As String = "", _
                 Optional ByRef pFFn As String = "", Optional ByVal pFN As String = "") As Boolean

        Dim C As Short = 0
        Dim hDir As String = ""
        Dim Fn As String = pFFn
        ' pFN is used only when no full path is given, and it is placed under Z:\Temp\.
        If pFN <> "" And Fn = "" Then Fn = "Z:\Temp\" & pFN
        Dim A() As String = Split(Fn, ".")
        Dim hMax As Short = UBound(A)

        ' A name without a dot gets an extension, so "order" becomes "Z:\Temp\order.XML".
        If hMax = 0 And Fn <> "" Then Fn = Fn & ".XML"

        If Fn <> "" Then
            A = Split(pFFn, "\")
            hMax = UBound(A)
            If hMax > 1 Then
                A(hMax) = ""
                hDir = Join(A, "\")
            End If
        End If
        If Fn = "" Then Fn = "Z:\Temp\XMLDEB.XML"
        ' B is True when the text already contains "UTF-16" (case-sensitive). B is passed as
        ' pUseTextWrite, so such text goes through the TextStream writer and other text goes
        ' through FileOpen and PrintLine.
        B = InStr(pS, "UTF-16") > 0
        ' pUTF16 is True only when B is True and CartProfile is not "weltaVio", and pSkipReplace is
        ' True, so this path never converts special characters.
        XMLWriteToFile(pS, pNL, pEnding, Fn, B, B And CartProfile <> "weltaVio", True, True)

        Return True
    End Function

    <MethodImpl(MethodImplOptions.NoInlining Or MethodImplOptions.NoOptimization)>
    Public Function XMLWriteToFile(ByRef pS As String, _
              Optional ByRef pNL As Boolean = False, _
               Optional ByRef pEnding As String = "", _
               Optional ByRef pFFn As String = "Z:\Temp\XMLDebug", _
               Optional ByVal pUseTextWrite As Boolean = True, _
               Optional ByVal pUTF16 As Boolean = True, _
               Optional ByVal pUniCode As Boolean = True, _
               Optional ByVal pSkipReplace As Boolean = False) As Boolean

        Dim C As Integer = 0
        Dim C1 As Integer = 0
        Dim C2 As Integer = 0
        Dim C3 As Integer = 0
        Dim C4 As Integer = 0
        Dim wS As String = ""
        Dim Bag4Env As String = ""
        Dim hHdr As String = ""
        Dim MsgFtr As String = ""
        Dim hMsg As String = ""
        Dim a As String = ""
        Dim b As String = ""
        Dim hBody As String = ""
        Dim Fn As String

        On Error GoTo ErrHand

        Dim Ftr As String = "</soap:Envelope>" & vbCrLf
        retB = 0
        If Not IsNothing(pS) Then
            wS = pS
        End If

        ' This name built with pEnding survives only when a caller passes pFFn as Nothing
        ' explicitly, because the optional default is not Nothing.
        Fn = "Z:\temp\XMLDebug" & pEnding & ".xml"

        If Not IsNothing(pFFn) Then
            Fn = pFFn
        End If
        wS = pS
        ' Only the first case-sensitive "utf-8" is rewritten, for example encoding="utf-8" becomes
        ' encoding="utf-16".
        C = InStr(pS, "utf-8")
        If C > 0 And pUTF16 Then '& 9=0/5/17
            wS = Left(pS, C - 1) & "utf-16" & Mid(pS, C + Len("utf-8"))
        End If
        If Not pSkipReplace Then
            ' The conversion follows the checkboxes on frmSpecial, so that form must be loadable
            ' whenever pSkipReplace is False.
            If frmSpecial.chkRepSpecChars.Checked Or frmSpecial.chkRepAllSpecChars.Checked Then
                wS = SpecCharConvert(wS, "W", True, "™", False)
            End If
        End If
        If pNL Then
            wS = RepWNL(wS)
        End If
        ' The old file is deleted first, so each call replaces the output rather than appending to
        ' it.
        If My.Computer.FileSystem.FileExists(Fn) Then
            Kill(Fn)
        End If

        If Not pUseTextWrite Then '5/4-3
            Dim hFN As Short = FreeFile()
            FileOpen(hFN, Fn, OpenMode.Output)
            ' PrintLine writes a line ending after wS, which the TextStream branch does not add.
            PrintLine(hFN, wS)
            FileClose(hFN)
        Else
            Dim txtS As Scripting.TextStream
            ' This call relies on SysFileObj already holding a FileSystemObject, as GetFileData
            ' assigns. The call overwrites any existing file and writes Unicode when pUniCode is
            ' True.
            txtS = SysFileObj.CreateTextFile(Fn, True, pUniCode)
            txtS.Write(wS)
            txtS.Close()
        End If

        If Right(wS, Len(Ftr)) <> Ftr Then C = C
        Return True

ErrHand:
        ' Any failure returns False; under MyTesting the debugger breaks first and the Return
        ' stops execution before the Resume.
        Ern = Err.Number : Erd = Err.Description
        Msg = "XML WRite to File Err=" & Ern & " " & Erd
        If MyTesting Then
            Debugger.Break()
            Return False
            Resume
        End If
        Return False

    End Function

    ''' <summary>
    ''' Counts occurrences of pFnd in pS, case-insensitive when pCaps is True. When pWhere is
    ''' passed, it gets each 1-based position followed by a comma.
    ''' </summary>
    Public Function HowMany(ByRef pS As String, ByRef pFnd As String, _
                 Optional ByRef pWhere As String = Nothing, _
            Optional ByRef pCaps As Boolean = True) As Short
        Dim C As Object = 1
        Dim C2 As Object = 0

        ' A supplied pWhere is cleared first, so positions from an earlier call are not kept.
        If Not IsNothing(pWhere) Then pWhere = ""
        Dim wS As String = pS
        Dim wFnd As String = pFnd
        If pCaps Then
            wS = UCase(wS)
            wFnd = UCase(wFnd)
        End If
        Do Until C = 0
            C = InStr(C, wS, wFnd)
            If C > 0 Then
                If Not IsNothing(pWhere) Then pWhere = pWhere & C & ","
                C2 += 1
                ' The search restarts one character after the last match, so overlapping matches
                ' count. For "AAA" and "AA", matches at 1 and 2 give 2, and pWhere becomes "1,2,".
                C += 1
            End If
        Loop
        Return C2

    End Function

End Module
