Imports System.ComponentModel
Imports System.Runtime.InteropServices
Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form
	Public optCustLFNamePhone As System.Collections.Generic.List(Of RadioButton)
	Public optCustFLNamePhone As System.Collections.Generic.List(Of RadioButton)

    ''' <summary>
    ''' The text is trimmed before the MainComplete check, so it is trimmed even during load, but it
    ''' is only rejected once loading is complete. IsNumeric is false for an emptied box, so a blank
    ''' value is also refused.
    ''' </summary>
    Private Sub txtDeleteDaysErrLog_Validate(ByRef Cancel As Boolean)
        '**This form is loaded once, and unloaded when app is closed
        '**Therefor the defaults are set at load time
        FormSettingsBase.txtDeleteDaysErrLog.Text = Trim$(FormSettingsBase.txtDeleteDaysErrLog.Text)
        If Not MainComplete Then Exit Sub

        If Not IsNumeric(FormSettingsBase.txtDeleteDaysErrLog.Text) Then
            MsgBox("Invalid value - must be numeric")
            Cancel = True
        End If
sParseExit:
    End Sub

    ''' <summary>
    ''' The digit count is enforced only when one of the two name-plus-phone options for the same
    ''' index is checked; otherwise any text is accepted.
    ''' </summary>
    Private Sub txtNamePhoneDigits_Validating(ByVal eventSender As Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs)
        ' Works on a local copy of Cancel and writes it back to eventArgs at the end, so both
        ' failure branches only need to set the local flag.
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim Indx As Short = GetCTLIndex(eventSender)
        Dim NDigitsInPhone As Short = 0
        Dim NamePhoneDigitsLow As Short = 0
        Dim NamePhoneDigitsHi As Short
        Dim Ans As String = ""
        Dim OutReason As String = ""
        Dim sPhone As String = ""
        Dim sTemp As String = ""
        Dim Reqd As String = ""
        Dim oReason As String = ""
        Dim sStr As String = ""
        Dim wb As String = ""
        Dim sTxtchanged As String = ""
        Dim sTxt As String = ""

        If Not MainComplete Then Exit Sub

        '**Do NOT complete this validation if form is being loaded

        If optCustFLNamePhone(Indx).Checked = True OrElse optCustLFNamePhone(Indx).Checked = True Then
            txtNamePhoneDigits(Indx).Text = Trim(txtNamePhoneDigits(Indx).Text)
            sTxt = txtNamePhoneDigits(Indx).Text

            ' A blank or non-numeric entry such as "abc" gets the first message; a numeric entry
            ' such as "25" or "0" passes here and is range-checked below.
            If sTxt = "" OrElse Not IsNumeric(sTxt) Then
                MyMsgBox("Phone digits must be numeric and between 1 and 20", Nothing, "", Nothing, Nothing, Nothing)
                Cancel = True
            ElseIf IsNumeric(sTxt) Then
                ' Assigning Val's Double to a Short rounds it, so "20.4" becomes 20 and passes,
                ' while "20.6" becomes 21 and is rejected.
                NDigitsInPhone = If(Math.Abs(Val(sTxt)) < 32767, Val(sTxt), 0)
                If NDigitsInPhone < 1 OrElse NDigitsInPhone > 20 Then
                    MyMsgBox("Phone digits must be between 1 and 20", Nothing, "", Nothing, Nothing, Nothing)
                    Cancel = True
                End If
            End If
        End If
        eventArgs.Cancel = Cancel
    End Sub

    ''' <summary>
    ''' For the Yahoo cart, the text after the last dot in txtPattern becomes CartFileSuffix, e.g.
    ''' "orders*.txt" gives "txt"; a pattern with no dot leaves the suffix unchanged. On Error
    ''' Resume Next lets any failing step be skipped, and filXLS is then refreshed with the pattern.
    ''' </summary>
    Public Function CheckTxtPattern() As Boolean
        On Error Resume Next
        ' A negative store index leaves before cboCart is indexed.
        If ThisStoreNdx < 0 Then Exit Function
        Debug.Print(cboCart(ThisStoreNdx).Text)
        If cboCart(ThisStoreNdx).Text = "Yahoo" Then
            sAR = Split(txtPattern.Text, ".")
            sarCnt = UBound(sAR)
            If sarCnt > 0 Then
                CartFileSuffix = sAR(sarCnt)
            End If
        End If
        Call ShowFiles()
        filXLS.Pattern = txtPattern.Text
        filXLS.Refresh()
    End Function
    ''' <summary>
    ''' The order number must be a whole number from 0 to 99999, and blank is refused. Because Text
    ''' is passed ByRef, CheckNumerics writes the cleaned value back, so "1,234" becomes "1234" in
    ''' the box.
    ''' </summary>
    Private Sub txtOrderNoField_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles _
        txtOrderNoField.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        txtOrderNoField.Text = Trim(txtOrderNoField.Text)
        Dim Msg As String = ""
        If Not CheckNumerics(txtOrderNoField.Text, 0, 99999, False, , , Msg) Then
            MsgBox(Msg)
            lblMsg.Text = Msg
            Cancel = True
        End If
        eventArgs.Cancel = Cancel
    End Sub

    ''' <summary>
    ''' Returns False on every rejection and True only on reaching the end. The reason text is set
    ''' only when the caller passes a non-Nothing pOutReason.
    ''' </summary>
    Public Function CheckNumerics(ByRef pS As String, Optional ByRef pLow As Integer = 0, Optional ByRef pHi As Integer = 99999, Optional ByRef pBlankOK As Boolean = False, Optional ByRef pDecimalOk As Boolean = False, Optional ByRef pFixVal As Boolean = True, Optional ByRef pOutReason As String = Nothing) As Boolean
        On Error GoTo CheckNumericsErr
        If Not IsNothing(pOutReason) Then pOutReason = ""
        ' Empty input returns pBlankOK directly and skips all other checks.
        If pS = "" Then
            If Not pBlankOK Then If Not IsNothing(pOutReason) Then pOutReason = "Is Blank"
            Return pBlankOK
        End If
        ' With pFixVal, commas and dollar signs are stripped and the cleaned text flows back
        ' through ByRef, e.g. "$1,200" becomes "1200".
        If pFixVal Then pS = Trim(Replace(Replace(pS, ",", ""), "$", ""))
        If Not IsNumeric(pS) Then
            If Not IsNothing(pOutReason) Then pOutReason = "Not numeric"
            Exit Function
        End If
        Dim nn As Integer
        Dim FVal As Double
        If pDecimalOk Then
            FVal = Val(pS)
        Else
            ' Assigning to an Integer rounds the value, so "12.7" is range-checked as 13 when
            ' decimals are not allowed.
            nn = Val(pS) ' even if the string has a decimal and thes no decinal allowed
            FVal = nn
        End If
        ' A pHi of 0 turns the range test off completely, so with pLow 5 and pHi 0 the value 1
        ' still passes.
        If (FVal < pLow Or FVal > pHi) And pHi <> 0 Then
            If Not IsNothing(pOutReason) Then pOutReason = "Out of valid Range"
            Exit Function
        End If

        Return True

        '********* Error Handling *********
CheckNumericsErr:
        ' With MyTesting set, execution stops and retries the failing line. Otherwise the error is
        ' reported through DoErrorsNoReturn, and the function returns False because its result was
        ' never set.
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Check Numerics Err=" & Ern & " " & Erd
        OnErrorGotoLabel = ""
        If MyTesting Then
            Stop
            Resume 'for now tracing errors
        End If
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        '********* End of Error Handling *********
    End Function

    ''' <summary>
    ''' Opens the not-found dialog with the current Item and Desc. The Ndx = Ndx lines exist only as
    ''' places to stop in the debugger.
    ''' </summary>
    Private Sub TestNotFound()
        Dim Ndx As Integer
        Dim x As String = ""
        Dim y As String = ""
        Dim w As String = ""
        Dim v As String = ""
        Dim u As String = ""
        Dim t As String = ""
        Dim ssss As String = ""
        Dim sssss As String = ""
        Ndx = Ndx 'set breakpoint
        Dim z, zz, ss, sss As String
        If Not frmNotFoundDialog.Logical_Form_Load(Item, Desc, z, zz, ss, sss) Then Ndx = Ndx
        frmNotFoundDialog.ShowDialog()
    End Sub
    Public Sub mnuRegister_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRegister.Click
        frmRegister.ShowDialog()
    End Sub
    ''' <summary>
    ''' Passes the control's index to DoTxtPW; this handler never changes eventArgs.Cancel.
    ''' </summary>
    Private Sub txtPW_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs)
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim Indx As Short = GetCTLIndex(eventSender)
        DoTxtPW(Indx)
    End Sub


    '**************************************

    Function WhichOrderType()
        ' The return value is always an empty string. The chosen document type is left in the
        ' shared DoingTrns, DoingTrnsNdx and DoingTrnsFormChar, which are cleared first.
        WhichOrderType = ""
        DoingTrns = ""
        DoingTrnsFormChar = ""

        ' Only the sales receipt (1, "r") and sales order (2, "s") options set values. The other
        ' two leave DoingTrns and DoingTrnsFormChar empty, and DoingTrnsNdx keeps its previous
        ' value.
        If optTempSalesReceiptIfPaid.Checked Then
        ElseIf optTempSalesReceipt.Checked Then
            DoingTrnsNdx = 1
            DoingTrns = "SalesReceipt"
            DoingTrnsFormChar = "r"
        ElseIf optTempSalesOrder.Checked Then
            DoingTrnsNdx = 2
            DoingTrns = "SalesOrder"
            DoingTrnsFormChar = "s"
        ElseIf optTempEstimate.Checked Then
        End If
