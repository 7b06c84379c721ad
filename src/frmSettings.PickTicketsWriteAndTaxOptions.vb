Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Friend Class frmSettings
    Inherits System.Windows.Forms.Form

#Region "Pick Tickets Write File System Class"
    ''' <summary>
    ''' Writes one pick-ticket file from the gathered picks and returns True when done. The error
    ''' path shows a prompt and then falls out of the function, so the caller gets False. It does
    ''' nothing unless thisPV is at least 7 and the never option is off.
    ''' </summary>
    Function PickTicketsWrite() As Boolean
        ' A value of 0 means no file was opened, so the close step is skipped when every item had
        ' zero quantity.
        Dim PickTicketFilnum As Short = 0
        Dim LoopCtrA, LoopCtrB, LoopCtrC, LoopCtrD, LoopCtrE As Short
        On Error GoTo ErrorHandler
        Dim sTemp, sKey, sWork, sVendor As String
        Dim PFOP, iPtr, AppendToAlert As Integer
        Dim Delimeter As String
        Dim LineLng, FldPFOP, iii As Short
        Dim itemptr As Integer

        Call fnDebug("Pick Tickets Write Entry ", 5) 'debug process step level 5
        'This writes the aaa_pick tickets file to the location selected
        If thisPV >= 7 And Not optPickNever.Checked Then
            sVendor = ""
            ' This stays 0 until the file is opened and both header lines are written. After that
            ' it is 2, plus one for each data line, so a nonzero value means the file is already
            ' open.
            AppendToAlert = 0

            ' Tab is the default, so the delimiter is never empty. Fixed-column mode does not use
            ' the delimiter.
            Delimeter = vbTab
            If optPickFtype(1).Checked Then
                Delimeter = ","
            ElseIf optPickFtype(2).Checked Then
                Delimeter = vbTab
            ElseIf optPickFtype(0).Checked Then
                'make the lengths for each field 0 
                'starting postion must be greater than 1 
                '
            End If


            ' Keys from an earlier run are cleared so that only this batch's picks are written.
            cboSort.Items.Clear()

            For LoopCtrA = 0 To PicksNdx - 1
                PFOP = PicksPtrToItemXAR(LoopCtrA)

                ' The pick index is added after a tab so that items with equal sort text still
                ' give distinct keys and a stable order. For example, item A12 at index 3 gives
                ' the key A12, a tab, then 3.
                sKey = PicksItemThisOrderAR(LoopCtrA) & vbTab & LoopCtrA
                'so that this sorts in the same sort order always add in the ptr to itemx
                'the itemnumber may not be (probably isn't) unique so we need the _
                'ptr to itemx as well

                If optPickSortItemDesc.Checked Then
                    sKey = ItemXDesc1AR(PFOP) & vbTab & LoopCtrA

                ElseIf optPickSortQty.Checked Then
                    ' The quantity is zero-padded to seven digits so that text order matches
                    ' numeric order. For example, 42 becomes 0000042, which sorts before 0000100.
                    sKey = VB6.Format(ItemXQtyOnCustomerOrderAR(PFOP), "0000000") & vbTab & LoopCtrA

                ElseIf optPickSortItemFullName.Checked Then
                    sKey = ItemXFNAR(PFOP) & vbTab & LoopCtrA
                ElseIf optPickSortItemDesc.Checked Then
                    sKey = ItemXDesc1AR(PFOP) & vbTab & LoopCtrA
                Else
                    'do nothing
                End If
                cboSort.Items.Add(sKey)  'readd with qty first
                sVendor = ItemXVendorAR(PFOP)
            Next
            For itemptr = 0 To cboSort.Items.Count() - 1
                ' Only keys that split into exactly two parts are used. A key whose sort text
                ' itself contains a tab is skipped.
                sKey = VB6.GetItemString(cboSort, itemptr)
                sAR = Split(sKey, vbTab)
                sarCnt = UBound(sAR)
                If sarCnt = 1 Then
                    ' The number after the tab is the pick index, which is mapped back to the
                    ' ItemX slot for the quantity and the item text.
                    iPtr = Val(sAR(1))
                    PFOP = PicksPtrToItemXAR(iPtr)
                    'we have the ptr to item x from the sort
                    'make sure its still valid
                    If ItemXQtyOnCustomerOrderAR(PFOP) = 0 Then
                        ' Items whose total quantity is zero are never written. The file is
                        ' created only when the first nonzero item is reached.
                        Continue For
                    End If
                    If AppendToAlert = 0 Then
                        PickTicketFilnum = FreeFile()


                        'User can choose to use a custom file name that includes a datetimestamp
                        'and its all set there but when it chose an automatic filename it uses
                        'the datetimestamp tacked onto the filename
                        SlashAdd(txtPickFolder.Text, "\")
                        ' The store name is replaced before the stamp is added, so the stamp
                        ' always goes next to the final extension.
                        sWork = Replace(txtPickFn.Text, "%storename%", frmMain.cboStoreCurrent.Text)
                        If tagPickAddDateTOFn.Checked Then
                            ' The stamp is added to the part just before the last dot. For
                            ' example, picks.csv splits into picks and csv, and the first part
                            ' becomes picks, an underscore, then the stamp, before the parts are
                            ' joined again with dots.
                            sTemp = GetDateTimeString()
                            sAR = Split(sWork, ".")
                            sarCnt = UBound(sAR)
                            If sarCnt > -1 Then
                                sAR(Math.Max(sarCnt - 1, 0)) = sAR(Math.Max(sarCnt - 1, 0)) & "_" & sTemp
                                sWork = Join(sAR, ".")
                            End If
                        End If
                        ' Output mode creates the file, or replaces an existing one of the same
                        ' name, in the chosen folder.
                        FileOpen(PickTicketFilnum,
                                 txtPickFolder.Text & sWork, OpenMode.Output, OpenAccess.Default, OpenShare.Default)

                        sWork = ""
                        'this is custom format fields
                        If optPickFtype(0).Checked Then
                            'create the header line here
                            '
                            sWork = Space(120)
                            iii = 0

                            ' Val returns 0 for an empty or non-numeric box, and the field is then
                            ' skipped. For example, start 1 and end 5 give width 5, and the Mid
                            ' assignment puts QTY in columns 1 to 3.
                            FldPFOP = Val(txtPickFldOrder(iii).Text)
                            LineLng = Val(txtPickFldEndPos(iii).Text) - FldPFOP + 1
                            sTemp = "QTY"
                            If FldPFOP > 0 And LineLng > 0 Then
                                Mid(sWork, FldPFOP, LineLng) = sTemp
                            End If
                            iii = iii + 1

                            FldPFOP = Val(txtPickFldOrder(iii).Text)
                            LineLng = Val(txtPickFldEndPos(iii).Text) - FldPFOP + 1
                            sTemp = "DESC"
                            ' A heading longer than its column width is cut. For example, a width
                            ' of 3 turns DESC into DES.
                            If Len(sTemp) > LineLng Then
                                sTemp = Strings.Left(sTemp, Math.Max(LineLng, 0))
                            Else
                                'do nothing
                            End If
                            LineLng = Len(sTemp)
                            If FldPFOP > 0 And LineLng > 0 Then
                                Mid(sWork, FldPFOP, LineLng) = sTemp
                            End If
                            iii = iii + 1

                            FldPFOP = Val(txtPickFldOrder(iii).Text)
                            LineLng = Val(txtPickFldEndPos(iii).Text) - FldPFOP + 1
                            sTemp = "NAME"
                            If Len(sTemp) > LineLng Then
                                sTemp = Strings.Left(sTemp, Math.Max(LineLng, 0))
                            Else
                                'do nothing
                            End If
                            LineLng = Len(sTemp)
                            If FldPFOP > 0 And LineLng > 0 Then
                                Mid(sWork, FldPFOP, LineLng) = sTemp
                            End If
                            iii = iii + 1

                            FldPFOP = Val(txtPickFldOrder(iii).Text)
                            LineLng = Val(txtPickFldEndPos(iii).Text) - FldPFOP + 1
                            sTemp = "FULLNAME"
                            If Len(sTemp) > LineLng Then
                                sTemp = Strings.Left(sTemp, Math.Max(LineLng, 0))
                            Else
                                'do nothing
                            End If
                            LineLng = Len(sTemp)
                            If FldPFOP > 0 And LineLng > 0 Then
                                Mid(sWork, FldPFOP, LineLng) = sTemp
                            End If
                            iii = iii + 1
                        Else
                            ' Positions 1 to 9 are scanned in order, and each label whose order
                            ' box matches is appended. If two boxes share a number, both fields
                            ' are written in index order. Every heading, including the last, is
                            ' followed by the delimiter.
                            For LoopCtrC = 1 To 9
                                For LoopCtrD = 0 To lblPickFldOrder.Count() - 1
                                    If LoopCtrC = Val(txtPickFldOrder(LoopCtrD).Text) Then
                                        'in the correct sequence
                                        sWork = sWork & lblPickFldOrder(LoopCtrD).Text & Delimeter
                                    Else
                                        'do nothing
                                    End If
                                Next
                            Next
                        End If
                        ' The first line is a title line with the current date and time.
                        PrintLine(PickTicketFilnum, "LorveTor Shopping Cart Integrator Pick Ticket File " & Today() & " " & TimeOfDay())
                        ' The second line is the column header, with the date and time added at
                        ' its end.
                        PrintLine(PickTicketFilnum, sWork & Today() & " " & TimeOfDay())   'add datestamp
                        AppendToAlert = 2
                    End If

                    sWork = ""  'writing data records
                    If optPickFtype(0).Checked Then
                        ' Data lines use the same start and end columns as the header, so each
                        ' value lines up under its heading.
                        sWork = Space(120)
                        iii = 0

                        FldPFOP = Val(txtPickFldOrder(iii).Text)
                        LineLng = Val(txtPickFldEndPos(iii).Text) - FldPFOP + 1
                        ' The formatted quantity is not cut beforehand. The Mid assignment itself
                        ' writes at most the column width.
                        sTemp = VB6.Format(ItemXQtyOnCustomerOrderAR(PFOP), txtPickQtyFormat.Text)
                        If FldPFOP > 0 And LineLng > 0 Then
                            Mid(sWork, FldPFOP, LineLng) = sTemp
                        End If
                        iii = iii + 1

                        FldPFOP = Val(txtPickFldOrder(iii).Text)
                        LineLng = Val(txtPickFldEndPos(iii).Text) - FldPFOP + 1
                        sTemp = ItemXDesc1AR(PFOP)
                        If Len(sTemp) > LineLng Then
                            sTemp = Strings.Left(sTemp, Math.Max(LineLng, 0))
                        Else
                            'do nothing
                        End If
                        LineLng = Len(sTemp)
                        If FldPFOP > 0 And LineLng > 0 Then
                            Mid(sWork, FldPFOP, LineLng) = sTemp
                        End If
                        iii = iii + 1

                        FldPFOP = Val(txtPickFldOrder(iii).Text)
                        LineLng = Val(txtPickFldEndPos(iii).Text) - FldPFOP + 1
                        sTemp = ItemXNameAR(PFOP)
                        If Len(sTemp) > LineLng Then
                            sTemp = Strings.Left(sTemp, Math.Max(LineLng, 0))
                        Else
                            'do nothing
                        End If
                        LineLng = Len(sTemp)
                        If FldPFOP > 0 And LineLng > 0 Then
                            Mid(sWork, FldPFOP, LineLng) = sTemp
                        End If
                        iii = iii + 1

                        FldPFOP = Val(txtPickFldOrder(iii).Text)
                        LineLng = Val(txtPickFldEndPos(iii).Text) - FldPFOP + 1
                        sTemp = ItemXFNAR(PFOP)
                        If Len(sTemp) > LineLng Then
                            sTemp = Strings.Left(sTemp, Math.Max(LineLng, 0))
                        Else
                            'do nothing
                        End If
                        LineLng = Len(sTemp)
                        If FldPFOP > 0 And LineLng > 0 Then
                            Mid(sWork, FldPFOP, LineLng) = sTemp
                        End If
                        iii = iii + 1
                    Else
                        For LoopCtrC = 1 To 9
                            For LoopCtrD = 0 To lblPickFldOrder.Count() - 1
                                If LoopCtrC = Val(txtPickFldOrder(LoopCtrD).Text) Then
                                    'in the correct sequence
                                    Select Case LoopCtrD
                                        'LoopCtrD = QTY value/desc/name
                                        Case 0
                                            sWork = sWork & VB6.Format(ItemXQtyOnCustomerOrderAR(PFOP), txtPickQtyFormat.Text) & Delimeter
                                        Case 1
                                            ' The description is limited to 99 characters unless
                                            ' box 1 gives another maximum.
                                            LineLng = 99
                                            If txtPickFldEndPos(LoopCtrD).Text <> "" Then
                                                LineLng = Val(txtPickFldEndPos(LoopCtrD).Text)
                                            End If

                                            'left and extra delimeter
                                            sTemp = Strings.Left(ItemXDesc1AR(PFOP), LineLng)
                                            'if there is a delimeter (, or tab) in the description, quote the entire field
                                            sWork = sWork & Chr(34) & Replace(sTemp, Chr(34), Chr(34) & Chr(34)) & Chr(34) & Delimeter
                                        Case 2
                                            sWork = sWork & ItemXNameAR(PFOP) & Delimeter
                                        Case 3
                                            sWork = sWork & ItemXFNAR(PFOP) & Delimeter
                                    End Select
                                Else
                                    'do nothing
                                End If
                            Next
                        Next
                    End If
                    ' One line is written per item that has a nonzero quantity.
                    PrintLine(PickTicketFilnum, sWork)
                    AppendToAlert = AppendToAlert + 1
                End If

            Next

            ' After the close, the quantity array is re-created at its old size with every element
            ' zero. The next batch gathered by PickTicketsAdd2ItemX then starts its counts from
            ' nothing.
            If PickTicketFilnum > 0 Then FileClose(PickTicketFilnum)

            'RELEASE AN DISMISS THE TABLES
            ReDim ItemXQtyOnCustomerOrderAR(UBound(ItemXQtyOnCustomerOrderAR))

        End If

        PickTicketsWrite = True
        Exit Function

' The error handler saves the error number and text into Ern and Erd and builds the message before
' deciding what to do.
ErrorHandler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Pick Tickets Err=" & Ern & " " & Erd
        ' While MyTesting is set, execution stops in the debugger and Resume re-runs the failing
        ' statement.
        If MyTesting Then
            Stop
            Resume
        End If

        ' Error 70 is the runtime permission-denied error, as raised when the file is locked. The
        ' user gets a retry prompt for it.
        If Ern = 70 Then
            Msg = "A file is locked when trying to do the Input File Disposition" & vbCrLf & Msg
            DoErrorsNoReturn(Msg, "WARNING" & vbTab & vbTab & vbTab & Msg, "Click on YES to retry AFTER file is released, no to terminate", vbYesNo, vbNo, False, False, True, vbOK, True, Nothing)
            ' If the prompt leaves retB set to vbYes, Resume runs the failing statement again.
            ' Otherwise the general warning follows.
            If retB = vbYes Then
                Resume
            End If
        End If
        If PickTicketFilnum > 0 Then FileClose(PickTicketFilnum)
        DoErrorsNoReturn(Msg, "WARNING" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", vbYesNo, vbNo, False, False, True, vbOK, True, Nothing)
    End Function
    ''' <summary>
    ''' Merges the picks of one order, held in the temp arrays, into the running pick list and into
    ''' the ItemX quantities that PickTicketsWrite prints. It returns True when the merge completes
    ''' or the option is off. It returns False, with nothing merged, when the checks fail or an
    ''' error occurs.
    ''' </summary>
    Function PickTicketsAdd2ItemX() As Boolean
        Dim LoopCtrA, LoopCtrB As Integer
        On Error GoTo ErrorHandler
        Dim PFOP As Integer
        Dim iOn As Integer
        Dim PrevVend As String
        Call fnDebug("Pick Tickets Add2 ItemX Entry ", 5) 'debug process step level 5
        PrevVend = ""
        iOn = 0
        ' A first pass checks every temp entry before anything is changed, so a rejected order
        ' leaves the running totals untouched.
        If thisPV >= 7 And Not optPickNever.Checked Then
            'make sure the items are added to the ItemX table 
            For LoopCtrA = 0 To PicksTempNdx - 1
                PFOP = PicksPtrToItemXTempAR(LoopCtrA)

                If PFOP >= 0 Then
                    'do nothing
                Else
                    Call fnDebug("Pick Tickets Add 2 Item X, Ptr To ItemX is negative " & PFOP, 5) 'debug process step level 5
                    Exit Function
                End If
                ' Each entry's vendor is compared only with the entry before it, and an empty
                ' vendor on either side passes. For example, vendors A, empty, B pass, but vendors
                ' A then B stop the merge.
                If ItemXVendorAR(PFOP) <> "" And ItemXVendorAR(PFOP) <> PrevVend And PrevVend <> "" Then
                    'new vendor error out
                    Call fnDebug("Do Pick Ticks Exit do to exceptions ", 5) 'debug process step level 5
                    Exit Function
                Else
                    PrevVend = ItemXVendorAR(PFOP)
                End If
            Next
            'LOAD ARRAY
            For LoopCtrA = 0 To PicksTempNdx - 1
                PFOP = PicksPtrToItemXTempAR(LoopCtrA)
                'find the PFOP in the PickTick (without QTY) 
                For LoopCtrB = 0 To PicksNdx - 1
                    If PicksItemThisOrderAR(LoopCtrB) = PicksItemThisOrderTempAR(LoopCtrA) Then
                        'same item found
                        '
                        Exit For
                    End If
                Next LoopCtrB
                If LoopCtrB >= PicksNdx Then
                    ' All four pick arrays grow together once the count comes within 3 of the
                    ' upper bound. For example, with PicksNdx at 98 and an upper bound of 100, the
                    ' check 101 > 100 grows the arrays to an upper bound of 198.
                    If PicksNdx + 3 > UBound(PicksItemThisOrderAR) Then
                        'if need more room add 100
                        ReDim Preserve PicksQtyThisOrderLngAR(PicksNdx + 100)
                        ReDim Preserve PicksPtrToItemXAR(PicksNdx + 100)
                        ReDim Preserve PicksItemThisOrderAR(PicksNdx + 100)
                        ReDim Preserve PicksVendorOrderAR(PicksNdx + 100)
                    End If
                    'add a new pick tick item
                    PicksItemThisOrderAR(LoopCtrB) = PicksItemThisOrderTempAR(LoopCtrA)
                    PicksPtrToItemXAR(LoopCtrB) = PicksPtrToItemXTempAR(LoopCtrA)
                    PicksVendorOrderAR(LoopCtrB) = PicksVendorOrderTempAR(LoopCtrA)
                    PicksNdx = PicksNdx + 1
                End If
                'ADD TO THE COUNT OF THIS ITEM
                PicksQtyThisOrderLngAR(LoopCtrB) = PicksQtyThisOrderLngAR(LoopCtrB) + PicksQtyThisOrderLngTempAR(LoopCtrA)
                ' The same quantity is added to the pick entry and to the ItemX total.
                ' PickTicketsWrite reads the ItemX total both to skip items and to print the
                ' quantity.
                ItemXQtyOnCustomerOrderAR(PFOP) = ItemXQtyOnCustomerOrderAR(PFOP) + PicksQtyThisOrderLngTempAR(LoopCtrA)
            Next LoopCtrA
            'release the temp tables now
            PicksTempNdx = 0
            ' The temp arrays are emptied to 101 slots and the count is reset, ready for the next
            ' order.
            ReDim PicksQtyThisOrderLngTempAR(PicksTempNdx + 100)
            ReDim PicksPtrToItemXTempAR(PicksTempNdx + 100)
            ReDim PicksItemThisOrderTempAR(PicksTempNdx + 100)
            ReDim PicksVendorOrderTempAR(PicksTempNdx + 100)
        End If
        PickTicketsAdd2ItemX = True
        Exit Function

' Outside testing, the error is shown once and not retried, and the function returns False.
ErrorHandler:
        Ern = Err.Number
        Erd = Err.Description

        Msg = "Pick Tickets Add2 ItemX Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If

        DoErrorsNoReturn(Msg, "WARNING" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", vbYesNo, vbNo, False, False, True, vbOK, True, Nothing)
        'ignore an error and skip
        '
    End Function

#End Region


    ''' <summary>
    ''' The button is disabled while SaveSettings runs so that a second click cannot start another
    ''' save. The label is updated only after the save returns.
    ''' </summary>
    Private Sub cmdSaveSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveSettings.Click

        cmdSaveSettings.Enabled = False
        iniChanged = True
        SaveSettings(Nothing, "")
        cmdSaveSettings.Enabled = True
        lblMsg.Text = "Settings Saved"

    End Sub

    ''' <summary>
    ''' Turning this option off clears all eight tax arrays to a single empty slot and resets the
    ''' count. Turning it on reloads the table through GetTaxCodeTable.
    ''' </summary>
    Private Sub optTaxUseStateCodeExternalFile_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optTaxUseStateCodeExternalFile.CheckedChanged
        Dim KEy As Short = Nothing

        ' Events are ignored while MainComplete is False.
        If MainComplete = False Then Exit Sub
        ' OPT is a shared variable set from the sender, so the checked state read is that of the
        ' button that raised the event.
        OPT = CType(sender, System.Windows.Forms.RadioButton)
        If OPT.Checked = False Then
            'clear the table unconditionally
            'if we switch to these we know the Tax table is already current, 
            'because it is current when the settings form is displayed
            TaxCodesTabNdx = 0
            ReDim TaxCodesTabKeyAR(KEy)
            ReDim TaxCodesTabItemAR(KEy)
            ReDim TaxCodesTabCodeAR(KEy)
            ReDim TaxCodesTabRateStrAR(KEy)
            ReDim TaxCodesShippingAR(KEy)
            ReDim TaxCodesTabTaxInclBolAR(KEy)
            ReDim TaxCodesTabStoreNmAR(KEy)
            ReDim TaxAccntTabAR(KEy)
            lblMsg.Text = "Tax Table cleared "
        Else
            ' A False result from GetTaxCodeTable is not acted on here, and no message is shown.
            If GetTaxCodeTable() = False Then
                KEy = KEy
            End If
        End If
    End Sub

    ''' <summary>
    ''' This follows the same clear-on-off and reload-on-on rule as the state-code option, for the
    ''' generic external file.
    ''' </summary>
    Private Sub optTaxUseGenericExternalFile_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optTaxUseGenericExternalFile.CheckedChanged
        Dim KEy As Short = Nothing

        If MainComplete = False Then Exit Sub
        OPT = CType(sender, System.Windows.Forms.RadioButton)
        If OPT.Checked = False Then
            'clear the table unconditionally
            'if we switch to these we know the Tax table is already current, 
            'because it is current when the settings form is displayed
            TaxCodesTabNdx = 0
            ReDim TaxCodesTabKeyAR(KEy)
            ReDim TaxCodesTabItemAR(KEy)
            ReDim TaxCodesTabCodeAR(KEy)
            ReDim TaxCodesTabRateStrAR(KEy)
            ReDim TaxCodesShippingAR(KEy)
            ReDim TaxCodesTabTaxInclBolAR(KEy)
            ReDim TaxCodesTabStoreNmAR(KEy)
            ReDim TaxAccntTabAR(KEy)
            lblMsg.Text = "Tax Table cleared "
        Else
            If GetTaxCodeTable() = False Then
                KEy = KEy
            End If
        End If
    End Sub

    ''' <summary>
    ''' This follows the same clear-on-off and reload-on-on rule, for the postal-code external file.
    ''' </summary>
    Private Sub optTaxUsePostalCodeExternalFile_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optTaxUsePostalCodeExternalFile.CheckedChanged
        Dim KEy As Short = Nothing

        If MainComplete = False Then Exit Sub
        OPT = CType(sender, System.Windows.Forms.RadioButton)
        If OPT.Checked = False Then
            'clear the table unconditionally
            'if we switch to these we know the Tax table is already current, 
            'because it is current when the settings form is displayed
            TaxCodesTabNdx = 0
            ReDim TaxCodesTabKeyAR(KEy)
            ReDim TaxCodesTabItemAR(KEy)
            ReDim TaxCodesTabCodeAR(KEy)
            ReDim TaxCodesTabRateStrAR(KEy)
            ReDim TaxCodesShippingAR(KEy)
            ReDim TaxCodesTabTaxInclBolAR(KEy)
            ReDim TaxCodesTabStoreNmAR(KEy)
            ReDim TaxAccntTabAR(KEy)
            lblMsg.Text = "Tax Table cleared "
        Else
            If GetTaxCodeTable() = False Then
                KEy = KEy
            End If
        End If

    End Sub

    ''' <summary>
    ''' Unlike the external-file options, this one clears the tax arrays when it becomes checked and
    ''' does nothing when unchecked. No message is shown.
    ''' </summary>
    Private Sub optTaxUseDropDown_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optTaxUseDropDown.CheckedChanged
        Dim KEy As Short = Nothing

        If MainComplete = False Then Exit Sub
        OPT = CType(sender, System.Windows.Forms.RadioButton)
        If OPT.Checked Then
            TaxCodesTabNdx = 0
            ReDim TaxCodesTabKeyAR(KEy)
            ReDim TaxCodesTabItemAR(KEy)
            ReDim TaxCodesTabCodeAR(KEy)
            ReDim TaxCodesTabRateStrAR(KEy)
            ReDim TaxCodesShippingAR(KEy)
            ReDim TaxCodesTabTaxInclBolAR(KEy)
            ReDim TaxCodesTabStoreNmAR(KEy)
            ReDim TaxAccntTabAR(KEy)
        Else
            KEy = KEy
        End If
    End Sub

    ''' <summary>
    ''' Choosing no tax clears the tax arrays and reports the clear. Unchecking does nothing.
    ''' </summary>
    Private Sub optTaxUseNone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optTaxUseNone.CheckedChanged
        Dim KEy As Short = Nothing

        If MainComplete = False Then Exit Sub
        OPT = CType(sender, System.Windows.Forms.RadioButton)
        If OPT.Checked Then
            TaxCodesTabNdx = 0
            ReDim TaxCodesTabKeyAR(KEy)
            ReDim TaxCodesTabItemAR(KEy)
            ReDim TaxCodesTabCodeAR(KEy)
            ReDim TaxCodesTabRateStrAR(KEy)
            ReDim TaxCodesShippingAR(KEy)
            ReDim TaxCodesTabTaxInclBolAR(KEy)
            ReDim TaxCodesTabStoreNmAR(KEy)
            ReDim TaxAccntTabAR(KEy)
            lblMsg.Text = "Tax Table cleared "
        Else

        End If
    End Sub

    ''' <summary>
    ''' The box is trimmed before the MainComplete check, so the trim happens even while events are
    ''' otherwise ignored. An empty box is accepted.
    ''' </summary>
    Private Sub txtCAItemsPerBlock_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtCAItemsPerBlock.Validating
        Const lmin As Short = 1
        Dim sMsg As String = ""
        Dim sErr As String = ""
        Dim sWrk As String = ""
        Dim lmax As Integer
        txtCAItemsPerBlock.Text = Trim(txtCAItemsPerBlock.Text)
        ' The upper limit is read from the label text with Val, so a non-numeric label gives 0.
        lmax = Val(lblCAMaxItemsPerBlock.Text)
        If MainComplete = False Then Exit Sub
        If txtCAItemsPerBlock.Text = "" Then
            'clear the value
        Else
            ' A False result from CheckNumerics is a failure. Setting Cancel then keeps
            ' focus in the box until the value passes.
            sMsg = txtCAItemsPerBlock.Text
            If Not frmMain.CheckNumerics(sMsg, lmin, lmax, False, False, True, sErr) Then
                e.Cancel = True
                MsgBox("Invalid must be a positive number from 1 to " & lmax & " " & sErr)
            Else

            End If
        End If
    End Sub

    ''' <summary>
    ''' Only a notice is shown. Nothing about the currency source changes while the program is
    ''' running.
    ''' </summary>
    Private Sub optCurrencyGoogleURL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCurrencyGoogleURL.CheckedChanged
        lblMsg.Text = "Change to take effect on next program restart if the settings are saved "
    End Sub


End Class
