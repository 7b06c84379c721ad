Option Strict Off
Option Explicit On
Partial Friend Class frmStoreControls
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Called only through DesignerExtension. It fills every per-store control array, groups the
	''' four numbered status arrays into shared collections on aaaBase, then calls CopyAllCtls and
	''' AddHandlers. CopyAllCtls walks fraBase, so it must run after fraBase is filled.
	''' Logical_Form_Load loops over aaaBase.cboStatusAsTypeCol, so these collections have to exist
	''' before that loop.
	''' </summary>
	Private Sub PopulateListOfs()
		Dim B As Integer
		Dim NDX As Integer
		Dim FRA As String
		Dim PropertyName As String
		On Error GoTo Err_
		
		' Each call passes the design-time control whose name ends in _0, the matching array
		' field, the form and aaaBase.MaxNoOfStores, so every group is built against the same
		' store count.
		MakeCtlArray(_fraBase_0, fraBase, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_fraImportAs_0, fraImportAs, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_fraOrderStatus_0, fraOrderStatus, aaaBase.MaxNoOfStores, Me, False, False, True)
		
		MakeCtlArray(_chkCFCustStoreSpNumUpdCust_0, chkCFCustStoreSpNumUpdCust, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_chkStatusIgnoreIfBlank_0, chkStatusIgnoreIfBlank, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_cboCFCustOrderID_0, cboCFCustOrderID, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_optStoreSpNumNone_0, optStoreSpNumNone, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_optStoreSpNumCF_0, optStoreSpNumCF, aaaBase.MaxNoOfStores, Me, False, False, True)

		MakeCtlArray(_txtOrderStatusCodesAccept_0, txtOrderStatusCodesAccept, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_txtOrderStatusCodesIgnore_0, txtOrderStatusCodesIgnore, aaaBase.MaxNoOfStores, Me, False, False, True)
		
		MakeCtlArray(_chksStatusDelType1_0, chksStatusDelType1, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_chksStatusDelType2_0, chksStatusDelType2, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_chksStatusDelType3_0, chksStatusDelType3, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_chksStatusDelType4_0, chksStatusDelType4, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_cboStatusAsType1_0, cboStatusAsType1, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_cboStatusAsType2_0, cboStatusAsType2, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_cboStatusAsType3_0, cboStatusAsType3, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_cboStatusAsType4_0, cboStatusAsType4, aaaBase.MaxNoOfStores, Me, False, False, True)

		MakeCtlArray(_cboCFCustStoreSpNum_0, cboCFCustStoreSpNum, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_optUseStatus_0, optUseStatus, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_optStoreSpNumRefNo_0, optStoreSpNumRefNo, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_txtStoreSpNumRefNo_0, txtStoreSpNumRefNo, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_txtOrderStatusCodesAs1_0, txtOrderStatusCodesAs1, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_txtOrderStatusCodesAs2_0, txtOrderStatusCodesAs2, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_txtOrderStatusCodesAs3_0, txtOrderStatusCodesAs3, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_txtOrderStatusCodesAs4_0, txtOrderStatusCodesAs4, aaaBase.MaxNoOfStores, Me, False, False, True)
		
		' A new Collection replaces any earlier one on every run. The four combo arrays are added
		' in slot order 1 to 4, so code can loop over all status slots without naming each array.
		aaaBase.cboStatusAsTypeCol = New Microsoft.VisualBasic.Collection
		aaaBase.cboStatusAsTypeCol.Add(cboStatusAsType1)
		aaaBase.cboStatusAsTypeCol.Add(cboStatusAsType2)
		aaaBase.cboStatusAsTypeCol.Add(cboStatusAsType3)
		aaaBase.cboStatusAsTypeCol.Add(cboStatusAsType4)
		
		' Built in the same 1 to 4 order as the combo collection, so position N in each collection
		' belongs to the same status slot.
		aaaBase.txtOrderStatusCodesAsCol = New Microsoft.VisualBasic.Collection
		aaaBase.txtOrderStatusCodesAsCol.Add(txtOrderStatusCodesAs1)
		aaaBase.txtOrderStatusCodesAsCol.Add(txtOrderStatusCodesAs2)
		aaaBase.txtOrderStatusCodesAsCol.Add(txtOrderStatusCodesAs3)
		aaaBase.txtOrderStatusCodesAsCol.Add(txtOrderStatusCodesAs4)
		
		' Same slot order again, keeping the delete checkboxes aligned with the combos and text
		' boxes above.
		aaaBase.chksStatusDelTypeCol = New Microsoft.VisualBasic.Collection
		aaaBase.chksStatusDelTypeCol.Add(chksStatusDelType1)
		aaaBase.chksStatusDelTypeCol.Add(chksStatusDelType2)
		aaaBase.chksStatusDelTypeCol.Add(chksStatusDelType3)
		aaaBase.chksStatusDelTypeCol.Add(chksStatusDelType4)
		
		MakeCtlArray(_chkDynaTrnsCMifNegMakePos_0, chkDynaTrnsCMifNegMakePos, aaaBase.MaxNoOfStores, Me, False, False, True)
		
		
		' Runs only after every MakeCtlArray call, so fraBase already holds all its frames when
		' they are laid out.
		CopyAllCtls()
		
		AddHandlers()
		
L0: 
		fnDebug("frm Store Controls Populate List O Exit", 5, False, True, True, False, False, 100000, 10000000)
		Exit Sub
' The error number and text are kept in Ern, Erd and Msg and reported through DoErrorsNoReturn.
' When MyTesting is set, execution stops and retries the failing line. Otherwise it resumes at L0,
' so any arrays after the failing call stay unbuilt and the exit trace still runs.
Err_: 
		Ern = Err.Number
		Erd = Err.Description
		Msg = "frm Store Controls Populate List Of Err=" & Ern & " " & Erd
        If MyTesting Then Stop : Resume
        DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
		Resume L0
	End Sub
	
	Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
		On Error Resume Next
		
		' iniChanged is set before SaveSettings. Because of On Error Resume Next, a runtime error
		' raised during the save is skipped and the form is still hidden.
		iniChanged = True
		SaveSettings(Nothing, "")
		Me.Hide()
	End Sub
	
	Private Sub cmdQuit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdQuit.Click
		' Only a Yes answer reaches CloseEnd; SaveSettings is not called on this path.
		retB = MyMsgBox("Are you sure you want to terminate the program not saving the settings?", MsgBoxStyle.YesNo, "", Nothing, Nothing, Nothing)
		If retB = MsgBoxResult.No Then Exit Sub
		CloseEnd()
		
	End Sub
	
	''' <summary>
	''' Hides the form without saving. Because the form is hidden rather than closed, edited control
	''' values stay in place for the next time it is shown.
	''' </summary>
	Private Sub cmdReturn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReturn.Click
		Me.Hide()
	End Sub
	
	Private Sub cmdSaveSettings_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSaveSettings.Click
		' The button stays disabled for the length of the save, so a second click cannot start
		' another save while the first one runs.
		cmdSaveSettings.Enabled = False
		iniChanged = True
		SaveSettings(Nothing, "")
		cmdSaveSettings.Enabled = True
		lblMsg.Text = "Settings Saved"
	End Sub
	
	''' <summary>
	''' Every frame whose GetCTLIndex is not 0 is given frame 0's Top, Left, Height and Width. For
	''' example, if frame 0 is at Top 40, Left 8 and is 600 by 400, every other frame gets those
	''' same four values.
	''' </summary>
	Private Sub CopyAllCtls()
		Dim nProp As Short
        Dim maxNdx As Short
        Dim B As Short
        Dim N As Short
        Dim NDX As Short
        Dim FraName As String
		Dim PropertyName As String
		Dim CtlName As String
        
        For Each FRA In fraBase
            NDX = GetCTLIndex(FRA)
            If NDX <> 0 Then
				FRA.Top = fraBase(0).Top
				FRA.Left = fraBase(0).Left
				FRA.Height = fraBase(0).Height
				FRA.Width = fraBase(0).Width
			End If
        Next
		
	End Sub
	''' <summary>
	''' The only caller of PopulateListOfs. Logical_Form_Load calls it while iniRead is still False.
	''' </summary>
	Private Sub DesignerExtension()
		Dim nProp, maxNdx, B, N, NDX As Short
		Dim FRA As String
		Dim PropertyName As String
		Dim CtlName As String
		
		PopulateListOfs()
		
	End Sub
	
	''' <summary>
	''' Returns True only when it reaches the tab selection at the end. A call made while iniRead is
	''' False and dx is already True jumps straight to L0 and returns False. An error also returns
	''' False.
	''' </summary>
	Public Function Logical_Form_Load(Optional ByVal pTabPage As System.Windows.Forms.TabPage = Nothing, Optional ByVal pTabIndex As Integer = -3, Optional ByRef pOutReason As String = "") As Boolean
		Dim k As Short
		Dim maxNdx As Short
		Dim N As Short
		Dim NDX As Short
		Dim ndx1 As Short
        Dim Stat As String
        Dim Use As String
        Dim TestType As String
        Dim CheckMode As String
        Dim AStatusAs() As String
		On Error GoTo Err_
		
		If iniRead = False Then
            DesignerExtension()
            CommonM.CreateCtlCollection(Me, -3)
			' Sized for ten entries, indexes 0 to 9, matching the ten assignments below.
			ReDim AStatusAs(9)
			If dx = False Then
				dx = True
				Me.Hide()
			Else
                GoTo L0
            End If

            ' The order here fixes each item's index in every status combo: blank at 0, "Sales
            ' Receipt" at 1, "Negative Payment" at 7, "--IGNORE--" at 8 and "--SkipRecord--" at 9.
            k = 0
            AStatusAs(k) = "" : k = k + 1
            AStatusAs(k) = "Sales Receipt" : k = k + 1
            AStatusAs(k) = "Sales Order" : k = k + 1
            AStatusAs(k) = "Deposit" : k = k + 1
            AStatusAs(k) = "Payment" : k = k + 1
            AStatusAs(k) = "Refund" : k = k + 1
            AStatusAs(k) = "Return" : k = k + 1
            AStatusAs(k) = "Negative Payment" : k = k + 1
            AStatusAs(k) = "--IGNORE--" : k = k + 1
            AStatusAs(k) = "--SkipRecord--" : k = k + 1

            ' aaaBase.cboStatusAsType is the loop variable itself, so after the loop that shared
            ' field holds the last group added, cboStatusAsType4. Every combo in all four groups
            ' is cleared and given the same ten items.
            For Each aaaBase.cboStatusAsType In aaaBase.cboStatusAsTypeCol
                For Each CBO In aaaBase.cboStatusAsType
                    CBO.Items.Clear()
                    For k = 0 To UBound(AStatusAs)
                        CBO.Items.Add(AStatusAs(k))
                    Next
                Next
            Next

            'Fill the cfCustOrderID combo
            For Each CBO In cboCFCustOrderID
                ' After a blank first entry, a field is listed only if its user text contains
                ' CUSTOMER in any case. ITEM is tested first, so a field whose user text is
                ' "Item,Customer" is left out.
                CBO.Items.Add("")
                For k = 0 To QBPOSCommon.cfNdx - 1
                    Stat = QBPOSCommon.CustFldAR(k)
                    Use = QBPOSCommon.CustFldUserAR(k)
                    If InStr(UCase(Use), "ITEM") > 0 Then
                        'nop
                    ElseIf InStr(UCase(Use), "CUSTOMER") > 0 Then
                        CBO.Items.Add(Stat)
                    End If
                Next
            Next
            For Each CBO In cboCFCustStoreSpNum
                CBO.Items.Clear()
                CBO.Items.Add("")
                For k = 0 To QBPOSCommon.cfNdx - 1
                    ' A field is listed when its user text contains "Cust". There is no ITEM
                    ' exclusion here, so "Item,Cust" is listed in this combo.
                    If InStr(QBPOSCommon.CustFldUserAR(k), "Cust") > 0 Then
                        CBO.Items.Add(QBPOSCommon.CustFldAR(k))
                    End If
                Next
            Next
            ' iniRead has not changed since the check above, so this branch always runs here. It
            ' rebuilds the arrays and collections and reads the ini before enables and frame
            ' layout are applied.
            If iniRead = False Then
                DesignerExtension()
                CommonM.CreateCtlCollection(Me, -3)
                CommonM.ReadIni(Me, True, True, Nothing, "")
                iniRead = True
            End If
            CommonM.SetPVEnables(Me, "for testing", True, False, False, "internal use", ToolTip1)

            CommonM.AdjustFraBase(Nothing, Me)

            ' Tab pages of SSTab1 are added in tab order only when the collection does not exist
            ' yet, so pages are never added twice.
            If TabPageCollection Is Nothing Then
                CommonM.CollectionClear(TabPageCollection)
                For Each CommonM.TABPage In SSTab1.TabPages
                    TabPageCollection.Add(CommonM.TABPage)
                Next
            End If

            CommonM.ReadIni(Me, True, True, Nothing, "")
            iniRead = True
        End If
		
		' This check runs on every call, so the collection is filled even when the first-load
		' block is skipped.
		If TabPageCollection Is Nothing Then
			CollectionClear(TabPageCollection)
			For	Each CommonM.TABPage In SSTab1.TabPages
                TabPageCollection.Add(CommonM.TABPage)
            Next
        End If

        ' A pTabIndex within range wins over pTabPage, and the default -3 falls through to
        ' pTabPage. A ThisStoreNdx of 0 or more then overrides either choice and re-runs the frame
        ' layout. For example, pTabIndex 2 with ThisStoreNdx 0 ends on tab 0.
        If pTabIndex > -1 AndAlso pTabIndex < SSTab1.TabPages.Count Then
            SSTab1.SelectTab(pTabIndex)
        ElseIf pTabPage IsNot Nothing Then
            SSTab1.SelectTab(pTabPage)
        End If

        If ThisStoreNdx > -1 Then
            SSTab1.SelectedIndex = ThisStoreNdx
            CommonM.AdjustFraBase(Nothing, Me)
        End If
        Logical_Form_Load = True
L0: 
		' Reached on success and on the early dx jump, but not after an error. The visibility of
		' the first status and base frames is stored in B and B2 before the exit trace.
		B = _fraOrderStatus_0.Visible
		B2 = _fraBase_0.Visible
		fnDebug("frm Stores Controls - logical form load exit " & Logical_Form_Load, 5, False, True, True, False, False, 100000, 10000000)
		Exit Function
Err_: 
		Ern = Err.Number
		Erd = Err.Description
		' Unlike PopulateListOfs, this handler does not resume at L0. It reports the error, sets
		' the result to False and leaves without the exit trace.
		Msg = Name & " Logical load err=" & Ern & " " & Erd
        If MyTesting Then Stop : Resume
        DoErrorsNoReturn(Msg, "WARNING" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
		If MyTesting Then Stop : Resume
		Logical_Form_Load = False
	End Function
	
	Private Sub cmdStoreAdvanced_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdStoreAdvanced.Click
		' The advanced form runs its own Logical_Form_Load before it is shown modally, so this
		' form waits until that dialog closes.
		frmStoresAdvanced.Logical_Form_Load()
		frmStoresAdvanced.ShowDialog()
	End Sub
End Class
