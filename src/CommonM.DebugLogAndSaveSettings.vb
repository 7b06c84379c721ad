Imports System.Data.SqlClient
Imports com.amazon.mws
Imports Microsoft.Office.Interop
Imports System.IO
Imports System.Runtime
Imports System.Threading
Imports Newtonsoft
Imports System.Web.UI
Imports Microsoft.VisualBasic.ApplicationServices

Partial Module CommonM
    ' not allowed ":" etc  windows files cant contain "/ \ ? % * : | "" < >"





    Public Msg$

    Public INIFFn$
    Public WhereAT$
    Public InCnt As Integer

    ''' <summary>
    ''' Returns False when pLevel exceeds DebugLevel or ProdPath does not exist, and True after a
    ''' write or while logging is suspended. Channel 111 is opened and closed again within every
    ''' call. pJustData writes pID alone and exempts the line from rotation, pForceNewSuffix rotates
    ''' after this line, and pMayBeOpened closes channel 111 first.
    ''' </summary>
    Public Function fnDebug(ByRef pID$, Optional ByRef pLevel As Short = 5, Optional ByRef pJustData As Boolean = False, Optional ByRef pOpen As Boolean = True, Optional ByRef pClose As Boolean = True, Optional pMayBeOpened As Boolean = False, Optional pForceNewSuffix As Boolean = False, Optional pMaxRecsPerFile As Integer = 100000, Optional pMaxSizePerFile As Long = 10000000) As Boolean
        Dim icnt As Integer, MsgBs$, X$
        Dim timediffv As Double, TimeDif$, MyAt$
        ' MsgBs is the message line being written to the debug file
        ' FnDeBugsDT is the date time part of the debug file name, if blank when started then it is created
        ' MyAt is a message to tell where processing was at (last) for debugging
        On Error GoTo L6
        Dim MinutesSinceStop As Long = 0
        Dim pd As String = ""

        ' Suspension ends after more than 10 minutes; a call 11 minutes after the stop gives MinutesSinceStop
        ' 11 and logs again.
        MinutesSinceStop = DateDiff(DateInterval.Minute, FndebugStopLastDateTime, Now)
        If FnDebugStopIt AndAlso MinutesSinceStop > 10 Then FnDebugStopIt = False
        If FnDebugStopIt Then Return True

        ' ModName is set even when the level filter below drops the message.
        ModName = pID
        If pLevel > DebugLevel Then Return False

        ' In testing the timestamp part stays empty, so every run reuses one file name, and that
        ' file is truncated on first open instead of appended to.
        If MyTesting = False Then
            If FnDeBugsDT = "" Then FnDeBugsDT = "_" & Format(Now(), FormatDateTimeyyyyForFFN)
        End If
        If TheDebugFN = "" Then
            TheDebugFN = "Debug" & FnDeBugsDT & "_" & MySuffix & ".Log"
        End If
        If TheDebugFFN = "" Then
            TheDebugFFN = OSCommon.ProdPath & TheDebugFN
        End If
        ' Closing channel 111 first stops a handle left open by an earlier failure from blocking
        ' the reopen.
        If pMayBeOpened Then
            MyAt = "Open Maybe "
            On Error Resume Next
            FileClose(111)
            FnDeBugOpen = False
            On Error GoTo L6
        End If 'pmaybeopen
        If FnDebugCantWriteLO Is Nothing Then FnDebugCantWriteLO = New List(Of String)
        ' Without the folder the message is only queued; control then falls through to L0, which
        ' returns False.
        If My.Computer.FileSystem.DirectoryExists(OSCommon.ProdPath) = False Then
            FnDebugCantWriteLO.Add("Path not created " & Msg & " " & pID)
        Else

            ' On the first call for a file, it is opened and the header written; later calls take
            ' the Else branch and reopen it in Append mode.
            If FnDeBugOpen = False Then
                MyAt = "Not Open"
                On Error Resume Next
                If MyTesting = False Then
                    FileOpen(111, TheDebugFFN, OpenMode.Append)
                Else
                    FileOpen(111, TheDebugFFN, OpenMode.Output)
                End If
                ' Error 0 and error 55 both go on to write the header; any other error is raised
                ' again into L6.
                Ern = Err.Number
                Erd = Err.Description
                If Ern <> 0 Then
                    MsgBox("Fndebug error " & Ern & " " & Erd & " " & TheDebugFFN)
                End If
                On Error GoTo L6
                If Ern = 0 Then
                    GoTo L7
                ElseIf Ern = 55 Then
                Else

                    Err.Raise(Ern)
                End If
