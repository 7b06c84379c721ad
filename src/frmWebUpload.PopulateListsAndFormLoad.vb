Option Strict Off
Option Explicit On


Imports Newtonsoft.Json
Imports MSXML2
Imports VB = Microsoft.VisualBasic

Partial Public Class frmWebUpload
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds every per-store list from its index-0 control with the same count of 20, then wires
    ''' event handlers; on an error it jumps to DoneLF, so the lists built before the failing call
    ''' stay as they are.
    ''' </summary>
    Private Sub PopulateListOFs()
        Dim I As Integer
        Dim ID As String = ""
        On Error GoTo DoneLF

        MakeCtlArray(_chkUpdateQtyOnly_0, chkUpdateQtyOnly, 20, Me, False, False, True)
        MakeCtlArray(_cboQtyIfNotPositive_0, cboQtyIfNotPositive, 20, Me, False, False, True)
        Call makeCBOSameAs0(cboQtyIfNotPositive, True, True, "")  'must be before include and exclude
        MakeCtlArray(_cboInventoryCriteriaFld_0, cboInventoryCriteriaFld, 20, Me, False, False, True)
        Call makeCBOSameAs0(cboInventoryCriteriaFld, True, True, "")
        MakeCtlArray(_cboInventoryCriteriaOp_0, cboInventoryCriteriaOp, 20, Me, False, False, True)
        Call makeCBOSameAs0(cboInventoryCriteriaOp, True, True, "")
        MakeCtlArray(_fraUploadItems_0, fraUploadItems, 20, Me, False, False, True)
        MakeCtlArray(_txtInventoryCriteriaVal_0, txtInventoryCriteriaVal, 20, Me, False, False, True)
        MakeCtlArray(_cmdDoUpdateThisStoreItems_0, cmdDoUpdateThisStoreItems, 20, Me, False, False, True)
        MakeCtlArray(_cmdDoAddThisStoreItems_0, cmdDoAddThisStoreItems, 20, Me, False, False, True)
        MakeCtlArray(_chkAddAutoActiveItems_0, chkAddAutoActiveItems, 20, Me, False, False, True)
        MakeCtlArray(_chkUpdateAutoActiveItems_0, chkUpdateAutoActiveItems, 20, Me, False, False, True)

        MakeCtlArray(_chkAddAutoActiveItems_0, chkAddAutoActiveItems, 20, Me, False, False, True)
        MakeCtlArray(_lblUpdateChannelItems_0, lblUpdateChannelItems, 20, Me, False, False, True)
        MakeCtlArray(_lblAddChannel_0, lblAddChannel, 20, Me, False, False, True)
        MakeCtlArray(_cboInventoryIsQty_0, cboInventoryIsQty, 20, Me, False, False, True)

        ' Runs only after every list exists, so the handlers are attached with all per-store
        ' controls in place.
        AddHandlers()
        Exit Sub
DoneLF:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "cmd Upload Err=" & CStr(Ern) & " " & Erd
        ' In testing, Stop breaks into the debugger and the two listed error numbers resume at the
        ' next statement; otherwise the error is only logged through fnDebug and the sub ends.
        If MyTesting Then
            Stop
            If Ern = 438 Or Ern = -2147220725 Then Resume Next
            DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            ' A retB of 2 is the Cancel result of the Yes/No/Cancel prompt.
            If retB = MsgBoxResult.Cancel Then
                lblMsg.Text = "Canceled (UpCUF00313)"
            End If
        Else
            fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000L)
        End If
    End Sub

    ''' <summary>
    ''' Both load paths call this only inside their iniRead guard, so the lists are built once per
    ''' form instance.
    ''' </summary>
    Private Sub DesignerExtensions()
        PopulateListOFs()
    End Sub

    ''' <summary>
    ''' Resumes an upload for the current store from a number the user types; controls stay disabled
    ''' during the prompt and the upload and are re-enabled on every exit path.
    ''' </summary>
    Private Sub cmdUploadCont_Click(sender As Object, e As EventArgs) Handles cmdUploadCont.Click
        SetCtls(False)
        Dim NoI As String
        Dim NoIVal As Integer
        NoI = InputBox("Resume number ", , "0")
        ' Thousands separators are stripped first, so "1,250" becomes "1250" and passes the
        ' numeric check.
        NoI = Trim(Replace(NoI, ",", ""))
        ' An empty entry skips validation and goes straight to the upload with NoIVal still 0.
        If NoI = "" Then GoTo ContNext
        If Not IsNumeric(NoI) Then
            MsgBox("Not numeric " & NoI)
            SetCtls(True)
            Exit Sub
        Else
            If Math.Round(Val(NoI)) > Integer.MaxValue Or Math.Round(Val(NoI)) < Integer.MinValue Then
                MsgBox("Out of range " & NoI)
                SetCtls(True)
                Exit Sub
            End If
            ' Val returns a Double that is narrowed to Integer with banker's rounding, so "12.7"
            ' gives 13 and "12.5" gives 12.
            NoIVal = Val(NoI)
            ' Zero passes this check, so "0" behaves the same as an empty entry.
            If NoIVal < 0 Then
                MsgBox("Must be positive " & NoI)
                SetCtls(True)
                Exit Sub
            End If
        End If
ContNext:
        Call DoUpload(True, NoIVal, ThisStoreNdx, -3, "")
        SetCtls(True)
    End Sub

    ''' <summary>
    ''' Runs the form's setup without showing it; the first call does full initialisation and later
    ''' calls only refresh the per-store labels and checkboxes. Returns True on success and False
    ''' after an error has been reported.
    ''' </summary>
    Public Function Logical_Form_Load() As Boolean
        Dim I As Short
        Dim J As Short
        Dim Inst As String
        Dim TheCI As String
        Static em As Boolean

        On Error GoTo DoneLL

        If Not iniRead Then
            DesignerExtensions()
            CreateCtlCollection(Me, -3)
            cboItemQtyUpdateNotFoundErrorLvl.SelectedIndex = 0
            ReadIni(Me, True, True, Nothing, "")
            iniRead = True
        End If
        ' Indexing with ThisStoreNdx throws if it is outside the list's range, and control then
        ' passes to DoneLL.
        b = chkUpdateAutoActiveItems.Item(ThisStoreNdx).Checked
        TabsWebUP.SelectTab(0)

        ' Walks the update labels and stops at the first one whose control index is at or beyond
        ' the store count; with 3 stores, labels 0 to 2 get store names and the loop exits at
        ' index 3.
        For Each ctl1 As Label In lblUpdateChannelItems
            I = GetCTLIndex(ctl1)
            Inst = ctl1.Name
            J = frmMain.cboStoreCurrent.Items.Count
            If I >= J Then
                Exit For
            End If
            If I > J - 1 Then
                If frmMain.cboCart(ThisStoreNdx).Text <> "Amazon" And frmMain.cboCart(ThisStoreNdx).Text <> "Yahoo" And frmMain.cboCart(ThisStoreNdx).Text <> "PayPal" Then
                    GoTo NextI
                End If
            End If


            ' A label that maps to a store gets the store's name, and both of its auto-active
            ' checkboxes are enabled.
            ctl1.Text = frmMain.cboStoreCurrent.Items(I)
            Me.lblAddChannel.Item(I).Text = frmMain.cboStoreCurrent.Items(I)
            Me.lblAddChannel.Item(I).Text = ""
            Me.chkAddAutoActiveItems.Item(I).Enabled = True
            Me.chkUpdateAutoActiveItems.Item(I).Enabled = True

            GoTo NextII
