Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Display Definition for Import Files Bahevior After File Import"

    ''' <summary>
    ''' Sends one processed input file to whichever disposition option is checked on FormSettings:
    ''' delete, move to a folder, rename with the date and time (optionally after a prefix), or
    ''' rename with a prefix only. Each path logs what it does, and any runtime error goes to the
    ''' handler at the end.
    ''' </summary>
    Private Function InputFileDisposition(ByRef pFFn As String) As Boolean

        Dim j As Short
        Dim k As Short
        Dim l As Short
        Dim m As Short
        Dim n As Short

        On Error GoTo Err_Renamed

        ' wFFn is the path actually acted on, and it changes only when pFFn holds no backslash.
        Dim wFFn As String = pFFn 'Working copy

        Dim p1 As String 'Primary name
        Dim s2 As String 'Secondary name

        ' The last backslash piece is the file name. Splitting it on "." gives Fn as the part
        ' before the last dot and s2 as the last part with its dot, so "C:\In\orders.xls" gives
        ' Fn "orders" and s2 ".xls".
        sAR = Split(pFFn, "\", -1, CompareMethod.Binary)
        sarCnt = CShort(UBound(sAR))

        If sarCnt = -1 Then Exit Function 'No parts
        ' A bare file name has no folder, so it is treated as a file in ProdPath.
        If sarCnt = 0 Then wFFn = ProdPath & sAR(0)

        sAR2 = Split(sAR(sarCnt), ".", -1, CompareMethod.Binary)
        sar2Cnt = CShort(UBound(sAR2))
        If sar2Cnt > 0 Then s2 = "." & sAR2(sar2Cnt)
        Fn = VB.Left(sAR(sarCnt), Len(sAR(sarCnt)) - Len(s2))
        p1 = Fn

        With FormSettings

            Dim dt As String = GetDateTimeString(Nothing, Nothing, Nothing, Nothing)
            Dim prefix As String
            Dim s7 As String

            If .optDispDeleteFile.Checked Then

                'Check whether the input file has developed error or warnings of nothing imported
                '--------------------------------------------------------------------
                If TheCountsAR(0) > 0 OrElse TheCountsAR(1) > 0 Then
                    Msg = "Can not delete Input file " & vbCrLf & wFFn & vbCrLf & " while there are errors or warnings or nothing imported"
                    DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
                    j = j
                Else
                    Msg = "Delete Input file " & vbCrLf & wFFn
                    DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & Msg, "Hit Yes to delete", MsgBoxStyle.YesNo, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
                    ' The answer to the prompt is read from retB after the DoErrorsNoReturn call;
                    ' any reply other than Yes leaves the file in place.
                    If retB = vbYes Then
                        fnDebug("Killing " & wFFn, 5, False, True, True, False, False, 100000, 10000000L)
                        WriteLog("INFO" & vbTab & vbTab & vbTab & "Deleting " & wFFn, True, "", "", "", "", "", "")
                        Kill(wFFn)
                    End If
                End If

            ElseIf .optDispMoveFile.Checked Then

                'No need to check when moving to archive folder
                If Len(.txtDispMoveToFolder.Text) = 0 OrElse Not My.Computer.FileSystem.DirectoryExists(.txtDispMoveToFolder.Text) Then
                    Msg = "Move to folder invalid " & .txtDispMoveToFolder.Text
                    DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
                    j = j
                Else
                    ' Adds the trailing backslash to the textbox itself, so the setting keeps it.
                    ' For example "C:\Archive" becomes "C:\Archive\", and the target becomes
                    ' "C:\Archive\orders.xls".
                    If VB.Right(.txtDispMoveToFolder.Text, 1) <> "\" Then .txtDispMoveToFolder.Text = .txtDispMoveToFolder.Text & "\"
                    s7 = .txtDispMoveToFolder.Text & Fn & s2
                    ' A file already at the target is removed first so that the move can complete.
                    If My.Computer.FileSystem.FileExists(s7) Then
                        Msg = s7 & " exists, replace it?"
                        DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & Msg, "", MsgBoxStyle.YesNo, CType(-1, MsgBoxResult), False, False, True, MsgBoxResult.Ok, True, Nothing)
                        If retB = vbNo Then
                            Exit Function
                        End If
                        fnDebug("Killing " & s7, 5, False, True, True, False, False, 100000, 10000000L)
                        Kill(s7)
                    End If
                    fnDebug("Moving " & wFFn & " " & s7, 5, False, True, True, False, False, 100000, 10000000L)
                    WriteLog("INFO" & vbTab & vbTab & vbTab & "Moving " & wFFn & " to " & s7, True, "", "", "", "", "", "")
                    SysFileObj.MoveFile(wFFn, s7)
                End If

            ElseIf .optDispRenameFile.Checked OrElse .optDispRenameFileWithPrefixDT.Checked Then
                prefix = ""
                If .optDispRenameFileWithPrefixDT.Checked Then prefix = .txtDispRenameFileWithPrefix.Text
                ' With prefix "done_", p1 "orders" and s2 ".xls", the target is Pth &
                ' "done_orders_" & dt & ".xls". When the plain rename option is checked, the
                ' prefix stays empty.
                s7 = Pth & prefix & p1 & "_" & dt & s2
                ' In this branch an existing target is deleted without asking, unlike the
                ' prefix-only branch below.
                If My.Computer.FileSystem.FileExists(s7) Then
                    fnDebug("Deleting " & s7, 5, False, True, True, False, False, 100000, 10000000L)
                    Kill(s7)
                End If
                fnDebug("Renaming " & wFFn & " to " & s7, 5, False, True, True, False, False, 100000, 10000000L)
                WriteLog("INFO" & vbTab & vbTab & vbTab & "Renaming " & wFFn & " to " & s7, True, "", "", "", "", "", "")
                SysFileObj.MoveFile(wFFn, s7)

            ElseIf .optDispRenameFileWithPrefix.Checked Then
                prefix = .txtDispRenameFileWithPrefix.Text
                s7 = Pth & prefix & p1 & s2
                If My.Computer.FileSystem.FileExists(s7) Then
                    Msg = s7 & " exists, replace it?"
                    DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & Msg, "", MsgBoxStyle.YesNo, CType(-1, MsgBoxResult), False, False, True, MsgBoxResult.Ok, True, Nothing)
                    ' Declining leaves both the existing target and the input file untouched.
                    If retB = vbNo Then Exit Function 'Cancels
                    fnDebug("Killing " & s7, 5, False, True, True, False, False, 100000, 10000000L)
                    fnDebug("Deleting " & s7, 5, False, True, True, False, False, 100000, 10000000L)
                    Kill(s7)
                End If
                fnDebug("Renaming " & wFFn & " to " & s7, 5, False, True, True, False, False, 100000, 10000000L)
                WriteLog("INFO" & vbTab & vbTab & vbTab & "Renaming " & wFFn & " to " & s7, True, "", "", "", "", "", "")
                SysFileObj.MoveFile(wFFn, s7)
            End If

            ' Leaves the function before control can fall through into the error handler below.
            Exit Function

        End With