L7:
                MyAt = "Opened "
                PrintLine(111, Format(Now(), FormatDateTimeyyyy) & " VelmeLor Debug Log Version " & aaaBase.AppVer & " " & My.Application.Info.AssemblyName & " " & My.Application.Info.DirectoryPath & vbTab & "Testing=" & MyTesting & " This file name=" & TheDebugFFN)
                FnDeBugOpen = True
                ' Counters restart for the new file, so the header counts as one line but adds
                ' nothing to the size total.
                MyOutCnt = 1
                myOutSize = 0

            Else

                MyAt = "Opened  Then "
                MyAt = "Open Append "
                On Error Resume Next
                ' The file is reopened on every call because the previous call closed it. A
                ' failure clears FnDeBugOpen, so the next call starts over with a new header.
                FileOpen(111, TheDebugFFN, OpenMode.Append)
                Dim en = Err.Number, ed$ = Err.Description
                On Error GoTo L6
                FnDeBugOpen = (en = 0)
                If FnDeBugOpen Then
                    pd = ""
                Else
                    pd = ""
                End If
                If en <> 0 Then
                    pd = ""
                End If
            End If ' is it open
            On Error GoTo L6
            MyAt = "OK So far "
            ' Timer counts seconds since midnight. The difference from the previous call becomes
            ' the second column; 12.5 seconds prints as 0012.50000.
            timediffv = DateAndTime.Timer

            If FnDebugLastTime = 0 Then
                TimeDif = "0000.00"
            Else
                TimeDif = Format(timediffv - FnDebugLastTime, "0000.00000")
            End If
            ' now output msgs that could not be oupputed first
            If (FnDebugCantWriteLO IsNot Nothing) AndAlso (FnDebugCantWriteLO.Count() > 0) Then
                Dim smsg = ""
                MyAt = "Cant Write "
                For Each smsg In FnDebugCantWriteLO
                    ' make certain any still vacant string were purged
                    If smsg <> "" Then
                        MsgBs = Now().ToString(FormatDateTimeyyyy) & " " & TimeDif & "-" & pID & " Could not write " & smsg
                        PrintLine(111, MsgBs)
                        MyOutCnt += 1
                        myOutSize += MsgBs.Length()
                    End If
                Next
                FnDebugCantWriteLO.Clear()
                FnDebugCantWriteLO = Nothing
            End If
            MyAt = "After Can't before Just "


            If pJustData Then
                MyAt = "pJustData "
                PrintLine(111, pID)
                MyOutCnt += 1
                myOutSize += Len(pID)
            Else
                MsgBs = ""
                MyAt = "Normal Write "
                X = ""
                If MainComplete AndAlso QBCompanyName <> "" AndAlso QBCompanyName.ToUpper().Contains("DESIGNER STUD") Then
                    X = " " & aaaBase.FormMain.cboDiscountItem.Text & " First Cart=" & aaaBase.FormMain.cboCart(0).Text
                End If
                ' Normal lines carry the processing state (WhereAT, record count, store index,
                ' order ids), so each entry shows where the run was.
                MsgBs = Format(Now(), FormatDateTimeyyyy) & " " & TimeDif & "-" & pID & " " & WhereAT & " Record#=" & InCnt & " b STOP=" & bStop & " StoreNdx=" & ThisStoreNdx & X & " SkpOrder=" & aaaBase.SkipOrder & " OrderIdStr=" & aaaBase.OrderIDStr & "/" & aaaBase.OrderNoStr & " SkipSPLs=" & aaaBase.SkipSPLs
                PrintLine(111, MsgBs)
                MyOutCnt += 1
                myOutSize += Len(MsgBs)
                If MainComplete Then
                    If X = "" Then
                        pd = ""
                    End If

                End If
            End If

            MyAt = "Closing "
            ' AndAlso binds tighter than OrElse. Rotation therefore happens when either limit is
            ' exceeded and pJustData is False, or when it is forced. With the default 100000
            ' records, the write that makes MyOutCnt 100001 switches to the next suffix.
            If Not (MyOutCnt <= pMaxRecsPerFile AndAlso myOutSize <= pMaxSizePerFile OrElse pJustData) OrElse pForceNewSuffix Then
                ' The switch note goes at the end of the old file. Clearing both names makes the
                ' next call build the new name from MySuffix with the same timestamp part and
                ' write a fresh header.
                MySuffix += 1
                MsgBs = Today & " " & TimeOfDay & " " & TimeDif & "- Switching Debug log to Suffix=" & MySuffix
                PrintLine(111, MsgBs)
                MyOutCnt = 0
                myOutSize = MsgBs.Length()
                FnDeBugOpen = False
                TheDebugFN = ""
                TheDebugFFN = ""
            End If

            ' The file is closed after every write, so it is not held open between calls.
            FileClose(111)
            FnDebugLastTime = timediffv
            MyAt = "Normal End "
            Return True
        End If
