Imports System.IO
Imports System.Runtime.InteropServices
Imports ADODB
Imports VelmeLor.CommonConnectionStuff
Imports MSXML2

Partial Module awsChannelAdvisorsStuff


    Public Function ChannelAdvisorResetExported(ByRef pOutResults As String, Optional ByRef pOutReason As String = "") As Boolean
        Dim I As Long
        Dim DoThis As Long
        Dim DoThisMany As Integer
        Dim i_ As Integer
        Dim TblLine As String
        Dim j As Integer
        Dim sLine As String
        Dim n As String
        Dim OutStr As String
        Dim FromOrder, ToOrder As String
        Dim cMsg As String
        Dim KKK As Long
        Dim IdNdx As Long
        Dim RangeNdx As Long

        On Error GoTo L2
        Dim TStoreName As String = frmMain.txtAuthCode(ThisStoreNdx).Text

        ' Fills the module-level `CAAccnt` from the auth code of the current store before any
        ' order is touched.
        CAAccnt = GetAuthCode(TStoreName, -2, -4, "")

        ' The module-level field keeps its value between calls, so it must be cleared here before
        ' the input is examined.
        DoingFileIDs = False 'will be set to true if we are looking for an ID from a file

        retB = MsgBox("Is this to RESET Exported flag so the orders will re-import? (Click on YES)" & vbCrLf _
                      & "or to NOT import (click on NO)", vbYesNoCancel)
        ' Yes clears the flag so orders import again, and No sets it so they are skipped. Cancel
        ' exits through `L1` with a result of False.
        Dim DoSetFlag As Boolean = retB = vbNo
        If (retB = vbCancel) Then GoTo L1

        Dim sAR(1) As String 'should be plenty big but if not will be expanded
        With frmWebDownLoad
            If .optOrderRange(ThisStoreNdx).Checked Then
                ' A `FILE:` prefix, in any case, means the rest of the text box is a path to a
                ' list of IDs rather than a single order number.
                If UCase(Left(.txtFromOrder(ThisStoreNdx).Text, Len("FILE:"))) = "FILE:" Then
                    If (Not PutFileRangeIntoArrayOld(Mid(.txtFromOrder(ThisStoreNdx).Text, Len("FILE:") + 1), sAR, True)) Then
                        pOutReason = "Put File Range Into Array Old Failed "
                        GoTo L1
                    End If
                    DoingFileIDs = True
                    i_ = UBound(sAR)
                Else
                    ' With both boxes filled, the pair forms a range. With only From filled, From
                    ' is used. Otherwise To is used, even if it is empty.
                    If .txtFromOrder(ThisStoreNdx).Text <> "" AndAlso .txtToOrder(ThisStoreNdx).Text <> "" Then
                        sAR(0) = .txtFromOrder(ThisStoreNdx).Text
                        sAR(1) = .txtToOrder(ThisStoreNdx).Text
                    Else
                        If .txtFromOrder(ThisStoreNdx).Text <> "" And .txtToOrder(ThisStoreNdx).Text = "" Then
                            sAR(0) = .txtFromOrder(ThisStoreNdx).Text
                        Else
                            sAR(1) = .txtToOrder(ThisStoreNdx).Text
                        End If
                    End If

                    ' A single value is copied into the other slot. For example, From "1050" with
                    ' To empty gives {"1050","1050"}, so the range is one order.
                    If sAR(1) = "" AndAlso sAR(0) <> "" Then sAR(1) = sAR(0)
                    If sAR(0) = "" AndAlso sAR(1) <> "" Then sAR(0) = sAR(1)

                    ' `i_` is the number of steps after the first one. For example, "1000" to
                    ' "1004" gives 4, so the loop at `RangeNdx` runs five times.
                    If IsNumeric(sAR(0)) AndAlso IsNumeric(sAR(1)) Then
                        i_ = sAR(1) - sAR(0)
                    Else
                        ' Identifiers that are not numbers are accepted only as a single value.
                        ' Two different ones are rejected, because they cannot be stepped through.
                        If sAR(0) <> sAR(1) Then
                            Msg = "Channel advisor does not support order ranges. Just 1 Client Order Identifier at a time."
                            MsgBox(Msg)
                            GoTo L1
                        End If
                    End If
                End If
            ' Mirrors the order-number branch but reads the ID text boxes. For a file list, the
            ' copy and the numeric check apply only to its first two entries.
            ElseIf .optIDRange(ThisStoreNdx).Checked Then
                If UCase(Left(.txtFromOrderID(ThisStoreNdx).Text, Len("FILE:"))) = "FILE:" Then
                    If (Not PutFileRangeIntoArrayOld(Mid(.txtFromOrderID(ThisStoreNdx).Text, Len("FILE:") + 1), sAR, True)) Then GoTo L1
                    DoingFileIDs = True
                    If sAR(1) = "" AndAlso sAR(0) <> "" Then sAR(1) = sAR(0)
                    If sAR(0) = "" AndAlso sAR(1) <> "" Then sAR(0) = sAR(1)
                    If IsNumeric(sAR(0)) AndAlso IsNumeric(sAR(1)) Then
                        i_ = sAR(1) - sAR(0)
                    Else
                        If sAR(0) <> sAR(1) Then
                            Msg = "Channel advisor does not support order ranges. Just 1 Client Order Identifier at a time."
                            MsgBox(Msg)
                            GoTo L1
                        End If
                    End If
                Else
                    If .txtFromOrderID(ThisStoreNdx).Text <> "" AndAlso .txtToOrderID(ThisStoreNdx).Text <> "" Then
                        sAR(0) = .txtFromOrderID(ThisStoreNdx).Text
                        sAR(1) = .txtToOrderID(ThisStoreNdx).Text
                        DoThis = DoThis
                    Else
                        If .txtFromOrderID(ThisStoreNdx).Text <> "" AndAlso .txtToOrderID(ThisStoreNdx).Text = "" Then
                            sAR(0) = .txtFromOrderID(ThisStoreNdx).Text
                        Else
                            sAR(1) = .txtToOrderID(ThisStoreNdx).Text
                        End If
                    End If

                    If sAR(1) = "" AndAlso sAR(0) <> "" Then sAR(1) = sAR(0)
                    If sAR(0) = "" AndAlso sAR(1) <> "" Then sAR(0) = sAR(1)

                    If IsNumeric(sAR(0)) AndAlso IsNumeric(sAR(1)) Then
                        i_ = sAR(1) - sAR(0)
                    Else
                        If sAR(0) <> sAR(1) Then
                            Msg = "Channel advisor does not support order ranges. Just 1 Client Order Identifier at a time."
                            MsgBox(Msg)
                            GoTo L1
                        End If
                    End If
                End If
            Else
                ' Any other option on the form is refused, and the method exits with a result of
                ' False.
                Msg = "Not supported currently by " & CartProfile
                Call DoErrorsNoReturn(Msg, "ERROR" & vbTab & Msg, "Click YES to continue, NO to terminate", vbYesNo, vbNo, False, False, True, vbOK, True, Nothing)
                GoTo L1
            End If

            ' The order check runs only when the array still has exactly two slots, so file lists
            ' of any other length skip it.
            If If(IsNumeric(sAR(0)) AndAlso IsNumeric(sAR(1)), Val(sAR(0)) > Val(sAR(1)), sAR(0) > sAR(1)) AndAlso UBound(sAR) = 1 Then
                Msg = "'From' (" & sAR(0) & ") must be less than or equal 'to' " & sAR(1)
                Call DoErrorsNoReturn(Msg, "ERROR" & vbTab & Msg, "Click YES to continue, NO to terminate", vbYesNo, vbNo, False, False, True, vbOK, True, Nothing)
                GoTo L1
            Else
                ' `retB` still holds the first answer here, because a Cancel has already left the
                ' method.
                If retB = vbYes Then
                    OutStr = "Exported False - to import "
                Else
                    OutStr = "Exported True - to NOT import "
                End If

                If DoingFileIDs Then
                    OutStr = OutStr & " entire table of ids "
                Else
                    OutStr = OutStr & " for range " & sAR(0) & " to " & sAR(1)
                End If

                n = "Confirm  " & OutStr
                ' This second prompt overwrites `retB`, so later tests of it no longer reflect the
                ' Yes/No direction. `DoSetFlag` carries the direction instead.
                retB = MyMsgBox(n, vbYesNo, "", Nothing, Nothing, Nothing)
                If retB = vbNo Then GoTo L1

                pOutReason = ""
                ' The batch size defaults to 100. It is replaced by the first `;`-separated field
                ' of the limit box when that field is a positive number, so "25;x" gives 25. An
                ' empty box leaves the size at 100.
                DoThisMany = 100
                Dim sLimitRecordsPuBlic As String = "20"
                ' This is the shared `CommonM.sAR`, not the local `sAR`, which holds the order
                ' values.
                CommonM.sAR = Split(.txtLimitRecords(ThisStoreNdx).Text, ";")
                sarCnt = UBound(CommonM.sAR)
                If sarCnt >= 0 Then sLimitRecordsPuBlic = CommonM.sAR(0)
                If IsNumeric(sLimitRecordsPuBlic) Then
                    L = Val(sLimitRecordsPuBlic)
                    If L > 0 Then DoThisMany = L
                End If

                If DoingFileIDs Then
                    sLine = ""
                    ' Walks the file list in steps of the batch size. For example, 250 IDs with a
                    ' batch size of 100 start batches at indexes 0, 100 and 200.
                    For IdNdx = 0 To UBound(sAR) Step DoThisMany
                        If DoThisMany > 1 Then
                            sLine = ""
                            ' Joins the IDs of a batch with tabs, and stops early at the end of
                            ' the list.
                            For j = 0 To DoThisMany - 1
                                I = IdNdx + j
                                If I > UBound(sAR) Then Exit For
                                sLine = sLine & sAR(I) & vbTab
                            Next
                            OrderIDStr = sLine
                            ' In batch mode `DoThis` is set to 1 only so that the positive check
                            ' below passes. With a batch size of 1, `DoThis` is the ID itself.
                            DoThis = 1
                            If Right(OrderIDStr, 1) = vbTab Then OrderIDStr = Left(OrderIDStr, Len(OrderIDStr) - 1)
                        Else
                            DoThis = sAR(IdNdx)
                            OrderIDStr = DoThis
                        End If

                        If DoThis > 0 Then
                            ' A "Record Not Found" failure lets the loop go on to the next batch.
                            ' Any other failure ends the method through `L1`, with a result of False.
                            If Not CASetExportState(DoSetFlag, Nothing, True, "", "", "", pOutReason) Then
                                frmWebDownLoad.lblMsg.Text = "Exported State Reset failed reason=" & pOutReason & " on id " & DoThis
                                If (InStr(pOutReason, "Record Not Found") > 0) Then
                                    DoThis = DoThis
                                Else
                                    GoTo L1
                                End If
                            End If
                            ' A stop request is cleared and the function returns at once. This
                            ' skips the `L1` log, and the result is False.
                            If bStop Then
                                bStop = False
                                retB = vbCancel
                                Exit Function
                            End If
                            If (retB = vbCancel) Then GoTo L1
                            ' The progress count is the start index of the batch, shown against
                            ' the highest index of the list.
                            frmWebDownLoad.lblMsg.Text = "Reset Exported State " & DoThis & " done " & Format(IdNdx, "#,##0") & " out of " & Format(UBound(sAR), "#,##0")
                            frmWebDownLoad.lblMsg.Refresh()
                        Else
                            ' A value that is zero or negative only builds a message. The loop
                            ' continues with the next entry.
                            Msg = "Non positive numeric value " & sAR(IdNdx)
                        End If
                    Next
                Else
                    ' Range mode calls the service once per number from `sAR(0)` onward, and skips
                    ' numbers that are not positive. The first failure ends the method through `L1`,
                    ' with a result of False.
                    For RangeNdx = 0 To i_
                        If IsNumeric(sAR(0)) Then
                            KKK = sAR(0) + RangeNdx
                        Else
                            KKK = 1
                        End If
                        If KKK > 0 Then
                            OrderIDStr = If(IsNumeric(sAR(0)), CStr(KKK), sAR(0))
                            If Not CASetExportState(DoSetFlag, Nothing, True, "", "RESET", "", pOutReason) Then
                                frmWebDownLoad.lblMsg.Text = "Exported State Reset failed (2) reason=" & pOutReason & " on id " & KKK
                                If (retB = vbCancel) Then Exit Function
                                GoTo L1
                            Else
                                frmWebDownLoad.lblMsg.Text = "Reset Exported State " & KKK
                            End If
                        End If
                    Next
                End If
                OutStr = " successful"
                If DoingFileIDs Then
                    OutStr = OutStr & " for entire table of ids "
                    FromOrder = ""
                    ToOrder = ""
                    ' A file list reports its first ID as From and leaves To empty.
                    FromOrder = sAR(0)
                Else
                    If DoThis > Val(sAR(1)) Then
                    Else
                    End If
                    FromOrder = sAR(0)
                    ToOrder = sAR(1)
                End If
                pOutResults = " Sync reset for " & FromOrder & " to " & ToOrder & " " & OutStr & " Export/Sync=" & DoSetFlag & " in table " & TblLine
            End If

        End With

        ' Set only when the method runs to the end. Every earlier jump to `L1` returns False.
        ChannelAdvisorResetExported = True

L1:
        ' `L1` is the common exit, reached after success, a refusal or a handled error. It logs
        ' the result together with the reason.
        cMsg = "Channel Advisor Rest Exported Exit " & ChannelAdvisorResetExported & " " & pOutReason
        fnDebug(cMsg, 5, False, True, True, False, False, 100000, 10000000)
        Exit Function

L2:
        ' `L2` records the error number and text as the reason. Under `MyTesting` it breaks into
        ' the debugger and retries the failing line. Otherwise it shows the error, disposes
        ' `frmBox` and returns False through `L1`.
        Ern = Err.Number
        Erd = Err.Description
        pOutReason = "Channel Advisor Reset Exported Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        DoErrorsNoReturnCancelStop(pOutReason, "CRITICAL", "Click YES to continue, NO to terminate, Cancel to STOP ", vbYesNoCancel, vbNo, False, False, True, vbOK, True, Nothing)
        frmBox.Dispose()
        Resume L1
    End Function

End Module