Err_Renamed:

        Ern = Err.Number
        Erd = Err.Description
        Msg = "Input File Disposition Err=" & CStr(Ern) & " " & Erd
        ' In testing mode execution breaks into the debugger and then retries the failing
        ' statement.
        If MyTesting Then Stop : Resume
        ' Error 70 is handled as a locked file. Answering Yes resumes the same statement, so the
        ' delete or move is retried once the lock is released.
        If Ern = 70 Then 'Locked
            Msg = "A file is locked when trying to do the Input File Disposition" & vbCrLf & Msg
            DoErrorsNoReturn(Msg, "WARNING" & vbTab & vbTab & vbTab & Msg, "Click on YES to retry AFTER file is released, no to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            If retB = vbYes Then
                Resume
            End If
        End If

        ' Every other error is reported once, and the function then exits with no further
        ' disposition.
        DoErrorsNoReturn(Msg, "WARNING" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Exit Function

    End Function

#End Region


    ''' <summary>
    ''' Empties cboTemplate and then adds a single blank entry, so the combo ends up holding only ""
    ''' whatever pType and pActive are.
    ''' </summary>
    Private Sub PopulateCboTemplate(Optional ByRef pType As String = "", Optional ByRef pActive As Boolean = True)

        Dim n As Integer = 0

        Dim CompanyId As String = ""
        Dim Cname As String = ""
        Dim DateTimeBackOrdered As String = ""
        Dim TemplateType As String = ""
        Dim TemplateId As String = ""
        Dim TemplateName As String = ""
        Dim Active As String = ""
        Dim i3 As Integer
        Dim bRet As Boolean
        Dim wkS As String = ""

        cboTemplate.Items.Clear()
        i3 = -1

        n = 0

        Dim str As String
        Dim strB As String = ""
        cboTemplate.Items.Add(CStr(""))
        n = n + 1

    End Sub

    Public Function PopulateCBOCustomerType(ByRef pCBOCol As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray, Optional ByRef pExtra As String = "") As Boolean

    End Function

    Public Function PopulateCBOTerms(ByRef pCBOCol As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray, Optional ByRef pExtra As Object = Nothing) As Boolean

    End Function

    ''' <summary>
    ''' Adds one line item to the shared SalesOrderAdd object and creates the order header first
    ''' unless Doing is "L". It returns True only when the line is fully filled in. On failure it
    ''' returns False and explains why in pOutReason.
    ''' </summary>
    Public Function SalesOrderItemAddSub(ByVal pName As String,
                                     Optional ByVal pDate As String = "",
                                     Optional ByVal pItem As String = "",
                                     Optional ByVal pQty As String = "",
                                     Optional ByVal pPrice As String = "",
                                     Optional ByVal pAmt As String = "",
                                     Optional ByVal pDesc As String = "",
                                     Optional ByVal pDoTax As Boolean = True,
                                     Optional ByVal pShipMethod As String = "",
                                     Optional ByVal pRep As String = "",
                                     Optional ByVal pTemplate As String = Nothing,
                                     Optional ByVal pClass As String = "",
                                     Optional ByVal pClassListID As String = "",
                                     Optional ByVal pLineClass As String = "",
                                     Optional ByVal pLineClassListID As String = "",
                                     Optional ByVal pGroup As Boolean = False,
                                     Optional ByVal pPONum As String = "",
                                     Optional ByVal pMemo As String = "",
                                     Optional ByVal pListID As String = "",
                                     Optional ByVal pCFAR() As String = Nothing,
                                     Optional ByVal pItemListID As String = "",
                                     Optional ByRef pOutReason As String = ""
                                     ) As Boolean

        ' The item ListID defaults to ThisItemListID, and a non-empty pItemListID overrides it.
        Dim wItemListID As String = ThisItemListID 'Based on item

        If pItemListID <> "" Then wItemListID = pItemListID

        On Error GoTo Err_Renamed

        ' Clears retB and pOutReason so that values left from an earlier call can't be mistaken
        ' for this call's outcome.
        retB = 0
        pOutReason = ""

        Dim i As Integer
        Dim s As String

        fnDebug("Sales Order Line Add Sub entered," & pName & "," & pDate, 5, False, True, True, False, False, 100000, 10000000L)
        'do the order header up...
        If Doing <> "L" Then
            Dim sProductListID As String = ""
            Dim sObjRef As String = ""
            Dim sError1 As String = ""
            Dim sCusRep() As String = Nothing
            ' A header that fails to be created skips the line entirely, so the function returns
            ' False with the reason SalesOrderAddSub placed in pOutReason.
            If Not SalesOrderAddSub(pName, pDate, pMemo, sProductListID, pListID, pTemplate, sObjRef, pShipMethod, pRep, pClass, pClassListID, pPONum, sError1, sCusRep, -1, pOutReason) Then GoTo ByPassItemAdd
        End If

        'now update your line item
        fnDebug("Sales Order Line Add Sub 2 entered," & pName & "," & pDate, 5, False, True, True, False, False, 100000, 10000000L)
        ' Appends a new line to the current order's item list and keeps it in the shared
        ' SalesOrderItemAdd field, which the following setters and DEAddSub fill in.
        SalesOrderItemAdd = SalesOrderAdd.SalesOrderItemAddList.Append

        s = pItem

        ' Group lines skip quantity, ListID, price, amount and description and go straight to the
        ' custom fields.
        If pGroup Then
            GoTo ByPassItemStuff
        Else
            If s <> "" Then
                If ThisItemNdx > -1 Then
                    For i = 0 To UBound(SupQtyTypesAR)
                        If Len(SupQtyTypesAR(i)) = 0 Then Exit For
                    Next
                End If
                ' Quantity is set only when an item name was given.
                QBPOSSetVal(SalesOrderItemAdd.Qty, pQty, False, "", Nothing, 0, True)
            End If
        End If

        ' A line without an item ListID is reported and returns False, and the message is copied
        ' into pOutReason.
        If wItemListID = "" Then
            Msg = "Transactions needs an Item ListID ANDALSO it is missing (SO)"
            pOutReason = Msg
            DoErrorsNoReturn(Msg, "ERROR" & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            GoTo ByPassItemAdd
        End If

        SalesOrderItemAdd.ListID.SetValue(wItemListID)

        Dim UsePriceEntered As Boolean = True 'Assume will yield the price entered.
        QBPOSSetVal(SalesOrderItemAdd.Price, pPrice, False, "", Nothing, 0, True)

        ' An amount ending in "%" is never written as the extended price. Any other amount goes
        ' through Val and is formatted to two decimals, so "12.5" becomes "12.50" and non-numeric
        ' text becomes "0.00".
        If Len(pAmt) > 0 AndAlso VB.Right(pAmt, 1) <> "%" Then
            Dim wAmt As String = VB6.Format(Val(pAmt), "0.00")
            QBPOSSetVal(SalesOrderItemAdd.ExtendedPrice, wAmt, False, "", Nothing, 0, True)
        End If

        ' The description is passed through Desc1TruncCheck together with the item before it is
        ' stored.
        QBPOSSetVal(SalesOrderItemAdd.Desc1, Desc1TruncCheck(pDesc, pItem), False, "", Nothing, 0, True)

ByPassItemStuff:

        ' Custom fields are added to the line only when line data extensions are supported and
        ' pCFAR was supplied.
        If bQBLineDEsNotSupported = False Then
            If IsNothing(pCFAR) = False Then DEAddSub(SalesOrderItemAdd, pCFAR)
        End If

        ' The only assignment of True, reached only after both paths above finish without an
        ' error.
        SalesOrderItemAddSub = True

ByPassItemAdd:

        fnDebug("Sales Order Item Add Sub Exit " & CStr(SalesOrderItemAddSub) & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000L)
        Exit Function

' Errors are reported with Yes, No and Cancel choices. Execution then resumes at ByPassItemAdd, so
' the exit is still logged and the function returns False.
Err_Renamed:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Sales Order line Add Sub Err=" & CStr(Ern) & " " & Erd
        If MyTesting Then Stop : Exit Function : Resume
        Msg = "Unable to complete SO Line Add " & vbCrLf & Msg
        DoErrorsNoReturnStd(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        ' A retB of 2, which is the Cancel result, puts an abort notice in lblMsg.
        If retB = MsgBoxResult.Cancel Then lblMsg.Text = "Operation aborted (SOLA38)"
        pOutReason = Msg
        Resume ByPassItemAdd

    End Function

    Private Sub chkNextRefNo_CheckedChanged(sender As Object, e As EventArgs) Handles chkNextRefNo.CheckedChanged
        ' The next-number frame is visible only while the checkbox is checked.
        fraNextNumber.Visible = chkNextRefNo.Checked
    End Sub

    Private Sub cmdShowStatus_Click(sender As Object, e As EventArgs) Handles cmdShowStatus.Click
        DoShowStatus()
    End Sub

    ''' <summary>
    ''' The button caption holds the current mode. ShowStatus and ShowFiles each set the caption, so
    ''' consecutive clicks alternate between the two views.
    ''' </summary>
    Private Sub DoShowStatus()
        If cmdShowStatus.Text = "<==Show Status and hide file controls" Then
            ShowStatus()
        Else
            ShowFiles()
        End If
    End Sub

    ''' <summary>
    ''' Switches the form to the status view. It hides the file list and its related controls and
    ''' shows the status frame and the download buttons.
    ''' </summary>
    Public Sub ShowStatus()
        Dim i As Integer = 0

        On Error GoTo Err_Renamed

        cmdShowStatus.Text = "<==Show Files and hide status/download controls"
        fraStatus.Visible = True

        ' Every file-related control copies its visibility from filXLS, directly or through
        ' another control, so this single assignment decides all of them. The download buttons
        ' always take the opposite value.
        filXLS.Visible = False
        lblFilePattern.Visible = filXLS.Visible
        lblResumeRecordNo.Visible = lblFilePattern.Visible
        cmdBrowse.Visible = filXLS.Visible
        cmdRefresh.Visible = cmdBrowse.Visible
        txtPattern.Visible = filXLS.Visible
        txtResumeRecNo.Visible = filXLS.Visible
        cmdGo.Visible = filXLS.Visible

        cmdDownload.Visible = Not filXLS.Visible
        cmdAllDownloads.Visible = cmdDownload.Visible

        cmdAllDownloads.Visible = cmdDownload.Visible
        lblResumeOrder.Visible = lblResumeRecordNo.Visible
        txtResumeOrder.Visible = txtResumeRecNo.Visible
        lblResumeOrder.Visible = lblResumeRecordNo.Visible
        txtResumeOrder.Visible = txtResumeRecNo.Visible
ByPass:
        Exit Sub

Err_Renamed:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Show Status Err=" & CStr(Ern) & " " & Erd
        If MyTesting Then Stop : Resume
        fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000L)
        Resume ByPass

    End Sub

    ''' <summary>
    ''' Switches the form back to the file view. It reverses ShowStatus, hiding the status frame and
    ''' download buttons, and also re-enables the file list.
    ''' </summary>
    Public Sub ShowFiles()
        cmdShowStatus.Text = "<==Show Status and hide file controls"
        filXLS.Visible = True
        fraStatus.Visible = False
        ' filXLS is re-enabled here because the other file controls copy only its visibility, not
        ' its enabled state.
        filXLS.Enabled = True
        lblFilePattern.Visible = filXLS.Visible
        lblResumeRecordNo.Visible = lblFilePattern.Visible
        cmdBrowse.Visible = filXLS.Visible
        cmdRefresh.Visible = cmdBrowse.Visible
        txtPattern.Visible = filXLS.Visible
        txtResumeRecNo.Visible = filXLS.Visible
        cmdGo.Visible = filXLS.Visible

        cmdDownload.Visible = Not filXLS.Visible
        cmdAllDownloads.Visible = cmdDownload.Visible

        lblResumeOrder.Visible = lblResumeRecordNo.Visible
        txtResumeOrder.Visible = txtResumeRecNo.Visible
        lblResumeOrder.Visible = lblResumeRecordNo.Visible
        txtResumeOrder.Visible = txtResumeRecNo.Visible

    End Sub

End Class
