Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class frmMain
    Inherits Form

    Dim TotCnt As Short
    Public txtOrderStatusCodesPending As List(Of TextBox)
    Public txtOrderStatusCodesIgnore As List(Of TextBox)

    ''' <summary>
    ''' Runs one import pass and returns bAllDone, which is set True only when the single file or
    ''' every selected list file went through DoIt without failing. A cancel, a failed
    ''' requirements check and the error handler all return whatever bAllDone holds when they
    ''' reach PDI_Exit. pOutReason carries the failure text back to the caller.
    ''' </summary>
    Public Function PreDoIt(Optional ByVal pFn As String = "", Optional ByRef pOutReason As String = "") As Boolean

        ' Any runtime error in the body jumps to L3. L3 either resumes or routes to PDI_Exit, so
        ' the caller still gets a Boolean.
        On Error GoTo L3
        pOutReason = ""
        Dim bSelected As Boolean ' a file was selected in the list
        Dim bAllDone As Boolean ' all selected files processed
        Dim J As Short
        Dim Ndx As Short
        Dim sOrderStatusAsRows As Short
        Dim sOrderStatusAsCols As Short
        Dim sNewName As String
        Dim sTmp As String
        Dim sDel2 As String
        Dim I As Short
        Dim sResult As String ' Complete, Terminated or finished
        Dim sLastFile As String ' last file handed to DoIt
        Dim iLoop As Short
        Dim iRow As Short

        ' retB is cleared here because a value of 2 is read later as the user-cancel signal, both
        ' from this method and after DoIt fails.
        retB = 0
        AnyErrsThisTransBol = False

        'see which sizename attributenames fields are used for sel store
        SizeNamesAR = Split(FormStoresAdvanced.txtSizeNames(ThisStoreNdx).Text, ";")

        Ndx = UBound(SizeNamesAR)

        ' Ndx is overwritten by each split and by the order-status code below, so neither UBound
        ' kept here is used afterwards.
        AttrNamesAR = Split(FormStoresAdvanced.txtAttrNames(ThisStoreNdx).Text, ";")
        Ndx = UBound(AttrNamesAR)

        B = frmStoresAdvanced.lstOptsStore(ThisStoreNdx).GetItemChecked(lstOptsStoreAdvUseDoneCtlEn)
        ' The done-control array is loaded only when the store's cart is one of the two named cart
        ' types or option 9 is checked in the store's advanced options, and MarkDoneINactiveBol is
        ' False. Every other case only writes a debug line.
        If (FormStores.cboCart(ThisStoreNdx).Text = "FreshBooks" OrElse FormStores.cboCart(ThisStoreNdx).Text = "FillZAmazon{File}" OrElse frmStoresAdvanced.lstOptsStore(ThisStoreNdx).GetItemChecked(lstOptsStoreAdvUseDoneCtlEn)) _
            AndAlso MarkDoneINactiveBol = False Then
            If GetDoneArrayForThisStore(-4, "") = False Then ' orders
                J = J
            End If
        Else
            fnDebug("Do The File, not doing Done Ctl " & MarkDoneINactiveBol & " " & frmStoresAdvanced.lstOptsStore(ThisStoreNdx).GetItemChecked(lstOptsStoreAdvUseDoneCtlEn), 5, False, True, True, False, False, 100000, 10000000L)
        End If

        ' TheFFN first holds the activation file path for the licensing check. It is replaced by
        ' the import file path before DoIt runs.
        TheFFN = CTLPath & ActRegFn
        ' New Licensing
        If MyTesting = False AndAlso pvTrial = False Then
            If MyCustFound = False Then
                If IsSampleCompany = False Then
                    ' Select Case True takes the first case whose expression is True. A present
                    ' activation file falls through silently, and a missing one disables the tabs,
                    ' the Go button and the Edit menu and forces trial mode.
                    Select Case True
                        Case My.Computer.FileSystem.FileExists(TheFFN)
                            'Do nothing just continue

                        Case Else
                            Msg = "New Licensing requires re-activation from our Help, Activate/Registration menu in order to function. This program will not function until activated. "
                            lblMsg.Text = Msg & lblMsg.Text
                            ErrorLogHandling.WriteLog("CRITICAL" & vbTab & lblMsg.Text, False, "", "", "", "", "", "")
                            MsgBox(Msg)
                            SSTab1.Enabled = False
                            cmdGo.Enabled = False
                            mnuEdit.Enabled = False
                            pvTrial = True
                            ' Setting thisPV to 0 also makes this run skip the order-status row
                            ' block below, since that block needs thisPV >= 7.
                            thisPV = 0 ' then on registration screen create slic
                    End Select
                End If
            End If
        End If

        ' DoEvents lets pending UI clicks run first, so a Stop that sets bStop is seen by the
        ' check below.
        DoEvents()

        If bStop = True Then
            ' bStop is cleared before returning so the next run is not cancelled at once.
            bStop = False
            retB = 2
            lblMsg.Text = "User Cancelled"
            PreDoIt = False
            Exit Function
        End If

        ' This stays "Complete" unless a selected list file fails, which sets it to "Terminated"
        ' for the summary line.
        sResult = "Complete"

        sLastFile = pFn
        LogAllCtls(Nothing, "")
        'uses dir or pFn
        lblMsg.Text = "Integrating file " & pFn

        WhereAT = "PDI, " & lblMsg.Text & " storendx=" & ThisStoreNdx
        UseDocNumPrefix = txtTrnsNoPrefix(ThisStoreNdx).Text
        UseDocNumPrefix = Trim(UseDocNumPrefix)

        'sets bClipBoardDisabled True if stopOnNoXX is selected
        bClipBoardDisabled = FormSettings.chkClipboardDisabled.Checked OrElse optStopOnNone.Checked

        J = J 'stops dumped into debugger to examine var
        With FormStoreControls

            'going to be making sOrderStatusAsAR at sa
            sOrderStatusAsRows = 3
            sOrderStatusAsCols = 3
            ' Each textbox in txtOrderStatusCodesAsCol fills one row and each comma-separated
            ' value one column. For example, "Paid,Shipped" in row 0 gives (0,0)="Paid" and
            ' (0,1)="Shipped".
            ReDim sOrderStatusAsAR(sOrderStatusAsRows, sOrderStatusAsCols)
            bOrderPosDelPrev = False

            'looop all orderstatusascol textboxes just fil up one arrary for now
            iLoop = 0
            iRow = 0 'row #
            If thisPV >= 7 Then
                iRow = 0

                If txtOrderStatusCodesAsCol Is Nothing Then
                Else
                    For Each txtOrderStatusCodesAs In txtOrderStatusCodesAsCol
                        WhereAT = "PDI, Order Status Lool " & iLoop

                        iLoop = iLoop + 1
                        sTmp = txtOrderStatusCodesAs(ThisStoreNdx).Text 'list of os's to be set as a row

                        sAR = Split(sTmp, ",") 'array of values to set in the row
                        Ndx = UBound(sAR)
                        If Ndx > UBound(sOrderStatusAsAR, 2) Then
                            ReDim Preserve sOrderStatusAsAR(UBound(sOrderStatusAsAR, 1), Ndx)
                        End If

                        ' When the split yields no elements, Ndx stays -1, so the copy loop does
                        ' not run and the row keeps the values the ReDim gave it.
                        If Ndx < 0 Then
                            ReDim sAR(0)
                            sAR(0) = ""
                        Else
                        End If
                        For J = 0 To Ndx
                            sOrderStatusAsAR(iRow, J) = sAR(J)
                        Next J

                        iRow = iRow + 1
                    Next txtOrderStatusCodesAs

                End If

                J = J 'stops dumped into debugger to examine var
            End If

        End With

        ' These names and list IDs are cleared so that a template or special item found in an
        ' earlier run is not reused by this one.
        useMapName = "" ' just in case

        fnDebug("Pre Do It Entered " & pFn, 5, False, True, True, False, False, 100000, 10000000L)


        Template = "" ' so if we do imports non sales and or that needs a template
        ' dont carry over a name
        TheItemHandlingListID = ""
        TheItemDiscountListID = ""
        TheItemOtherListID = ""
        TheItemFeesListID = ""
        ItemDiscountRet = Nothing ' for any further gets

        ' If setup or company checks fail, the pass stops before any file is opened. The reason is
        ' prefixed so the caller can tell this stage apart from DoIt failures.
        If CheckRequirements(pOutReason) = False Then  ' check setups and company
            pOutReason = "Requirements failed " & pOutReason
            GoTo PDI_Exit
        End If 'requirements
        lblMsg.Text = "Begin Processing "

        Cursor.Current = Cursors.WaitCursor

        '   get a list of ignore statuses
        IgnoreCodesNdx = 0
        ' Each code array is reset to one empty slot with a count of 0, so a store with blank
        ' status fields matches no codes.
        ReDim IgnoreCodesAR(0)
        AcceptCodesNdx = 0
        ReDim AcceptCodesAR(0)

        ItemStatusIgnNdx = 0
        ReDim ItemStatusIgnoreAR(0)

        ' The trimmed text is written back to the settings box before splitting. For example,
        ' "X,Y" gives two entries and ItemStatusIgnNdx = 2.
        FormSettings.txtLineStatusIgnore.Text = Trim(FormSettings.txtLineStatusIgnore.Text)
        sDel2 = FormSettings.txtLineStatusIgnore.Text
        If sDel2 <> "" Then 'make array
            ItemStatusIgnoreAR = Split(sDel2, ",")
            ItemStatusIgnNdx = UBound(ItemStatusIgnoreAR) + 1
        End If

        WhereAT = "PDI, a0a0a0 "

        sDel2 = txtOrderStatusCodesIgnore(ThisStoreNdx).Text
        If Len(txtOrderStatusCodesIgnore(ThisStoreNdx).Text) > 0 Then
            sAR = Split(sDel2, ",")
            Ndx = UBound(sAR)
            ' For one code the whole text is stored in slot 0 with count 1. For "A,B,C" the array
            ' holds three codes and IgnoreCodesNdx ends at 3, because the Else branch assigns Ndx + 1.
            IgnoreCodesNdx = Ndx + 1 'if just one value Ndx 0 and codescndx should be 1
            If Ndx = 0 Then
                IgnoreCodesAR(0) = txtOrderStatusCodesIgnore(ThisStoreNdx).Text
                IgnoreCodesNdx = 1
            Else
                IgnoreCodesAR = VB6CopyArray(sAR)
                IgnoreCodesNdx = Ndx + 1
            End If
        End If

        sDel2 = txtOrderStatusCodesAccept(ThisStoreNdx).Text
        If Len(sDel2) > 0 Then
            sAR = Split(sDel2, ",")
            Ndx = UBound(sAR)
            ' Here "A,B,C" gives three codes and AcceptCodesNdx = 3, because the Else branch
            ' assigns Ndx + 1.
            AcceptCodesNdx = Ndx + 1 'if just one value Ndx 0 and codescndx should be 1
            If Ndx = 0 Then
                AcceptCodesAR(0) = txtOrderStatusCodesAccept(ThisStoreNdx).Text
                AcceptCodesNdx = 1
            Else
                AcceptCodesAR = VB6CopyArray(sAR)
                AcceptCodesNdx = Ndx + 1
            End If
        End If

        PendingCodesNdx = 0
        ' This array starts with two slots, unlike the other code arrays. For "A,B,C",
        ' PendingCodesNdx ends at 3.
        ReDim PendingCodesAR(1)
        sDel2 = txtOrderStatusCodesPending(ThisStoreNdx).Text
        If Len(sDel2) > 0 Then
            sAR = Split(sDel2, ",")
            Ndx = UBound(sAR)
            PendingCodesNdx = Ndx + 1 'if just one value Ndx 0 and codescndx should be 1
            If Ndx = 0 Then
                PendingCodesAR(0) = txtOrderStatusCodesPending(ThisStoreNdx).Text
                PendingCodesNdx = 1
            Else
                PendingCodesAR = VB6CopyArray(sAR)
                PendingCodesNdx = Ndx + 1
            End If
        End If

        WhereAT = "PDI, my Cmd "
        ' A non-empty command-line value replaces FileToImport for this run.
        If (Len(MyCommand) > 0) Then
            FileToImport = MyCommand
        End If

        ' A file passed in pFn takes precedence over FileToImport. The file list is used only when
        ' both are empty.
        If Len(pFn) > 0 OrElse Len(FileToImport) > 0 Then
            sTmp = pFn
            If Len(sTmp) = 0 Then
                sTmp = FileToImport
            End If

            ' A missing file is reported and the run exits with that message in pOutReason.
            If My.Computer.FileSystem.FileExists(sTmp) = False Then
                Msg = "File to Import name not found " & sTmp
                fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000L)
                pOutReason = Msg
                ErrorLogHandling.DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                Cursor.Current = Cursors.Default
                GoTo PDI_Exit
            End If
            ' sDel2 gets the text after the last backslash. With no backslash in the path it stays
            ' empty.
            sAR = Split(sTmp, "\")
            Ndx = UBound(sAR)
            sDel2 = ""
            If Ndx > 0 Then
                sDel2 = sAR(Ndx)
            End If
            TheFFN = sTmp
            sLastFile = sTmp
            OrigFFn = sTmp
            If DoIt(sTmp, pOutReason) = False Then
                Cursor.Current = Cursors.Default
                cmdGo.Enabled = True
                ' retB = 2 after a failed DoIt means the user cancelled, so no error dialog is
                ' shown.
                If retB = 2 Then
                    pOutReason = "Do It Failed " & pOutReason
                    GoTo PDI_Exit
                End If
                Msg = "File failed to import " & vbCrLf & sTmp
                ErrorLogHandling.DoErrorsNoReturn(Msg, "ERROR" & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                lblMsg.Text = Msg
                GoTo PDI_Exit
            End If
            bAllDone = True
        Else

            WhereAT = "PDI, 11111 "
            ' else pick real files from list
            bAllDone = True
            ' Only the selected list rows are imported, in list order.
            For I = 0 To filXLS.Items.Count - 1
                If filXLS.GetSelected(I) Then

                    ' From the second selected file on, InCnt and Flds are reset so the previous
                    ' file's row data is not carried over. nxtFlds is reset for every file.
                    If bSelected Then
                        InCnt = 0
                        ReDim Flds(FldsMax)
                    End If
                    ReDim nxtFlds(FldsMax)
                    bSelected = True

                    sDel2 = filXLS.Items(I)
                    ' The check compares the 13 characters starting at position 7 of the file
                    ' name, ignoring case. For example, "123456DownloadItems.xls" matches.
                    If UCase(Mid(sDel2, 7, Len("DownloadItems"))) = UCase("DownloadItems") Then
                        bDownloadItemsOnly = True
                    End If
                    sTmp = filXLS.Path
                    ' The list path may lack a trailing backslash, so one is added before the file
                    ' name is appended.
                    If VB.Right(sTmp, 1) <> "\" Then
                        sTmp = sTmp & "\"
                    End If

                    TheFN = filXLS.Items(I)

                    TheFFN = sTmp & TheFN
                    sTmp = TheFFN
                    sLastFile = sTmp
                    ' The first failing file stops the loop, skips UpdateLastFields and goes
                    ' straight to the summary with "Terminated" and bAllDone False.
                    If DoIt(sTmp, pOutReason) = False Then
                        sResult = "Terminated"
                        bAllDone = False
                        GoTo PDI_Skip_all_but_Q
                    End If
                    J = J
                    ' File number 1 is closed after each imported file.
                    FileClose(1)
                    'did file
                End If
            Next I
            ' With no selected rows, nothing was imported, so the user is told and the run exits.
            If bSelected = False Then
                MyMsgBox("Nothing selected (2) ", MsgBoxStyle.Information, "VelmeLor", Nothing, Nothing, Nothing)
                Cursor.Current = Cursors.Default
                pOutReason = "Nothing Selected"
                bAllDone = False
                GoTo PDI_Exit
            End If
        End If
        WhereAT = "PDI, up last "
        ' UpdateLastFields runs only when every requested file imported.
        UpdateLastFields()

PDI_Skip_all_but_Q:
        ' come here if quit 
        WhereAT = "PDI, Ended Bad "

        ' The summary's transaction total adds the order count (slot 12) and the receive-payment
        ' count (slot 17). For example, 8 orders and 2 payments give 10.
        TotCnt = TheCountsAR(12) + TheCountsAR(17)

        If Len(sLastOrder) > 0 Then
            lblLastOrder(ThisStoreNdx).Text = sLastOrder
        End If
        ' This check comes second, so when both values are set the label shows sLastOrderID.
        If Len(sLastOrderID) > 0 Then
            lblLastOrder(ThisStoreNdx).Text = sLastOrderID
        End If

        Msg = ""

        If Trim(sResult) = "" Then
            J = J 'stops dumped into debugger to examine var
            sResult = "finished "
        End If

        ' On termination, the message DoIt left in lblMsg is appended to the summary so the
        ' failure cause stays visible.
        If sResult = "Terminated" Then
            Msg = lblMsg.Text
        End If
        UpdateStatus()

        lblMsg.Text = "Import " & sResult & " Total Sales Transactions=" & TotCnt & _
            ", Orders=" & TheCountsAR(12) & _
            ", Receive Payments=" & TheCountsAR(17) & _
            ", Last Order=" & lblLastOrder(ThisStoreNdx).Text & _
            ", Last OrderID=" & OrderIDStr & _
            ", Items added=" & TheCountsAR(5) & _
            ", Items Changed=" & TheCountsAR(6) & _
            ", Customers added=" & TheCountsAR(10) & _
            ", Customers Changed=" & TheCountsAR(11) & _
            ", Errors=" & TheCountsAR(0) & _
            ", Warnings=" & TheCountsAR(1) & _
            ", Terms Added=" & TheCountsAR(21) & _
            ", ShipMethods Added=" & TheCountsAR(22) & _
            ", PaymentMethods Added=" & TheCountsAR(23) & _
            ", POs Added=" & TheCountsAR(19) & _
            ", Total Orders Amt=" & VB6.Format(dTotalOrderAmtThisRun, "$#,##0.00") & " " & Msg
        Refresh()


        ' The summary is logged together with InCnt.
        ErrorLogHandling.WriteLog("INFO" & vbTab & InCnt & vbTab & vbTab & lblMsg.Text, True, "", "", "", "", "", "")

        Cursor.Current = Cursors.Default

        fnDebug("Pre Do It CLosing QB ", 5, False, True, True, False, False, 100000, 10000000L)

        ' The POS session is closed and its state cleared only when a company file was requested,
        ' it differs from the current one and a current one is set.
        If QBCompFile <> "" Then
            If QBCompFile <> QBCompanyFileNameCurr Then
                If QBCompanyFileNameCurr <> "" Then 'if it comes with a swComp entry then it would be in currfile
                    QBPOSClose("")

                    fnDebug("Pre Do It QB Clear " & QBCompFile & "/" & QBCompanyFileNameCurr, 5, False, True, True, False, False, 100000, 10000000L)

                    QBClearAll()
                End If
            End If
        End If


        ' Renaming uses OrigFFn and needs both a complete run and the rename option checked.
        If bAllDone = True Then ' all selected processed
            If FormSettings.chkRenameInputFile.Checked Then
                ' The loop scans backward to the last dot. For "C:\in\orders.csv", J stops at the
                ' dot and the new name becomes "C:\in\orders" plus the date-time string plus
                ' ".csv".
                For J = Len(OrigFFn) To 1 Step -1
                    If Mid(OrigFFn, J, 1) = "." Then
                        Exit For
                    End If
                Next J
                If J = 0 Then J = Len(OrigFFn) + 1
                sDel2 = VB.Left(OrigFFn, J - 1) ' lop off the dot
                sTmp = GetDateTimeString(Nothing, Nothing, Nothing, Nothing)
                sNewName = sDel2 & sTmp & Mid(OrigFFn, J)
                SysFileObj.MoveFile(OrigFFn, sNewName)

                ErrorLogHandling.WriteLog("INFO" & vbTab & vbTab & vbTab & "Renaming " & OrigFFn & " to " & sNewName, True, "", "", "", "", "", "")

                sDel2 = VB.Left(OrigFFn, Len(OrigFFn) - 4) & sTmp & "" ' cheap strip of .xxx add date
            Else
                sTmp = sLastFile
            End If
        End If
        WhereAT = "PDI, Exiting "

PDI_Exit:
        ' The error file is moved only after a complete run.
        If bAllDone = True Then ' all was selected
            MoveErrFile()
        End If

        fnDebug("Pre Do It Exit " & bAllDone & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000L)
        ' When the special option is checked, the web download form's visibility is restored to
        ' WBfrmVis.
        If frmSpecial.chkMakeVisibleDTPBug.Checked Then
            frmWebDownLoad.Visible = WBfrmVis
        End If
        PreDoIt = bAllDone
        Exit Function

L3:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Pre Do It Err=" & Ern & " " & Erd & " where=" & WhereAT
        ' For error 384, execution resumes at the next line instead of ending the run.
        If (Ern = 384) Then Resume Next

        ' In testing mode, Stop breaks into the debugger and Resume retries the failing line.
        If MyTesting = True Then
            Stop
            Resume
        End If

        ErrorLogHandling.DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        ' Other errors are reported and the method exits through PDI_Exit. That returns the
        ' current bAllDone, which is still False unless the import had already finished.
        Resume PDI_Exit

    End Function

End Class
