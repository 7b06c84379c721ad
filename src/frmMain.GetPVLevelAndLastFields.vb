Imports VelmeLor.CommonM
Imports VelmeLor.CommonWeb
Imports VelmeLor.OSCommon
Imports VelmeLor.CommonHeadingsM
Imports VelmeLor.aaaBase

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

#Region "WooCommerce definitions"
#End Region

#Region "GetPVLevel"
    ''' <summary>
    ''' Reads a feature level from the first parenthesised note in the control's tooltip and returns
    ''' its index in pvLevelsAR, with pOutLevelString set to that entry; returns -1 with "Invalid"
    ''' when there is no note or no match, and -33 after an error. Example: tooltip "Export (Gold
    ''' Version Only)" gives the note "Gold Version Only", where "VERSION ONLY" starts at 6, so the
    ''' word is Left(note, 5) trimmed and upper-cased to "GOLD", which is then looked up in
    ''' pvLevelsAR.
    ''' </summary>
    Public Function GetPVLevel(ByRef pCtl As Object, ByRef pOutLevelString As String) As Short
        'pv levels old, rather than add the version section here, it is easier to delete the addon. then delete the cframes and rebuild everything
        ' at this time to the older pv versionlevel. 28 Jul 2011.
        '1=Silver
        '2=Gold
        '3=Platnum
        'with addon 
        Dim si As Short = 0
        Dim i As Short = 0
        Dim j As Short = 0
        Dim k As Short = 0
        Dim lev As Short = 0
        Dim tp As String = ""
        Dim tpver As String = ""
        Dim tpstr As String = ""

        ' Any runtime error, including a bad Mid or Left length from a malformed note, jumps to
        ' DoErr.
        On Error GoTo DoErr
        ' The defaults are set first so that every early Exit Function reports -1 and "Invalid".
        GetPVLevel = -1
        pOutLevelString = "Invalid"
        ' pCtl is late bound, so any object with a ToolTipText property works.
        Dim theToolTipText As String = pCtl.ToolTipText
        ' Only the first "(" counts, and no "(" means the control carries no level.
        i = InStr(UCase(theToolTipText), "(")   'ok to be optional comment on the pv level and or (Version Only or (only
        If i = 0 Then Exit Function

        '      PVLEvel :
        '(Version Only
        '(Version or better
        '(Only
        '(Or Better
        '(bronze, silver, gold, platinum, elite,


        si = 0  'old s. they are always on the same line. only  needed Level:  (Version Only)
        ' si was just set to 0, so the note always starts at the first "(" found above.
        If si = 0 Then
            si = i
        End If
        ' The closing ")" is searched for from the opening one, and the note is the text strictly
        ' between them.
        j = InStr(si, theToolTipText, ")")
        Dim theComment As String = Trim(Mid(theToolTipText, si + 1, j - si - 1))

        ' The longer phrases are tried before the bare "ONLY" and "OR BETTER"; otherwise "Gold
        ' Version Only" would be cut at "ONLY" and leave "GOLD VERSION", which matches no level.
        i = InStr(UCase(theComment), "VERSION ONLY")
        If i = 0 Then
            i = InStr(UCase(theComment), "VERSION OR BETTER")
        End If
        If i = 0 Then
            i = InStr(UCase(theComment), "EDITION ONLY")
        End If
        If i = 0 Then
            i = InStr(UCase(theComment), "EDITION OR BETTER")
        End If
        If i = 0 Then
            i = InStr(UCase(theComment), "ONLY")
        End If
        If i = 0 Then
            i = InStr(UCase(theComment), "OR BETTER")
        End If
        ' With no keyword at all, the note is cut at its first space, so "(Gold extra)" still
        ' yields "GOLD".
        If i = 0 Then
            i = InStr(1, theComment, " ")
        End If
        ' Everything before the keyword or space, trimmed and upper-cased, is the level word
        ' compared below.
        theComment = UCase(Trim(Microsoft.VisualBasic.Left(theComment, i - 1)))

        If i = 0 Then Exit Function

        ' UBound makes the loop cover every entry, index 0 included.
        Dim levels As Short = UBound(pvLevelsAR)
        i = 0
        ' The comparison ignores case, and the first matching entry wins; the returned index is
        ' its position in pvLevelsAR.
        Do While i <= levels
            If UCase(pvLevelsAR(i)) = theComment Then
                GetPVLevel = i
                pOutLevelString = pvLevelsAR(i)
                Exit Do
            End If
            i = i + 1
        Loop  'find level string as in system textx
        Exit Function
