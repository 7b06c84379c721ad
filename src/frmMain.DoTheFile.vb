Imports System.IO.Stream
Imports VelmeLor.CustomerListQBPOS
Imports VelmeLor.ItemListQBPOS
Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    Private GetRec1stRecord As Boolean
    Private ItemIndex4BlankName As Integer
    Private ItemIndex4UnknownName As Integer
    Public cboItemNameIf As System.Collections.Generic.List(Of ComboBox)

    ''' <summary>
    ''' Walks up the late-bound Container chain from pContain and returns the first container named
    ''' pStopAtName. If no such name is found, it returns the last container that was not Nothing.
    ''' For example, if pContain.Container is A (named "x") and A.Container is B (named "me"), the
    ''' loop moves to B, sees the name and returns B. If pContain.Container is Nothing, reading its
    ''' Name raises an error and control jumps to L3.
    ''' </summary>
    Public Function GetBaseContainter(ByRef pContain As Object, Optional ByRef pStopAtName As String = "me") As Object
        On Error GoTo L3

        Dim ContainName
        Dim WorkContain
        Dim PrevContain

        WorkContain = pContain.Container
        PrevContain = pContain.Container

        ContainName = WorkContain.Name

        ' If the direct container already has the stop name, the loop is skipped and that
        ' container is returned.
        Do Until WorkContain Is Nothing OrElse ContainName = pStopAtName
            WorkContain = PrevContain.Container

            If WorkContain IsNot Nothing Then
                ContainName = WorkContain.Name

                ' PrevContain only advances to containers that are not Nothing, so when the top of
                ' the chain is reached it holds the outermost container.
                PrevContain = WorkContain
                If ContainName = pStopAtName Then
                    GoTo LXRet
                End If
            End If
        Loop

LXRet:
        Return PrevContain

' When MyTesting is set, Stop breaks into the debugger and Resume retries the failing line.
' Otherwise the error is reported and the function falls out without reaching a Return.
L3:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get Base Containter Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, _
                         "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, _
                         False, False, True, MsgBoxResult.Ok, True, Nothing)


    End Function
    ''' <summary>
    ''' Runs one import: it resets the shared work arrays, checks that an interface and a cart are
    ''' chosen, and resolves the fallback item numbers. It then processes pFFn if one is given,
    ''' otherwise the first file selected in filXLS.
    ''' </summary>
    Public Function DoTheFile(Optional ByRef pFFn As String = "", Optional ByRef pOutReason As String = "") As Boolean

        pOutReason = ""
        ' retB is cleared so that a Cancel (2) from an earlier locked-file prompt is not mistaken
        ' for one in this run.
        retB = 0
        On Error GoTo L2

        Dim DoShipAccountBol As Boolean
        Dim FileTakenBol As Boolean

        ' Each work array starts at index 0 with a few spare slots and is rebuilt fresh on every
        ' run.
        DBAliasNdx = 0
        ReDim DBsNamesAR(DBAliasNdx + 5)
        ReDim DBsAliasAR(DBAliasNdx + 5)

        SkipSPLs = False

        ' Val turns non-numeric or empty text into 0.
        DebugLevel = Val(FormSettingsBase.txtDebugLevel.Text)
        If MyTesting Then
        End If

        fnDebug("Do The File " & pFFn, 5, False, True, True, False, False, 100000, 10000000L)

        QBPOSXMLDesc1Ndx = 0
        ReDim QBPOSXMLDesc1AR(QBPOSXMLDesc1Ndx + 40)

        QBPOSXMLDesc2Ndx = 0
        ReDim QBPOSXMLDesc2AR(QBPOSXMLDesc2Ndx + 40)

        ReDim CFData1PerLineAR(20)
        CFLine1PerNdx = 0

        ThisStoreNdx = cboStoreCurrent.SelectedIndex

        Erase AddressTypeIdsAR
        AddressTypeIdsNdx = 0

        If CartProfile = "weltaVio" Then
            ' A False result from the housekeeping does not stop the run.
            If Not weltaVioHouseKeeper("Do The File") Then
            End If
        End If

        QBCompFile = ""
        ' An empty pFFn leaves TheFFN with its previous value, which the locked-file message in L2
        ' still shows.
        If Not (pFFn = "") Then
            TheFFN = pFFn
        End If

        TxnAddedNdx = 0
        ReDim TxnIDAddedAR(TxnAddedNdx + 100)
        ReDim TxnEditSequenceAddedAR(TxnAddedNdx + 100)

        CurrDateYYYYMMYY = GetDateTimeDBFormat(Today, Date.MinValue, " ")

        Dim ThisStore As String
        ThisStore = Trim(cboStoreCurrent.Text)
        ' Without an interface, the user is sent back to the first tab. LSubEnd still writes the
        ' exit debug line and reopens the error log.
        If ThisStore = "" Then
            MyMsgBox("Interface not selected ", Nothing, "", Nothing, Nothing, Nothing)
            SSTab1.SelectedIndex = 0
            cboStoreCurrent.Focus()
            GoTo LSubEnd
        End If

        DoShipAccountBol = False
        ' The function's result is set here, before any file work is done.
        DoTheFile = DoShipAccountBol

        Dim TheFileName As String

        Taxes.useCustTaxCategory = ""
        Taxes.UseTaxCategory = FormSettings.cboNonTaxItem.Text

        Dim x As Short

        AnyErrsThisTransBol = False

        ' Slot 12 of TheCountsAR is read after processing to decide whether to send the print
        ' keys.
        ReDim CommonM.TheCountsAR(50)
        ReDim CommonM.TheAmtsAR(5)

        If Not (SetUpOptTempFromOpts()) Then
            GoTo LSubEnd
        End If

        ordIDndx = 0
        ReDim OrderIDStrAR(ordIDndx + 50)

        ' Set to True at the start of every run.
        GetRec1stRecord = True
        fnDebug("filXLS Do The File cart=" & cboCart(ThisStoreNdx).Text & "," & CartProfile, 5, False, True, True, False, False, 100000, 10000000L)

        ' A blank-name entry starting with "--" does not by itself trigger the fallback lookups.
        If (Len(cboItemNameIf(0).Text) > 0 AndAlso Not cboItemNameIf(0).Text.StartsWith("--")) OrElse Len(cboItemNameIf(1).Text) > 0 Then
            x = -34

            If cboItemNameIf(0).Text = "" Then
            Else
                ' A negative index means the name was not found. On success, the index also
                ' selects the item's list ID from ItemXListIDAR.
                x = GetThisItemNdx("", "", "", True, True, Nothing, "", False, cboItemNameIf(0).Text, pOutReason)
                If x < 0 Then
                    Msg = "Item number for if Blank not found " & cboItemNameIf(0).Text
                    DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & vbTab & vbTab & Msg, _
                                     "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, _
                                     False, False, True, MsgBoxResult.Ok, True, Nothing)
                Else
                    ' These fields are set only on a successful lookup, so a failed lookup leaves
                    ' the values from an earlier run in place.
                    ItemIndex4BlankName = x
                    ItemListID4BlankName = ItemXListIDAR(x)
                End If
            End If

            If cboItemNameIf(1).Text = "" Then
            Else
                x = GetThisItemNdx("", "", "", True, True, Nothing, "", False, cboItemNameIf(1).Text, pOutReason)
                If x < 0 Then
                    Msg = "Item number for if not found was not found " & cboItemNameIf(1).Text
                    DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & vbTab & vbTab & Msg, _
                                     "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, _
                                     False, False, True, MsgBoxResult.Ok, True, Nothing)
                Else
                    ItemIndex4UnknownName = x
                    ItemListID4UnknownName = ItemXListIDAR(x)
                End If
            End If
        End If

        ' The cart is taken from cboCart at the same index as the selected interface.
        If Len(cboCart(ThisStoreNdx).Text) = 0 Then
            Msg = "A cart must be picked before you continue"
            DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & vbTab & vbTab & Msg, _
                             "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, _
                             False, False, True, MsgBoxResult.Ok, True, Nothing)
            cboCart(ThisStoreNdx).Focus()
            GoTo LSubEnd
        End If

        TheFileName = ""
        ' A file name passed in bypasses the list box entirely.
        If Len(pFFn) > 0 Then
            TheFileName = pFFn
            DoShipAccountBol = ProcessTheFile(TheFileName, "")
            GoTo SkipFileDialoger
        End If


        Dim k As Short
        Dim j As Short
        k = 0
        ' Only the first selected entry is processed, because each path through the loop body ends
        ' in Exit For or a jump out of the function.
        For j = 0 To filXLS.Items.Count - 1
            If filXLS.GetSelected(j) Then
                k += 1
                TheFileName = filXLS.Path & "\" & filXLS.Items(j)

                ' Outside testing, a failed ProcessTheFile does not end the run early. In testing, a
                ' failure with retB = 2 (Cancel) goes straight to LSubEnd.
                If Not (MyTesting) Then
                    If FileTakenBol Then
                        Msg = "Only 1 file at a time can be processed in this version"
                        DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & Msg, _
                                         "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, _
                                         True, False, True, MsgBoxResult.Ok, True, Nothing)
                        GoTo LSubExit
                    End If
                    FileTakenBol = True

                    DoShipAccountBol = ProcessTheFile(TheFileName, "")
                    Exit For
                End If

                FileTakenBol = True
                DoShipAccountBol = ProcessTheFile(TheFileName, "")
                If Not DoShipAccountBol Then
                    If retB = 2 Then
                        GoTo LSubEnd
                    End If
                End If
                Exit For
            End If
        Next

        ' With nothing selected, the run jumps to LSubExit and skips the error-log reopen.
        If Not FileTakenBol Then
            MyMsgBox("Nothing Selected (1) ", Nothing, "", Nothing, Nothing, Nothing)
            GoTo LSubExit
        End If

