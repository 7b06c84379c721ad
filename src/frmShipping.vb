Option Strict Off
Option Explicit On

Imports Interop.qbposfc4
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
''' <summary>
''' Settings form for each carrier's shipping export, plus the routine that writes a sale's record.
''' Tab index and control-array index both follow ThisShipperNdx: 0 General, 1 Stamps.com, 2 UPS
''' Web, 3 UPS WorldShip.
''' </summary>
Friend Class frmShipping
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Set by DesignerExtension to the size after it has been clamped to the screen.
	''' </summary>
	Public LastSize As System.Drawing.Size
	Public ScreenWidthChange As Integer = 0
	Public ScreenHeightChange As Integer = 0
	Public ScreenWidthRatio As Double = 0
	Public ScreenHeightRatio As Double = 0
	''' <summary>
	''' Shared by frmShipping_Load and Logical_Form_Load, so the control collection, layout and ini
	''' read happen once, whichever of the two runs first.
	''' </summary>
	Private iniRead As Boolean
	
	''' <summary>
	''' Its only work is the AddHandlers call. On an error, control goes to L1 and then to L0, which
	''' logs the message kept in sErrMsg.
	''' </summary>
	Private Sub PopulateListOFs()
		Dim i As Integer
		Dim J As Integer
		Dim S As String = ""
		Dim sErrMsg As String
		Dim bExit As Boolean
		
		On Error GoTo L1
		
		AddHandlers()
		
		Exit Sub
L0: 
		CommonM.fnDebug(Me.Name & " Populate list OFs exit " & bExit & " " & sErrMsg)
		Exit Sub
L1: 
		CommonM.Ern = Err.Number
		CommonM.Erd = Err.Description
		CommonM.Msg = Me.Name & " Populate list OFs  Err=" & CommonM.Ern & " " & CommonM.Erd
        ' In testing mode, Stop breaks into the debugger and Resume retries the failing line.
        ' Otherwise the error is reported and control moves on to L0.
        If CommonM.MyTesting Then Stop : Resume
		sErrMsg = CommonM.Msg
		ErrorLogHandling.DoErrorsNoReturn(CommonM.Msg, "CRITICAL" & CommonM.Msg, "Click YES to continue, NO to terminate")
		Resume L0
	End Sub
	Private Sub AddHandlers()
	End Sub
    ''' <summary>
    ''' Clamps the form to the primary screen's bounds, records LastSize, and matches the frames in
    ''' fraBase through MakeFrameSameAs0. It returns no value, so its result is always False.
    ''' </summary>
    Function DesignerExtension() As Boolean
		
		Dim i As Integer
		Dim S As String
		
		PopulateListOFs()
		If Me.Width > Screen.PrimaryScreen.Bounds.Width Then
			Me.Width = Screen.PrimaryScreen.Bounds.Width
		End If
		If Me.Height > Screen.PrimaryScreen.Bounds.Height Then
			Me.Height = Screen.PrimaryScreen.Bounds.Height
		End If
		LastSize = Me.Size
		CommonM.MakeFrameSameAs0(fraBase)
		
	End Function
	
	
	''' <summary>
	''' Loads the form hidden and leaves only the General tab visible. Settings come from the ini
	''' file the first time through.
	''' </summary>
	Private Sub frmShipping_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Static bGotMsg As Boolean
		Dim i As Short
		Dim k As Short
		Dim ndx As Short
		Dim j As Short
		Dim NN As Short
		Dim S As String = ""
		Dim sMsg1 As String = ""
		Dim sMsg2 As String = ""
		Dim sMsg3 As String = ""
		Dim sMsg4 As String = ""
		Dim sMsg5 As String = ""
		Dim sMsg6 As String = ""
		Dim sMsg7 As String = ""
		
		' bGotMsg is Static, so it survives between calls. Any later Load event exits here and
		' repeats none of the setup.
		If bGotMsg Then Exit Sub
		bGotMsg = True
		Me.Hide()
		Me.Visible = False
		Me.Hide()
		
		' Starts at 1 so tab 0, General, stays visible. For example, with 12 pages the loop hides
		' pages 1 through 11.
		For i = 1 To SSTab1.TabPages.Count - 1
			SSTab1.TabPages.Item(i).Visible = False
		Next i
        ' Page 11 is the "Internal" tab, which is shown only in testing mode.
        If CommonM.MyTesting Then SSTab1.TabPages.Item(11).Visible = True
		
		' The order matters: the control collection is built before the layout pass and ReadIni,
		' matching Logical_Form_Load.
		If Not iniRead Then
			CommonM.CreateCtlCollection((Me))
			DesignerExtension()
			CommonM.ReadIni((Me))
			iniRead = True
		End If
		CommonM.SetPVEnables(Me, "for testing", True, False, False, "internal use", ToolTip1)

        Exit Sub