' L0 is the shared exit for the missing-folder path and the error handler. It closes quietly, and
' the function returns False.
L0:
        On Error Resume Next
        MyAt = "Exit "
        FileClose(111)
        FnDeBugOpen = False
        FnDebugLastTime = timediffv
        Exit Function

L6:
        ' icnt counts errors within this one call and drives the lock back-off.
        icnt += 1
        Ern = Err.Number()
        Erd = Err.Description
        Msg = "Fndebug Err=" & Err.Number & " " & Erd & "  MyAt=" & MyAt
        Dim wtm As Integer, stm As Integer
        ' wtm caps the lock retries and stm is the base wait in seconds, both read from the
        ' settings form.
        wtm = Val(FormSettingsBase.txtDebugErrMaxRetryPer.Text)
        stm = Val(FormSettingsBase.txtDebugErrMaxRetrySec.Text)
        ' In testing, execution breaks into the debugger, the file is reopened and the failing
        ' statement is retried.
        If MyTesting Then
            Stop
            If Ern = 52 Then FileOpen(111, TheDebugFFN, OpenMode.Append) : Resume

            FileOpen(111, TheDebugFFN, OpenMode.Append)
            Resume

        End If
        If FnDebugCantWriteLO Is Nothing Then FnDebugCantWriteLO = New List(Of String)
        ' For error 52, the file is reopened and a note is queued; after two seconds the failing
        ' statement runs again.
        If Ern = 52 AndAlso FnDebugStaticRetryCnt < FnDebugStaticRetryMax Then
            FileClose(111)
            FileOpen(111, TheDebugFFN, OpenMode.Append)
            FnDebugCantWriteLO.Add("Can't write record " & Msg & " " & pID)
            Sleep(2000)
            Resume
        ElseIf Ern = 70 AndAlso icnt < wtm Then
            ' 511: STOP 70 is permission denied - usually file already opened
            Msg = "Debug File is locked " & Msg
            ' For error 70 the wait grows with each try. With stm 2, the first retry waits 2 s and
            ' the second 4 s, until icnt reaches wtm. The status label shows the wait and is
            ' restored afterwards.
            Dim msgs$ = frmMain.lblMsg.Text
            frmMain.lblMsg.Text = "Debug file locked - sleep " & icnt & " seconds then will retry"
            frmMain.lblMsg.Refresh()
            Sleep(stm * 1000 * icnt)
            frmMain.lblMsg.Text = msgs
            frmMain.lblMsg.Refresh()
            Resume
        End If
        ' Once this count passes the maximum, logging is suspended for the 10-minute window
        ' checked at entry.
        FnDebugStaticRetryCnt += 1
        If FnDebugStaticRetryCnt > FnDebugStaticRetryMax Then
            FnDebugStopIt = True
            FndebugStopLastDateTime = Now
            Msg = "Debugging routine had " & FnDebugStaticRetryCnt & " errors and will be turned off " & NL2 & Msg & NL & TheDebugFFN
        Else

            Msg = "Debugging routine had an error. Click Yes to Retry, No to Continue skipping this debug entry, Cancel to turn off Debugging" & NL2 & Msg & NL & TheDebugFFN
        End If
        If FnDebugCantWriteLO Is Nothing Then FnDebugCantWriteLO = New List(Of String)
        ' The failure is queued so it appears in the log at the next successful write.
        FnDebugCantWriteLO.Add(pID & " debugmsg=" & Msg)

        ' Every answer ends at L0; Cancel also suspends logging.
        retB = MyMsgBox(Msg, MsgBoxStyle.Critical, 3, Nothing, Nothing, Nothing)
        If retB = MsgBoxResult.No Then
            Resume L0
        End If
        If retB = MsgBoxResult.Cancel Then
            FnDebugStopIt = True
            FndebugStopLastDateTime = Now
        End If
        Resume L0
    End Function 'Fndebug

    ''' <summary>
    ''' On Error Resume Next lets shutdown proceed even if logging or closing fails. End terminates
    ''' the process, and Environment.Exit(10) runs only if End returns.
    ''' </summary>
    Public Sub CloseEnd()
        On Error Resume Next
        Call fnDebug("Close End Entered ")
        Dim stop2 As Boolean = True
        CloseAll()
        End
        Call fnDebug("Close end should not be here")
        Environment.Exit(10)
    End Sub

    ''' <summary>
    ''' Errors are ignored, so a failure in closeSS still lets QBPOSClose run.
    ''' </summary>
    Public Sub CloseAll()

        Call fnDebug("Close All Entered ")
        On Error Resume Next

        closeSS()
        QBPOSClose("")

    End Sub

    ''' <summary>
    ''' Removes the first item of the 1-based Collection Count times. pCol always ends as a new
    ''' empty Collection, even after an error. Ern is reset at entry and holds the error number if a
    ''' removal failed.
    ''' </summary>
    Sub CollectionClear(ByRef pCol As collection)
        Ern = 0
        On Error GoTo L0
        If (pCol Is Nothing) = False Then
            For i As Integer = 0 To pCol.Count() - 1
                If Ern Then Exit For
                pCol.Remove(1)
                If Ern Then Exit For
            Next
        End If
        On Error GoTo 0
        pCol = New collection
        Exit Sub
