Module ImageUploadingMod
    Dim TheRetryCnt As Integer

    ''' <summary>
    ''' Cleared to Nothing at the start of both functions below; neither function reads it.
    ''' </summary>
    Dim TheLastFFNLO As String = ""
    ''' <summary>
    ''' Searches the image folder for files named ListID_*.jpg, picks the largest by byte size, and
    ''' returns the upload name, which is the item number plus the extension. It returns "" when
    ''' nothing is found or an error occurs, and pOutReason says why. Example: for ListID X and item
    ''' number 1045, files X_1.jpg (40,000 bytes) and X_2.jpg (120,000 bytes) set pOutQBFFn to the
    ''' full path of X_2.jpg and return "1045.jpg".
    ''' </summary>
    Public Function GetImageNameToUpload(pItemRet As Interop.qbposfc4.IItemInventoryRet, ByRef pOutNewFn As String, ByRef pOutFn As String,
                                         Optional ByRef pOutQBFFn As String = "", Optional ByRef pOutReason As String = "") As String
        Dim ffn As String = ""
        Dim Ext As String = ""
        Dim ItemNumber As String = ""

        ' A value below zero means no file has been chosen yet. It becomes 0 or more only when a
        ' file is strictly larger than the running maximum, which starts at 0.
        Dim TheNdxOfLgst As Integer = -3
        Dim TheLargest As Integer
        Dim ndx As Integer
        Dim W As Integer
        Dim H As Integer
        Dim A As Long
        TheLastFFNLO = Nothing
        pOutReason = ""
        retB = 0
        pOutNewFn = ""
        pOutQBFFn = ""
        pOutFn = ""
        Try
            fnDebug("Get Image Name To Upload Entered ", 5, False, True, True, False, False, 100000, 10000000L)

            If pItemRet Is Nothing Then
                pOutReason = "Item ret is nothing "
                Exit Try
            End If
            Dim TheItemListID = pItemRet.ListID.GetValue()
            Dim TheItemName = pItemRet.Desc1.GetValue()
            Dim zname As String = TheItemName
            ' Until a file is found, pOutFn holds the search pattern. The loop overwrites it with
            ' each file's bare name, and it is then set to the bare name of the chosen file.
            pOutFn = TheItemListID & "_*.jpg"
            Dim di As IO.DirectoryInfo = New IO.DirectoryInfo(FormStores.txtQBPOSImagePath.Text)
            Ext = pOutFn.Split(".").Last.ToUpper
            ' pOutQBFFn first holds the folder path joined to the pattern, so an early exit leaves
            ' that pattern in it. It is replaced by the chosen file's full path only after a
            ' match.
            pOutQBFFn = SlashAdd(FormStores.txtQBPOSImagePath.Text, "\") & pOutFn
            Dim aFiles As IO.FileInfo() = di.GetFiles(TheItemListID & "_*.jpg")
            If aFiles IsNot Nothing Then
                If aFiles.Count = 0 Then
                    pOutReason = "No files found (Cnt=0) for listid=" & TheItemListID
                    Exit Try
                End If
                For Each fi As IO.FileInfo In aFiles
                    pOutFn = fi.FullName.Split("\").Last
                    ' Strict greater-than keeps the earlier file when sizes tie, and a zero-byte
                    ' file can never be chosen.
                    If fi.Length > TheLargest Then
                        TheLargest = CInt(fi.Length)
                        TheNdxOfLgst = ndx
                    End If
                    fnDebug("Reviewing file  Ndx=" & ndx & " fn=" & pOutFn & " FileSize=" & TheLargest & " Count=" & aFiles.Count, 5, False, True, True, False, False, 100000, 10000000L)
                    ndx += 1
                Next fi

            Else
                pOutReason = "No files found for listid=" & TheItemListID
                Exit Try
            End If
            ' Reached when files matched but every one was empty, since TheLargest stays 0 and the
            ' index keeps its starting value.
            If TheNdxOfLgst < 0 Then
                pOutReason = "No file index found for listid=" & TheItemListID & " Count=" & aFiles.Count & " List=" & Join(aFiles.Select(Function(f) f.Name).ToArray(), ",")
                Exit Try
            End If
            pOutQBFFn = aFiles(TheNdxOfLgst).FullName
            pOutFn = aFiles(TheNdxOfLgst).FullName.Split("\").Last
            fnDebug("Selected file  Ndx=" & TheNdxOfLgst & " Fn=" & pOutFn & " FileSize=" & TheLargest & " Count=" & aFiles.Count & " ffn=" & pOutQBFFn, 5, False, True, True, False, False, 100000, 10000000L)
            'We have the file to upload, if the image ok
            ItemNumber = pItemRet.ItemNumber.GetValue()
            Dim fnaa() = pOutFn.Split("\"c)
            ' The extension is whatever follows the last dot in pOutFn, upper or lower case as
            ' found, and is appended to the item number.
            pOutNewFn = ItemNumber & "." & pOutFn.Split(".").Last
            fnDebug("Get Image Name To Upload file=" &
                    pOutFn & " Ffn=" & pOutQBFFn & vbTab & vbTab & vbTab & " To " & pOutNewFn &
                       " Area=" & A & " H=" & H & " W=" & W & " item=" & TheItemName, 5, False, True, True, False, False, 100000, 10000000L)
            ' Set only after every step succeeds, so any Exit Try or exception makes the function
            ' return "".
            ffn = pOutNewFn


        Catch ex As Exception
            ' Err.Number is the VB error number for the caught exception. The inner exception's
            ' message is appended when there is one.
            pOutReason = "Get Image Name To Upload Err=" & Err.Number & " " & ex.Message
            If ex.InnerException IsNot Nothing Then
                pOutReason &= " " & ex.InnerException.Message
            End If
            If MyTesting Then Debugger.Break()
            DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & pOutReason,
                             "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        End Try

        fnDebug("Get Image Name To Upload Exit " & ffn & " " & pOutReason & " Ffn=" & pOutNewFn, 5, False, True, True, False, False, 100000, 10000000L)
        Return ffn
    End Function
    ''' <summary>
    ''' Gets the image through GetImageNameToUpload, then sends the chosen file with FTPUpload under
    ''' the item-number name. It reports the outcome on FormMain.lblMsg, writing failures with
    ''' WriteErr and successes with WriteLog. Details of any failure come back in pOutReason.
    ''' </summary>
    Public Function DoUploadImage(pItemRet As Interop.qbposfc4.IItemInventoryRet, ByRef pOutNewFn As String,
                                     Optional ByRef pOutQBFFn As String = "", Optional ByRef pOutReason As String = "") As Boolean

        Dim ffn As String = ""
        Dim ItemNumber As String = ""
        Dim xGoodFile As Boolean = False
        Dim NewFileName As String = ""

        Dim W As Integer
        Dim H As Integer
        Dim A As Long

        TheLastFFNLO = Nothing
        Dim TheAnswer As List(Of String) = Nothing
        pOutReason = ""
        retB = 0
        pOutNewFn = ""
        pOutQBFFn = ""
        Dim TheImageFileName As String = ""
        ' This local TheName hides the module-level name with the same spelling, which is why the
        ' Catch block writes CommonM.TheName.
        Dim TheName As String = ""
        Dim TheQBItemId As String = ""
        Dim TheQBItemNumber As String
        Try
            fnDebug("Do Upload Image Entered ", 5, False, True, True, False, False, 100000, 10000000L)

            TheName = pItemRet.Desc1.GetValue()
            TheQBItemId = TheName
            ' pOutQBFFn and pOutReason are passed straight through. After this call they hold the
            ' full source path and any lookup reason, and TheImageFileName receives the bare file
            ' name.
            ffn = GetImageNameToUpload(pItemRet, NewFileName, TheImageFileName, pOutQBFFn, pOutReason)
            If ffn = "" Then
                pOutReason = "No image name " & pOutReason
                Exit Try
            End If
            ItemNumber = pItemRet.ItemNumber.GetValue()
            TheQBItemNumber = pItemRet.ListID.GetValue()
            Dim fnaa() = TheImageFileName.Split("\"c)
            ' Built the same way as in GetImageNameToUpload: the item number plus the extension of
            ' the returned bare file name.
            pOutNewFn = ItemNumber & "." & TheImageFileName.Split(".").Last
            fnDebug("Do Folder Monitor Selected file " &
                    TheImageFileName & " Ffn=" & pOutQBFFn & vbTab & vbTab & vbTab & " To " & pOutNewFn &
                       " Area=" & A & " H=" & H & " W=" & W & " item=" & TheName, 5, False, True, True, False, False, 100000, 10000000L)
            ' The local full path is the source and the item-number name is the remote name. On
            ' failure FTPUpload's explanation arrives in pOutReason.
            If FTPUpload(pOutQBFFn, pOutNewFn, pOutReason) = False Then
                'Cant upload it.
                If pOutReason <> "" Then
                    ' A failure whose reason contains "ALREADY DONE", in any letter case, counts
                    ' as success and skips the failure message and the error log.
                    If pOutReason.ToUpper().Contains("ALREADY DONE") Then
                        xGoodFile = True
                        Exit Try
                    End If
                End If

                FormMain.lblMsg.Text = "FTP Upload Failed For " & TheImageFileName & " name=" & TheQBItemId & " " & pOutReason
                ' Refresh repaints the label at once, so the message shows even while the calling
                ' code keeps the UI thread busy.
                FormMain.lblMsg.Refresh()
                WriteErr(FormMain.lblMsg.Text, False)
                If TheAnswer Is Nothing Then TheAnswer = New List(Of String)
                TheAnswer.Add(TheQBItemNumber)

            Else
                FormMain.lblMsg.Text = "File Uploaded ok " & TheImageFileName & " As " & pOutNewFn & " name=" & TheQBItemId
                FormMain.lblMsg.Refresh()
                ffn = "Uploaded ok " & TheImageFileName

                WriteLog("INFO" & vbTab & vbTab & vbTab & FormMain.lblMsg.Text, False, "", "", "", "", "", "")
                ' The item name is appended after logging, so the screen shows it but the log line
                ' does not.
                FormMain.lblMsg.Text &= " item=" & TheName

                xGoodFile = True
            End If

        Catch ex As Exception
            pOutReason = "Do Upload Image Err=" & Err.Number & " " & ex.Message
            If ex.InnerException IsNot Nothing Then
                pOutReason &= " " & ex.InnerException.Message
            End If
            If MyTesting Then Debugger.Break()
            DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & InCntWorkingOn & vbTab & CommonM.TheName & vbTab & pOutReason,
                             "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        End Try

        fnDebug("Do Upload Image Exit " & xGoodFile & " " & pOutReason & " Ffn=" & pOutNewFn, 5, False, True, True, False, False, 100000, 10000000L)
        Return xGoodFile
    End Function

End Module