SkipFileDialoger:
        If DoShipAccountBol = True Then
            If TheCountsAR(12) > 0 Then
                SendPrintKeys() 'Send the print keys for errors
            End If
        End If

LSubEnd:

        fnDebug("filXLS DblClick Exit ", 5, False, True, True, False, False, 100000, 10000000L)

        ' The log is closed and then reopened in APPEND mode, so later writes add to the same log.
        CloseErrLog()
        OpenErrLog("APPEND", True, True)

' Also the landing point for runs that end with no file processed or with a second file refused.
LSubExit:
        fnDebug("Do the file Exit " & CStr(DoShipAccountBol), 5, False, True, True, False, False, 100000, 10000000L)
        DoTheFile = DoShipAccountBol
        Exit Function

L2:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do The File Err=" & Ern & " " & Erd
        ' Error 70 (permission denied) is treated as a locked file. No (7) calls CloseEnd, and
        ' Cancel (2) leaves the function with retB = 2. Yes (6) retries the failing line.
        If Ern = 70 Then
            retB = (MyMsgBox(TheFFN & " File is locked by another process, please free it then hit yes, No to terminate", vbYesNoCancel, "", Nothing, Nothing, Nothing))
            If retB = MsgBoxResult.No Then
                CloseEnd()
            End If
            If retB = MsgBoxResult.Cancel Then
                Exit Function
            End If
            If retB = MsgBoxResult.Yes Then
                Resume
            End If
        End If
        If MyTesting Then
            Stop
            Resume
        End If
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, _
                         "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, _
                         False, False, True, MsgBoxResult.Ok, True, Nothing)
    End Function
End Class
