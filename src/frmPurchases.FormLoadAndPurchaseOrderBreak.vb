Partial Friend Class frmPurchases
	Inherits System.Windows.Forms.Form

	Public WithEvents chkPOCreateQOH As System.Windows.Forms.CheckBox
	Public WithEvents txtPOCreateQOH As System.Windows.Forms.TextBox

	Private Sub populateListOFs()
		' The list is rebuilt on every call, so a second call still leaves exactly the same three
		' pickers.
		dtpPO = New List(Of DateTimePicker)
		dtpPO.Add(_dtpPO_0)
		dtpPO.Add(_dtpPO_1)
		dtpPO.Add(_dtpPO_2)
	End Sub

	Private Sub cmdClose_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles cmdClose.Click
		Dim strScreenName As System.Windows.Forms.Form = Nothing

		' Marks the settings as changed, then saves with no form and an empty name (the same call
		' cmdSaveSettings makes), and only hides the form.
		CommonM.iniChanged = True
		CommonM.SaveSettings(strScreenName, "")
		Me.Hide()
	End Sub

	Private Sub cmdReturn_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles cmdReturn.Click
		Me.Hide()
	End Sub
	Private Sub cmdSaveSettings_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles cmdSaveSettings.Click
		Dim strScreenName As System.Windows.Forms.Form = Nothing

		' The button is disabled while the save runs, so it can't be clicked again until
		' SaveSettings returns.
		cmdSaveSettings.Enabled = False
		CommonM.iniChanged = True
		CommonM.SaveSettings(strScreenName, "")
		cmdSaveSettings.Enabled = True
		lblMsg.Text = "Settings Saved"
	End Sub
	Private Sub frmPurchases_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
		' Closing by the user is cancelled, so the form instance and its control values stay alive for
		' later calls to Logical_Form_Load and DoPurchaseOrderBreak.
		If e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
	End Sub
	Dim dg As Boolean

	Public Function Logical_Form_Load() As Boolean
		Dim i, j, CRCnt, CNdx, CNt As Short
		Dim TStr, VndStr, ExCV, TaxRate, TaxCode, CustA As String

		Me.Visible = False
		Me.Hide()
		' After the first pass sets dg, later calls only hide the form and return True, so the
		' lists below are filled once.
		If dg Then
			Return True
		End If
		On Error GoTo DiaErr1

		If Not iniRead Then
			dg = True
			Me.Visible = False
			Me.Hide()
			' done here, since form controls haven't been initialized
			' until this point
			populateListOFs()
			CommonM.CreateCtlCollection(Me, -3)
		End If
		lblCopyRight.Text = My.Application.Info.Copyright
		dtpPO.Item(ThisPO2BIndex).Value = Today
		' Hides every tab page after the first.
		For i = 1 To SSTab1.TabPages.Count - 1
			Me.SSTab1.TabPages.Item(i).Visible = False
		Next i
		' The lists are filled only when the point-of-sale connection is open.
		If QBPOSOpened Then
			' Each vendor combo gets a blank entry, then the preferred-vendor entry, then one
			' entry per vendor, so the first vendor lands at item index 2.
			For Each CBO In cboVendor
				CBO.Items.Clear()
				CBO.Items.Add("")
				CBO.Items.Add("--- Use Prefered Vendor --")
				For Each VendorRet In VendorCollection
					QBPOSGetVal(VendorRet.CompanyName, TStr, False, False)
					' Falls back to the vendor code when the company name comes back empty.
					If TStr = "" Then
						QBPOSGetVal(VendorRet.VendorCode, TStr, False, False)
					End If
					CBO.Items.Add(TStr)
				Next
			Next
			If TemplateCollection Is Nothing Then
				Call CommonM.CollectionClear(TemplateCollection)
			End If
			If ClassCollection Is Nothing Then
				Call CommonM.CollectionClear(ClassCollection)
			End If
			For Each CBO In cboClassPurchases
				CBO.Items.Clear()
				CBO.Items.Add("")
			Next
			For Each CBO In cboCFItemPOCreate
				CBO.Items.Clear()
				CBO.Items.Add("")
				' Adds CustFld4ItemsAR entries 0 to cf4Indx - 1 after the blank; with cf4Indx 0
				' the combo holds only the blank.
				For i = 0 To cf4Indx - 1
					CBO.Items.Add(CustFld4ItemsAR(i))
				Next i
			Next
		End If

		If Not iniRead Then
			populateListOFs()
			CommonM.ReadIni(Me, True, True, Nothing, "")
			iniRead = True
		End If

		CommonM.SetPVEnables(Me, "for testing", True, False, False, "internal use", ToolTip1)
		Return True