EndOfFunction:
    End Function

    ''' <summary>
    ''' Pth is joined directly to each name, so it must end with a path separator. Resume Next lets
    ''' files that do not exist be skipped.
    ''' </summary>
    Public Function DeleteYahooFiles()
        On Error Resume Next
        Kill(Pth & "orders.txt")
        Kill(Pth & "Products.txt")
        Kill(Pth & "Options.txt")
        Kill(Pth & "Items.txt")
        Kill(Pth & "IDtoXID.txt")
        Kill(Pth & "CustomFields.txt")
        Kill(Pth & "PaymentMethods.txt")
        Kill(Pth & "Products.txt")
        Kill(Pth & "ShippingMethods.txt")
    End Function
    ''' <summary>
    ''' Dispatches on the cart type of the current store and returns True only through the normal
    ''' exit. Early exits, cancellations and the error handler all return False.
    ''' </summary>
    Public Function DoMergeDownloadedFiles(Optional ByRef pPattern As String = "",
                Optional ByRef pFn As String = "",
                Optional ByRef pPath As String = "",
                Optional ByRef pOutReason As String = "") As Boolean
        Dim sCopy As String = ""
        Dim NewFn As String = ""
        Dim NewFnV As String = ""
        Dim sTmp As String
        Dim sNewSheet As String = ""
        Dim PotentialOrders As String = ""
        Dim UseSfx As String
        Dim Path As String = ""
        Dim DoMergeDownloadedFilesRet As Boolean = False
        ' The result starts as False, so every Exit Function and jump to the plain exit label
        ' reports failure.
        DoMergeDownloadedFiles = DoMergeDownloadedFilesRet
        Cursor.Current = Cursors.WaitCursor
        Call fnDebug("cmd Merge Downloaded files entered " & pPattern & "," & pFn & " -- " & pPath & " -- " & Pth, 5, False, True, True, False, False, 100000, 10000000)
        ' The handler is installed after the debug log call, so a failure inside fnDebug is not
        ' routed to it.
        On Error GoTo DoMergeDownloadedFilesErr

        pOutReason = ""
        WhereAT = "Yahoo Do Merge entry "
        Dim p As String
        ' Directory and pattern fall back to Pth and txtPattern when the caller passes empty
        ' strings.
        p = Pth
        If pPath <> "" Then p = pPath

        Dim pp As String
        pp = txtPattern.Text
        If Len(pPattern) > 0 Then pp = pPattern

        Dim ccNdx As Integer
        Dim ExtNdx As Integer
        Dim WillContinue As Boolean
        Dim Ndx As Integer
        Dim Iso As Integer
        ' The cart type is read from FormStores' combo for ThisStoreNdx, not from this form's
        ' cboCart list.
        If FormStores.cboCart(ThisStoreNdx).Text = "AmericartNotUsed" Then
            lblMsg.Text = "Merging " & FormStores.cboCart(ThisStoreNdx).Text & " files"
            CloseEnd()

            If Len(FileToImport) > 0 Then
                ' Exits with False only when PreDoIt fails and retB is Cancel; otherwise execution
                ' falls through to the normal True exit.
                If Not PreDoIt(FileToImport, "") Then
                    If retB = vbCancel Then
                        Exit Function
                    End If
                End If
            End If


        ElseIf FormStores.cboCart(ThisStoreNdx).Text = "EIS{ODBC}" Then 'EISWinType
            ' Nothing happens in this branch unless DoingParseSecond is set. The mapping file is
            ' named from ProdPath plus the cart text plus ".map".
            If DoingParseSecond Then
                Call MappingHouseKeeper(OSCommon.ProdPath & FormStores.cboCart(ThisStoreNdx).Text & ".map", False, "")
                ' An explicit file name is processed alone; otherwise every selected filXLS entry
                ' is processed. If none is selected, the user is told and the function returns
                ' False before DoTheFile runs; so does a file that fails to parse.
                If Len(pFn) > 0 Then
                    If Not DoEISstuff(pFn, FileToImport) Then Exit Function
                Else
                    WillContinue = False
                    For Iso = 0 To filXLS.Items.Count - 1
                        If filXLS.GetSelected(Iso) Then
                            WillContinue = True
                            If Not DoEISstuff(filXLS.Path & "\" & filXLS.Items(Iso), FileToImport) Then Exit Function
                        End If
                    Next
                    If Not WillContinue Then
                        MyMsgBox("No file selected", Nothing, "", Nothing, Nothing, Nothing)
                        filXLS.Focus()
                        Exit Function
                    End If
                End If
                lblMsg.Text = "Done"
                Call DoTheFile(FileToImport, "")
            End If

        ElseIf FormStores.cboCart(ThisStoreNdx).Text = "Yahoo" Then
            lblMsg.Text = "Merging Yahoo files"

            ' Takes the suffix from the last dot-separated part of the pattern, e.g. "orders*.txt"
            ' gives "txt".
            sAR = Split(pp, ".")
            Ndx = UBound(sAR)
            If Ndx > 0 Then
                CartFileSuffix = sAR(Ndx)
            End If

            CartFilePrefix = ""
            ' The file-name table is filled only while CfnNdx is 0. Afterwards CfnNdx stays at 5,
            ' so later calls reuse the same five names.
            If CfnNdx = 0 Then '** only used for Yahoo for most part
                Ndx = 0
                CartFileNamesAR(Ndx) = "orders"
                Ndx = Ndx + 1
                CartFileNamesAR(Ndx) = "items"
                Ndx = Ndx + 1
                CartFileNamesAR(Ndx) = "options"
                Ndx = Ndx + 1 '
                CartFileNamesAR(Ndx) = "CustomFields"
                Ndx = Ndx + 1
                CartFileNamesAR(Ndx) = "Products"
                Ndx = Ndx + 1
                CfnNdx = Ndx
            End If

            '** set the directory path to find files to be merged
            filFind.Path = p
            filFind.Pattern = "orders*.txt" '**start with the orders - unique file

            Ndx = filFind.Items.Count
            ' With no orders file present, an error is shown, retB is set to Cancel and the
            ' function returns False.
            If Ndx = 0 Then
                Msg = "Required orders file not found for " & FormStores.cboCart(ThisStoreNdx).Text & " " & cboStoreCurrent.Text
                DoErrorsNoReturn(Msg, "ERROR" & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                retB = MsgBoxResult.Cancel
                GoTo DoMergeDownloadedFilesExit
            End If

            '**Concatenate sales file name with rows files
            '** Find highest file ending number
            '** if there is only One
            PotentialOrders = filFind.Items(0).ToString
            sAR = Split(PotentialOrders, ".")
            sarCnt = UBound(sAR)
            If sarCnt = 1 Then 'orders-1.ndx
                Ndx = InStr(PotentialOrders, "-")
                If Ndx > 0 Then
                    UseSfx = Mid(sAR(0), Ndx)
                End If
            End If

            '**Concatenate sales file name with Customer Fields files
            For ccNdx = 0 To CfnNdx - 1
                sTmp = CartFileNamesAR(ccNdx)
                ' Builds each companion name from the same suffix, e.g. "items" + "-1" + "." +
                ' "txt" gives "items-1.txt".
                PotentialOrders = sTmp & UseSfx & "." & CartFileSuffix
                ' A missing file is reported. Cancel exits with False, while Yes or No continues,
                ' and any copy failure that follows goes to the error handler.
                If Not My.Computer.FileSystem.FileExists(p & PotentialOrders) Then
                    Msg = "Required " & FormStores.cboCart(ThisStoreNdx).Text & " file missing " & p & PotentialOrders
                    DoErrorsNoReturnCancelStop(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, False, Nothing)
                    If retB = vbCancel Then
                        lblMsg.Text = "Operation Canceled (DMDF10509)"
                        Exit Function
                    End If
                End If
                ' Any earlier copy is deleted first so an old file cannot be left behind when no
                ' new copy is made.
                NewFn = p & "AaaTeX" & sTmp & ".csv"
                If My.Computer.FileSystem.FileExists(NewFn) Then
                    Kill(NewFn)
                End If
                ' Copies are made only for a "txt" suffix, with overwrite on. For any other
                ' suffix, no copy is made and CartFilePrefix stays empty.
                If LCase(CartFileSuffix) = "txt" Then
                    CartFilePrefix = "AaaTeX"
                    NewFn = CartFilePrefix & sTmp & ".csv"
                    SysFileObj.CopyFile(p & PotentialOrders, p & NewFn, True)
                Else
                End If
sNextCartFileName:
            Next ccNdx
            ' An empty suffix defaults to "csv" after the loop, which also affects the filXLS
            ' pattern set later.
            If CartFileSuffix = "" Then CartFileSuffix = "csv"

            ' The merge receives the caller's pPath rather than the defaulted p; if it fails, the
            ' function returns False.
            If Not YahooMergeM.YahooMergeMain(pPath, pOutReason) Then GoTo DoMergeDownloadedFilesExit

            '*****************
            '** File(s) should be merged at this point
            '*****************

            ExcelStuffM.closeSS()

            '** Get just the path, again now 
            For Ndx = Len(FileToImport) To 1 Step -1
                ' Scans backward for the last backslash, so "C:\d\out.csv" gives "C:\d\". A name
                ' with no backslash leaves Ndx at 0 and an empty directory.
                If Mid(FileToImport, Ndx, 1) = "\" Then Exit For
            Next
            NewFn = Strings.Left(FileToImport, Ndx)

            '*****************
            lblMsg.Text = "Merge complete - now importing"
            '*****************

            '** set path for the ADO Connect
            '** set the filename as much as possible (may be asterisks)
            sAR = Split(FileToImport, "\")
            ' The list pattern is the first dot part plus CartFileSuffix, e.g. "a.b.csv" gives
            ' "a.csv". sCopy takes the part before the extension, "b".
            Ndx = UBound(sAR)
            If Ndx > 0 Then
                sAR = Split(sAR(Ndx), ".")
                ExtNdx = UBound(sAR)   '**subscript of the ending extention of filename
                If ExtNdx > 0 Then
                    sCopy = sAR(ExtNdx - 1)
                    filXLS.Path = NewFn  ' this further limits the list displayed
                    filXLS.Pattern = sAR(0) & "." & CartFileSuffix
                End If
            End If

            '*****************
            '** Do the file
            '*****************
            If Len(FileToImport) > 0 Then
                ' As in the first branch, retB is tested here only when PreDoIt returns False.
                If Not PreDoIt(FileToImport, "") Then
                    If retB = vbCancel Then
                        Exit Function
                    End If
                End If
            End If
        End If

' Only this path refreshes the form, restores the default cursor and sets the result to True.
DoMergeDownloadedFilesNormalExit:
        Call Refresh()
        Cursor.Current = Cursors.Default
        DoMergeDownloadedFilesRet = True

DoMergeDownloadedFilesExit:
        Return DoMergeDownloadedFilesRet
' WhereAT is added to the message to show which stage failed. After reporting, the function ends
' with the False set at entry.
DoMergeDownloadedFilesErr:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Merge Dowloaded Files Err=" & Ern & " " & Erd & " " & WhereAT
        OnErrorGotoLabel = ""
        If MyTesting Then
            Stop
            Resume 'for now tracing errors
        End If

        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    End Function
End Class
