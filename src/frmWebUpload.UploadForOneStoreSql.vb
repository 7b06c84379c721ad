' Runs the configured upload SQL for one changed item and holds the form's button handlers.
' DoUploadFor1StoresSQL flattens the upload command, splits it on semicolons and runs the
' statements in order. A SELECT resolves the item's product ID and caches it in ItemChangedDBIDAR.
' An UPDATE has its placeholders filled from the passed quantity strings and is run through
' DoCommonSQLExecUpLoad, with the result counted in TheCountsAR. SetCtls locks or unlocks the
' buttons around long work, and the Save, Close and Return handlers save settings and/or hide the
' form.
Imports ADODB

Partial Public Class frmWebUpload
    Inherits System.Windows.Forms.Form

    Private Function DoUploadFor1StoresSQL(ByRef pItemChangedPtr As Integer, ByRef QtyToUpdateStr As String, ByRef QtyAvailStr As String, ByRef QtyOnPOStr As String, ByRef QtyOnSOStr As String, ByRef QtyOHStr As String, Optional ByRef pOutReason As String = Nothing) As Object
        Dim Rtn As String
        Dim i As Integer
        Dim lb As Integer
        Dim RS As ADODB.Recordset
        Dim ItemNameForDB As String

        On Error GoTo ErrorHandler
        DoUploadFor1StoresSQL = False
        SQLString = "UPDATE %dbtabnameinventory% SET %dbnameqtyoh% = %qtyoh% WHERE %dbnameproductid% = %productid% ; "
        ' The command is fetched once through GetUploadCmd and kept in TheUpdateCmd, so later
        ' calls reuse the cached text.
        If TheUpdateCmd = "" Then
            TheUpdateCmd = GetUploadCmd()
        End If

        ' Line breaks and tabs become spaces, so a keyword followed by a newline still matches the
        ' "SELECT " and "UPDATE " prefix tests; for example "UPDATE" & vbCrLf & "inv" becomes
        ' "UPDATE  inv".
        SQLString = Replace(Replace(Replace(Replace(TheUpdateCmd, vbCrLf, " "), vbCr, " "), vbLf, " "), vbTab, " ")

        Dim KeepSQLString As String
        KeepSQLString = SQLString
        ' For "SELECT ...; UPDATE ...;" the split gives three elements: the select pointer ends at
        ' 0, the update pointer at 1, and the empty third element matches neither keyword.
        UpLoadSQLAR = Split(SQLString, ";")
        ' -3 marks "not found"; after the scan each pointer holds the index of the last matching
        ' statement.
        UpLoadSelectPtr = -3
        UpLoadUpdatePtr = -3
        UploadSelectCnt = 0
        UploadUpdateCnt = 0
        Dim TheUpdateSQLNum As String
        Dim sql As String
        Dim sqlcnt As Short
        sqlcnt = 0
        For sqlcnt = 0 To UBound(UpLoadSQLAR)
            UpLoadSQLAR(sqlcnt) = Trim(UpLoadSQLAR(sqlcnt))
            If UCase(Strings.Left(UpLoadSQLAR(sqlcnt), 7)) = "SELECT " Then
                UpLoadSelectPtr = sqlcnt
                UploadSelectCnt += 1
            Else
                If UCase(Strings.Left(UpLoadSQLAR(sqlcnt), 7)) = "UPDATE " Then
                    UpLoadUpdatePtr = sqlcnt
                    UploadUpdateCnt += 1
                End If
            End If
        Next

        ' Without any UPDATE statement, nothing runs and the function returns False after the
        ' error dialog.
        If UpLoadUpdatePtr < 0 Then
            Msg = "Update sql/cmd missing " & vbCrLf & SQLString
            DoErrorsNoReturn(Msg, "ERROR" & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Else
            TheUpdateSQLNum = ""
            i = UBound(UpLoadSQLAR)
            If i < 0 Then
                lblMsg.Text = "No SQL count "
                DoErrorsNoReturn(lblMsg.Text, "ERROR" & vbTab & lblMsg.Text, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            Else
                For sqlcnt = 0 To UBound(UpLoadSQLAR)
                    ' The first word of each statement, in upper case, decides how it is handled;
                    ' a statement with no space uses its whole text, so "select id from p" gives
                    ' "SELECT".
                    i = InStr(UpLoadSQLAR(sqlcnt), " ")
                    If i = 0 Then
                        i = Len(UpLoadSQLAR(sqlcnt)) + 1
                    End If
                    TheUpdateSQLNum = UCase(Trim(Strings.Left(UpLoadSQLAR(sqlcnt), i - 1)))
                    If MyTesting Then i = i


                    RS = Nothing
                    Dim SQLFieldnamez As String
                    SQLFieldnamez = UpLoadSQLAR(sqlcnt)
                    If TheUpdateSQLNum = "UPDATE" Then
                        i = i
                    Else
                        i = i
                    End If
                    Dim TxtForDB As String
                    TxtForDB = ItemChangedDBIDAR(pItemChangedPtr)
                    fnDebug("Do Up Load, Getting Product ID, Item Changed DB ID AR=" & ItemChangedDBIDAR(pItemChangedPtr) & ", Item Changed Ptr=" & pItemChangedPtr & ", Item=" & TheItemName, 5, False, True, True, False, False, 100000, 10000000)
                    ' An empty entry means the product ID for this changed item is not yet known;
                    ' a filled entry skips the lookup on later statements and later calls.
                    If ItemChangedDBIDAR(pItemChangedPtr) = "" Then

                        If UpLoadSelectPtr < 0 Then
                            Msg = "SELECT sql missing to find productid from name " & vbCrLf & SQLString
                            fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)
                            ' With no SELECT configured, the item name itself is used and cached
                            ' as the product ID.
                            TheDBProductID = TheItemName
                            If MyTesting Then i = i

                            ItemChangedDBIDAR(pItemChangedPtr) = TheDBProductID
                        Else
                            If TheUpdateSQLNum = "SELECT" Then
                                ItemNameForDB = DBToReplace(TheItemName, "")
                                ' retB is cleared so the check below sees only what the lookup
                                ' set.
                                retB = 0
                                TheDBProductID = GetProductIDFromProdTab(ItemNameForDB, RS, UpLoadSQLAR(sqlcnt))
                                If LCase(TheDBProductID) = "false" Then
                                    Msg = "Do Upload - Bad Return from Get Product ID From Prod tab " & TheDBProductID & " from item " & TheItemName
                                    fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)
                                    fnDebug(TheUpdateSQLNum, 5, False, True, True, False, False, 100000, 10000000)
                                End If
                                fnDebug("Do Up Load, Item Changed DB ID AR was nil now The DB Product ID=" & TheDBProductID & ", Item=" & TheItemName, 5, False, True, True, False, False, 100000, 10000000)
                                If TheDBProductID = "" Then
                                    If retB = 2 Then
                                        fnDebug("Do Upload retb = vbcancel, returning not id vbcancel ", 5, False, True, True, False, False, 100000, 10000000)
                                    End If
                                End If
                                ' The lookup result is cached even when it is empty or "false". It
                                ' is also copied to ItemXDBProdIDAR when ThisItemNdx points at a
                                ' valid item.
                                ItemChangedDBIDAR(pItemChangedPtr) = TheDBProductID
                                If ThisItemNdx > -1 Then
                                    ItemXDBProdIDAR(ThisItemNdx) = TheDBProductID
                                End If
                            End If
                        End If
                    Else
                        fnDebug("Do Up Load, Item Changed DB ID AR=" & ItemChangedDBIDAR(pItemChangedPtr) & ", Item Changed Ptr=" & pItemChangedPtr & ", Item=" & TheItemName, 5, False, True, True, False, False, 100000, 10000000)

                        ' This runs only when the ID was already known. When the price string
                        ' evaluates to 0, the price column is removed from the statement.
                        lb = InStr(LCase(SQLFieldnamez), "%dbnameprice%")
                        If Val(UsePriceStr) = 0 And lb > 0 Then
                            ' Runs of spaces are collapsed so the statement splits into single
                            ' tokens; five spaces become two after the first replace, then one.
                            Rtn = Replace(Replace(Replace(SQLFieldnamez, "    ", " "), "   ", " "), "  ", " ")
                            sAR = Split(Rtn, " ")
                            sarCnt = UBound(sAR)
                            For i = 1 To sarCnt
                                ' The price token and the two tokens after it are blanked, along
                                ' with a standalone comma before it. For example ", %dbnameprice%
                                ' = x WHERE" keeps only "WHERE" plus spaces.
                                If sAR(i) = "%dbnameprice%" Then
                                    sAR(i) = ""
                                    sAR(i + 1) = ""
                                    sAR(i + 2) = ""
                                    If UCase(sAR(i - 1)) = "," Then
                                        sAR(i - 1) = ""
                                    End If
                                    SQLFieldnamez = Join(sAR, " ")
                                    Exit For
                                End If
                            Next
                        End If

                    End If
                    ' The ID is re-read from the cache after each statement. If it is still blank
                    ' while a SELECT exists, each statement adds one failure to TheCountsAR(25),
                    ' and an UPDATE ends the loop.
                    TheDBProductID = ItemChangedDBIDAR(pItemChangedPtr)
                    If TheDBProductID = "" And UpLoadSelectPtr > -1 Then
                        TheCountsAR(25) += 1

                        Msg = "Unable to find the product id for item in itemchanged ar " & TheItemName
                        If optUpLoadAllItems.Checked Then
                            If UpLoadSelectPtr > -1 Then
                                WriteErr("WARNING" & vbTab & vbTab & Msg, False)
                            End If
                        Else
                            If UpLoadSelectPtr > -1 Then
                                WriteErr("WARNING" & vbTab & vbTab & Msg, False)
                            End If
                        End If
                        If TheUpdateSQLNum = "UPDATE" Then
                            Exit For
                        End If
                    End If
                    lblMsg.Text = "Uploading Item info for " & TheItemName & " done=" & Format(pItemChangedPtr, "#,###,##0") & " to go=" & Format(pItemChangedPtr - ItemChangedNdx, "#,###,##0") & " Request Blocks Sent=" & Format(TheCountsAR(27), "#,##0") & ", Items Sent=" & Format(TheCountsAR(28), "#,##0") & " succeeded=" & Format(TheCountsAR(26), "#,##0") & " failed=" & Format(TheCountsAR(25), "#,##0")

                    frmMain.lblMsg.Text = lblMsg.Text
                    lblMsg.Refresh()
                    frmMain.lblMsg.Refresh()
                    ' The loop reaches this block only for UPDATE statements. An Exit For here or
                    ' above still falls through to the True result after the loop.
                    If TheUpdateSQLNum = "UPDATE" Then
                        If TheDBProductID = "" Then
                            fnDebug("Doing Upload - The DB Product Id was blank item=" & TheItemName, 5, False, True, True, False, False, 100000, 10000000)
                            Exit For
                        End If
                        ' Replace is case-sensitive here, so placeholders must appear in the
                        ' command exactly as written. The product ID and item name pass through
                        ' DBToReplace before they are inserted.
                        sql = Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(SQLFieldnamez, "%dbtabnameinventory%", DBTabNameInventory), "%dbnameqtyoh%", DBNameQtyOH),
                            "%qtyoh%", QtyToUpdateStr), "%dbnameprice%", DBNamePrice), "%dbnameqtyonpo%", DBNameQtyOnPO), "%qtyonpo%", QtyOnPOStr, 1),
                            "%dbnameqtyonso%", DBNameQtyOnSO), "%qtyonso%", QtyOnSOStr, 1),
                            "%dbnameproductid%", DBNameProductID), "%productid%", DBToReplace(TheDBProductID, "")),
                            "%productcode%", DBToReplace(TheItemName, "")), "%itemname%", DBToReplace(TheItemName, "")), "%CurrDate%", CurrDateYYYYMMYY)

                        ' DoEvents lets a Stop click set bStop. The flag is cleared and retB is
                        ' set to vbCancel so the caller sees a cancel, and the function returns
                        ' False.
                        Application.DoEvents()
                        If bStop Then
                            bStop = False
                            retB = vbCancel
                            lblMsg.Text = "Stoppped (FwUP00406)"
                            Return False
                        End If
                        Dim LogMsg As String
                        LogMsg = "INFO" & vbTab & vbTab & "Database Update Item=" & TheItemName & ", Id=" & TheDBProductID & ", SLQ=" & sql & vbTab & vbTab & "QtyOnHand=" & QtyOHStr & ", OnSO=" & QtyOnSOStr & ", OnPO=" & QtyOnPOStr & ", Avail=" & QtyAvailStr

                        WhereAT = "DoU, b4 SQL"
                        Dim op As Recordset = Nothing
                        ' A failed execution is logged and jumps to GetOut, so the result stays
                        ' False.
                        If Not DoCommonSQLExecUpLoad(sql, op, TheItemName) Then
                            WriteLog("Failure on " & LogMsg, True, "", "", "", "", "", "")
                            GoTo GetOut
                        End If
                        WriteLog(LogMsg, True, "", "", "", "", "", "")

                        WhereAT = "DoU, after SQL"

                        ' Anything other than exactly one affected row counts as a failure in
                        ' TheCountsAR(25); a single row counts in TheCountsAR(24).
                        If iAffectedRows <> 1 Then
                            TheCountsAR(25) += 1
                            ' The user is only told when chkRowsAffected is checked. In upload-all
                            ' mode a warning is logged; otherwise a dialog appears, and No or
                            ' Cancel returns False.
                            If frmMain.chkRowsAffected.Checked Then
                                Msg = "Update may have failed - Rows affected=" & iAffectedRows & ", should be 1 on item=" & Item & " " & TheItemName
                                If optUpLoadAllItems.Checked Then
                                    WriteLog("WARNING" & vbTab & vbTab & vbTab & Msg, True, "", "", "", "", "", "")
                                Else
                                    DoErrorsNoReturnCancelStop(Msg, "WARNING", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

                                    If retB = vbCancel Then
                                        lblMsg.Text = "Canceled (fUp00407)"
                                        frmMain.lblMsg.Text = lblMsg.Text
                                    End If
                                    iAffectedRows = 0
                                    If retB = vbNo Or retB = vbCancel Then
                                        Return False
                                    End If
                                End If
                            End If
                        Else
                            TheCountsAR(24) += 1
                        End If
                    End If
                    ' The count is reset after each statement so a stale value is not judged with
                    ' the next UPDATE.
                    iAffectedRows = 0
                Next
                ' True is set only after the statement loop ends, whether it ran to the end or
                ' left early through Exit For.
                DoUploadFor1StoresSQL = True
            End If
        End If


GetOut:
        fnDebug("Do Upload For 1 stores SQL exit " & DoUploadFor1StoresSQL & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000)

        Exit Function

' In testing mode the failing statement is retried after Stop. Otherwise the dialog is shown and
' control resumes at GetOut with the result False.
ErrorHandler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Upload For All Stores SQL exit  Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

        Resume GetOut
    End Function

    ''' <summary>
    ''' Passing False disables the four buttons and shows the wait cursor during work; passing True
    ''' restores both.
    ''' </summary>
    Private Sub SetCtls(ByVal pTF As Boolean)
        cmdUpload.Enabled = pTF
        cmdClose.Enabled = pTF
        cmdSave.Enabled = pTF
        cmdReturn.Enabled = pTF
        If pTF Then
            Cursor.Current = Cursors.Default
        Else
            Cursor.Current = Cursors.WaitCursor
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' The settings are marked as changed before SaveSettings is called.
        iniChanged = True
        SaveSettings(Nothing, "")
        lblMsg.Text = "Settings Saved "
    End Sub

    ''' <summary>
    ''' Settings are saved before the form is hidden rather than closed, so the form instance and
    ''' its values remain.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click

        iniChanged = True
        SaveSettings(Nothing, "")
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Hides the form without saving settings, unlike Close.
    ''' </summary>
    Private Sub cmdReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReturn.Click
        Me.Hide()
    End Sub

End Class