' In testing, execution stops and Resume retries the failing line; otherwise a critical error is
' reported and the load returns False.
DiaErr1:
		Ern = Err.Number
		Erd = Err.Description
		Msg = "Frm Purchases, Logical Form Load Err=" & Ern & " " & Erd
		If MyTesting Then
			Stop
			Resume
		End If
		DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
		Return False
	End Function


	''' <summary>
	''' Sends the queued purchase-order requests for the chosen grouping and clears them; returns
	''' True on success, False if a send fails or an error occurs; pClearOnly discards without
	''' sending.
	''' </summary>
	Public Function DoPurchaseOrderBreak(Optional ByRef pLast As Object = False,
	                                     Optional ByRef pClearOnly As Object = False) As Boolean
		Dim i, j, CRCnt, CNdx, CNt As Short
		Dim TStr, VndStr, ExCV, TaxRate, TaxCode, CustA, APCV, ExCA As String

		DoPurchaseOrderBreak = False
		On Error GoTo DiaErr1

		If optPOAs1PerOrder(ThisPONdx).Checked Then
			' A request set is sent only when its XML is longer than MinReqLen, and
			' TheCountsAR(19) counts only the sets actually sent.
			If Len(RequestMsgSetPO.ToXMLString()) > MinReqLen And Not pClearOnly Then
				' On failure the function exits with False before clearing, so the queued requests
				' and PurchaseOrderNNN stay unchanged.
				If Not qbPOSDoRequest("POS1", True, RequestMsgSetPO, ResponseMsgSetPO, False, True, Nothing, True, True, True, False, "") Then
					Exit Function
				End If
				TheCountsAR(19) += 1
			End If
			RequestMsgSetPO.ClearRequests()
			' PurchaseOrderNNN advances even when nothing was sent or pClearOnly is set.
			PurchaseOrderNNN += 1
		ElseIf optPOAs1PerVendorPerDownload(ThisPONdx).Checked And pLast Then
			' Walks vendor slots 0 to POVNdx - 1; with POVNdx 3, PurchaseOrderNNN rises by 3 even
			' if only one slot had requests.
			For i = 0 To POVNdx - 1
				If Len(RequestMsgSetPOAR(i).ToXMLString()) > MinReqLen And Not pClearOnly Then
					If Not qbPOSDoRequest("POS2", True, RequestMsgSetPOAR(i), ResponseMsgSetPOAR(i), False, True, Nothing, True, True, True, False, "") Then
						Exit Function
					End If
					TheCountsAR(19) += 1
				End If
				RequestMsgSetPOAR(i).ClearRequests()
				PurchaseOrderNNN += 1
			Next
		ElseIf optPOAs1PerVendPerOrd(ThisPONdx).Checked Then
			' Same as the per-download branch, but it flushes on every call.
			For i = 0 To POVNdx - 1
				If Len(RequestMsgSetPOAR(i).ToXMLString()) > MinReqLen And Not pClearOnly Then
					If Not qbPOSDoRequest("POS2", True, RequestMsgSetPOAR(i), ResponseMsgSetPOAR(i), False, True, Nothing, True, True, True, False, "") Then
						Exit Function
					End If
					TheCountsAR(19) += 1
				End If
				PurchaseOrderNNN += 1
				RequestMsgSetPOAR(i).ClearRequests()
			Next
		ElseIf optPOAs1PerLineItem(ThisPONdx).Checked Then
		End If

		DoPurchaseOrderBreak = True
		Exit Function
DiaErr1:
		Ern = Err.Number : Erd = Err.Description
		Msg = "Do Purchase Stuff Err=" & Ern & " " & Erd
		If MyTesting Then
			Stop
			Resume
		End If
		Msg = "Error in creating purchase order" & vbCrLf &
		      Msg
		DoErrorsNoReturnStd(10, Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
	End Function
End Class