' Blanks the labels and clears and disables both checkboxes for that index.
NextI:
            ctl1.Text = ""
            Me.lblAddChannel.Item(I).Text = ""
            Me.chkAddAutoActiveItems(I).Checked = False
            Me.chkAddAutoActiveItems(I).Enabled = False
            Me.chkUpdateAutoActiveItems(I).Checked = False
            Me.chkUpdateAutoActiveItems(I).Enabled = False
NextII:
        Next

        ' em is Static, so it keeps its value across calls; once the first call sets it, later
        ' calls only log.
        If em Then
            fnDebug("frmUp Form_Load Entered Been Here Before", 5, False, True, True, False, False, 100000, 10000000L)
        Else
            ' Keeps the form hidden while its defaults and lists are applied.
            Me.Visible = False
            Me.Hide()
            em = True
            TestInt += 1
            TabsWebUP.SelectedIndex = (0)
            Me.dtpFromUpdateItems.Value = VB.Today
            ' Only the text assignment is guarded here; after On Error GoTo 0 the DoneLL handler
            ' is no longer active, so an error in the rest of this block goes to the caller.
            On Error Resume Next
            Me.dtpFromUpdateItems.Text = CStr(Me.dtpFromUpdateItems.Value)
            Ern = Err.Number
            Erd = Err.Description
            On Error GoTo 0
            If Ern <> 0 Then
                I = I
            End If
            ' The default date range runs from today to tomorrow.
            Me.dtpTo.Value = VB.DateAdd(DateInterval.Day, 1, VB.Today)
            fnDebug("frmUp Form_Load Entered new", 5, False, True, True, False, False, 100000, 10000000L)
            Me.lblCopyright.Text = My.Application.Info.Copyright
            Me.lblMsg.Text = "Bld " & AppVer
            Me.Text = Me.Text & " " & Me.lblMsg.Text
            ' The file list shows only files matching LorveTor*.iif in ProdPath; lblPath later
            ' shows that folder.
            Me.filIIF.Pattern = "LorveTor*.iif"
            Me.filIIF.Path = ProdPath
            ' The current selection is upper-cased and kept before Items.Clear so it can be
            ' restored. If the text is "color" and an entry is "Color", J is set and the text
            ' becomes "COLOR"; with no match, J stays -3 and the text is not set.
            TheCI = UCase(Me.cboCFItemImportCriteria.Text)
            J = -3
            Me.cboCFItemImportCriteria.Items.Clear()
            For I = 0 To cf4Indx - 1
                Me.cboCFItemImportCriteria.Items.Add(CustFld4ItemsAR(I))
                If TheCI <> "" And TheCI = UCase(CustFld4ItemsAR(I)) Then J = I
            Next I
            If J > -1 Then Me.cboCFItemImportCriteria.Text = TheCI
            ' Taken after the build suffix was appended, so the saved caption includes "Bld".
            CaptionOrig = Me.Text

            TabsWebUP.SelectTab(0)

            Me.lblPath.Text = Me.filIIF.Path
            LoadDone = True
            MainWebUPComplete = True
        End If

        Return True