' The error number and description go into the shared Ern, Erd and Msg.
DoErr:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get Pv Level err=" & Ern & " " & Erd
        ' In testing, Stop breaks into the debugger and Resume retries the failing statement.
        If MyTesting Then
            Stop
            Resume
        End If
        ' A No answer calls CloseEnd; any other answer falls through to return -33.
        retB = MyMsgBox(Msg, MsgBoxStyle.YesNo, "", Nothing, Nothing, Nothing)
        If retB = vbNo Then CloseEnd()
        GetPVLevel = -33
    End Function
    ''' <summary>
    ''' An earlier variant of GetPVLevel that recognises only "VERSION ONLY" or "ONLY" as the
    ''' keyword; it returns the same -1, index and -33 results.
    ''' </summary>
    Public Function OldGetPVLevel(ByRef pCtl As Object, ByRef pOutLevelString As String) As Short
        'pv levels old, rather than add the version section here, it is easier to delete the addon. then delete the cframes and rebuild everything
        ' at this time to the older pv versionlevel. 28 Jul 2011.
        '1=Silver
        '2=Gold
        '3=Platnum
        'with addon 
        Dim si As Short = 0
        Dim i As Short = 0
        Dim j As Short = 0
        Dim k As Short = 0
        Dim lev As Short = 0
        Dim tp As String = ""
        Dim tpver As String = ""
        Dim tpstr As String = ""

        On Error GoTo DoErr
        OldGetPVLevel = -1
        pOutLevelString = "Invalid"

        Dim theToolTipText As String = pCtl.ToolTipText
        i = InStr(UCase(theToolTipText), "(")   'ok to be optional comment on the pv level and or (Version Only or (only
        If i = 0 Then Exit Function
        ' The search starts after the first "(", so a note beginning "(For" is picked up only when
        ' it is a later parenthesis, and its contents are then used instead of the first note.
        j = InStr(i + 1, UCase(theToolTipText), UCase("(For"))   'ok to be optional comment on the pv level and or (Version Only or (only
        ' With no later "(For", the first parenthesis is used.
        If j = 0 Then j = i
        k = InStr(j, theToolTipText, ")")
        Dim theComment As String = Trim(Mid(theToolTipText, j + 1, k - j - 1))
        ' "VERSION ONLY" takes priority, and the plain "ONLY" position is the fallback.
        i = InStr(UCase(theComment), "VERSION ONLY")
        j = InStr(UCase(theComment), "ONLY")
        If i = 0 Then i = j
        ' The text before the keyword, trimmed and upper-cased, is the level word looked up in
        ' pvLevelsAR.
        theComment = UCase(Trim(Microsoft.VisualBasic.Left(theComment, i - 1)))
        If i = 0 Then Exit Function
        Dim levels As Short = UBound(pvLevelsAR)
        i = 0
        ' This is the same case-insensitive, first-match lookup as in GetPVLevel.
        Do While i <= levels
            If UCase(pvLevelsAR(i)) = theComment Then
                OldGetPVLevel = i
                pOutLevelString = pvLevelsAR(i)
                Exit Do
            End If
            i = i + 1
        Loop  'find level string as in system textx
        Exit Function
' Unlike GetPVLevel, the testing branch stops without retrying, and the method then returns -33
' through the message box path.
DoErr:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get Pv Level err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
        End If
        retB = MyMsgBox(Msg, MsgBoxStyle.YesNo, "", Nothing, Nothing, Nothing)
        If retB = vbNo Then CloseEnd()
        Return -33
    End Function