L0:
        CommonM.Ern = Err.Number
		CommonM.Erd = Err.Description
		CommonM.Msg = "frm Shipping Load Err=" & CommonM.Ern & " " & CommonM.Ern
		If CommonM.MyTesting Then Stop : Resume
		ErrorLogHandling.DoErrorsNoReturn(CommonM.Msg, "INFO" & vbTab & vbTab & vbTab & vbTab & CommonM.Msg,  "Click YES to continue, NO to terminate")
	End Sub
	''' <summary>
	''' Runs the same one-time setup without showing the form. It returns True on success, including
	''' when setup was already done. After an error it returns False.
	''' </summary>
	Function Logical_Form_Load() As Boolean
		Dim i As Short
		Dim k As Short
		Dim ndx As Short
		Dim j As Short
		Dim NN As Short
		Dim S As String = ""
		Dim sMsg1 As String = ""
		Dim sMsg2 As String = ""
		Dim sMsg3 As String = ""
		Dim sMsg4 As String = ""
		Dim sMsg5 As String = ""
		Dim sMsg6 As String = ""
		Dim sMsg7 As String = ""
		
		On Error GoTo L0
		
		If Not iniRead Then
			CommonM.CreateCtlCollection((Me))
			DesignerExtension()
			CommonM.ReadIni((Me))
			iniRead = True
		End If
		Logical_Form_Load = True
		Exit Function