DoneLL:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Web Upload Logical Load Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            If Ern = 70 Then
                retB = MsgBox("The file below is locked by another process. Please release the file then hit YES, no to terminate" & vbNewLine & TheFFN, vbYesNoCancel)
                If retB = MsgBoxResult.Cancel Then lblMsg.Text = "Canceled"
                If retB = MsgBoxResult.No Then CloseEnd()
                Resume
            End If
            If Ern = 438 Or Ern = -2147220725 Then Resume Next
            Resume
        End If
        If Ern = 70 Then
            retB = MsgBox("The file below is locked by another process. Please release the file then hit YES, no to terminate" & vbNewLine & TheFFN, vbYesNoCancel)
            If retB = MsgBoxResult.Cancel Then lblMsg.Text = "Canceled"
            If retB = MsgBoxResult.No Then CloseEnd()
            Resume
        End If
        If Ern = 438 Or Ern = -2147220725 Then Resume Next
        DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        If retB = MsgBoxResult.Cancel Then
            lblMsg.Text = "Canceled (WUpLF00313)"
        End If
        Return False
    End Function

    Private Sub frmWebUpload_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        fnDebug(Me.Name & " Closed ", 5, False, True, True, False, False, 100000, 10000000L)
    End Sub

    ''' <summary>
    ''' Closing by the user is cancelled and the form only hidden, so the same instance and its
    ''' control state are reused the next time it is shown.
    ''' </summary>
    Private Sub frmWebUpload_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        fnDebug(Me.Name & " Closing ", 5, False, True, True, False, False, 100000, 10000000L)
        If e.CloseReason <> CloseReason.UserClosing Then Exit Sub
        e.Cancel = True
        Me.Hide()
    End Sub

    Private Sub frmWebUpload_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim tI As Integer
        Dim I As Integer
        Dim C As Integer
        Dim Inst As String
        Dim TheCI As String

        On Error GoTo DoneLL

        ' Recorded before any setup can resize the control.
        OrigWidthQtyIfNeg = _cboQtyIfNotPositive_0.Width
        If Not iniRead Then
            DesignerExtensions()
            CreateCtlCollection(Me, -3)
            cboItemQtyUpdateNotFoundErrorLvl.SelectedIndex = 0
            ReadIni(Me, True, True, Nothing, "")
            iniRead = True
        End If
        b = chkUpdateAutoActiveItems.Item(ThisStoreNdx).Checked
        SetPVEnables(Me, "for testing", True, False, False, "internal use", ToolTip1)
        TabsWebUP.SelectTab(0)

        ' All tab pages are kept in TabPageCollection before RemoveTabPages runs, so removed pages
        ' stay reachable; outside testing, RemoveTabPages decides which pages leave the tab
        ' control.
        CollectionClear(TabPageCollection)
        For Each TABPage In TabsWebUP.TabPages
            TabPageCollection.Add(TABPage)
        Next
        If Not MyTesting Then
            RemoveTabPages(Me.TabsWebUP, False)
        End If
        ' Shows the upload frame and sets the label for each store index; with more stores than
        ' list entries, the indexing throws and control passes to DoneLL.
        For C = 0 To FormMain.cboStoreCurrent.Items.Count - 1
            fraUploadItems.Item(C).Visible = True

            lblUpdateChannelItems.Item(C).Text = frmMain.cboStoreCurrent.Items(C)
        Next
        TheCI = UCase(cboCFItemImportCriteria.Text)
        I = -3
        C = lblUpdateChannelItems.Count
        ' Needs at least three entries in lblUpdateChannelItems; with fewer, the indexing throws
        ' and control goes to the handler.
        Inst = lblUpdateChannelItems(2).Name
        If Not IsQBPOSMultiStore Then
        End If
DoneLoad:
        Exit Sub
DoneLL:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "frm Web Download Err=" & Ern & " " & Erd
        ' In testing, Resume retries the failing line after Stop; otherwise the error is reported
        ' and Resume DoneLoad ends the load.
        If MyTesting Then
            Stop
            Resume
        End If
        DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume DoneLoad
    End Sub

    ''' <summary>
    ''' Loops the shared ThisStoreNdx over every store, passing False to DoUpload for the first
    ''' store and True for the rest; afterwards ThisStoreNdx equals the store count, and the
    ''' function returns the default False.
    ''' </summary>
    Private Function DoUploadAllNotUsed() As Boolean
        For ThisStoreNdx = 0 To frmMain.cboStoreCurrent.Items.Count - 1
            Call DoUpload(ThisStoreNdx <> 0, 0, -3, -3, "")
        Next
    End Function
End Class
