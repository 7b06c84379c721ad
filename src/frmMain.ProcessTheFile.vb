Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when PreDoIt succeeds. The Yahoo tar path, any cancel and any failed step
    ''' all return False.
    ''' </summary>
    Private Function ProcessTheFile(pFFn As String, Optional ByRef pOutReason As String = "") As Boolean
        Dim retV As Boolean = False
        Dim i As Short = 0
        Dim s As Short = 0
        Dim n As Short = 0
        Dim gCnt As Short = 0
        Dim ff As String

        On Error GoTo UnexpectedError
        pOutReason = ""
        retB = 0
        TheFFN = pFFn  'full file and path
        OrigFFn = pFFn
        fType = ""
        TheFnNoExt = ""
        fnDebug("Process The File " & pFFn, 5, False, True, True, False, False, 100000, 10000000L)
        ' Blanking the last element before Join leaves the folder with its trailing backslash, so
        ' "C:\in\orders.xml" gives TheFN "orders.xml" and ThePath "C:\in\". With no backslash,
        ' TheFN is the whole name and ThePath is empty.
        sAR = Strings.Split(pFFn, "\")
        i = UBound(sAR)
        If i >= 0 Then
            TheFN = sAR(i)  'file only
            sAR(i) = ""
            ThePath = Join(sAR, "\") 'if there were more ppaths, concat them back together
        End If
        ' The type is the last dot-separated part, lowercased, but the name without extension is
        ' only the first part, so "a.b.xml" gives fType "xml" and TheFnNoExt "a". A name with no
        ' dot leaves both empty.
        sAR = Strings.Split(TheFN, ".")
        i = UBound(sAR)
        If i < 1 Then
        Else
            If i > 0 Then
                fType = LCase(sAR(i))
            End If
            TheFnNoExt = sAR(0)
        End If
        OrigFtype = fType
        TheFtype = fType
        ' The tracking arrays restart at index 0 with slots 0 to 100. The ChannelAdvisors profile
        ' also gets request arrays.
        OrderIDSyncNdx = 0
        ReDim OrderIDSyncAR(OrderIDSyncNdx + 100)
        ReDim OrderIDSyncTxnIDAR(OrderIDSyncNdx + 100)
        ReDim OrderIDSyncEditSequenceAR(OrderIDSyncNdx + 100)
        If CartProfile = "ChannelAdvisors" Then
            ReDim OrderSyncXMLHTTPobjAR(OrderIDSyncNdx + 100)
            ReDim OrderSyncRequestsAR(OrderIDSyncNdx + 100)
        End If

        OrderIDNdx = 0
        ReDim OrderIDAR(OrderIDNdx + 100)
        ReDim OrderIDImportedAR(OrderIDNdx + 100)
        ReDim OrderIDTxnIDAR(OrderIDNdx + 100)
        ' The archive name is read relative to Pth unless it contains a backslash, in which case
        ' it is used as typed. A missing archive only raises a warning here.
        If chkArchiveOrders.Checked Then
            ff = Pth
            If InStr(txtArchiveFN.Text, "\") > 0 Then
                ff = ""
            End If
            If My.Computer.FileSystem.FileExists(ff & txtArchiveFN.Text) = False Then
                Msg = "Archive (" & ff & txtArchiveFN.Text & ") not found "
                DoErrorsNoReturn(Msg, "WARNING" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", 4, 7, False, False, True, 1, True, Nothing)
            End If
        End If
        ' -2 means no match yet. A preset CartProfile is looked up case-insensitively among the
        ' store's combo items; otherwise the selected index is used. If nothing is found, the
        ' profile comes from the combo text cut at the first "{", so "CustomCart{File2Merge}"
        ' becomes "CustomCart".
        ThisCartNdx = -2
        If Strings.Len(CartProfile) > 0 Then
            For s = 0 To cboCart.Item(ThisStoreNdx).Items.Count - 1
                If UCase(CartProfile) = UCase(cboCart.Item(ThisStoreNdx).Items(s).ToString) Then
                    ThisCartNdx = s
                    Exit For
                End If
            Next s
        Else
            ThisCartNdx = cboCart.Item(ThisStoreNdx).SelectedIndex
        End If
        If ThisCartNdx < 0 Then
            CartProfile = cboCart.Item(ThisStoreNdx).Text
            s = Strings.InStr(CartProfile, "{")
            If s > 0 Then
                CartProfile = Strings.Left(CartProfile, s - 1)
            End If
        End If
        ' Until MainComplete is set, nothing is processed and the function returns False.
        If MainComplete = False Then
            GoTo L1
        End If

        If cboCart.Item(ThisStoreNdx).Text = "CustomCart{File2Merge}" AndAlso fType = "txt" Then
            Dim selected As Boolean = False
            Dim thisPth As String
            Dim thisFN As String
            Dim resFFn As String
            Dim mergedFFn As String

            ' When several items are selected, the last one wins. The folder always ends with a
            ' backslash before the name is appended.
            For s = 0 To filXLS.Items.Count - 1
                If filXLS.GetSelected(s) Then
                    selected = True
                    thisFN = filXLS.Items(s)
                    thisPth = filXLS.Path
                    If Strings.Right(thisPth, 1) <> "\" Then thisPth += "\"
                    resFFn = thisPth & thisFN  'default the Response File to the Order file
                End If
            Next
            If selected = False Then
                MyMsgBox("No file selected", Nothing, "", Nothing, Nothing, Nothing)
                filXLS.Focus()
                SetCtls(True)
                GoTo L1
            End If
            fnDebug("DTF, File 2 Merge " & resFFn, 5, False, True, True, False, False, 100000, 10000000L)
            ' The merged file replaces pFFn, so the XML, Yahoo and PreDoIt steps below work on it.
            If MergeOrder2(thisPth, thisFN, mergedFFn) = False Then GoTo L1
            pFFn = mergedFFn
            FileToImport = mergedFFn
        End If

        ' TheFFN is split again after XML2File, so TheFN, ThePath and the type all reflect
        ' whatever TheFFN holds once the conversion returns.
        If fType = "xml" Then
            Dim tdtFFN As String
            tdtFFN = ThePath & TheFnNoExt & ".tdt"
            lblMsg.Text = "Processing XML " & TheFFN
            If XML2File(ThePath, TheFnNoExt, TheFFN, "", True, True) = False Then GoTo L1
            lblMsg.Text = "XML converted to tdt " & TheFFN
            sAR = Strings.Split(TheFFN, "\")
            i = UBound(sAR)
            If i >= 0 Then
                TheFN = sAR(i)  'file only
                sAR(i) = ""
                ThePath = Join(sAR, "\") 'if there were more ppaths, concat them back together
            End If
            sAR = Strings.Split(TheFN, ".")
            i = UBound(sAR)
            If i < 1 Then
            Else
                If i > 0 Then
                    fType = LCase(sAR(i))
                End If
                TheFnNoExt = sAR(0)
            End If
            OrigFtype = fType
            TheFtype = fType
            pFFn = TheFFN
            FileToImport = TheFFN
            fnDebug("DTF, " & lblMsg.Text, 5, False, True, True, False, False, 100000, 10000000L)
        End If
        Dim TitleCase As String = ""
        ' For a tar, old Yahoo files are cleared unless MyTesting is set, and the archive opens in
        ' its associated program while the user extracts it. Dropping the last extension gives the
        ' extraction folder, so "C:\in\orders.tar" becomes "C:\in\orders\". That folder is used
        ' only if it exists; otherwise TitleCase is left empty.
        If CartProfile = "Yahoo" Then
            If fType = "tar" Then
                If MyTesting = False Then
                    DeleteYahooFiles()
                End If
                ShellExecute(Me.Handle.ToInt32, "Open", pFFn, "", Pth, 1)
                retB = MyMsgBox("Please Extract - then hit OK", vbOKCancel, "VelmeLor", Nothing, Nothing, Nothing)
                If retB = MsgBoxResult.Cancel Then
                    GoTo L1
                End If
                If TheFnNoExt <> "" Then
                    sAR = Strings.Split(pFFn, ".")
                    sarCnt = UBound(sAR)
                    If sarCnt > 0 Then
                        ReDim Preserve sAR(sarCnt - 1)
                        TitleCase = Join(sAR, ".")
                        If Strings.Right(TitleCase, 1) = "." Then
                            TitleCase = Strings.Left(TitleCase, Strings.Len(TitleCase) - 1)
                        End If
                        If Strings.Right(TitleCase, 1) <> "\" Then
                            TitleCase &= "\"
                        End If
                        If My.Computer.FileSystem.DirectoryExists(TitleCase) = False Then
                            TitleCase = ""
                        End If
                    End If
                End If
                ' After the merge, the function returns False and skips PreDoIt.
                DoMergeDownloadedFiles("orders.txt", "", TitleCase, "")
                Cursor.Current = Cursors.Default
                GoTo L1
            Else
                If frmSpecial.chkAutoMerge.Checked Then
                End If
            End If
        End If
        Dim useThisFn As String = ""
        ' On failure, the controls are re-enabled before leaving.
        If PreDoIt(pFFn, useThisFn) = False Then
            SetCtls(True)
            GoTo L1
        End If
        retV = True
L1:
        fnDebug("Process The File exit " & retV & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000L)
        Return retV
' Error 70 (permission denied) asks the user to free the file. No ends the program through
' CloseEnd, Cancel returns at once and Yes retries the failing line. Under MyTesting, execution
' stops and Resume retries the failing line.
UnexpectedError:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do The File Err=" & Ern & " " & Erd
        Select Case Ern
            Case 70   '70-Permission Denied - File is open by another program
                retB = MyMsgBox(TheFFN & " File is locked by another process, please free it then hit yes, No to terminate", MsgBoxStyle.YesNoCancel, "", Nothing, Nothing, Nothing)
                If retB = MsgBoxResult.No Then
                    CloseEnd()
                End If
                If retB = MsgBoxResult.Cancel Then
                    Resume L1
                End If
                If retB = MsgBoxResult.Yes Then
                    Resume
                End If
            Case Else
        End Select
        If MyTesting Then
            Stop
            Resume
        End If
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", 4, 7, False, False, True, 1, True, Nothing)
        Resume L1
    End Function

End Class