L0: 
		CommonM.Ern = Err.Number
		CommonM.Erd = Err.Description
		CommonM.Msg = "frm Shipping Load Err=" & CommonM.Ern & " " & CommonM.Erd
		If CommonM.MyTesting Then Stop : Resume
        ErrorLogHandling.DoErrorsNoReturn(CommonM.Msg, "INFO" & vbTab & vbTab & vbTab & vbTab & CommonM.Msg,  "Click YES to continue, NO to terminate")
	End Function
	
	Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
		CommonM.iniChanged = True
		CommonM.SaveSettings(Nothing, "")
		Me.Hide()
	End Sub
	
	Private Sub cmdReturn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReturn.Click
		Me.Hide()
	End Sub
	
	Private Sub cmdSaveSettings_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSaveSettings.Click
		cmdSaveSettings.Enabled = False
		CommonM.iniChanged = True
		CommonM.SaveSettings(Nothing, "")
		cmdSaveSettings.Enabled = True
		lblMsg.Text = "Settings Saved"
	End Sub
	
	''' <summary>
	''' Appends nothing; it writes one sale's shipping record to the carrier's output file. The
	''' record holds name, address, phone, e-mail and the caller's package values. It returns True
	''' only after the line is written and the file closed.
	''' </summary>
	Function DoTheShipping(ByRef pTrnsObj As Object, ByRef pCustRet As ICustomerRet, Optional ByRef pWeightLbs As String = "", Optional ByRef pWeightOz As String = "", Optional ByRef pType As String = "", Optional ByRef pService As String = "", Optional ByRef pLen As String = "", Optional ByRef pWidth As String = "", Optional ByRef pHeight As String = "", Optional ByRef pNotify As String = "", Optional ByRef pInsAmt As String = "", Optional ByRef pUseBillingAddr As Boolean = False, Optional ByRef pUseBillingIfNoShipping As Boolean = True, Optional ByRef pOpen As Boolean = False, Optional ByRef pOpenHow As String = "O") As Boolean
		Dim nToFile As Integer
		Dim Delim As String
		Dim shipperInfo() As String
        Dim sAddress(11) As String
        Dim i As Short
		Dim k As Short
		Dim ndx As Short
		Dim j As Short
		Dim NN As String = ""
		Dim S1 As String = ""
		Dim sMsg1 As String = ""
		Dim sMsg2 As String = ""
		Dim sMsg3 As String = ""
		Dim sMsg4 As String = ""
		Dim sMsg5 As String = ""
		Dim sMsg6 As String = ""
		Dim sMsg7 As String = ""
        Dim sFile As String
        Dim ndxAddr As Short
        Dim sAddress1 As String = ""

        'Move this over to calling program 
        On Error GoTo L0
        ' Returns False without touching any file when thisPV is below 5.
        If (thisPV < 5) Then Return False
        ' A disabled carrier, or file type "None", ends the function with the default result
        ' False.
        If chkShippingEnabled(ThisShipperNdx).CheckState = CheckState.Unchecked Or optShippingFileNone(ThisShipperNdx).Checked Then Exit Function
        fnDebug("Do The Shipping Entry ")
        ' Creates 31 slots. Indices 0 to 28 line up with the 29 header columns. Slots that are
        ' never set join as empty fields.
        ReDim shipperInfo(30)

        ' The default is tab-delimited. Only the CSV option switches to a comma, and the header is
        ' rewritten with the same delimiter.
        Delim = vbTab
		If optShippingFileCSV(ThisShipperNdx).Checked Then Delim = ","
        ' nToFile is a local that starts at 0, so this branch runs on every call. The file is
        ' reopened with OpenMode.Output, which creates or empties it, and the header, if wanted,
        ' comes before the single record.
        If pOpen Or nToFile = 0 Then
            FileClose(99)
            nToFile = 0
            sFile = txtShippingOutFFN(ThisShipperNdx).Text
            FileOpen(99, sFile, OpenMode.Output)
            If chkShippingWriteHeader(ThisShipperNdx).Checked Then
                'Change delim to customer specific delim
                PrintLine(99, Replace("Name,Addr1,Addr2,Addr3,Addr4,Addr5,City,State,PostalCode,Country,Zone,RefNo1,RefNo2,RefNo3,Type,Service,Opt1,Opt2,Res1,WghtLbs,WghtOz,Lgth,Width,Height,Res2,Phone,Email,Notify,InsAmt", ",", Delim))
                nToFile = nToFile + 1
            End If
        End If
        ndxAddr = 0
        sAddress1 = ""
        NN = ""
        ' The shipping address is used unless the caller asks for billing. Each field goes to its
        ' fixed column in shipperInfo and is also added to sAddress1, which later decides whether
        ' the billing fallback runs.
        If Not pUseBillingAddr Then
            NN = ""
            QBPOSGetValFN(pTrnsObj.CustomerRef, NN)
            shipperInfo(0) = NN
            sAddress1 = sAddress1 & NN
            ' Only non-empty name and address lines are packed into sAddress, so gaps close up.
            ' For example, name, Addr1 and Addr3 fill slots 0 to 2.
            If NN <> "" Then sAddress(ndxAddr) = NN : ndxAddr = ndxAddr + 1

            NN = ""
            QBPOSGetValFN(pTrnsObj.ShipAddress.Addr1, NN)
            shipperInfo(1) = NN
            sAddress1 = sAddress1 & NN
            If NN <> "" Then sAddress(ndxAddr) = NN : ndxAddr = ndxAddr + 1
            NN = ""
            QBPOSGetValFN(pTrnsObj.ShipAddress.Addr2, NN)
            shipperInfo(2) = NN
            sAddress1 = sAddress1 & NN
            If NN <> "" Then sAddress(ndxAddr) = NN : ndxAddr = ndxAddr + 1
            NN = ""
            QBPOSGetValFN(pTrnsObj.ShipAddress.Addr3, NN)
            shipperInfo(3) = NN
            sAddress1 = sAddress1 & NN
            If NN <> "" Then sAddress(ndxAddr) = NN : ndxAddr = ndxAddr + 1
            NN = ""
            QBPOSGetValFN(pTrnsObj.ShipAddress.Addr4, NN)
            shipperInfo(4) = NN
            sAddress1 = sAddress1 & NN
            If NN <> "" Then sAddress(ndxAddr) = NN : ndxAddr = ndxAddr + 1
            NN = ""
            QBPOSGetValFN(pTrnsObj.ShipAddress.Addr5, NN)
            shipperInfo(5) = NN
            sAddress1 = sAddress1 & NN
            If NN <> "" Then sAddress(ndxAddr) = NN : ndxAddr = ndxAddr + 1
            NN = ""
            ' City, state, postal code and country go only into shipperInfo and sAddress1, never
            ' into the packed sAddress lines.
            QBPOSGetValFN(pTrnsObj.ShipAddress.City, NN)
            shipperInfo(6) = NN
            sAddress1 = sAddress1 & NN
            NN = ""
            QBPOSGetValFN(pTrnsObj.ShipAddress.State, NN)
            shipperInfo(7) = NN
            sAddress1 = sAddress1 & NN
            NN = ""
            QBPOSGetValFN(pTrnsObj.ShipAddress.PostalCode, NN)
            shipperInfo(8) = NN
            sAddress1 = sAddress1 & NN
            NN = ""
            QBPOSGetValFN(pTrnsObj.ShipAddress.Country, NN)
            shipperInfo(9) = NN
            sAddress1 = sAddress1 & NN
        End If
        ' Billing is used when no shipping field, name included, had a value, or when
        ' pUseBillingAddr is set. A sale whose only value is a customer name gives a non-empty
        ' sAddress1, so it keeps the mostly empty shipping columns. In the fallback case ndxAddr
        ' is still 0, so billing lines start at slot 0.
        If sAddress1 = "" Or pUseBillingAddr Then
            NN = ""
            QBPOSGetValFN(pTrnsObj.CustomerRef, NN)
            shipperInfo(0) = NN
            If NN <> "" Then sAddress(ndxAddr) = NN : ndxAddr = ndxAddr + 1
            NN = ""
            QBPOSGetValFN(pTrnsObj.BillAddress.Addr1, NN)
            shipperInfo(1) = NN
            If NN <> "" Then sAddress(ndxAddr) = NN : ndxAddr = ndxAddr + 1
            NN = ""
            QBPOSGetValFN(pTrnsObj.BillAddress.Addr2, NN)
            shipperInfo(2) = NN
            If NN <> "" Then sAddress(ndxAddr) = NN : ndxAddr = ndxAddr + 1
            NN = ""
            QBPOSGetValFN(pTrnsObj.BillAddress.Addr3, NN)
            shipperInfo(3) = NN
            If NN <> "" Then sAddress(ndxAddr) = NN : ndxAddr = ndxAddr + 1
            NN = ""
            QBPOSGetValFN(pTrnsObj.BillAddress.Addr4, NN)
            shipperInfo(4) = NN
            If NN <> "" Then sAddress(ndxAddr) = NN : ndxAddr = ndxAddr + 1
            NN = ""
            QBPOSGetValFN(pTrnsObj.BillAddress.Addr5, NN)
            shipperInfo(5) = NN
            If NN <> "" Then sAddress(ndxAddr) = NN : ndxAddr = ndxAddr + 1
            NN = ""
            QBPOSGetValFN(pTrnsObj.BillAddress.City, NN)
            shipperInfo(6) = NN
            sAddress1 = sAddress1 & NN
            NN = ""
            QBPOSGetValFN(pTrnsObj.BillAddress.State, NN)
            shipperInfo(7) = NN
            sAddress1 = sAddress1 & NN
            NN = ""
            QBPOSGetValFN(pTrnsObj.BillAddress.PostalCode, NN)
            shipperInfo(8) = NN
            sAddress1 = sAddress1 & NN
            NN = ""
            QBPOSGetValFN(pTrnsObj.BillAddress.Country, NN)
            shipperInfo(9) = NN
            sAddress1 = sAddress1 & NN
        End If
        ' Phone and e-mail come from the customer record pCustRet, not from the transaction.
        QBPOSGetVal(pCustRet.Phone, shipperInfo(25))
        QBPOSGetVal(pCustRet.EMail, shipperInfo(26))
        shipperInfo(27) = pNotify
        shipperInfo(28) = pInsAmt
        ' Package values are copied as the caller passed them, into the WghtLbs, WghtOz, Lgth,
        ' Width, Height, Type and Service columns.
        shipperInfo(19) = pWeightLbs
        shipperInfo(20) = pWeightOz
        shipperInfo(21) = pLen
        shipperInfo(22) = pWidth
        shipperInfo(23) = pHeight
        shipperInfo(14) = pType
        shipperInfo(15) = pService

        ' Shrinks sAddress to the lines actually filled. If ndxAddr is 0, the bound of -1 gives an
        ' empty array.
        ReDim Preserve sAddress(ndxAddr - 1)
        sAddress1 = Join(sAddress, vbCrLf) & shipperInfo(6) & "," _
         & shipperInfo(7) & shipperInfo(8) & vbCrLf & shipperInfo(9)

        ' Writes exactly one record. The fields are joined in column order with the delimiter
        ' chosen above.
        PrintLine(99, Join(shipperInfo, Delim))

        ' Closing after every record frees file number 99 and the file itself for the carrier
        ' software to read.
        FileClose(99)

        DoTheShipping = True
		Exit Function
		
L0: 
        CommonM.Ern = Err.Number
		CommonM.Erd = Err.Description
		CommonM.Msg = "Do The Shipping Err=" & CommonM.Ern & " " & CommonM.Erd
		
		' Error 70 is "Permission denied", which is what a file held open by another program
		' produces. This path explains that the file is locked and shows its name.
		If CommonM.Ern = 70 Then
			CommonM.Msg = "It looks like the Shipping output file is locked. Hit Yes after it has been freed" & vbCrLf & sFile & vbCrLf & vbCrLf & CommonM.Msg
			ErrorLogHandling.DoErrorsNoReturn(CommonM.Msg, "CRITICAL" & vbTab & vbTab & vbTab & CommonM.Msg, "Clist Yes to Return, No to Terminate", vbYesNoCancel)
		Else
			If CommonM.MyTesting Then Stop : Resume
			ErrorLogHandling.DoErrorsNoReturn(CommonM.Msg, "INFO" & vbTab & vbTab & vbTab & vbTab & CommonM.Msg,  "Click YES to continue, NO to terminate")
		End If
	End Function
	''' <summary>
	''' Trims the file name and, when it contains a path, checks that the folder exists. A bare name
	''' is accepted, which matches the label's note that it defaults to the program's folder.
	''' </summary>
	Private Sub txtShippingOutFFN_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtShippingOutFFN.Validating
		Dim Cancel As Boolean = eventArgs.Cancel
        Dim Index As Short = txtShippingOutFFN.GetIndex(eventSender)
        Dim S As String

        ' Skips all checks until the main program has finished starting up.
        If Not CommonM.MainComplete Then GoTo EventExitSub
        txtShippingOutFFN(Index).Text = Trim(txtShippingOutFFN(Index).Text)
        S = txtShippingOutFFN(Index).Text

        CommonM.sAR = Split(S, "\")
        CommonM.sarCnt = UBound(CommonM.sAR)
        ' A name with no backslash splits into one element, so sarCnt is 0 and there is no folder
        ' to check.
        If CommonM.sarCnt = 0 Then GoTo EventExitSub
        ' Blanking the last element drops the file name but keeps a trailing backslash. For
        ' example, "C:\Out\ship.csv" becomes "C:\Out\", which is then checked with FolderExists.
        CommonM.sAR(CommonM.sarCnt) = ""
        S = Join(CommonM.sAR, "\")
        If Not CommonM.SysFileObj.FolderExists(S) Then
            MsgBox("Folder was not found " & vbCrLf & S & vbCrLf, MsgBoxStyle.OkOnly)
            ' Cancelling the event keeps focus in the text box until the folder exists or the path
            ' is changed.
            Cancel = True
        End If
EventExitSub:
        eventArgs.Cancel = Cancel
    End Sub
End Class
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