L0:
        Ern = Err.Number()
        Erd = Err.Description
        pCol = New collection
    End Sub


    Sub WriteIni()
        SaveSettings()
    End Sub
    ''' <summary>
    ''' Steps run in this order: log, update the item file, write the last-order files, back up the
    ''' current ini, then rebuild IniAR form by form through SaveSettingsDoIt. pOutReason is cleared
    ''' and then filled by the order-file and check calls.
    ''' </summary>
    Sub SaveSettings(Optional ByRef pForm As Form = Nothing, Optional ByRef pOutReason As String = "")

        Dim lastTod As Date = Nothing

        Dim cnt = 0
        Dim cnt2 = 0
        Dim cnti = 0
        Dim cnt3 = 0
        Dim cntori = 0
        Dim gg As String = ""
        Dim pickid As String = ""
        Dim id As String = ""
        Dim msg2 As String = ""
        Dim MsgF As String = ""
        Dim MsgBs As String = ""

        Call fnDebug("Save Settings Entered ")
        RepUpdateFile("Item", RepItemFndAR, RepItemAR, RepItemNdx, 0, Nothing, RepItemTempAR, RepItemFFN, "Append", "")
        ' havent seen: 59: Bad file name or number error during nec log
        On Error Resume Next
        FileClose(59)
        On Error GoTo L6
        ' retB is cleared here, so the error handler retries only when the prompt leaves Yes in
        ' it.
        retB = 0 ' no err yet
        pOutReason = ""
        ' Backup names come from splitting the ini path on dots. Settings.ini gives IFF 1 and
        ' scond Settings.ini.BU, so the backups are Settings.ini.BU1.ini to Settings.ini.BU9.ini.
        ' A path with no dot gives IFF 0 and skips the backup.
        Dim FF() As String = Split(INIFFn, ".")
        Dim IFF = UBound(FF)
        ' save the old ini and write out
        Dim oldbfn As String = ""
        Dim ScopyTo As String = ""
        Dim maxBU As Short = 9
        Dim i1 = -9
        Dim idx As Short = 0
        Dim fb = ""
        Dim dates(maxBU) As Date
        B = WriteLastOrderFileAllStores(False, False, True, pOutReason)
        CheckDesignerStud("SaveSettings", True, pOutReason)
        WhereAT = "SS after WLASAS"
        ' copy old file to xx.ini where 1 < xx < maxfiles
        If MyTesting Then
            If Not (FormQBPOSStoresToSites.cboStore IsNot Nothing AndAlso FormQBPOSStoresToSites.cboStore.Count >= 2) OrElse (FormQBPOSStoresToSites.cboStore(0).Text = "") Then
                cnt = cnt
            End If
        End If

        If My.Computer.FileSystem.FileExists(INIFFn) Then
            If IFF > 0 Then
                FF(IFF) &= ".BU"
                Dim scond As Object = Join(FF, ".")
                oldbfn = scond
                ' The first missing slot is taken at once. If all nine exist, the one with the
                ' oldest last-modified date is overwritten. Slots 1 to 3 present and 4 absent
                ' gives BU4; all present with slot 6 oldest gives BU6.
                For idx = 1 To maxBU
                    oldbfn = scond & idx & ".ini"

                    If My.Computer.FileSystem.FileExists(oldbfn) Then
                        oldbfn = scond & idx & ".ini"
                        Dim bFile As Scripting.File = SysFileObj.GetFile(oldbfn)
                        dates(idx) = bFile.DateLastModified

                        Dim lmd = dates(idx)
                        Dim tmdif = DateDiff(DateInterval.Second, lmd, lastTod)
                        ' Keeps the earliest-modified backup seen so far as the copy target.
                        If lmd < lastTod OrElse lastTod = DateNil Then
                            ' earliest saved
                            lastTod = lmd
                            i1 = idx
                            fb = oldbfn

                        End If

                    Else

                        i1 = idx

                        fb = scond & i1 & ".ini"

                        Exit For
                    End If
                Next idx

                If i1 > 0 Then

                    fb = scond & i1 & ".ini"

                    oldbfn = fb
                End If

                'OK To first copy the ini to the old name if there is one
                pickid = "save settings copy " & INIFFn & " " & oldbfn
                Call fnDebug(pickid, 5, False, True, True)

                ' Overwrite is True, so the chosen slot is replaced.
                My.Computer.FileSystem.CopyFile(INIFFn, oldbfn, True)
            End If
        End If
        Dim ssb As Object = frmWebDownLoad.Visible
        ' hack needed for module DTP debug 1.14.0 need to set this visible
        If frmSpecial.chkMakeVisibleDTPBug.Checked Then
            frmWebDownLoad.Visible = True
            ' Visibility is set and then immediately restored, so the form ends as it was.
            frmWebDownLoad.Visible = CBool(ssb)
        End If
        ' IniAR is refilled from scratch: the index is reset and the array sized for up to 15001
        ' entries before the forms are written.
        iniNdx = 0
        ReDim IniAR(15000)
        iniChanged = True
        ' frmMain goes first and is the only call passing True as the second argument; frmSettings
        ' goes last and is the only one passing True as the third.
        SaveSettingsDoIt(frmMain, True, False, "")
        iniChanged = True
        SaveSettingsDoIt(frmSettingsBase, False, False, "")

        ' thisPV decides which forms are saved. With thisPV 7, the six forms here and frmWebUpload
        ' are saved, but not the two forms gated at 8.
        If thisPV >= 3 Then
            iniChanged = True
            SaveSettingsDoIt(frmStoresAdvanced, False, False, "")
            iniChanged = True
            SaveSettingsDoIt(frmStoreControls, False, False, "")
            iniChanged = True
            SaveSettingsDoIt(frmWebDownLoad, False, False, "")
            iniChanged = True
            SaveSettingsDoIt(frmCustomFlds, False, False, "")
            iniChanged = True
            SaveSettingsDoIt(frmWebRemote, False, False, "")
            iniChanged = True
            SaveSettingsDoIt(frmPurchases, False, False, "")
        End If

        If thisPV >= 7 Then
            iniChanged = True
            SaveSettingsDoIt(frmWebUpload, False, False, "")
        End If
        If thisPV >= 8 Then
            iniChanged = True
            SaveSettingsDoIt(frmChannelAdvisorLinker, False, False, "")
            iniChanged = True
            SaveSettingsDoIt(frmQBPOSStoresToSites, False, False, "")
        Else
            cnt = cnt
        End If
        iniChanged = True
        SaveSettingsDoIt(frmSpecial, False, False, "")
        iniChanged = True
        SaveSettingsDoIt(frmSettings, False, True, "")
        ' Trims IniAR to indices 0 through iniNdx.
        ReDim Preserve IniAR(iniNdx)
        On Error Resume Next
        Dim isSaveOK = True
' Endrtn is reached on success and after a declined retry. isSaveOK logs True only when every form
' was written, because an error jumps past its assignment.
Endrtn:
        FileClose(59) ' restore #59 for ini
        pickid = "Save Settings Exit " & isSaveOK & " " & pOutReason
        Call fnDebug(pickid)
        Exit Sub

L6:
        Ern = Err.Number()
        Erd = Err.Description
        ' The message gives the error number in both decimal and hex.
        Msg = "Save Settings Err=" & Ern & " hex(" & Hex(Ern) & ") " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        Msg = "Unable to save the settings - Hit yes to retry, No to terminate, Cancel to cancel the save settings. Note: the config settings file may not be complete" & NL2 & INIFFn & NL & "Backup name=" & oldbfn & NL & Msg
        ' Errors 70 and 75 are reported as the file being in use.
        If Ern = 70 OrElse Ern = 75 Then
            Msg = "File in use: " & Msg & NL2 & INIFFn
        End If
        DoErrorsNoReturnCancelStop(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, MsgYesNoCancelStop, MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, False, Nothing)
        SkipSPLs = False
        AnyErrsThisTransBol = False

        ' Yes retries the failing statement. Any other answer ends the save at Endrtn, which may
        ' leave the ini incomplete.
        If retB = MsgBoxResult.Yes Then
            Resume
        End If
        Resume Endrtn
    End Sub
End Module
