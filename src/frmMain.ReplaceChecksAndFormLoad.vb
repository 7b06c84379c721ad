Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    Public TabPagesCollection As Collection
    Private TimerSave As Object
    Private sLineFeesAmtAR() As String

    Private Sub chkReplaceShipMethod_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkReplaceShipMethod.CheckStateChanged
        Dim zcheck_CheckStateChanged As Short = 0
        Dim ErrCheckState As String = ""
        ' Runs when the ship-method replacement box changes: checking it loads the table only if
        ' none is loaded yet (RepSMNdx = 0), and unchecking it empties a loaded table. Events
        ' raised while MainComplete is False are ignored, so no table is loaded or cleared then.
        On Error GoTo ChkREPSHIPMethCSC
        If MainComplete = False Then Exit Sub
        ' Static, so the flag keeps its value between calls. Setting CheckState below raises this
        ' event again, and the flag makes that nested call exit at once.
        Static working As Boolean
        If working = True Then Exit Sub
        working = True
        If chkReplaceShipMethod.Checked Then
            If RepSMNdx = 0 Then
                If GetReplFile("ShipMethod", RepShipMethodFndAR, RepShipMethodAR, RepSMNdx, 0, RepShipMethodItemAR, Nothing, "", Nothing, "", Nothing, -3, "") = False Then
                    ' GetReplFile returned False. A retB of 2 unchecks the box without a message;
                    ' any other value reports the failure in the label and a message box.
                    If retB = 2 Then
                        chkReplaceShipMethod.CheckState = 0
                    Else
                        lblMsg.Text = "Failed to load Shippmethod rep table "
                        lblMsg.Refresh()
                        MsgBox(lblMsg.Text)
                    End If
                Else
                    ' For example, a count of 12345 shows as "Table Loaded count=12,345", and a
                    ' count of 0 shows as "0".
                    lblMsg.Text = "Table Loaded count=" & Format(RepSMNdx, "#,###,##0")
                    lblMsg.Refresh()
                End If
            End If
        Else
            If Not chkReplaceShipMethod.Checked AndAlso RepSMNdx > 0 Then
                ' The count goes back to 0 before the arrays shrink to one element each (index 0),
                ' so checking the box again reloads the table from the start.
                RepSMNdx = 0
                ReDim RepShipMethodAR(RepSMNdx)
                ReDim RepShipMethodFndAR(RepSMNdx)
                ReDim RepShipMethodItemAR(RepSMNdx)
                lblMsg.Text = "Shipping Method Rep table cleared"
                lblMsg.Refresh()
            End If '  of if was actually on
        End If '  of if newstate is unchecked
        working = False
        Exit Sub
ChkREPSHIPMethCSC:
        ' Under MyTesting the debugger stops and Resume retries the failing line; otherwise the
        ' error is logged through fnDebug and shown in the label.
        Ern = Err.Number : Erd = Err.Description
        Msg = "chk Replace items check state err=" & Ern & " " & Erd
        If MyTesting Then Stop : Resume
        Call fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000L)
        lblMsg.Text = Msg
    End Sub

    ''' <summary>
    ''' Works like the ship-method handler, but for the item table. It also passes GetReplFile the
    ''' file name, record, condition and temporary arrays that the item table uses.
    ''' </summary>
    Private Sub chkReplaceItems_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkReplaceItems.CheckStateChanged
        Dim zcheck_CheckStateChanged As Short = 0
        Dim ErrCheckState As String = ""
        On Error GoTo ChkREPITEMCSC
        If MainComplete = False Then Exit Sub
        Static working As Boolean
        If working = True Then Exit Sub
        working = True
        If chkReplaceItems.Checked Then
            If RepItemNdx = 0 Then
                If GetReplFile("Item", RepItemFndAR, RepItemAR, RepItemNdx, 0, Nothing, RepItemTempAR, RepItemFFN, RepItemRecsAR, ItemRepRec1, RepItemCondAR, -3, "") = False Then
                    If retB = 2 Then '  nada cancel
                        chkReplaceItems.CheckState = 0
                    Else
                        MsgBox("Failed to load table")
                        lblMsg.Text = "Failed to load table"
                        lblMsg.Refresh()
                    End If
                Else
                    lblMsg.Text = "Table Loaded count=" & Format(RepItemNdx, "#,###,##0")
                    lblMsg.Refresh()
                End If
            End If
        Else
            If Not chkReplaceItems.Checked AndAlso RepItemNdx > 0 Then
                RepItemNdx = 0
                ' RepItemNdx is set to 0 first, so the ReDims below leave single-element arrays
                ' and a later check reloads the table.
                ReDim RepItemFndAR(RepItemNdx)
                ReDim RepItemAR(RepItemNdx)
                ReDim RepItemTempAR(0)
                lblMsg.Text = "Items Rep table cleared"
                lblMsg.Refresh()
            End If '  of if was actually on
        End If
        working = False
        Exit Sub
