Imports System.Math
Imports System.Web
Imports Newtonsoft.Json
Imports System.Xml.XPath
Imports VelmeLor.OSCommon

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One text box per store, indexed by ThisStoreNdx; its text holds the semicolon-separated
    ''' Keyword=Value status filters that the ChannelAdvisor check reads.
    ''' </summary>
    Public txtOrderStatusCodesAccept As System.Collections.Generic.List(Of System.Windows.Forms.TextBox)
    ''' <summary>
    ''' Its name matches the default container name that DoContainerCopy searches for.
    ''' </summary>
    Public fraBase As System.Collections.Generic.List(Of System.Windows.Forms.GroupBox)

    ''' <summary>
    ''' Checks the ChannelAdvisor prerequisites and turns the selected store's accept-codes text
    ''' into CAShippingStatus, CAPaymentStatus and CACheckOutStatus. It returns True only when the
    ''' helper exe exists and every entry is either recognized or accepted at the prompt. Problems
    ''' are reported through ErrorLogHandling and the shared retB answer rather than pOutReason,
    ''' which is only cleared.
    ''' </summary>
    Private Function CheckRequirements4ChannelAdvisor(Optional ByRef pOutReason As String = "") As Boolean
        Dim ArNdx As Integer
        Dim i As Integer
        Dim InstPath As String = ""
        Dim SrvcPath As String = ""
        Dim key As String = ""
        ' Every early exit and the error handler leave this False; only the end of a full,
        ' uninterrupted scan sets True.
        CheckRequirements4ChannelAdvisor = False
        On Error GoTo E1
        Dim MyAccptCodes As String = ""
        Dim ucMyAccptCodes As String = ""
        Dim stCode As String = ""
        pOutReason = ""
        fnDebug("Check Requiriments Channel Advisor entered ")
        ' LorveTorProdExePath is used as a directory prefix, so it must end with a path separator.
        SrvcPath = LorveTorProdExePath & "XMLSoap2tdt.exe"
        If Not My.Computer.FileSystem.FileExists(SrvcPath) Then
            Msg = "Required exe not found " & vbCrLf & SrvcPath & vbCrLf & vbCrLf &
                  "Downloaded cannot be done - Contact LorveTor Support "
            ErrorLogHandling.DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", vbYesNoCancel, MsgBoxResult.No)
            ' retB holds the dialog answer, and 2 is the Cancel value, which also writes the
            ' message into lblMsg; Yes and No both still exit with False.
            If retB = MsgBoxResult.Cancel Then
                lblMsg.Text = "Cancelled (WDCR 00628D) " & Msg
            End If
            Exit Function
        End If
        If FormCartDefaults.cboAPIVersionCA.Text <> "" Then
            ' The version text is lowercased, its first character is dropped and Val reads the
            ' rest, so "V7" gives 7, and text with no digits after the first character gives 0.
            ChannelAdvVersion = LCase(FormSettings.cboAPIVersionCA.Text)
            ChennelAvdVersionNo = Val(Mid(ChannelAdvVersion, 2))
            If ChennelAvdVersionNo >= 7 Then

            End If
        End If
        ' The text is uppercased here so keywords and values compare without regard to case; a
        ' value accepted anyway is therefore stored in uppercase.
        MyAccptCodes = UCase(txtOrderStatusCodesAccept.Item(ThisStoreNdx).Text)
        ucMyAccptCodes = UCase(MyAccptCodes)
        ' Entries are separated by semicolons. Split always returns at least one element, so empty
        ' text yields one empty entry; that entry has no "=" and is skipped, leaving all three
        ' statuses blank and the result True.
        sAR = Split(ucMyAccptCodes, ";")
        sarCnt = UBound(sAR)
        'Note the QB status's are: RCVD Shipped Paid Ready To Print   Back Ordered Processing

        'Your Channel Advisor shipping statuses are:
        '    Shipped
        '    UnShipped
        '    ReadyToShip
        '    Canceled
        '    PartiallyShipped

        'Slightly Different AmazonStates may return:
        '    Pending
        '    Unfulfillable
        '    Unshipped
        'InvoiceUnconfirmed = unpaid final (This seems to be what we want E.G. In your case: Paid In Full, Still Due On Account, but *invoice not paid*)
        'Your Channel Advisor payment statuses are:
        '    Cleared
        '    NotSubmitted
        '    Submitted
        '    Failed
        '    Deposited
        'Your Channel Advisor Checkout statuses are:
        '    Not Visited
        '    Completed
        '    Visited
        '    Cancelled
        '    CompletedOffline
        '    OnHold


        CAShippingStatus = ""
        CAPaymentStatus = ""
        CACheckOutStatus = ""

        ' The statuses were just cleared, so a keyword absent from the text stays blank rather
        ' than keeping an earlier value; a keyword repeated later overrides the earlier one.
        If sarCnt > -1 Then
            For ArNdx = 0 To sarCnt
                key = sAR(ArNdx)
                i = InStr(key, "=")
                ' Entries without "=" are ignored silently. Example: SHIPPING = "SHIPPED" trims to
                ' keyword SHIPPING and, with quotes removed, value SHIPPED, which gives
                ' CAShippingStatus "Shipped".
                If i > 0 Then
                    KeyWord = Trim(Microsoft.VisualBasic.Left(key, i - 1))
                    KeyVal = Replace(Trim(Mid(key, i + 1)), """", "")
                    stCode = UCase(KeyVal)
                    Select Case KeyWord
                        Case "SHIPPED", "SHIPPING"
                            Select Case stCode
                                Case "SHIPPED"
                                    CAShippingStatus = "Shipped"
                                ' NOCHANGED is accepted and stored as NoChange; the payment
                                ' section does the same.
                                Case "NOCHANGED"
                                    CAShippingStatus = "NoChange"
                                Case "UNSHIPPED"
                                    CAShippingStatus = "UnShipped"
                                Case "PARTIALLYSHIPPED"
                                    CAShippingStatus = "PartiallyShipped"
                                Case Else
                                    Msg = "Invalid Shipping Status value=" & KeyVal & " use it anyway"
                                    ErrorLogHandling.DoErrorsNoReturn(Msg, "WARNING" & vbTab & vbTab & vbTab & vbTab & Msg, "Hit Yes to use the value, No return", vbYesNo, CType(-99, MsgBoxResult))
                                    ' 6 is the Yes answer. Any other answer brings the store's web
                                    ' tab into view, ticks its matching view menu item and focuses
                                    ' the text box so the entry can be corrected, then exits with
                                    ' False. ArNdx is reused as the tab index, and the GoTo leaves
                                    ' the loop right after.
                                    If retB <> MsgBoxResult.Yes Then
                                        ArNdx = TabWebEn + ThisStoreNdx
                                        SSTab1.TabPages(ArNdx).Visible = True
                                        mnuViews.Item(ArNdx).Checked = True
                                        SSTab1.SelectedIndex = ArNdx
                                        txtOrderStatusCodesAccept.Item(ThisStoreNdx).Focus()
                                        GoTo CheckRequirements4ChannelAdvisorExit
                                    End If
                                    ' After Yes, the unrecognized value is passed through in its
                                    ' uppercased form.
                                    CAShippingStatus = KeyVal
                            End Select
                        Case "PAYMENT"
                            Select Case stCode
                                Case "CLEARED"
                                    CAPaymentStatus = "Cleared"
                                Case "SUBMITTED"
                                    CAPaymentStatus = "Submitted"
                                Case "NOTSUBMITTED"
                                    CAPaymentStatus = "NotSubmitted"
                                Case "FAILED"
                                    CAPaymentStatus = "Failed"
                                Case "DEPOSITED"
                                    CAPaymentStatus = "Deposited"
                                Case "NOCHANGED"
                                    CAPaymentStatus = "NoChange"
                                Case Else
                                    Msg = "Invalid Payment Status value=" & KeyVal & " use it anyway"
                                    ErrorLogHandling.DoErrorsNoReturn(Msg, "WARNING" & vbTab & vbTab & vbTab & vbTab & Msg, "Hit Yes to use the value, No return", vbYesNo, CType(-99, MsgBoxResult))
                                    If retB <> MsgBoxResult.Yes Then
                                        ArNdx = TabWebEn + ThisStoreNdx
                                        SSTab1.TabPages(ArNdx).Visible = True
                                        mnuViews.Item(ArNdx).Checked = True
                                        SSTab1.SelectedIndex = ArNdx
                                        txtOrderStatusCodesAccept.Item(ThisStoreNdx).Focus()
                                        GoTo CheckRequirements4ChannelAdvisorExit
                                    End If
                                    CAPaymentStatus = KeyVal
                            End Select
                        Case "CHECKOUT"
                            Select Case stCode
                                ' Values are compared against uppercased constants, so "Not
                                ' Visited" must keep its single inner space after trimming.
                                Case UCase("Not Visited")
                                    CACheckOutStatus = "Not Visited"
                                Case UCase("Completed")
                                    CACheckOutStatus = "Completed"
                                Case UCase("Visited")
                                    CACheckOutStatus = "Visited"

                                Case UCase("Cancelled")
                                    CACheckOutStatus = "Cancelled"
                                Case UCase("CompletedOffline")
                                    CACheckOutStatus = "CompletedOffline"
                                Case UCase("OnHold")
                                    CACheckOutStatus = "OnHold"
                                Case Else
                                    Msg = "Invalid CheckOut Status value=" & KeyVal & " use it anyway"
                                    ErrorLogHandling.DoErrorsNoReturn(Msg, "WARNING" & vbTab & vbTab & vbTab & vbTab & Msg, "Hit Yes to use the value, No return", vbYesNo, CType(-99, MsgBoxResult))
                                    If retB <> MsgBoxResult.Yes Then
                                        ArNdx = TabWebEn + ThisStoreNdx
                                        SSTab1.TabPages(ArNdx).Visible = True
                                        mnuViews.Item(ArNdx).Checked = True
                                        SSTab1.SelectedIndex = ArNdx
                                        txtOrderStatusCodesAccept.Item(ThisStoreNdx).Focus()
                                        GoTo CheckRequirements4ChannelAdvisorExit
                                    End If
                                    CACheckOutStatus = KeyVal
                            End Select

                        ' An unknown keyword gives no option to continue; it always returns False
                        ' after showing the same tab.
                        Case Else
                            Msg = "Unknown Status " & KeyWord
                            MsgBox(Msg)
                            ArNdx = TabWebEn + ThisStoreNdx
                            SSTab1.TabPages(ArNdx).Visible = True
                            mnuViews.Item(ArNdx).Checked = True
                            SSTab1.SelectedIndex = ArNdx
                            txtOrderStatusCodesAccept.Item(ThisStoreNdx).Focus()
                            GoTo CheckRequirements4ChannelAdvisorExit
                    End Select
                End If
            Next
        End If


        CheckRequirements4ChannelAdvisor = True
CheckRequirements4ChannelAdvisorExit:
        fnDebug("Check Requiriments Channel Advisor exit " & CheckRequirements4ChannelAdvisor)
        Exit Function
E1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = " Check Requiriments Channel Advisor Err=" & Ern & " " & Erd
        ' In testing mode execution stops in the debugger, and Resume retries the failing
        ' statement.
        If MyTesting Then
            Stop
            Resume
        End If
        ErrorLogHandling.DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", vbYesNo, MsgBoxResult.No)
        ' Resuming at the exit label skips the True assignment, so any runtime error makes the
        ' check fail.
        Resume CheckRequirements4ChannelAdvisorExit
    End Function
    ''' <summary>
    ''' Reads the accept-codes text from the stores form for ThisStoreNdx and returns it through the
    ''' ByRef parameters, both raw and uppercased. Each entry is fed to DoSureDoneFilters to fill
    ''' slot 0 of the SureDone filter arrays. Unlike the ChannelAdvisor check, a runtime error can
    ''' still return True if the answer is not Cancel.
    ''' </summary>
    Private Function CheckRequirementsSureDone(ByRef MyAccptCodes As String, ByRef ucMyAccptCodes As String, Optional ByRef pOutReason As String = "") As Boolean
        Dim ArNdx As Short
        Dim i As Short
        Dim InstPath As String = ""
        Dim SrvcPath As String = ""
        Dim key As String = ""
        Dim StoresFormHidden As Boolean
        On Error GoTo E1
        MyAccptCodes = FormStores.txtOrderStatusCodesAccept.Item(ThisStoreNdx).Text
        ucMyAccptCodes = UCase(MyAccptCodes)

        ' Semicolons take precedence: if any is present, commas inside entries are kept; otherwise
        ' commas separate entries. The original-case text is split, not the uppercased copy.
        If InStr(MyAccptCodes, ";") > 0 Then
            sAR = Split(MyAccptCodes, ";")
        Else
            sAR = Split(MyAccptCodes, ",")
        End If

        sarCnt = UBound(sAR)
        'The shipping status will be eitherShipped or UnShippedif the status is Shipped then the RCVD is set to shipped
        'The Payment Status will be either CleareD or NotSubmitted if the status is Cleared then the PAID is set to Paid
        'The checkout Status will be either NOT VISITED, Visited or Complete  These statuses are aligned with internet Cart Software.  Here we need NOT INVOICED or INVOICED Set to INVOICED nothing to do for NOT VISITED
        'The Order State is 'either Processing  or Cancelled Both became Either BACKORDERD, Processed if Clearedand shipped or completed 
        'The Rest of the SureDone Order States are: pending.completed, Return.Refunded

        SureDoneShippingStatusAR(0) = ""
        ' Slot 0 of each SureDone array is cleared before filtering, so no earlier value is left
        ' there when DoSureDoneFilters, given index 0, sets nothing for that field.
        SureDonePaymentStatusAR(0) = ""
        SureDoneCheckOutStatusAR(0) = ""
        SureDoneOrderStateAR(0) = ""

        If sarCnt > -1 Then
            For ArNdx = 0 To sarCnt
                key = sAR(ArNdx)
                i = InStr(key, "=")
                ' Only the value part reaches DoSureDoneFilters: for "Shipping=Shipped" it
                ' receives "Shipped", and a bare "Shipped" entry is passed whole. KeyWord does not
                ' choose the filter here.
                If i > 0 Then
                    KeyWord = UCase(Trim(Microsoft.VisualBasic.Left(key, i - 1)))
                    KeyVal = Replace(Trim(Mid(key, i + 1)), """", "")
                    DoSureDoneFilters(KeyVal, 0)
                Else
                    KeyWord = key
                    KeyVal = key
                    DoSureDoneFilters(key, 0)
                End If
            Next
        End If


        CheckRequirementsSureDone = True
CheckRequirementsSureDoneExit:
        ' On failure the reason is placed in front of whatever lblMsg already shows on the main
        ' form.
        If Not CheckRequirementsSureDone Then
            FormMain.lblMsg.Text = "Failed " & pOutReason & " " & FormMain.lblMsg.Text
        End If
        fnDebug("Check Requirements SureDone Exit " & CheckRequirementsSureDone & " " & pOutReason)
        Exit Function
E1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Check Requirements SureDone Err=" & Ern & " " & Erd & " " & WhereAT
        ' Error 5 is the VB invalid procedure call or argument error. When the stores form is
        ' showing, it is hidden once and Resume retries the same statement; StoresFormHidden makes
        ' a second error 5 fall through instead of looping.
        If Ern = 5 Then
            If aaaBase.frmStores.Visible Then
                If FormStoresIsFrmStores Then
                    If Not StoresFormHidden Then
                        StoresFormHidden = True
                        fnDebug(Msg)
                        FormStores.Visible = False
                        Resume
                    End If
                End If
            End If
        End If
        If MyTesting Then
            Stop
            Resume
        End If
        Msg += vbCrLf & vbCrLf & "You may continue but output may be incorrect" & vbCrLf
        pOutReason = Msg
        ErrorLogHandling.DoErrorsNoReturnCancelStop(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ", vbYesNoCancel, MsgBoxResult.No)
        ' Any answer other than Cancel (2) turns the error into success, with pOutReason carrying
        ' the message; Cancel leaves the result False, so the exit block reports the failure.
        If retB <> MsgBoxResult.Cancel Then
            CheckRequirementsSureDone = True
        End If
        Resume CheckRequirementsSureDoneExit
    End Function

    ''' <summary>
    ''' Walks the top-level controls of pFromForm, looking for controls inside the container named
    ''' by pContainterName at index pFromIndex and collecting them into local arrays. The form
    ''' parameters are late-bound, so pFromForm must expose Controls. Both indexes default to
    ''' MinusNine.
    ''' </summary>
    Public Function DoContainerCopy(
          ByRef pFromForm As Object,
          ByRef pToForm As Object,
          Optional ByRef pContainterName As Object = "fraBase",
          Optional ByRef pFromIndex As Object = MinusNine,
          Optional ByRef pToIndex As Object = MinusNine) As Boolean

        Dim KeepThisControlName As Object
        Dim cgName As Object '(was Variant) No Default
        Dim ContainerName As Object '(was Variant)
        Dim ctlIndex As Object '(was Variant)
        Dim ControlReference As Object
        Dim Tag As Object '(was Variant) No Default
        Dim FromSrcCtl As Object  'was Variant 
        Dim CtlIndx As Short
        Dim aFormName As Control
        Dim NewValue As Object
        Dim iMax As Short = 0
        ' The arrays run from 0 to iMax + ArrayMaxSize, so each holds 151 entries.
        Const ArrayMaxSize As Short = 150
        Dim aCtl(iMax + ArrayMaxSize) As Control
        Dim aCtlIndex(iMax + ArrayMaxSize) As Short
        Dim aCtlValueOf(iMax + ArrayMaxSize) As Object

        ' No error handler is active yet, so a failure here or in the enumeration below is raised
        ' to the caller.
        frmStoresAdvanced.Show()
        For Each aFormName In pFromForm.Controls()
            ' Per-control values are reset at the top of each pass so nothing from the previous
            ' control carries over.
            ctlIndex = MinusNine
            Tag = ""
            cgName = ""
            NewValue = ""
            CtlIndx = MinusNine
            cgName = aFormName.Name
            Tag = aFormName.Tag
            FromSrcCtl = System.DBNull.Value
            ControlReference = Nothing
            ' Form entries are passed over; only other controls are examined.
            If TypeOf aFormName Is System.Windows.Forms.Form Then
                'we know it succeeded
            Else
                KeepThisControlName = ""
                ' From here until On Error GoTo 0, a failing lookup on a control does not stop the
                ' scan; execution continues with the next statement.
                On Error Resume Next
                KeepThisControlName = aFormName.Name
                ' A blank name sends the scan straight to the next control.
                If KeepThisControlName = "" Then
                    'this would crash it on error resume next tries to form.controls.form.name is invalid
                    GoTo DCCNextControl
                End If
                ControlReference = GetBaseContainter((aFormName.Parent), pContainterName)
                ContainerName = ControlReference.Name
                If ContainerName = "" Then
                    GoTo DCCNextControl
                End If
                ' The parent's index from GetCTLIndex is the value compared with pFromIndex below.
                CtlIndx = GetCTLIndex(aFormName.Parent)
                On Error GoTo 0
                ' A control is recorded only when its Tag is non-empty, the container name equals
                ' pContainterName and the parent index equals pFromIndex.
                If Tag <> "" Then
                    If ContainerName = pContainterName Then
                        If CtlIndx = pFromIndex Then
                            FromSrcCtl = aFormName
                            aCtl(iMax) = aFormName
                            aCtlIndex(iMax) = ctlIndex
                            aCtlValueOf(iMax) = FromSrcCtl
                            iMax += 1
                        End If
                    End If
                End If
            End If
DCCNextControl:
        Next
    End Function
End Class