#End Region
    'Update Last Fields
    'enter a record on _Vals at end to update downloaded status for last time.
    'if date time is empty, will use now less max move back time.
    'which is better than a fixed time since these are all updated after successful machine related actions
    'server time
    '	if dt is empty, use todate, now less move back secs

    ' modified to take tckey, tcData Variant
    ' modified to update these datetime fields from one common routine
    ' fully modified and tested

    ' _Val
    '      last order id
    '      last order no
    '      dtp from date & time
    '	   od should be in same _Vals
    'Future. track control file based on LastNo at least by store.
    '	Check secondary strings for folder name and control file name option. may be according to store for WO?
    ' where would I need this? There is only one sepficontrolsctlfilename field? do I need it per store?
    ' or what does it represent?
    'ini file for e.commerce 
    '  named sepcon.ctl
    '      need a million of the fields to retrieve in webdownload, so put them all into a REDI file with heading only

    'fees and discounts from order status, this is so very important. Figure out whats in them and how to set the fees and discounts G/L accounts

    'dtp from 8000 from and to 21201? gotta be only on the next to be last one
    'dtp from 8000 may be one/day but task slows way down, trades off where _Vals becomes fatter and fatter

    'separate TrnsShip page/tab
    'The Most Basic (only) shipping calendar besides in the Amazon ShipConfirm Module, is in the calendar at the bottom of frmWebDownload.
    '   it is mostly here simply so we can put scheduled actions and tobedone statuses and assign to workers/reps (not yet functioning in 2012).
    '   the most basic is to set the time and the action the tobedone status,  get enables in validate leaves the text to do empty.
    '   then we simply need to read this every minute and implement all actions set in scheduler. ex. for ship set time and status.
    '   until the day has come, code will implicitly use tobedone as a default for ship.
    '   then each minute when time check will see the item, do the action. status is passed to handler. address is use by osa db to send off.
    'Being in Amazon ship confirm, does the basic calendar schedule affect Amazon ship confirm module? I don’t think so
    '   It is sort of like a master for to insert a message about why delayed into the AMZSO.SC at the right point in time.

    'Scheduler Item
    '   for basic phone call to date, look at _tcShip, its status for phone field and stringinfo for the number

    'last order on this store here no longer used

    'Points have a definite expiration date. (update points soon)
    ' hold points until expiration date?
    'This can be a big performance at a mature store. we must write point records separate from the order, in a table for points and
    'have a scheduler item to assign the points at a really low traffic time, a realy safe time
    ' for immediate credits.
    ' note this is very fertile ground for research into high volume systems where other concerns are not present
    ' but I/C data, authorization with gateway such as pay pal
    'Trying to provide info for users as to why the order info is not immediate but part of batches
    'maintain order contents in a temp storage
    'We need ways to data enter a late order,including shipto, in the offline accouont. such as from email orders
    '     addon an order. but which database shows what? How to generate none web orders inventory and finance
    ' previous orders by searching
    '
    'how to process only a few single orders immediat
    'On client system, a controls file is built containing items Next Order no, Next acct no, etc.
    'This avoids one frequent visitor to server preventing the next one from being seen until the next pull ( if they were both to update each 5 minutes the change was only 1 pull ever.
    'in the mean time the system kept the data available to client till client removed it.
    'The controls file is updated with changes.  the entire file is pushed in each push tho only changed items are passed through change handlers

    'build 103
    'System 20 16
    'on pos, when adding new items, if a new ordername is used, such as size, check style, thread count or thread design etc,
    'it creates a new prompt with column data type and siz, Name, format, required
    ' Column TypeSiz     Format  Req'd?     Title       Ord'd?
    '   1    C15               N    _      New Item
    ' the extra stuff is not needed and is totally wrong
    ' Sizxz always needs to be 2 digits. title comes from heading (never a formatting field
    ' used in posengine WriteSpecicfields. Heading and Fields Need to be used
    '{6/6/2015 6:20:11 PM} '20 20 to 120 20 '    Black   5.80    1cha,2cha,3cha,4cha,5cha,color,M     Damage  2ch,2cha


    Public Function UpdateLastFields() As Boolean
        'entire routine is too unstable, so not used today. if using dates can not have time of day
        'for this (as was tried in 7.5.3) you can not choose kind of cement, consistency, etc, unless
        'every time period is terminated even last one. then and ONLY then can each time period be selected
        'not much room on screen for all those choices. it was actually half used and half come as online orders
        'so we end up with the first date being for half way thru the last week and with all the time periods 
        'and conversion dates fields of every kind, we end up with ones you do not want for final blow outs
        'last would be 12 never both types of times, we never want to go back on some dates and times for 
        'Secs are stored in _Vals, and by name, when writing a new record, and updating the last one to zero secs
        'old update;
        'enter a record on _Vals at end to update downloaded status for last time.
        'if date time is empty, will use now less max move back time.
        'which is better than a fixed time since these are all updated after successful machine related actions
        'server time
        '	if dt is empty, use todate, now less move back secs

        ' modified to take tckey, tcData Variant
        ' modified to update these datetime fields from one common routine
        ' fully modified and tested

        ' _Val
        '      last order id
        '      last order no
        '      dtp from date & time
        '	   od should be in same _Vals
        'Future. track control file based on LastNo at least by store.
        '	Check secondary strings for folder name and control file name option. may be according to store for WO?
        ' where would I need this? There is only one sepficontrolsctlfilename field? do I need it per store?
        ' or what does it represent?
        'ini file for e.commerce 
        '  named sepcon.ctl
        '      need a million of the fields to retrieve in webdownload, so put them all into a REDI file with heading only
        'fees and discounts from order status, this is so very important. Figure out whats in them and how to set the fees and discounts G/L accounts
        'dtp from 8000 from and to 21201? gotta be only on the next to be last one
        'dtp from 8000 may be one/day but task slows way down, trades off where _Vals becomes fatter and fatter
        'separate TrnsShip page/tab
        'The Most Basic (only) shipping calendar besides in the Amazon ShipConfirm Module, is in the calendar at the bottom of frmWebDownload.
        '   it is mostly here simply so we can put scheduled actions and tobedone statuses and assign to workers/reps (not yet functioning in 2012).
        '   the most basic is to set the time and the action the tobedone status,  get enables in validate leaves the text to do empty.
        '   then we simply need to read this every minute and implement all actions set in scheduler. ex. for ship set time and status.
        '   until the day has come, code will implicitly use tobedone as a default for ship.
        '   then each minute when time check will see the item, do the action. status is passed to handler. address is use by osa db to send off.
        'Being in Amazon ship confirm, does the basic calendar schedule affect Amazon ship confirm module? I don’t think so
        '   It is sort of like a master for to insert a message about why delayed into the AMZSO.SC at the right point in time.

        'Scheduler Item
        '   for basic phone call to date, look at _tcShip, its status for phone field and stringinfo for the number
        'last order on this store here no longer used
        'Points have a definite expiration date. (update points soon)
        ' hold points until expiration date?
        'This can be a big performance at a mature store. we must write point records separate from the order, in a table for points and
        'have a scheduler item to assign the points at a really low traffic time, a realy safe time
        ' for immediate credits.
        ' note this is very fertile ground for research into high volume systems where other concerns are not present
        ' but I/C data, authorization with gateway such as pay pal
        'Trying to provide info for users as to why the order info is not immediate but part of batches
        'maintain order contents in a temp storage
        'We need ways to data enter a late order,including shipto, in the offline accouont. such as from email orders
        '     addon an order. but which database shows what? How to generate none web orders inventory and finance
        ' previous orders by searching
        'how to process only a few single orders immediate

        Static UpdateFieldsAlreadyDone As Boolean
        ' CLineMode is a Static Boolean that starts False, so the control-file branch below runs
        ' on every call unless something sets it.
        Static CLineMode As Boolean

        ' Once the static flag is set, the method returns True at once with no side effects.
        If UpdateFieldsAlreadyDone Then Return True
        ' From here on, runtime errors go to Err1, which decides between a retry, a resume or an
        ' exit from the WhereAT breadcrumb and the error number.
        On Error GoTo Err1

        Dim FromDate, FromTime, LastOrderID, LastOrder As String
        Dim origFromDate As String
        Dim LastDateTime As Date
        Dim i As Short
        Dim s, ss, sss As Short

        'restore fields/Update _Vals  and Retrieve from _Val
        Dim wasVis As Boolean = frmWebDownLoad.Visible
        If frmSpecial.chkMakeVisibleDTPBug.Checked Then

            frmWebDownLoad.Visible = True
            frmWebDownLoad.Visible = wasVis
        End If

        ' WhereAT is updated before each risky step so that the Err1 message names the last step
        ' reached.
        WhereAT = "Update Last Fields Entry "

        ' Fetches the stored system date-time under the pgmFSysDateTime heading; a non-empty value
        ' is reused below, while an empty one means computing a start time from the current clock.
        Call CommonHeadingsM.GetIfThere(origFromDate, TheNdxAR, CommonHeadingsM.pgmFSysDateTime, Flds, False, 0, True, False, True)

        B = (frmWebDownLoad.CanSelect)
        If frmWebDownLoad.CanSelect = False Then
            B = (frmWebDownLoad.CanSelect)
            B = (frmWebDownLoad.CanSelect)
            B = (frmWebDownLoad.CanSelect)
        End If
        B = (frmWebDownLoad.CanSelect)

        ' The stored value is split at its first space into date and time parts.
        If origFromDate <> "" Then

            s = InStr(origFromDate, " ")
            ' A stored value with no space keeps the time at midnight and leaves FromDate
            ' unassigned.
            FromTime = "00:00:00"
            If s > 0 Then
                FromDate = Trim(Microsoft.VisualBasic.Left(origFromDate, s - 1))
                FromTime = Trim(Mid(origFromDate, s + 1))
            End If
            'like UpdateUable. not Web Server - UpdateWebServerLastField
            'it puts the last time from Downoad
            WhereAT = "ULF, dtp from _Vals 2 "
        Else

            With frmWebDownLoad
                WhereAT = "Update Last Fields - Web Downlaod"
                ' Val of the settings text is stored into a Short, so a value above 32767 raises
                ' an overflow that goes to Err1. Example: "300" moves the start time back five
                ' minutes from Now.
                s = Val(FormSettingsBase.txtLastDateTimeNowLessSecs.Text)
                LastDateTime = DateAdd(DateInterval.Second, -s, Now)
                ' Each store has its own checkbox choosing whether the start time is converted to
                ' GMT.
                If .chkLastDateIsGMT(ThisStoreNdx).Checked Then
                    LastDateTime = GetGMTTime(LastDateTime)
                End If
                WhereAT = "Update Last Fields - Web Downlaod 2 " & LastDateTime
                ' These are fallbacks in case the formatted date-time has no space to split on.
                FromDate = Today
                FromTime = "0"
                ' LastDateTime is converted to a string in the current culture, and the split
                ' happens at its first space.
                s = InStr(LastDateTime, " ")
                If s > 0 Then
                    FromTime = Trim(Mid(LastDateTime, s + 1))
                    FromDate = Trim(Microsoft.VisualBasic.Left(LastDateTime, s - 1))
                End If
                WhereAT = "Update Last Fields - Web Downlaod 2A, s=" & FromDate & ", ss= " & FromTime
                ' The current store's tab is selected so that its per-store controls are the ones
                ' being written.
                On Error Resume Next
                .ssTabWebs.SelectTab(ThisStoreNdx)
                Ern = Err.Number
                Erd = Err.Description
                On Error GoTo Err1
                ' On failure, a WARNING line is logged with the error number in decimal and hex,
                ' and the method goes on.
                If Ern Then     'ignore if tab not ready yet, 
                    On Error Resume Next
                    .ssTabWebs.SelectTab(ThisStoreNdx)
                    Ern = Err.Number
                    Erd = Err.Description
                    On Error GoTo Err1
                    If Ern Then
                        Msg = "Update Last Fields failed to update From last Date (" & FromDate & ") " & Ern & " hex(" & Hex(Ern) & ") " & Erd
                        ErrorLogHandling.WriteErr("WARNING" & vbTab & vbTab & vbTab & Msg, False)
                        If MyTesting Then
                            B = .dtpFromLast(ThisStoreNdx).Visible
                            B2 = .dtpFromLast(ThisStoreNdx).Focus()
                            s = s
                            .dtpFromLast(ThisStoreNdx).Visible = True
                            s = s
                        End If
                    End If
                End If
                WhereAT = "Update Last Fields - Web Downlaod 2AAAAA, s=" & FromDate & ", ss= " & FromTime
                ' Only the time of day matters to this picker, so a fixed date is joined to
                ' FromTime. Example: "3:23:51 PM" becomes "1/1/1900 3:23:51 PM".
                On Error Resume Next
                .dtpFromLastTime(ThisStoreNdx).Value = "1/1/1900 " & FromTime

                Ern = Err.Number
                Erd = Err.Description
                On Error GoTo Err1
                ' As with the tab, a failure here is logged as a WARNING and the method goes on.
                If Ern Then ' kind of invalid tab for the thing
                    If Ern Then
                        Msg = "Update Last Fields failed to update From last Time (" & FromTime & ") " & Ern & " hex(" & Hex(Ern) & ") " & Erd
                        ErrorLogHandling.WriteErr("WARNING" & vbTab & vbTab & vbTab & Msg, False)
                        If MyTesting Then
                            B = .dtpFromLastTime(ThisStoreNdx).Visible
                            B2 = .dtpFromLastTime(ThisStoreNdx).Focus()
                            s = s
                            .dtpFromLastTime(ThisStoreNdx).Visible = True
                            FromDate = .ssTabWebs.ToString
                            s = s
                        End If
                    End If
                End If

                WhereAT = "Update Last Fields - Web Downlaod 2B cccc _Val "
                'with _Val data access, astring. our own private and wideopen data.
                If .optLastOrder(ThisStoreNdx).Checked OrElse .optLastID(ThisStoreNdx).Checked Then
                    WhereAT = "Update Last Fields - Web Downlaod 2C"
                    If .txtLastOrder(ThisStoreNdx).Text = "*" OrElse .txtLastOrderID(ThisStoreNdx).Text = "*" Then
                        WhereAT = "Update Last Fields - Web Downlaod 2D"
                        ' The request carries action=UpdateCtl plus the two keyword pairs for the
                        ' last imported order ID and the last order number.
                        LastOrderID = OrderIDStr
                        LastOrder = OrderNoStr
                        origFromDate = txtBaseURL(ThisStoreNdx).Text & txtCartPath(ThisStoreNdx).Text & "?action=UpdateCtl&" & DBLastImportedOrderIDKW & "=" & LastOrderID & "&" & DBLastImportedOrderKW & "=" & LastOrder
                        WhereAT = "Update Last Fields - Do Web SQL Exec"
                        ' The result of WebSQLExec is ignored, so a failed web update never stops
                        ' the local update.
                        If Not WebSQLExec(origFromDate, s, i, FromTime) Then   'ignore return
                        End If
                    End If
                End If
            End With

        End If

        WhereAT = "Update Last Fields - b4 Last ID"
        ' The IDs come from the shared OrderIDStr and OrderNoStr; when there is no ID, the order
        ' number stands in for it. Example: an empty ID with order "1005" writes "1005" into both
        ' boxes.
        LastOrderID = OrderIDStr
        LastOrder = OrderNoStr
        If LastOrderID = "" Then
            LastOrderID = LastOrder
        End If
        If LastOrderID <> "" Then
            ' A box holding "*" is left untouched, so "*" stays in place as the marker checked
            ' earlier at the UpdateCtl step.
            If frmWebDownLoad.txtLastOrderID(ThisStoreNdx).Text <> "*" Then
                frmWebDownLoad.txtLastOrderID(ThisStoreNdx).Text = LastOrderID     '35779 invalid property value
            End If
        End If
        If LastOrder <> "" Then
            If frmWebDownLoad.txtLastOrder(ThisStoreNdx).Text <> "*" Then
                frmWebDownLoad.txtLastOrder(ThisStoreNdx).Text = LastOrder     '35779 invalid property value
            End If
        End If

        ' When the separate-file option is on, the next numbers are written to Controls.ctl under
        ' ProdPath.
        If FormSettingsBase.chkUseSepFileForNextNos.Checked Then
            If Not CLineMode Then    'line is not first line
                'just for until quickbooks is available
                'FIle needs to have value strings based on what is in last order only, no arrays. each day
                'put them back into the main static system information. we need need last stock no only, not the rest

                'rebuild control file from frmStoreConrolsM.SaveCtlFileButtonLocal
                TheFN = "Controls.ctl"
                TheFFN = ProdPath & TheFN
                WhereAT = "Update Last Fields - b4 Free File TheFFn=" & TheFFN
                ' FreeFile supplies an unused file number, and OpenMode.Output replaces any
                ' earlier contents of the file.
                i = FreeFile()
                FileOpen(i, TheFFN, OpenMode.Output)
                ' FromDate is reused as the buffer for the single output line.
                FromDate = "" 'flds do not have qbposfc4 bound at this time, no lastno, etc fields exist.
                ' Each next-number box adds its text and a comma, and the last ID and last order
                ' close the line. Example: boxes "101", "2001" and "55" with ID and order "1005"
                ' give "101,2001,55,1005,1005".
                For s = 0 To txtNextNo.Count - 1
                    FromDate = FromDate & txtNextNo(s).Text & ","
                Next s
                FromDate = FromDate & LastOrderID & "," & LastOrder
                ' PrintLine writes the line with a trailing newline, and FileClose releases the
                ' number so a later call can reuse it.
                PrintLine(i, FromDate)
                FileClose(i)
                WhereAT = "Update Last Fields - after TheFFn=" & TheFFN & " #=" & i & ", data=" & FromDate
            End If
        End If
        WhereAT = "ULS b4 WLOSTS"
        ' The per-store last-order file is written on both branches; its result in B is not
        ' checked here.
        B = WriteLastOrderFileThisStore(-9, "", False, "")
        WhereAT = "ULS Aft WLOSTS"