ChkREPITEMCSC:
        Ern = Err.Number : Erd = Err.Description
        Msg = "chk Replace items check state err=" & Ern & " " & Erd
        If MyTesting Then Stop : Resume
        Call fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000L)
        lblMsg.Text = Msg
    End Sub

    ''' <summary>
    ''' QBOE mode is refused up front. Otherwise frmPurchases is shown only when its
    ''' Logical_Form_Load returns True.
    ''' </summary>
    Private Sub cmdPurchases_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        If DoingQBOE Then
            MsgBox("Not supported in QBOE")
            Exit Sub
        End If
        If frmPurchases.Logical_Form_Load Then frmPurchases.Show()
    End Sub

    Private Function LoadHouseKeeper()
        ' ReDim with upper bound 5 gives six empty strings, indexes 0 to 5.
        ReDim sLineFeesAmtAR(5)
    End Function

    ''' <summary>
    ''' Start-up of the main window. All of the set-up below sits in one Try, so a failure at any
    ''' step skips the rest of the steps and goes to the critical-error prompt.
    ''' </summary>
    Private Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim Zform_Load As Short = 0
        Dim zcol As Short = 0
        Dim zrow As Short = 0
        Dim ct1 As Short = 0
        Dim ct2 As Short = 0
        Dim ErrorMessage As String = ""
        Try
            ' With ProdPath still empty the form was started first (application framework): the
            ' development-path check runs and Main is called below. The wiring runs either way, so
            ' it is also in place when Sub Main started the program and shows this form.
            If ProdPath = "" Then
                ' A program folder matching either development path switches the testing flags on
                ' and turns off the trial mode.
                If InStr(UCase(My.Application.Info.DirectoryPath), "\ACCNT\CODE\") > 0 OrElse InStr(My.Application.Info.DirectoryPath, ":\AccntCodePackaging\") > 0 Then
                    pvTrial = False
                    thisPV = 9
                    MyComputer = True : MyTesting = True : TestingDontUpdate = True
                    DoingForIntuitBol = False
                    If Not MyTesting Then Stop Else TestingDontUpdate = True : MyTesting = True
                End If

                AppFrameWorkOn = True
            End If

                ' Several global form references, including the splash, store and company ones,
                ' are pointed at this same window. Code that addresses them therefore reaches this
                ' form's controls, and all of them are assigned before Main is called.
                FormStores = Me
                frmStores = Me
                FormSpecial = frmSpecial
                formChannelAdvsiorLinker = frmChannelAdvisorLinker
                FormQBCompany = Me

                FormWebDownload = frmWebDownLoad
                FormWebUpload = frmWebUpload
                FormWebRemote = frmWebRemote
                FormMain = Me
                FormAbout = frmAbout
                frmSplash = Me
                FormSplash = Me
                FormStoresAdvanced = frmStoresAdvanced
                FormStoreControls = frmStoreControls
                FormChannelAdvisorLinker = frmChannelAdvisorLinker
                FormSettingsBase = frmSettingsBase
                FormSettings = frmSettings
                FormProductUpdate = frmProductUpdate
                FormCartDefaults = frmSettings
                FormQBPOSStoresToSites = frmQBPOSStoresToSites
                FormInventorySites = frmInventorySites

                FormCustomFlds = frmCustomFlds

                Call DesignerExtensions("")

                If AppFrameWorkOn Then Call Main()
                lblMsgCurr = lblMsg


            Call fnDebug("Form_Load Entered " & RegisteredOwner & "/" & RegisteredOrg &
                     " " & OSProductName & " ver " & OSCurrentVersion, 5, False, True, True, False, False, 100000, 10000000L)

            Call CreateCtlCollection(Me, -3)
            Call LoadHouseKeeper()
            Call fnDebug("Form_Load command=" & Command() & "||||||" & MyCommand, 5, False, True, True, False, False, 100000, 10000000L)
            ' FormQBCompany is Me, so this selects the first entry of this form's own list. If the
            ' list is empty, this line throws, and the Catch below handles it.
            FormQBCompany.cboPurchaseOrderStatus.SelectedIndex = 0
            lblWorkingFolder.Text = "Working Folder Double Click here to Explore " & ProdPath

            If MyTesting Then
            End If

            ' The collection is cleared and then refilled in tab order. A VB Collection is
            ' 1-based, so the first tab page is item 1.
            Call CollectionClear(TabPagesCollection)
            For Each TABPage In SSTab1.TabPages
                Call TabPagesCollection.Add(TABPage)
            Next

            ' An upper bound of 50 gives 51 slots, and the line counter starts again at 0.
            ReDim CFData1PerLineAR(50) 'as String '  DataArr1 per Grid array
            CFLine1PerNdx = 0
            frmSplash = Me
            Me.Text = My.Application.Info.ProductName & " Bld" & AppVer
            ' In trial mode, "TRIAL " is appended straight after the build text with no separating
            ' space.
            Dim ZState As Boolean = True : If pvTrial Then Text = Text & "TRIAL "
            SSTab1.SelectTab(0)
            ' The tabs stay unusable while start-up goes on.
            SSTab1.Enabled = False
            ' frmSplash was set to Me just above, so the names match here. The old timer interval
            ' is saved, and a 100 ms timer is started, tagged with this form's name through
            ' TimerFunctionReturn.
            If frmSplash.Name = Me.Name Then
                TimerSave = Timer1.Interval
                TimerFunctionReturn = Me.Name
                Timer1.Interval = 100
                Timer1.Enabled = True
            Else
                Call frmMain_logical_Form("")
            End If
            ' The two status lists get the same four entries. Index 0 is blank, so "no status" can
            ' be picked.
            cboSOStatus.Items.Clear()
            cboSOStatus.Items.Add("")
            cboSOStatus.Items.Add("OPEN")
            cboSOStatus.Items.Add("CLOSED")
            cboSOStatus.Items.Add("PENDING")

            cboTempSOStatus.Items.Clear()
            cboTempSOStatus.Items.Add("")
            cboTempSOStatus.Items.Add("OPEN")
            cboTempSOStatus.Items.Add("CLOSED")
            cboTempSOStatus.Items.Add("PENDING")

            Call DoItHouseKeeper("")

            Call fnDebug("Main Complete ", 5, False, True, True, False, False, 100000, 10000000L)
        Catch ex As Exception
            ' Err.Number is reported next to the exception text, and the inner exception's message
            ' is appended when there is one. The combined message goes to DoErrorsNoReturn as a
            ' CRITICAL entry with a Yes/No continue-or-terminate prompt.
            ErrorMessage = "Frm load Err Err=" & Err.Number & " " & ex.Message
            If Not ex.InnerException Is Nothing Then ErrorMessage = ErrorMessage & " " & ex.InnerException.Message
            If MyTesting Then Stop
            Call ErrorLogHandling.DoErrorsNoReturn(ErrorMessage, "CRITICAL" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & ErrorMessage, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        End Try
    End Sub

End Class
