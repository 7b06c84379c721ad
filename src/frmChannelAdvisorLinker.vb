Option Strict Off
Option Explicit On

''' <summary>
''' Links the items of the checked interfaces to Channel Advisor. Each interface's items are read
''' through its own Download Items run; while the linker runs, DoDownloadItems hands every item
''' record to CALinkerLoadItem, which sends it with ChannelAdvisorSyncInventorySub instead of adding
''' it to QBPOS. Row i belongs to interface i; dtpTargetFrom(20) is the shared {QBPOS} date.
''' </summary>
Partial Friend Class frmChannelAdvisorLinker
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by the item loads of the last run: whether any item went to Channel Advisor, how many
    ''' did, and the last message.
    ''' </summary>
    Public CALinkerLoaded As Boolean
    Public CALinkerLoadCnt As Integer
    Public CALinkerLoadLast As String = ""
    ''' <summary>
    ''' One picker per interface row (0 to 19) and the shared one at 20. All carry the Name
    ''' "dtpTargetFrom", because the last-order files key them by that name and an index.
    ''' </summary>
    Public dtpTargetFrom As List(Of DateTimePicker)
    ''' <summary>
    ''' Items added to the request that has not been sent yet.
    ''' </summary>
    Private BatchCnt As Integer
    ''' <summary>
    ''' Set when an item of the interface being linked was not sent.
    ''' </summary>
    Private LoadFailed As Boolean
    Private Const RowsMax As Short = 20
    Private Const RowHeight As Integer = 26

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        DesignerExtensions()
    End Sub

    ''' <summary>
    ''' Builds rows 1 to 19 as copies of row 0, so every interface has its check box, date and
    ''' class name before the settings are read.
    ''' </summary>
    Private Sub DesignerExtensions()
        Dim i As Short
        dtpTargetFrom = New List(Of DateTimePicker)
        dtpTargetFrom.Add(_dtpTargetFrom_0)
        For i = 1 To RowsMax - 1
            Dim CHK As New CheckBox
            CHK.Checked = True
            chkTargetActive.SetIndex(AddRowCtl(CHK, _chkTargetActive_0, i), i)
            dtpTargetFrom.Add(AddRowCtl(New DateTimePicker, _dtpTargetFrom_0, i))
            dtpTargetFrom(i).Format = DateTimePickerFormat.Short
            txtCAAttribClassName.SetIndex(AddRowCtl(New TextBox, _txtCAAttribClassName_0, i), i)
        Next
        dtpTargetFrom.Add(_dtpTargetFrom_20)
    End Sub

    Private Function AddRowCtl(Of T As Control)(ByVal pCtl As T, ByVal pCtl0 As T, ByVal pNdx As Short) As T
        pCtl.Name = If(pCtl0.Name.StartsWith("_"), Replace(pCtl0.Name, "_0", "_" & pNdx), pCtl0.Name)
        pCtl.Tag = pCtl0.Tag
        pCtl.Size = pCtl0.Size
        pCtl.Location = New Point(pCtl0.Left, pCtl0.Top + pNdx * RowHeight)
        pCtl.TabIndex = pCtl0.TabIndex + 100 * pNdx
        Me.Controls.Add(pCtl)
        Return pCtl
    End Function

    ''' <summary>
    ''' The settings are read once; every call then names the rows after the interfaces and hides
    ''' the rows that have none.
    ''' </summary>
    Public Function Logical_Form_Load() As Boolean
        Me.Visible = False
        Me.Hide()
        Static FormLoaded As Boolean
        If Not FormLoaded Then
            FormLoaded = True
            Call CreateCtlCollection(Me, -3)
            Call ReadIni(Me, True, True, Nothing, "")
        End If
        Dim i As Short
        For i = 0 To RowsMax - 1
            Dim HasStore As Boolean = i < frmMain.cboStoreCurrent.Items.Count
            If HasStore Then chkTargetActive(i).Text = frmMain.cboStoreCurrent.Items(i).ToString
            chkTargetActive(i).Visible = HasStore
            dtpTargetFrom(i).Visible = HasStore
            txtCAAttribClassName(i).Visible = HasStore
        Next
        lblMsg.Text = CALinkerLoadLast
        Return True
    End Function

    ''' <summary>
    ''' Links every checked interface except the Channel Advisor one, which is the target. Each
    ''' interface that links without a failure gets the start time as its date, and so does the
    ''' shared date when all did. Returns False when there is no Channel Advisor interface or any
    ''' link failed; retB is left as the failing step set it.
    ''' </summary>
    Public Function DoAllCmdUploads() As Boolean
        Dim Ndx As Short
        Dim StartDt As Date = Now
        Dim SaveNdx As Integer = frmMain.cboStoreCurrent.SelectedIndex
        Dim SaveDoingAll As Boolean = bDoingAllDownloads

        fnDebug("Channel Advisor Linker Do All Cmd Uploads Entered")
        CALinkerLoaded = False
        CALinkerLoadCnt = 0
        ThisChannelAdvisorNdx = -3
        For Ndx = 0 To frmMain.cboStoreCurrent.Items.Count - 1
            If frmMain.cboCart(Ndx).Text Like ChannelAdvisors & "*" Then
                ThisChannelAdvisorNdx = Ndx
                Exit For
            End If
        Next
        If ThisChannelAdvisorNdx < 0 Then
            lblMsg.Text = "No Channel Advisor interface to link the items to"
            CALinkerLoadLast = lblMsg.Text
            fnDebug(lblMsg.Text)
            Return False
        End If

        ' Downloads run unattended, as they do for All Downloads.
        bDoingAllDownloads = True
        DoAllCmdUploads = True
        For Ndx = 0 To Math.Min(frmMain.cboStoreCurrent.Items.Count, RowsMax) - 1
            If Ndx <> ThisChannelAdvisorNdx AndAlso chkTargetActive(Ndx).Checked Then
                If DoCmdUpload(Ndx) Then
                    dtpTargetFrom(Ndx).Value = StartDt
                Else
                    DoAllCmdUploads = False
                    If retB = 2 Then Exit For
                End If
            End If
        Next
        If DoAllCmdUploads Then dtpTargetFrom(20).Value = StartDt
        bDoingAllDownloads = SaveDoingAll
        If SaveNdx >= 0 Then frmMain.cboStoreCurrent.SelectedIndex = SaveNdx

        lblMsg.Text = "Channel Advisor Linker done, items sent=" & CALinkerLoadCnt & IIf(DoAllCmdUploads, "", ", with failures")
        CALinkerLoadLast = lblMsg.Text
        WriteLog("INFO" & vbTab & vbTab & vbTab & lblMsg.Text, False)
        fnDebug("Channel Advisor Linker Do All Cmd Uploads Exit " & DoAllCmdUploads)
    End Function

    ''' <summary>
    ''' Runs Download Items for one interface with the linker active, then sends what is still
    ''' queued in the open request. Returns False when Download Items left no file to import or an
    ''' item was not sent.
    ''' </summary>
    Private Function DoCmdUpload(ByVal pNdx As Short) As Boolean
        BatchCnt = 0
        LoadFailed = False
        FileToImport = ""
        frmMain.cboStoreCurrent.SelectedIndex = pNdx
        Call frmMain.CartSetup(frmMain.cboCart(pNdx).Text, False, "")
        lblMsg.Text = "Linking the items of " & frmMain.cboStoreCurrent.Text & " to Channel Advisor"
        lblMsg.Refresh()
        ThisChannelOtherNdx = pNdx
        frmMain.cmdDownloadItems_Click(frmMain.cmdDownloadItems, EventArgs.Empty)
        ThisChannelOtherNdx = -3
        DoCmdUpload = FileToImport <> "" AndAlso Not LoadFailed
        If BatchCnt > 0 Then
            DoCmdUpload = ChannelAdvisorSyncInventorySub("", Flds, True, ThisChannelAdvisorNdx, True, False, True) AndAlso DoCmdUpload
            BatchCnt = 0
        End If
    End Function

    ''' <summary>
    ''' Adds the current item record to the Channel Advisor request, starting a new request for the
    ''' first item of a block and sending it when the block (frmSettings items per block) is full.
    ''' </summary>
    Public Function CALinkerLoadItem() As Boolean
        Dim SKU As String = ""
        Dim BlockSize As Integer = CInt(Val(frmSettings.txtCAItemsPerBlock.Text))
        If BlockSize <= 0 Then BlockSize = 1
        Call GetFldIfThere(SKU, pgmFInvItem)
        BatchCnt += 1
        CALinkerLoadItem = ChannelAdvisorSyncInventorySub(SKU, Flds, True, ThisChannelAdvisorNdx, BatchCnt >= BlockSize, BatchCnt = 1)
        If BatchCnt >= BlockSize Then BatchCnt = 0
        If CALinkerLoadItem Then
            CALinkerLoadCnt += 1
            CALinkerLoaded = True
        Else
            LoadFailed = True
        End If
        CALinkerLoadLast = lblMsg.Text
    End Function

    Private Sub cmdUpload_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpload.Click
        cmdUpload.Enabled = False
        Call DoAllCmdUploads()
        cmdUpload.Enabled = True
    End Sub

    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        iniChanged = True
        Call SaveSettings(Nothing, "")
        Me.Hide()
    End Sub

    Private Sub cmdReturn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReturn.Click
        Me.Hide()
    End Sub
End Class
