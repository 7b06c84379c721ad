Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports VelmeLor.ErrorLogHandling

Partial Module CommonM
    ''' <summary>
    ''' Applies the settings lines to the controls of pForm, or to frmMain when no form is given.
    ''' Each keyword is matched against a control's Tag, not its Name. The lines come either from
    ''' the lines already cached or from a fresh read of the file. Returns True only when processing
    ''' reaches the reporting step. A form missing from FormsAR, a missing file or a handled error
    ''' leaves the result False. pOnlyKW limits the run to keywords that match its Like patterns,
    ''' and its exact entries are marked with a leading "~" in the caller's own array. pOutReason
    ''' receives the error text set by the handler.
    ''' </summary>
    Public Function ReadIni(Optional ByRef pForm As Windows.Forms.Form = Nothing, Optional ByRef pReportErr As Boolean = True, Optional ByRef pReportIniValErr As Boolean = True, Optional ByRef pOnlyKW() As String = Nothing, Optional ByRef pOutReason As String = "") As Boolean
        Dim lcrec As Short
        Dim lcTag As String
        Dim lcTag2 As String
        Dim ObjPar As Object
        Dim RtnToStart As Boolean
        Dim bLoading As Boolean = True
        Dim e As Short = 0
        Dim i As Short = 0
        Dim ParCnt As Short = 0
        Dim l2 As Short = 0
        Dim i2 As Short = 0
        Dim lcKeyword As String
        Dim lcKeyVal As String
        Dim lcLine As String
        Dim lcS1 As String
        Dim ucKeyword As String
        Dim lcUKeyword As String
        Dim lcKeySub As String
        Dim lcUKeyVal As String
        Dim FoundBol As Boolean
        Dim lcSysSaveSetting As String = ""
        Dim lcForm2 As String
        Dim lcForm As String
        Dim CurForm As Windows.Forms.Form
        Dim ctlname As String = ""
        Dim Tagname As String = ""
        Dim TextTxt As String = ""
        Dim Ndx As Short
        Dim ControlName As String = ""
        Dim lcArrayNo As String = ""
        Dim ValErr As String = ""
        Dim MissIniKW As String = ""
        Dim lcValue As String = ""
        Dim ValErrCnt As Short = -3
        Dim InvalidIni As String = 0
        Dim LastCtl As System.Windows.Forms.Control
        Dim ctlCount As Short = 0
        ' Stays negative until a file number is assigned at the open, so the error handler only
        ' calls FileClose after the file has been opened.
        Dim lhFFn As Short = -3
        Dim LineNo As Integer = 0
        Dim CurCtlNo As Integer = 0
        Dim IniFormNo As Integer = 0
        Dim Lastctlndx As Integer = 0
        On Error GoTo ctlerr
        Dim FrmNdx As Short
        Dim LineNo2 As Short
        Dim lcTag1 As String
        Dim ConName As String
        Dim okset As Boolean
        Dim dtp As System.Windows.Forms.DateTimePicker
        Dim lcOrigKeyword As String
        Dim OKINI As Boolean
        Dim DIR As VB6.DirListBox
        Dim dtp2 As System.Windows.Forms.DateTimePicker
        Dim updn As NumericUpDown

        fnDebug("Read Ini Entered FFn=" & INIFFn, 5, False, True, True, False, False, 100000, 10000000L)

        LastCtl = Nothing
        Lastctlndx = 0
        InvalidIni = ""
        ValErr = ""
        pOutReason = ""

        ' Migrates a settings file kept under the txt name. Any existing ini is first renamed to
        ' VelmeLor.ini.BAK1, after deleting an older .BAK1, so the rename cannot collide.
        ' Then the txt is renamed in place to VelmeLor.ini.
        If My.Computer.FileSystem.FileExists(OSCommon.ProdPath & "VelmeLorini.txt") Then
            If My.Computer.FileSystem.FileExists(INIFFn) Then
                fnDebug("Read Ini both Ini and txt.ini found - renaming to " & INIFFn & ".BAK1", 5, False, True, True, False, False, 100000, 10000000L)
                If My.Computer.FileSystem.FileExists(INIFFn & ".BAK1") Then
                    Kill(INIFFn & ".BAK1")
                End If
                My.Computer.FileSystem.RenameFile(INIFFn, "VelmeLor.ini.BAK1")
                My.Computer.FileSystem.RenameFile(OSCommon.ProdPath & "VelmeLorini.txt", "VelmeLor.ini")
                fnDebug("Read Ini.txt renamed to ini ", 5, False, True, True, False, False, 100000, 10000000L)
            Else
                fnDebug("Read ini rename old ini to new VelmeLor.ini", 5, False, True, True, False, False, 100000, 10000000L)
                My.Computer.FileSystem.RenameFile(OSCommon.ProdPath & "VelmeLorini.txt", "VelmeLor.ini")
                fnDebug("Read Ini.txt renamed to new ini ", 5, False, True, True, False, False, 100000, 10000000L)
            End If
        End If
        ' The error handler uses TheFFN to name the file in its "held by another process" prompt.
        TheFFN = INIFFn

        ' ValErrCnt counts the exact filter entries still to be found. When pOnlyKW is given,
        ' ObjPar refers to the same array, so marking an entry through ObjPar also changes the
        ' caller's array.
        ValErrCnt = -9
        If Not IsNothing(pOnlyKW) Then
            ValErrCnt = UBound(pOnlyKW) + 1
            ObjPar = pOnlyKW
        End If

        On Error GoTo ctlerr
        If Not (pForm Is Nothing) Then
            CurForm = pForm
        Else
            CurForm = frmMain
        End If
        ControlName = CurForm.Name

        fnDebug("Read Ini form=" & ControlName, 5, False, True, True, False, False, 100000, 10000000L)

        ' FrmNdx is the position of the form among the non-Nothing entries of FormsAR, because i
        ' only advances past non-null entries. This position indexes CtlCollectionAR below.
        FrmNdx = -9390
        i = 0
        For Each FRM In FormsAR
            If Not (FRM Is Nothing) Then
                If CurForm.Name = FRM.Name Then
                    FrmNdx = i
                    Exit For
                End If
                i = i + 1
            End If
        Next

        ' The form is not registered, so the read ends without setting ReadIni and the function
        ' returns False.
        If FrmNdx < 0 Then
            retB = 0
            GoTo ExitRead
        End If

        ReDoIniSwt = False

        ' iniNdx holds the number of cached lines. When it is zero, IniAR is sized to 500 and the
        ' file is read. Otherwise the read is skipped and the lines cached by an earlier call are
        ' processed again.
        If iniNdx = 0 Then
            ReDim IniAR(500)
            MissIniKW = ""
        Else

            GoTo chkIniRead
        End If
OpenIni:
        ' When the ini is missing, the user is offered the INIFFn & "~" backup. Yes copies it over
        ' the ini and refreshes a "~~" copy. No returns False without reading. Cancel calls
        ' CloseEnd.
        If Not My.Computer.FileSystem.FileExists(INIFFn) Then
            fnDebug("Read Ini not found FFn=" & INIFFn, 5, False, True, True, False, False, 100000, 10000000L)
            lcLine = INIFFn & "~"
            If My.Computer.FileSystem.FileExists(lcLine) Then
                Msg = "Normal Ini file was not found but emergency backup file was found. Do you want to use it?. Cancel to terminate program."
                retB = MsgBox(Msg, MsgBoxStyle.YesNoCancel)
                If retB = MsgBoxResult.Cancel Then
                    fnDebug("Read ini canceled by user", 5, False, True, True, False, False, 100000, 10000000L)
                    CloseEnd()
                ElseIf retB = MsgBoxResult.Yes Then
                    SysFileObj.CopyFile(lcLine, INIFFn, True)
                    lcS1 = lcLine & "~~"
                    If My.Computer.FileSystem.FileExists(lcS1) Then
                        Kill(lcS1)
                    End If
                    SysFileObj.CopyFile(lcLine, lcS1, True)
                Else
                    GoTo ExitRead
                End If
            Else
                GoTo ExitRead
            End If
        End If

        ' Fixed file number 59 is used. An error 70 on the open is handled by ctlerr, which offers
        ' a retry through OpenIni.
        lhFFn = 59
        FileOpen(lhFFn, INIFFn, OpenMode.Input)
        fnDebug("Read Ini - file opened", 5, False, True, False, False, False, 100000, 10000000L)
        While Not EOF(lhFFn)
            lcLine = LineInput(lhFFn)
            lcrec = lcrec + 1
            ' A line starting with ";" is stored only when it begins with the version marker
            ' iniVerCon. Other semicolon lines leave their IniAR slot empty, and the processing
            ' loop skips that slot as a blank line.
            If Left(lcLine, 1) = ";" Then
                If Left(lcLine, 5) = iniVerCon Then
                    INIVer = Trim(Mid(lcLine, 6))
                    ' IniVerNo is built from ThisVer by padding each dotted part to four digits.
                    ' For example, "3.2.15" becomes "0003" & "0002" & "0015" = "000300020015".
                    ' INIVer keeps the text found after the marker in the file.
                    sAR = Split(ThisVer, ".")
                    i = UBound(sAR)
                    lcS1 = ""
                    If i > -1 Then
                        For e = 0 To i
                            lcS1 = lcS1 & VB6.Format(sAR(e), "0000")
                        Next
                    End If
                    IniVerNo = lcS1
                    IniAR(lcrec - 1) = lcLine
                End If
            Else
                e = InStr(lcLine, "=")
                ' The array grows by 100 slots whenever the record count reaches its upper bound.
                ' This keeps IniAR(lcrec - 1) in range for files longer than 500 lines.
                If Not (lcrec < UBound(IniAR)) Then ReDim Preserve IniAR(lcrec + 100)
                IniAR(lcrec - 1) = lcLine
            End If
            fnDebug(lcLine, 5, True, False, False, False, False, 100000, 10000000L)
        End While
        fnDebug("Read Ini File Read", 5, True, False, True, False, False, 100000, 10000000L)

        ' After the read, iniNdx is the number of lines. IniAR is trimmed to lcrec, which leaves
        ' one spare slot past the last line.
        iniNdx = lcrec
        FileClose(lhFFn)
        ReDim Preserve IniAR(lcrec)
chkIniRead:
        fnDebug("Read Ini, Processing", 5, False, True, True, False, False, 100000, 10000000L)
        ' Each cached line is handled in turn. lcS1 keeps the trimmed text in its original case,
        ' and lcForm2 holds the same text in upper case for comparisons.
        If iniNdx > 0 Then
            For LineNo2 = 0 To iniNdx - 1
                lcLine = IniAR(LineNo2)
                lcrec = LineNo2 + 1
                lcSysSaveSetting = lcLine
                FoundBol = False
                lcS1 = Trim(lcSysSaveSetting)
                lcForm2 = UCase(Trim(lcSysSaveSetting))
                lcForm = ""

                i = InStr(lcSysSaveSetting, "=")
                If i > 0 Then
                    lcForm = Trim(Left(lcSysSaveSetting, i - 1))
                End If

                ' A section header sets lcTag to the bracketed name in its original case, so
                ' "[frmMain]" gives "frmMain". "[]" clears the section, and lines after it then
                ' apply to whichever form is being loaded. lcTag2 keeps the header name so it can
                ' be restored after replacement rules change lcTag.
                If Left(lcForm2, 1) = "[" Then

                    ' RtnToStart is set once a line of this form has been accepted. Reaching a
                    ' later section belonging to another form then ends the loop, so only the
                    ' first block of this form's lines is applied.
                    If lcTag <> ControlName And lcTag <> "" And lcForm2 = "[]" And RtnToStart Then
                        Exit For
                    End If
                    If Mid(lcForm2, 2) = "]" Then
                        lcTag = "" : lcTag2 = lcTag
                    Else
                        lcKeyVal = Mid(lcForm2, 2, Len(lcForm2) - 2)
                        lcTag = Mid(lcS1, 2, Len(lcForm2) - 2)
                        lcTag2 = lcTag
                    End If
                Else
                    ' The first three characters of the section and form names are dropped, and
                    ' "Settings" is shown as "Xtra Settings". For example, "frmSettings" becomes
                    ' "Xtra Settings". These names are used only in the warning texts.
                    lcTag1 = Mid(lcTag, 4)
                    ConName = Mid(CurForm.Name, 4)
                    If lcTag1 = "Settings" Then lcTag1 = "Xtra Settings"
                    If ConName = "Settings" Then ConName = "Xtra Settings"
                    ' This comparison with the form name is case-sensitive. Lines in another
                    ' form's section are skipped, or the loop ends once this form's block has
                    ' already been applied.
                    If lcTag <> ControlName And lcTag <> "" Then
                        If RtnToStart Then
                            Exit For
                        End If
                        GoTo fineachini
                    End If

                    ' Blank lines and lines starting with *, #, ! or ; are treated as comments.
                    If Len(lcForm2) < 1 Or Left(lcForm2, 1) = "*" Or Left(lcForm2, 1) = "#" Or Left(lcForm2, 1) = "!" Or Left(lcForm2, 1) = ";" Then
                        GoTo fineachini
                    End If

                    ' A non-comment line without "=" is reported through CloseWmsg together with
                    ' its record number.
                    e = InStr(lcForm2, "=")
                    If e = 0 Then
                        CloseWmsg("VelmeLor invalid ini record #=" & lcrec & NL & lcSysSaveSetting)
                    End If

                    ' The text before the first "=" is the keyword and the text after it is the
                    ' value. For "txtPath=C:\Data", KeyWord is "txtPath" and KeyVal is "C:\Data".
                    ' lcValue keeps the raw text after "=" from the untrimmed line.
                    lcUKeyword = Left(lcForm2, e - 1)   'uppercase without data

                    KeyWord = Left(lcS1, e - 1)      'orig case without data
                    KeyVal = Mid(lcS1, e + 1)        'orig case no Kw
                    lcUKeyVal = UCase(KeyVal)
                    lcValue = Mid(lcSysSaveSetting, e + 1)
                    lcKeySub = ""
                    lcArrayNo = ""
                    lcOrigKeyword = KeyWord

                    ' A "[name]" suffix selects a list item. For "lstStores[Main]=True", lcKeySub
                    ' is "Main" and KeyWord is "lstStores". A suffix without its closing bracket
                    ' makes the line be skipped.
                    e = InStr(KeyWord, "[")
                    If e > 0 Then
                        i = InStr(e + 1, KeyWord, "]")
                        If i = 0 Then
                            Msg = "Invalid Control KeySubName Ini=" & lcLine & ", rec#=" & lcrec
                            GoTo fineachini
                        End If
                        lcKeySub = Trim(Mid(KeyWord, e + 1, i - e - 1))
                        KeyWord = Left(KeyWord, e - 1)
                        lcUKeyword = UCase(KeyWord)
                        e = e
                    End If

                    '  Begin Has Arrayname(2)
                    e = InStr(KeyWord, "(")

                    ' A "(n)" suffix selects a control-array member. For
                    ' "txtAttributeFieldNo(2)=x", lcArrayNo is "2" and KeyWord is
                    ' "txtAttributeFieldNo". An unclosed parenthesis makes the line be skipped.
                    If e > 0 Then
                        i = InStr(e + 1, KeyWord, ")")
                        l2 = i
                        If i = 0 Then
                            Msg = "Invalid Control Array Ini=" & lcLine & ", rec#=" & lcrec
                            GoTo fineachini
                        End If
                        lcArrayNo = Mid(lcUKeyword, e + 1, i - e - 1)
                        KeyWord = Left(KeyWord, e - 1)
                        lcUKeyword = UCase(KeyWord)
                        e = e
                    End If
                    lcUKeyword = UCase(KeyWord)

                    ' Check for any ini records replaced or pre defintion
                    OKINI = True
                    ' The replacement rules are parallel arrays applied in order, so a later rule
                    ' sees a keyword renamed by an earlier one. When a rule's keyword pattern
                    ' matches: if a form pattern is set but matches neither the section nor the
                    ' replacement form, nothing happens. If the rule has no replacement keyword or
                    ' value and the section matches its form pattern, the line is ignored.
                    ' Otherwise the keyword is renamed, or else the value is replaced when it
                    ' matches IniFndValAR.
                    For e = 0 To IniIgnoreKWAR.Length - 1
                        If lcUKeyword Like UCase(IniIgnoreKWAR(e)) Then
                            If Not (UCase(lcTag) Like UCase(IniIgnoreKWFormAR(e)) OrElse UCase(lcTag) = UCase(IniRepKWFormAR(e))) AndAlso Not (IniIgnoreKWFormAR(e) = "") Then
                            ElseIf IniRepKWAR(e) = "" AndAlso IniRepValAR(e) = "" AndAlso UCase(lcTag) Like UCase(IniIgnoreKWFormAR(e)) Then
                                GoTo fineachini
                            ElseIf IniRepKWFormAR(e) = "" Then
                                If IniRepKWAR(e) <> "" Then
                                    KeyWord = IniRepKWAR(e)
                                    lcUKeyword = UCase(KeyWord)
                                Else
                                    If KeyVal Like IniFndValAR(e) Then
                                        KeyVal = IniRepValAR(e)
                                    End If
                                End If
                            Else
                                ' A rule that names a replacement form applies only while that
                                ' form is loading, and lines for any other form are dropped. It
                                ' also sets lcTag to that form so that the section check below
                                ' accepts the line.
                                If UCase(ControlName) <> UCase(IniRepKWFormAR(e)) Then
                                    GoTo fineachini
                                End If
                                If IniRepKWAR(e) <> "" Then
                                    KeyWord = IniRepKWAR(e)
                                    lcUKeyword = UCase(KeyWord)
                                Else
                                    If KeyVal Like IniFndValAR(e) Then
                                        KeyVal = IniRepValAR(e)
                                    End If
                                End If
                                If IniRepKWFormAR(e) <> "" Then
                                    lcTag = IniRepKWFormAR(e)
                                End If

                            End If
                        End If
                        lcUKeyword = UCase(KeyWord)
                    Next

                    ' The section check runs again because a replacement rule may have moved the
                    ' line to this form.
                    If lcTag <> ControlName And lcTag <> "" Then
                        GoTo fineachini
                    End If
                    RtnToStart = True
                    ' With a filter, each entry is a Like pattern and an empty entry ends the
                    ' list. A matched exact entry is prefixed with "~" so it cannot match again,
                    ' and ValErrCnt is decremented. Wildcard entries never count down. Keywords
                    ' that match no entry are skipped.
                    If Not IsNothing(pOnlyKW) Then
                        If ValErrCnt > 0 Then
                            For l2 = 0 To UBound(ObjPar)
                                lcLine = UCase(ObjPar(l2))
                                If lcLine = "" Then Exit For
                                If lcUKeyword Like lcLine Then
                                    If InStr(lcLine, "*") = 0 Then
                                        ValErrCnt = ValErrCnt - 1
                                        ObjPar(l2) = "~" & ObjPar(l2)
                                    End If
                                    GoTo chkctlsloop
                                End If
                            Next
                            GoTo fineachini
                        Else
                            ValErrCnt = ValErrCnt - 1
                            GoTo fineachini
                        End If

                    End If

chkctlsloop:
                    ' The obsolete keyword shows its notice only the first time, because
                    ' ChkDBDtError stays set. After that its lines go through the normal control
                    ' search.
                    If KeyWord = "txtDBNameDateTime" Then
                        If Not ChkDBDtError Then
                            ChkDBDtError = True
                            MyMsgBox("txtDBNameDateTime has been replaced with map setting dbdatetimeNm, please check the map files", Nothing, "", Nothing, Nothing, Nothing)
                            GoTo fineachini
                        End If
                    End If
                    If Lastctlndx > -1 And Not IniSkipNewBol Then
                    End If

                    ' CtlCollectionAR holds a 1-based collection, hence Item(LineNo + 1). CurCtlNo
                    ' is never changed here, so every line scans the form's controls from the
                    ' first one.
                    IniFormNo = CtlCollectionAR(FrmNdx).Count - 1

                    For LineNo = CurCtlNo To IniFormNo
                        CTL = CtlCollectionAR(FrmNdx).Item(LineNo + 1)
                        ctlname = "" : Tagname = "" : TextTxt = "" : Ndx = -3
                        Tagname = CTL.Tag
                        ctlname = CTL.Name
                        ' Errors while reading Text or the control index do not stop the read.
                        ' When GetCTLIndex fails, Ndx keeps the value -3, which matches no array
                        ' number.
                        On Error Resume Next
                        Err.Clear()

                        TextTxt = CTL.Text
                        TextTxt = CTL.Text
                        If lcSysSaveSetting = "optNotSet=True" Then
                            e = e
                            If Tagname = "optDateRange" Then
                                e = e
                            End If
                        End If

                        Ndx = aaaBase.GetCTLIndex(CTL)
                        Ern = Err.Number
                        Erd = Err.Description
                        If ControlName = "frmWebUpload" Then

                            If InStr(ctlname, "chkUploadMultiStoreExclude") > 0 And Ndx = 1 Then
                                e = e
                            End If
                        End If

                        ' A control with empty Text falls back to its ToString text.
                        If Len(TextTxt) = 0 Then
                            TextTxt = CTL.ToString()
                        End If

                        On Error GoTo ctlerr
                        If Ndx > -1 Then
                            e = e
                        End If

#Region "Found Control chk data type"
                        ' Only the part of the Tag before the first "\" is the key, so
                        ' "cboStore\x" matches keyword "cboStore". A control with an empty tag is
                        ' never matched.
                        e = InStr(Tagname, "\")
                        If e > 0 Then
                            Tagname = Trim(Left(Tagname, e - 1))
                        End If

                        If Len(Tagname) = 0 Then GoTo chknextctl

                        lcForm2 = UCase(Tagname)

                        If Tagname = "cboCFItems" Then
                            If lcSysSaveSetting.StartsWith("cboCFItems") Then e = e
                        End If
                        ' The keyword is compared with the Tag without regard to case.
                        If lcUKeyword <> UCase(Tagname) Then GoTo chknextctl

                        ' Controls whose name starts with "_" are treated as indexed. A line for
                        ' them without "(" is logged and dropped, so it never sets the first
                        ' member it meets.
                        If ctlname.StartsWith("_") Then
                            If Not lcSysSaveSetting.Contains("(") Then
                                fnDebug("Invalid INI rec. Has no index for array " & lcSysSaveSetting, 5, False, True, True, False, False, 100000, 10000000L)
                                GoTo fineachini
                            End If
                        End If

                        If lcUKeyword = UCase(Tagname) Then

                            ' When the line has an array number, only the control whose index
                            ' equals Val(lcArrayNo) is accepted. "(2)" therefore skips members 0
                            ' and 1 and keeps searching.
                            If Len(lcArrayNo) > 0 Then
                                If TypeOf CTL Is ComboBox Then
                                    If ctlname = "_cboQtyIfNotPositive_0" Then
                                        e = e
                                    End If
                                    If Ndx <> Val(lcArrayNo) Then
                                        GoTo chknextctl
                                    End If
                                Else
                                    If Ndx <> Val(lcArrayNo) Then GoTo chknextctl
                                End If
                                e = e
                            End If
                            FoundBol = True

                            ' An empty value, or one whose Val is above 1 such as "2", is recorded
                            ' as a value error. Text values such as "True" have Val 0 and go
                            ' through, and Checked then converts the string.
                            If TypeOf CTL Is CheckBox Then
                                CHK = CTL
                                If ctlname = "chkUseCartsOrderNo" Then
                                    e = e
                                End If
                                If KeyVal = "" Or Val(KeyVal) > 1 Then
                                    ctlCount = ctlCount + 1
                                    If ctlCount < 20 Then
                                        ValErr = ValErr & KeyVal & ", " & "[" & ConName & "] #" & LineNo2 & " " & Mid(CHK.Text, 4) & lcSysSaveSetting & NL
                                    End If
                                    GoTo fineachini
                                End If
                                CHK.Checked = KeyVal
                                GoTo fineachini
                            ElseIf TypeOf CTL Is TextBox Then

                                TXT = CTL
                                If ctlname = "_txtAttributeFieldNo_0" Then
                                    e = e
                                End If
                                ' Text boxes receive lcValue, the raw text after "=". Trailing
                                ' spaces in the line are kept here, unlike the trimmed KeyVal that
                                ' the other controls use.
                                TXT.Text = lcValue

                                GoTo fineachini
                            ElseIf TypeOf CTL Is Label Then
                                CTL.Text = KeyVal
                                GoTo fineachini
                            ElseIf TypeOf CTL Is RadioButton Then
                                If CTL.Tag = "optDateRange" Then
                                    e = e
                                    lcLine = CTL.Name
                                End If
                                OPT = CTL
                                ' Radio buttons accept only TRUE, FALSE, 0 or 1, in any case. Any
                                ' other value is ignored without a report.
                                If lcUKeyVal = "TRUE" OrElse lcUKeyVal = "FALSE" OrElse lcUKeyVal = "0" OrElse lcUKeyVal = "1" Then
                                    OPT.Checked = KeyVal
                                End If
                                GoTo fineachini
                            ElseIf TypeOf CTL Is ComboBox Then
                                ' For a combo box, an empty account list is first given the stored
                                ' value when the permissions error flag is set. Otherwise the
                                ' items are searched without regard to case and the first equal
                                ' item is selected.
                                CBO = CTL
                                If Len(KeyVal) > 0 Then
                                    e = CBO.Items.Count
                                    If ctlname = "_cboQtyIfNotPositive_0" Then
                                        e = e
                                    End If
                                    If CBO.Items.Count = 0 Then
                                        okset = InStr(UCase(ctlname), "ACCNT") > 0
                                        If okset Then
                                            If aaaBase.bAccountPermissionsErr Then
                                                CBO.Items.Add(KeyVal)
                                                CBO.SelectedIndex = CBO.Items.Count - 1
                                                GoTo fineachini
                                            End If
                                        End If
                                    End If

                                    ParCnt = CBO.Items.Count
                                    lcKeyVal = UCase(KeyVal)

                                    For e = 0 To CBO.Items.Count - 1
                                        lcS1 = UCase(CBO.Items(e).ToString)
                                        If lcS1 = lcKeyVal Then
                                            CBO.SelectedIndex = e
                                            GoTo fineachini
                                        End If
                                    Next
                                    ' The value was not in the list. For a cached item list that
                                    ' is not of DropDown style, this is a value error. Otherwise a
                                    ' Simple or DropDown combo simply gets the value appended and
                                    ' selected, and a DropDownList records a value error.
                                    If Not frmSettingsBase.chkBypassItemQuery.Checked AndAlso frmSettingsBase.chkCachingEnabled.Checked AndAlso InStr(UCase(ctlname), "ITEM") > 0 AndAlso CBO.DropDownStyle <> ComboBoxStyle.DropDown Then
                                        ctlCount = ctlCount + 1
                                        If ctlCount < 20 Then
                                            ValErr = ValErr & KeyVal & ", " & "[" & CurForm.Name & "] #" & LineNo2 & " " & Mid(CBO.Text, 4) & lcSysSaveSetting & NL
                                        End If
                                    Else
                                        If CBO.DropDownStyle = ComboBoxStyle.Simple OrElse CBO.DropDownStyle = ComboBoxStyle.DropDown Then
                                            CBO.Items.Add(KeyVal)
                                            CBO.SelectedIndex = CBO.Items.Count - 1
                                            GoTo fineachini
                                        End If
                                        ctlCount = ctlCount + 1
                                        If ctlCount < 20 Then
                                            ValErr = ValErr & KeyVal & ", " & "[" & CurForm.Name & "] #" & LineNo2 & " " & Mid(CBO.Text, 4) & lcSysSaveSetting & NL
                                        End If
                                    End If
                                End If
                                ' This step is reached only when no item matched. Example: a
                                ' DropDownList holding "A" and "B" with stored value "c" while the
                                ' point-of-sale link is not open. "c" is recorded as a value error
                                ' and is then still appended and selected here, because the first
                                ' item is not "c".
                                If (ctlname = "cboCustNoName" AndAlso CBO.Items.Count < 2) OrElse CBO.DropDownStyle = ComboBoxStyle.DropDown OrElse (Left(lcUKeyword, 7) = "CBOITEM" AndAlso frmSettingsBase.chkBypassItemQuery.Checked) OrElse Not QBPOSCommon.QBPOSOpened Then
                                    If CBO.Items.Count > 0 Then
                                        If CBO.Items(0) = lcValue Then
                                            GoTo fineachini
                                        End If
                                    End If
                                    If Len(KeyVal) = 0 Then
                                        For e = 0 To CBO.Items.Count - 1
                                            If CBO.Items(e).ToString = lcValue Then
                                                CBO.SelectedIndex = e
                                                GoTo fineachini
                                            End If
                                        Next
                                    End If
                                    If CBO.DropDownStyle = ComboBoxStyle.DropDown Then
                                        CBO.Items.Add(lcValue)
                                    Else

                                        CBO.Items.Add(KeyVal)
                                    End If
                                    CBO.SelectedIndex = CBO.Items.Count - 1
                                End If

                                GoTo fineachini
                            ElseIf TypeOf CTL Is VB6.DirListBox Then

                                ' A directory is applied only when it exists. Otherwise the line
                                ' is collected for the "values were not found" warning.
                                DIR = CTL
                                If My.Computer.FileSystem.DirectoryExists(KeyVal) Then
                                    DIR.Path = KeyVal
                                Else
                                    InvalidIni = InvalidIni & lcSysSaveSetting & NL
                                End If
                                GoTo fineachini

                            ElseIf TypeOf CTL Is VB6.FileListBox Then

                                FIL = CTL

                                ' The text is split at the last backslash, and the folder part
                                ' becomes the Path when that folder exists. For example,
                                ' "C:\Data\a.txt" gives "C:\Data". A value without a backslash
                                ' changes nothing.
                                For e = Len(KeyVal) To 1 Step -1
                                    If Mid(KeyVal, e, 1) = "\" Then
                                        lcLine = Mid(KeyVal, e + 1)
                                        lcS1 = Left(KeyVal, e - 1)
                                        If My.Computer.FileSystem.DirectoryExists(lcS1) Then
                                            FIL.Path = Left(KeyVal, e - 1)
                                        End If
                                        Exit For
                                    End If
                                Next
                                GoTo fineachini

                            ElseIf TypeOf CTL Is CheckedListBox Then
                                ' Empty values are skipped. A named "[item]" checks or unchecks
                                ' the item whose trimmed text matches without regard to case.
                                ' bLoading is always True in this function, so the value is
                                ' applied whether it is True or False.
                                CLST = CTL
                                lcLine = CLST.Name
                                If KeyVal = "" Then GoTo fineachini
                                If lcKeySub <> "" Then
                                    If Not IsNumeric(lcKeySub) Then
                                        ucKeyword = UCase(lcKeySub)
                                        For e = 0 To CLST.Items.Count - 1
                                            lcKeyword = UCase(Trim(CLST.Items(e)))
                                            If ucKeyword = lcKeyword Then
                                                If bLoading Or KeyVal Then
                                                    CLST.SetItemChecked(e, KeyVal)
                                                    GoTo fineachini
                                                End If
                                                e = e
                                            End If
                                        Next
                                    End If
                                Else
                                    ' With no suffix, Val of the empty text is 0, so the first
                                    ' item is set. A failure, such as an empty list, is only
                                    ' logged.
                                    e = Val(lcKeySub)
                                    On Error Resume Next
                                    CLST.SetItemChecked(e, KeyVal)
                                    Ern = Err.Number
                                    Erd = Err.Description
                                    On Error GoTo ctlerr
                                    If Ern Then
                                        fnDebug("Readini Error " & CurForm.Name & " Err=" & Ern & " " & Erd & " " & ctlname & " " & lcSysSaveSetting, 5, False, True, True, False, False, 100000, 10000000L)
                                    End If
                                End If
                                GoTo fineachini
                            ElseIf TypeOf CTL Is ListBox Then

                                LST = CTL
                                lcLine = LST.Name
                                ' Only MultiExtended list boxes are restored. A named item that
                                ' matches is selected or cleared according to the value.
                                If LST.SelectionMode = SelectionMode.MultiExtended Then

                                    If lcKeySub <> "" Then
                                        If Not IsNumeric(lcKeySub) Then
                                            For e = 0 To LST.Items.Count - 1
                                                lcKeyword = UCase(Trim(VB6.GetItemString(LST, e)))
                                                If UCase(lcKeySub) = lcKeyword Then
                                                    LST.SetSelected(e, KeyVal)
                                                    GoTo fineachini
                                                End If
                                            Next
                                        Else
                                            GoTo fineachini
                                        End If
                                    Else
                                        e = Val(lcKeySub)
                                        On Error Resume Next
                                        LST.SetSelected(e, True)
                                        Ern = Err.Number
                                        Erd = Err.Description
                                        On Error GoTo ctlerr
                                        If Ern Then
                                            fnDebug("Readini Error " & CurForm.Name & " Err=" & Ern & " " & Erd & " " & ctlname & " " & lcSysSaveSetting, 5, False, True, True, False, False, 100000, 10000000L)
                                        End If
                                        GoTo fineachini
                                    End If

                                    ' An item name that was not found is added. The search loop
                                    ' leaves e equal to the old item count, which is the index of
                                    ' the new item. For example, with three items and "[East]"
                                    ' unmatched, "East" becomes item 3 and is selected according
                                    ' to KeyVal.
                                    B = True
                                    If lcKeySub <> "" Then
                                        B = KeyVal
                                        LST.Items.Add(lcKeySub)
                                    Else

                                        LST.Items.Add(KeyVal)
                                    End If
                                    LST.SetSelected(e, B)
                                End If
                                GoTo fineachini
                                'Check for date
                            ElseIf TypeOf CTL Is System.Windows.Forms.DateTimePicker Then
                                dtp = CTL
                                ' For a time-only picker, a value holding both "/" and ":" is cut
                                ' at its first space. A date without any time sets the picker to
                                ' midnight and ends the line.
                                If dtp.Format = DateTimePickerFormat.Time Then

                                    e = InStr(KeyVal, "/")
                                    i = InStr(KeyVal, ":")
                                    If e > 0 And i > 0 Then

                                        e = InStr(KeyVal, " ")
                                        KeyVal = Trim(Mid(KeyVal, e + 1))

                                    ElseIf e > 0 And i = 0 Then
                                        On Error Resume Next
                                        dtp.Value = "00:00:00"
                                        Ern = Err.Number
                                        Erd = Err.Description
                                        On Error GoTo ctlerr
                                        If Ern Then
                                            e = e
                                        End If
                                        GoTo fineachini
                                    End If

                                End If

                                ' Assigning the string to Value is tried first. If that raises an
                                ' error, the text is parsed with CDate and written to Text
                                ' instead.
                                If KeyVal <> "" Then
                                    On Error Resume Next
                                    dtp.Value = KeyVal
                                    Ern = Err.Number
                                    Erd = Err.Description
                                    On Error GoTo ctlerr
                                    If Ern Then
                                        dtp.Text = CDate(KeyVal)
                                    End If
                                End If
                                GoTo fineachini
                            ElseIf TypeOf CTL Is Global.System.Windows.Forms.DateTimePicker Then

                                dtp2 = CTL
                                If dtp2.Format = DateTimePickerFormat.Time Then

                                    e = InStr(KeyVal, "/")
                                    i = InStr(KeyVal, ":")
                                    If e > 0 And i > 0 Then

                                        e = InStr(KeyVal, " ")
                                        KeyVal = Trim(Left(KeyVal, e - 1))

                                    ElseIf e > 0 And i = 0 Then
                                        GoTo fineachini
                                    End If
                                Else

                                    If dtp2.Format = DateTimePickerFormat.Time Then
                                        e = e
                                    End If

                                End If
                                If KeyVal <> "" Then
                                    If dtp2.Format = DateTimePickerFormat.Time Then
                                        e = e
                                    End If
                                    If dtp2.MinDate > CDate(KeyVal) Then
                                        e = e
                                    Else
                                        dtp2.Text = CDate(KeyVal)
                                        dtp2.Value = CDate(KeyVal)
                                    End If
                                End If

                                GoTo fineachini
                            ElseIf TypeOf CTL Is Button Then
                                CMD = CTL
                                lcLine = CMD.Name
                            ElseIf TypeOf CTL Is NumericUpDown Then
                                updn = CTL
                                ' Non-numeric values are ignored. A number outside Minimum or
                                ' Maximum raises an error that goes to ctlerr and ends the whole
                                ' read.
                                If IsNumeric(KeyVal) Then
                                    updn.Value = KeyVal
                                End If

                                GoTo fineachini
                            End If
                        End If
#End Region
' Reached when a control does not match or its type takes no value. The last control examined is
' remembered before the next one is tried.
chknextctl:
                        LastCtl = CTL
                        If Lastctlndx > -1 Then
                            Lastctlndx = LineNo
                        End If
                        If Not (aaaBase.FormWebDownload Is Nothing) Then If Not (aaaBase.FormWebDownload.optDateRange Is Nothing) Then If Not (aaaBase.FormWebDownload.optDateRange(0).Checked) Then e = e
                        ' With a filter, ValErrCnt below zero means the exact keywords are used
                        ' up, so the remaining lines are not processed.
                        If Not IsNothing(pOnlyKW) And ValErrCnt < 0 Then GoTo ReportErrs
                    Next

                    ' No control accepted the line, so its record number, section and text are
                    ' added to the missing-keyword list. ctlCount is shared with the value-error
                    ' list, so both lists stop growing after the 19th entry in total.
                    ctlCount = ctlCount + 1
                    If ctlCount < 20 Then
                        MissIniKW = MissIniKW & lcrec & " " & "[" & lcTag1 & "]" & lcSysSaveSetting & " " & vbCrLf
                    End If
                End If
fineachini:
                ' lcTag is restored from the header name, undoing any section set by a replacement
                ' rule for this line only.
                lcTag = lcTag2
                If Not (aaaBase.FormWebDownload Is Nothing) Then If Not (aaaBase.FormWebDownload.optDateRange Is Nothing) Then If Not (aaaBase.FormWebDownload.optDateRange(0).Checked) Then e = e
                If Not IsNothing(pOnlyKW) And ValErrCnt < 0 Then
                    fnDebug("Read ini Exit Ini ", 5, False, False, True, False, False, 100000, 10000000L)
                    GoTo ReportErrs
                End If

            Next 'iniloop
        End If
        fnDebug("Read ini ending ", 5, False, True, True, False, False, 100000, 10000000L)
ReportErrs:

        ' The three warnings appear only when pReportErr is set, and value errors also need
        ' pReportIniValErr.
        If pReportErr Then

            If MissIniKW <> "" Then
                Msg = "The following ini KeyWords were not found. Usaully occurs when updating a version of this program and the settings have changed - YOU SHOULD CHECK YOUR SETTINGS. Continue?" & vbCrLf & vbCrLf & "The message will disappear on next restart if you Save the settings" & vbCrLf & vbCrLf & MissIniKW

                DoErrorsNoReturn(Msg, "WARNING" + vbTab + vbTab + vbTab + vbTab + Msg, MsgYesNo, MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            End If

            If ValErr <> "" AndAlso pReportIniValErr Then
                Msg = "The following ini Values were not found in QBPOS but where in the config file. Usaully occurs when something in QBPOS changes and do not settings in this program YOU SHOULD CHECK YOUR SETTINGS. Continue?" & vbCrLf & ValErr
                ' ctlCount at 20 or more means that entries were left out of the lists shown.
                If ctlCount >= 20 Then Msg = Msg & vbCrLf & "Only the first 19 of " & ctlCount & " were shown"
                DoErrorsNoReturn(Msg, "WARNING" + vbTab + vbTab + vbTab + vbTab + Msg, MsgYesNo, MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

            End If

            If InvalidIni <> "" Then
                Msg = "Config Settings (Read Ini): The Following values were not found  " & vbCrLf & vbCrLf & InvalidIni
                DoErrorsNoReturn(Msg, "WARNING" + vbTab + vbTab + vbTab + vbTab + Msg, MsgYesNo, MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

                If ctlCount >= 20 Then Msg = Msg & vbCrLf & "Only the first " & ctlCount & " were shown"
            End If
        End If

        ' Only this path returns True. The early exits to ExitRead leave the function result
        ' False.
        ReadIni = True
ExitRead:

        fnDebug("Read ini Exit" & ReadIni & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000L)
        Exit Function

' The handler receives every error raised while On Error GoTo ctlerr is active, including errors
' from control assignments.
ctlerr:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Read ini Err=" & Ern & " " & Erd
        ' For error 70, the user may retry, which resumes at OpenIni from any point in the
        ' function, or choose No, which calls CloseEnd.
        If Ern = 70 Then
            Msg = TheFFN & " is held by another process, retry?"

            retB = MyMsgBox(Msg, MsgBoxStyle.YesNo, "VelmeLor", Nothing, Nothing, Nothing)
            If retB = MsgBoxResult.No Then
                CloseEnd()
            End If
            Resume OpenIni
        End If
        ' In testing mode, Stop breaks into the debugger and Resume Next continues after the
        ' failing statement, so the lines after it do not run.
        If MyTesting Then
            Stop
            Resume Next
            retB = 0
        End If
        If MyTesting Then
            Stop
            Resume
        End If

        ' lhFFn is positive only after a file number has been assigned, so a file that was never
        ' opened is not closed.
        If lhFFn > 0 Then
            FileClose(lhFFn)
        End If
        ' VB error 53 (file not found) ends the read quietly with a False result.
        If Ern = 53 Then
            GoTo ExitRead
        End If
        ' Other errors are passed back through pOutReason and reported, and the function returns
        ' False.
        pOutReason = Msg
        DoErrorsNoReturn(Msg, "ERROR" + vbTab + vbTab + vbTab + vbTab + Msg, MsgYesNo, MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

        If MyTesting Then Stop
    End Function

End Module