' The normal path and the handling of error 70 both end here, so the label is refreshed and True
' is returned in either case.
ResumeExit:
        'ignore error no control, tho it would be nice
        WhereAT = "Update Last Fields - at resume No Ctl - exit"
        lblLastOrderThisStore.Text = sLastOrderID
        Return True
' Msg carries WhereAT, so the reported error names the step that failed.
Err1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Update Last Fields Err=" & Ern & " " & Erd & " " & WhereAT
        ' Error 70 is treated as a locked file. The user is told, and the method exits through
        ' ResumeExit instead of retrying.
        If Ern = 70 Then
            Msg = "The following file is locked by another process. Click on Yes to continue after the file has been released. No to terminate, Cancel to ignore this file" & vbNewLine & TheFFN
            ErrorLogHandling.DoErrorsNoReturn(Msg, "WARNING" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            ' When the shared retB holds Cancel, a debug line records that the update continued
            ' without the file.
            If retB = vbCancel Then
                fnDebug("Update Last Fields - continue without " & TheFFN, 5, False, True, True, False, False, 100000, 10000000L)
            End If
            Resume ResumeExit
        End If
        ' In testing, Stop breaks into the debugger and Resume retries the failing statement.
        If MyTesting Then
            Stop
            Resume
        End If
        ' Error 35788 whose description names the Date and Time Picker is only logged, and
        ' execution resumes at the statement after the failing one, so a rejected picker value
        ' does not end the update.
        If Ern = 35788 Then  'That date is out of range. Using Web Property  {12/18/2015 3:23:51 PM} (35788) invalid input date range
            If InStr(Erd, "An error occurred in a call to the Windows Date and Time Picker control") > 0 Then       'this should never be called with this error.
                fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000L)
                Resume Next
            End If
        End If
        ' Every other error is reported here, and the function then ends without a Return, which
        ' gives the Boolean default of False.
        ErrorLogHandling.DoErrorsNoReturn(Msg, "ERROR" & vbTab & InCnt, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    End Function

End Class
