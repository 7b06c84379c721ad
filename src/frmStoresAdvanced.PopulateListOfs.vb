Partial Friend Class frmStoresAdvanced
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Runs once while the screen opens. Each store-dependent control group becomes a collection
	''' that code can index instead of naming every control, and the event handlers are connected
	''' last. Lists built before a failure stay in place; the rest stay as they were.
	''' </summary>
	Private Sub PopulateListOFs()

		Dim cnt As Integer
		Dim rateType As String

		' Any runtime error from here on jumps straight to bail. The remaining steps are skipped,
		' including AddHandlers, so a failure in one list leaves every later list unbuilt and no
		' handlers connected.
		On Error GoTo bail

		' Each call passes the designer's index-0 control, the collection field to fill, a count,
		' this form and three flags. Here the count is aaaBase.MaxNoOfStores, so every store group
		' is built to the same length and one index selects the same store in each.
		MakeCtlArray(_pnlUploadMultiStore_0, pnlUploadMultiStore, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_grpUploadMultiStore_0, grpUploadMultiStore, aaaBase.MaxNoOfStores, Me, False, False, True)
		' The exclusion check boxes 0 through 19 each get their own collection. Adding another
		' exclusion column needs another call in this run, matching the new control's name and
		' number.
		MakeCtlArray(_chkUploadMultiStoreExclQOH_0, chkUploadMultiStoreExclQOH, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_chkUploadMultiStoreExclude0_0, chkUploadMultiStoreExclude0, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_chkUploadMultiStoreExclude1_0, chkUploadMultiStoreExclude1, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_chkUploadMultiStoreExclude2_0, chkUploadMultiStoreExclude2, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_chkUploadMultiStoreExclude3_0, chkUploadMultiStoreExclude3, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_chkUploadMultiStoreExclude4_0, chkUploadMultiStoreExclude4, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_chkUploadMultiStoreExclude5_0, chkUploadMultiStoreExclude5, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_chkUploadMultiStoreExclude6_0, chkUploadMultiStoreExclude6, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_chkUploadMultiStoreExclude7_0, chkUploadMultiStoreExclude7, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_chkUploadMultiStoreExclude8_0, chkUploadMultiStoreExclude8, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_chkUploadMultiStoreExclude9_0, chkUploadMultiStoreExclude9, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_chkUploadMultiStoreExclude10_0, chkUploadMultiStoreExclude10, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_chkUploadMultiStoreExclude11_0, chkUploadMultiStoreExclude11, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_chkUploadMultiStoreExclude12_0, chkUploadMultiStoreExclude12, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_chkUploadMultiStoreExclude13_0, chkUploadMultiStoreExclude13, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_chkUploadMultiStoreExclude14_0, chkUploadMultiStoreExclude14, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_chkUploadMultiStoreExclude15_0, chkUploadMultiStoreExclude15, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_chkUploadMultiStoreExclude16_0, chkUploadMultiStoreExclude16, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_chkUploadMultiStoreExclude17_0, chkUploadMultiStoreExclude17, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_chkUploadMultiStoreExclude18_0, chkUploadMultiStoreExclude18, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_chkUploadMultiStoreExclude19_0, chkUploadMultiStoreExclude19, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_txtCartPaymentItem_0, txtCartPaymentItem, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_txtCartPaymentItem_0, txtCartPaymentItem, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_txtCartDiscountItem_0, txtCartDiscountItem, aaaBase.MaxNoOfStores, Me, False, False, True)
		' The frames, lists and option buttons below use the same store-count sizing as the upload
		' controls above. Code that loops over stores can rely on their common length.
		MakeCtlArray(_fraBase_0, fraBase, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_fraOTClasses1_0, fraOTClasses1, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_fraOTClasses2_0, fraOTClasses2, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_lstOptsStore_0, lstOptsStore, aaaBase.MaxNoOfStores, Me, False, False, True)
		' The designers list the first twelve store options; the code reads them by position up to 33.
		For Each lstOpts As CheckedListBox In lstOptsStore
			If lstOpts.Items.Count = 12 Then lstOpts.Items.AddRange(New Object() {"Don't Flag Ignored Orders Done", "Don't Check Tax Calculated by QBPOS", "Don't Get Product Info", "Check SKU", "Copy Previous Row into Blank Columns", "Do Attributes", "Discount as Line Item",
				"Option 19", "Option 20", "Option 21", "Option 22", "Option 23", "Option 24", "Option 25", "Option 26", "Option 27", "Option 28", "Option 29", "Option 30",
				"Look Up Sales Receipt for Returns", "Don't Look Up Customer", "Run Event Specified by Name"})
		Next
		MakeCtlArray(_chkStoreTimeIsGMT_0, chkStoreTimeIsGMT, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_txtSizeNames_0, txtSizeNames, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_txtAttrNames_0, txtAttrNames, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_txtStatusDone_0, txtStatusDone, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_txtStatusNotDone_0, txtStatusNotDone, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_txtCartTaxItem_0, txtCartTaxItem, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_txtCartShippingItem_0, txtCartShippingItem, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_optStoreOTClassExtraOtherDisc1_0, optStoreOTClassExtraOtherDisc1, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_optStoreOTClassExtraOtherDisc2_0, optStoreOTClassExtraOtherDisc2, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_optStoreOTClassExtraOtherChg1_0, optStoreOTClassExtraOtherChg1, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_optStoreOTClassExtraOtherChg2_0, optStoreOTClassExtraOtherChg2, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_optDiscArePCLetQBCalcSubtotal_0, optDiscArePCLetQBCalcSubtotal, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_optDiscArePCLetQBCalc_0, optDiscArePCLetQBCalc, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_optDiscArePCButCalcAmt_0, optDiscArePCButCalcAmt, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_optDiscAreAmts_0, optDiscAreAmts, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_txtStoreOTClassExtra1_0, txtStoreOTClassExtra1, aaaBase.MaxNoOfStores, Me, False, False, True)
		MakeCtlArray(_txtStoreOTClassExtra2_0, txtStoreOTClassExtra2, aaaBase.MaxNoOfStores, Me, False, False, True)
		' txtS uses a fixed count of 100 rather than the store count, so its length does not
		' follow a change to aaaBase.MaxNoOfStores.
		MakeCtlArray(_txtS_0, txtS, 100, Me, False, False, True)
		MakeCtlArray(_txtRowDLM_0, txtRowDLM, aaaBase.MaxNoOfStores, Me, False, False, True)
		' txtStoreTimeDiff is also sized by a fixed 22, independent of the store count.
		MakeCtlArray(_txtStoreTimeDiff_0, txtStoreTimeDiff, 22, Me, False, False, True)

		' OPTION SEPARATOR COMBOBOXES
		cboOptionsSeparatorListOf = New List(Of ComboBox)
		' These lists are filled by hand from five named controls, so the order of the Add calls
		' sets the index. _cboOptionsSeparator_3 ends up at index 3. A sixth control would need
		' both a designer control and another Add line here.
		cboOptionsSeparatorListOf.Add(_cboOptionsSeparator_0)
		cboOptionsSeparatorListOf.Add(_cboOptionsSeparator_1)
		cboOptionsSeparatorListOf.Add(_cboOptionsSeparator_2)
		cboOptionsSeparatorListOf.Add(_cboOptionsSeparator_3)
		cboOptionsSeparatorListOf.Add(_cboOptionsSeparator_4)

		' OPTION NAME SEPARATOR COMBOBOXES
		cboOptionsNameSeparatorListOf = New List(Of ComboBox)
		' This uses the same hand-filled pattern as the separator list. Index 0 to 4 matches each
		' name's suffix, so code can pair a separator with its name separator by using the same
		' index.
		cboOptionsNameSeparatorListOf.Add(_cboOptionNameSeparator_0)
		cboOptionsNameSeparatorListOf.Add(_cboOptionNameSeparator_1)
		cboOptionsNameSeparatorListOf.Add(_cboOptionNameSeparator_2)
		cboOptionsNameSeparatorListOf.Add(_cboOptionNameSeparator_3)
		cboOptionsNameSeparatorListOf.Add(_cboOptionNameSeparator_4)

		' OPTION REMOVE CHARS
		txtOptionRemoveCharsListOf = New List(Of TextBox)
		' The five remove-characters text boxes are indexed 0 to 4 by their suffix, like the
		' separator lists.
		txtOptionRemoveCharsListOf.Add(_txtOptionRemoveChars_0)
		txtOptionRemoveCharsListOf.Add(_txtOptionRemoveChars_1)
		txtOptionRemoveCharsListOf.Add(_txtOptionRemoveChars_2)
		txtOptionRemoveCharsListOf.Add(_txtOptionRemoveChars_3)
		txtOptionRemoveCharsListOf.Add(_txtOptionRemoveChars_4)

		' OPTION ATTRIBUTE FIELD NO
		txtAttributeFieldNoListOf = New List(Of TextBox)
		' Attribute field numbers follow the same five-entry, suffix-ordered layout.
		txtAttributeFieldNoListOf.Add(_txtAttributeFieldNo_0)
		txtAttributeFieldNoListOf.Add(_txtAttributeFieldNo_1)
		txtAttributeFieldNoListOf.Add(_txtAttributeFieldNo_2)
		txtAttributeFieldNoListOf.Add(_txtAttributeFieldNo_3)
		txtAttributeFieldNoListOf.Add(_txtAttributeFieldNo_4)

		' OPTION SIZE FIELD NO
		txtSizeFieldNoListOf = New List(Of TextBox)
		' Size field numbers follow the same five-entry layout, so one index reads a matching row
		' across all five option lists.
		txtSizeFieldNoListOf.Add(_txtSizeFieldNo_0)
		txtSizeFieldNoListOf.Add(_txtSizeFieldNo_1)
		txtSizeFieldNoListOf.Add(_txtSizeFieldNo_2)
		txtSizeFieldNoListOf.Add(_txtSizeFieldNo_3)
		txtSizeFieldNoListOf.Add(_txtSizeFieldNo_4)

		' This list holds references to the same five text box objects as
		' txtOptionRemoveCharsListOf. A change to a box's text or state shows through both lists.
		txtOptionRemoveChars = New List(Of TextBox)
		txtOptionRemoveChars.Add(_txtOptionRemoveChars_0)
		txtOptionRemoveChars.Add(_txtOptionRemoveChars_1)
		txtOptionRemoveChars.Add(_txtOptionRemoveChars_2)
		txtOptionRemoveChars.Add(_txtOptionRemoveChars_3)
		txtOptionRemoveChars.Add(_txtOptionRemoveChars_4)

		' This runs only after every list above has been created. It is skipped whenever an
		' earlier step raises an error.
		AddHandlers()

		' This keeps the normal path from falling through into the error block below.
		Exit Sub

bail:
		' The error number and text are copied first, before later calls can reset the Err object.
		ern = Err.Number
		erd = Err.Description

		' For example, error 9 with the description "Subscript out of range" gives "Stores
		' Advanced Populate ListOfs err=9 Subscript out of range".
		msg = "Stores Advanced Populate ListOfs err=" & ern & " " & erd

		' In testing mode the debugger stops here. Resume then retries the same statement that
		' failed, so a developer can change state and go on. If the statement fails again, control
		' comes back to this block.
		If MyTesting Then
			System.Diagnostics.Debugger.Break()
			Resume
		End If

		' The second argument is the same message prefixed with "ERROR" and four tabs, and the
		' prompt offers YES to continue and NO to terminate. When the call returns, the method
		' ends without running any step after the failing one.
		ErrorLogHandling.DoErrorsNoReturn(msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
	End Sub
End Class
