''' <summary>
''' The module holds only GetItemOptions. That function reads and writes values that are not
''' declared in it, such as TheSize, TheAttribute, retB, sAR and the UseThe... strings, so callers
''' read most of its results from those values after the call.
''' </summary>
Module ItemOptionStuffm

	''' <summary>
	''' Returns the option text taken from the order line's option fields. pOutOptionsAR is filled
	''' with one row per option set: column 0 holds the cleaned name followed by pSetSep, and column
	''' 1 holds the cleaned value. It returns blank after a stop or an Amazon inventory error, and
	''' in both cases it also sets retB to 2.
	''' </summary>
	Public Function GetItemOptions(ByRef pOutOptionsAR(,) As String, Optional ByVal pFldSep As String = " ", Optional ByVal pSetSep As String = " ") As String
		Dim SlotPtr As Short = 0, i As Short = 0, k As Short = 0, M As Short = 0, ACnt As Short = 0
		Dim ION As String = "", IOV As String = "", SIOV As String = "", SION As String = "", SIOPR As String = "", SIOVU As String = "", SIONU As String = ""
		Dim tOrgItemOptions As String = ""
		Dim sOrg As String = ""
		Dim tOptionsOut As String = ""

		Dim tSlotPtr As Short = 0
		Dim tOptionName As String = ""
		Dim tOptionData As String = ""
		Dim tOptionPrice As String = ""
		Dim TheAttributeOptionsAR(,) As String

		' -3 means no option row has been picked as the size yet. The fallback at 379 tests for
		' this with "< 0".
		Dim tSizeCOA As Short = -3

		Dim tItemOptionDidReplace As Boolean = False
		Dim TheSizeOptionsAR(,) As String

		Dim tTheSize_Clean As String = ""
		Dim tTheSize_IOV_Clean As String = ""
		Dim tTheSize_IOV_Orginal_Clean As String = ""

		Dim tTheAttribute_Clean As String = ""
		Dim tTheAttribute_IOV_Orginal_Clean As String = ""

		On Error GoTo ErrorHandler

		' A single-row array makes UBound 0 even when no option field holds data. The slot-number
		' checks further down compare against these bounds.
		ReDim pOutOptionsAR(0, 1)
		ReDim TheSizeOptionsAR(0, 1)
		ReDim TheAttributeOptionsAR(0, 1)
		'Clearing these in order to store the size and attribute used and then the fields it came from in order to have a backload to 
		'the order item on reply attempts if the values need to be changed to the 
		'correct thing in the invoice menu option
		UseTheSizeForItemName = ""
		UseTheAttributeForItemName = ""
		UseTheSizeForItemSA = ""
		UseTheAttributeForItemSA = ""
		'These two are not memout checks since they are set in the getinvitem function just once for doing
		'the efect of a reply rather than this function being called multiple times from that function on reply attempts
		TheSizeOrginalB4Repl = ""
		TheAttributeOrginalB4Repl = ""
		' Passed to GetInvItem in the Amazon branch and not read anywhere else here.
		Dim beenInHere As Boolean = False

		fnDebug("Get Item Option Entered ", 5)
		' WhereAT is a breadcrumb that the error handler adds to its message. It shows which step
		' was reached, along with the values being handled at that point.
		WhereAT = "GIO ENTRY "
		GetFldIfThere(TheSize, pgmFSize, False, LinesHorizontalOffset)
		GetFldIfThere(TheAttribute, pgmFAttribute, False, LinesHorizontalOffset)
		'if size AND attribute are blank and you have inline options in the desc then get the seperate out into the object values

		If CartProfile = "3DCart" Then
			GetFldIfThere(IOV, pgmFDesc)
			Dim UIOV As String = UCase(IOV)
			Dim ptrSize As Int32 = InStr(UIOV, "SIZE: ")
			Dim ptrColor As Int32 = InStr(UIOV, "COLOR: ")

			If ptrSize > 0 OrElse ptrColor > 0 Then
				If ptrSize > 0 AndAlso ptrColor = 0 Then
					TheSize = Mid(IOV, ptrSize + Len("SIZE: "))
				ElseIf ptrSize = 0 AndAlso ptrColor > 0 Then
					TheAttribute = Mid(IOV, ptrColor + Len("COLOR: "))
				ElseIf ptrSize > ptrColor Then
					TheSize = Mid(IOV, ptrSize + Len("SIZE: "))
					TheAttribute = Mid(IOV, ptrColor + Len("COLOR: "), ptrSize - (ptrColor + Len("COLOR: ")))
				ElseIf ptrColor > ptrSize Then
					' Example: for "Shirt Size: M Color: Red", ptrSize is 7 and ptrColor is 15.
					' The size starts at 13 with length 2, giving "M ", and the attribute starts
					' at 22, giving "Red".
					TheSize = Mid(IOV, ptrSize + Len("SIZE: "), ptrColor - (ptrSize + Len("SIZE: ")))
					TheAttribute = Mid(IOV, ptrColor + Len("COLOR: "))
				End If
			End If
		End If

		WhereAT = "GIO 11111 " & TheAttribute & "/" & TheSize
		If TheSize <> "" Then
			IOV = TheSize
			' When ParseInput returns blank, TheSize keeps the field value.
			IOV = ParseInput(IOV, "", pgmFSize, LinesHorizontalOffset)

			If IOV <> "" Then
				TheSize = IOV
			Else
				'NO code yet.
			End If
		End If

		If frmMain.chkReplaceSize.Checked Then
			TheSize = MakeReplace(TheSize, RepSizesFndAR, RepSizesAR, RepSizesNdx)
		End If

		' These record the size after replacement. The fill steps at 413-417 only use the
		' slot-derived values when these are still blank.
		UseTheSizeForItemSA = TheSize
		UseTheSizeForItemName = TheSize

		WhereAT = "GIO 2222 " & TheAttribute & "/" & TheSize
		If TheAttribute <> "" Then
			IOV = TheAttribute
			IOV = ParseInput(IOV, "", pgmFAttribute, LinesHorizontalOffset)

			If IOV = "" Then
				'NO code yet.
			Else
				TheAttribute = IOV
				UseTheAttributeForItemSA = TheAttribute
			End If
		End If
		If frmMain.chkReplaceAttribute.Checked Then
			TheAttribute = MakeReplace(TheAttribute, RepAttributesFndAR, RepAttributesAR, RepAttributesNdx, RepAttributesOptsAR, , , tItemOptionDidReplace)
		End If

		UseTheAttributeForItemSA = TheAttribute
		UseTheAttributeForItemName = TheAttribute


		' In the Amazon branch the size and attribute come from the dash-separated inventory item
		' code. The branch returns here, so the option-field loop and the UseThe... fallbacks
		' never run for this cart.
		If CartProfile = "Amazon" Then
			tOrgItemOptions = ""
			Item = GetInvItem(LinesHorizontalOffset, True, beenInHere, sOrg)

			' A blank item together with retB = 2 means GetInvItem has already reported the
			' problem.
			If Item = "" And retB = 2 Then
				'INDICATES INVENTORY ERROR - BLANK FIELD OR FILE/TAB NOT FOUND - NO INVENTORY ITEM - Message shown in GetInvetoryItem()
				Return ""
			End If

			' The code is split only when it has at least three parts. For "ABC-M-RED" the size is
			' "M" and the attribute is "RED" by default. When store option 8 is checked, the last
			' two parts swap roles.
			sAR = Split(Item, "-")
			sarCnt = CShort(UBound(sAR))

			If sarCnt >= 2 Then
				If frmStoresAdvanced.lstOptsStore(ThisStoreNdx).GetItemChecked(lstOptsStoresAdvReverseSAInOPTIONSEn) = True Then
					If sarCnt > 0 Then
						TheAttribute = sAR(sarCnt - 1)
						tOrgItemOptions &= TheAttribute & " "
					End If
					If sarCnt > 1 Then
						TheSize = sAR(sarCnt)
						tOrgItemOptions &= TheSize & " "
					End If

				Else
					If sarCnt > 0 Then
						TheSize = sAR(sarCnt - 1)
						tOrgItemOptions &= TheSize & " "
					End If

					If sarCnt > 1 Then
						TheAttribute = sAR(sarCnt)
						tOrgItemOptions &= TheAttribute & " "
					End If
				End If
			End If

			' The replacements are chained: the item-options table, then the size table, then the
			' attribute table. Each one works on the previous result, so reordering them changes
			' the output. When store option 6 is checked, a value that no table matched is
			' blanked.
			If frmMain.chkReplaceItemOptions.Checked Then
				If TheAttribute <> "" Then
					tItemOptionDidReplace = False
					tTheAttribute_IOV_Orginal_Clean = TheAttribute
					TheAttribute = MakeReplace(TheAttribute, RepItemOptionsFndAR, RepItemOptionsAR, RepItemOptionsNdx, RepItemOptionsOptsAR, , , tItemOptionDidReplace)
					tTheAttribute_Clean = TheAttribute
					If frmStoresAdvanced.lstOptsStore(ThisStoreNdx).GetItemChecked(lstOptsStoresAdvSAMustBeInRepEn) And Not tItemOptionDidReplace Then
						TheAttribute = ""
						tTheSize_IOV_Clean = ""
						tTheSize_IOV_Orginal_Clean = ""
					End If
				End If
				If TheSize <> "" Then
					tItemOptionDidReplace = False
					tTheSize_IOV_Orginal_Clean = TheSize
					TheSize = MakeReplace(TheSize, RepItemOptionsFndAR, RepItemOptionsAR, RepItemOptionsNdx, RepItemOptionsOptsAR, , , tItemOptionDidReplace)
					tTheSize_IOV_Clean = TheSize
					If frmStoresAdvanced.lstOptsStore(ThisStoreNdx).GetItemChecked(lstOptsStoresAdvSAMustBeInRepEn) And Not tItemOptionDidReplace Then
						TheSize = ""
						tTheSize_IOV_Clean = ""
						tTheSize_IOV_Orginal_Clean = ""
					End If
				End If
			End If

			If frmMain.chkReplaceSize.Checked And TheSize <> "" Then
				tItemOptionDidReplace = False
				tTheSize_IOV_Orginal_Clean = TheSize
				TheSize = MakeReplace(TheSize, RepSizesFndAR, RepSizesAR, RepSizesNdx, RepSizesOptsAR, , , tItemOptionDidReplace)
				tTheSize_IOV_Clean = TheSize
				If frmStoresAdvanced.lstOptsStore(ThisStoreNdx).GetItemChecked(lstOptsStoresAdvSAMustBeInRepEn) And Not tItemOptionDidReplace Then
					TheSize = ""
					tTheSize_IOV_Clean = ""
					tTheSize_IOV_Orginal_Clean = ""
				End If
			End If

			If frmMain.chkReplaceAttribute.Checked And TheAttribute <> "" Then
				tTheAttribute_IOV_Orginal_Clean = TheAttribute
				TheAttribute = MakeReplace(TheAttribute, RepAttributesFndAR, RepAttributesAR, RepAttributesNdx, RepAttributesOptsAR, , , tItemOptionDidReplace)
				tTheAttribute_Clean = TheAttribute
				If frmStoresAdvanced.lstOptsStore(ThisStoreNdx).GetItemChecked(lstOptsStoresAdvSAMustBeInRepEn) And Not tItemOptionDidReplace Then
					TheAttribute = ""
					tTheAttribute_Clean = ""
					tTheAttribute_IOV_Orginal_Clean = ""
				End If
			End If

			' The Amazon result is only the dash parts that were gathered, trimmed.
			tOptionsOut = Trim(tOrgItemOptions)
			Return tOptionsOut
		End If


		'This list is the response to the user dialog list of inventory matrix variables found with exd data set in the order.
		'They should correlate to any exd options and any exd swatch options
		'Hold this for now since the items also flow in as old style descriptive fields that can be discarded once the 
		'new section is converted from the exd which can only handle 3 options at this point

		WhereAT = "GIO 4444 " & TheAttribute & "/" & TheSize
		'Try ptrs to field memebers 1 to 8
		WhereAT = "GIO opt ptr B4 " & pgmFItemOPF & "/" & i

		' i is still 0 here, so the loop walks option fields pgmFItemOP1 through pgmFItemOPF. Each
		' non-blank field re-dimensions pOutOptionsAR, so the array keeps only the sets from the
		' last non-blank field. tOptionsOut, by contrast, builds up text across all fields.
		For tSlotPtr = pgmFItemOP1 + i To pgmFItemOPF + i
			WhereAT = "GIO opt ptr " & tSlotPtr & "/" & pgmFItemOPF & "/" & i
			' A set bStop is cleared and turned into retB = 2 with a blank result. This is the
			' same signal the Amazon inventory error gives.
			If bStop = True Then
				bStop = False
				retB = 2
				Return ""
			Else
				GetFldIfThere(tOptionPrice, tSlotPtr)
				tOptionPrice = Trim(tOptionPrice)

				If tOptionPrice <> "" Then
					WhereAT = "GIO option data =" & tOptionPrice & "|" & tSlotPtr & "/" & pgmFItemOPF & "/" & i
					' Separator and remove-character settings are kept per store and looked up by
					' ThisStoreNdx.
					CBO = FormStoresAdvanced.cboOptionsSeparatorListOf(ThisStoreNdx)
					TXT = FormStoresAdvanced.txtOptionRemoveCharsListOf(ThisStoreNdx)
					' Remove entries are separated by semicolons. A "~" inside an entry stands for
					' a space (see 277).
					Dim tOptionPriceRemoveCharsAR() As String = Split(TXT.Text, ";", -1, vbBinaryCompare)
					Dim tOptionPriceSplit As String = CBO.Text

					If tOptionPriceSplit <> "" Then
						' The tokens become two-character literal pairs such as backslash-n, not
						' real control characters. The option text is expected to carry those same
						' pairs. For example, "{NL}" splits "Size:M\nColor:Red" into two sets, and
						' any leftover pairs are resolved at 385.
						tOptionPriceSplit = Replace(tOptionPriceSplit, "{NL}", "\n")
						tOptionPriceSplit = Replace(tOptionPriceSplit, "{CR}", "\r")
						tOptionPriceSplit = Replace(tOptionPriceSplit, "{LF}", "\l")
						tOptionPriceSplit = Replace(tOptionPriceSplit, "{TAB}", "\t")

						sAR = Split(tOptionPrice, tOptionPriceSplit)
						sarCnt = CShort(UBound(sAR))
					Else
						' With no separator set, the whole field is treated as one name/value set.
						ReDim sAR(0)
						sAR(0) = tOptionPrice
						sarCnt = 0
					End If

					' Re-dimensioning without Preserve throws away rows filled from an earlier
					' field.
					ReDim pOutOptionsAR(sarCnt, 1)
					ReDim TheSizeOptionsAR(sarCnt, 1)

					Dim tOptionName_Orginal As String = ""
					Dim tOptionData_Orginal As String = ""

					WhereAT = "GIO B4 sar loop   " & tOptionPrice
					For x As Short = 0 To sarCnt
						tOptionName = ""
						tOptionData = ""

						WhereAT = "GIO sar loop Collection Store Ndx=" & ThisStoreNdx & "|" & FormStoresAdvanced.cboOptionsNameSeparatorListOf.Count
						CBO2 = FormStoresAdvanced.cboOptionsNameSeparatorListOf(ThisStoreNdx)

						' The name separator is also set per store, with "~" written for a space.
						Dim tOptionNameSplit As String = Replace(CBO2.Text, "~", " ")
						sAR2 = Split(sAR(x), tOptionNameSplit)
						sar2Cnt = CShort(UBound(sAR2))

						WhereAT = "GIO sar 2 Ndx=" & ThisStoreNdx & "|" & sar2Cnt

						' Split returns an empty array (UBound -1) for an empty set, so empty sets
						' produce no row entries.
						If sar2Cnt > -1 Then
							' When there are exactly three parts, the second and third are
							' rejoined. For example, "Time: 10:30" split on ":" keeps the value
							' "10:30". Any parts beyond the third are dropped.
							If sar2Cnt = 2 Then
								sAR2(1) = sAR2(1) & tOptionNameSplit & sAR2(2)
							End If

							' Tags are removed and the literal \n, \l and \t pairs are dropped,
							' while \r becomes a space. The result is kept as the unreplaced name
							' before the remove characters and the replacement table are applied.
							tOptionName = Trim(RemoveTags(sAR2(0)))
							tTheSize_Clean = tOptionName
							tTheSize_Clean = Trim(Replace(Replace(Replace(Replace(tTheSize_Clean, "\n", ""), "\l", ""), "\r", " "), "\t", ""))
							tOptionName_Orginal = tTheSize_Clean

							' Remove characters are stripped from the name only, never from the
							' value. Each removal is trimmed.
							For i = 0 To UBound(tOptionPriceRemoveCharsAR)
								IOV = Replace(tOptionPriceRemoveCharsAR(i), "~", " ")

								tTheSize_Clean = Trim(Replace(tTheSize_Clean, IOV, ""))
							Next

							tItemOptionDidReplace = False

							If frmMain.chkReplaceItemOptions.Checked Then
								tTheSize_Clean = MakeReplace(tTheSize_Clean, RepItemOptionsFndAR, RepItemOptionsAR, RepItemOptionsNdx, RepItemOptionsOptsAR, , , tItemOptionDidReplace)
							End If

							tOptionName = tTheSize_Clean
							' TheSizeOptionsAR keeps the unreplaced name and value for each row,
							' and pOutOptionsAR keeps the replaced ones. The two arrays always
							' have the same row count.
							TheSizeOptionsAR(x, 0) = tOptionName_Orginal & pSetSep
							' The returned text uses the raw split pieces, so spacing inside the
							' source text is kept.
							tOptionsOut = Trim(tOptionsOut & " " & sAR2(0))
							pOutOptionsAR(x, 0) = tOptionName & pSetSep

							If sar2Cnt > 0 Then
								tOptionData = Trim(RemoveTags(sAR2(1)))
								tItemOptionDidReplace = False
								tTheSize_Clean = tOptionData
								tTheSize_Clean = Trim(Replace(Replace(Replace(Replace(tTheSize_Clean, "\n", ""), "\l", ""), "\r", " "), "\t", ""))
								tOptionData_Orginal = tTheSize_Clean

								If frmMain.chkReplaceItemOptions.Checked Then
									tTheSize_Clean = MakeReplace(tTheSize_Clean, RepItemOptionsFndAR, RepItemOptionsAR, RepItemOptionsNdx, RepItemOptionsOptsAR, , , tItemOptionDidReplace)
								End If

								tOptionData = tTheSize_Clean
								pOutOptionsAR(x, 1) = tOptionData
								tOptionsOut = Trim(tOptionsOut & pFldSep & sAR2(1)) & pSetSep

								'STORE                           OPTION NAME          OPTION Value
								TheSizeOptionsAR(x, 1) = tOptionData_Orginal

								' The replaced name is matched without regard to case, against
								' "SIZE", "ATTRIBUTE" or any entry in SizeNamesAR. A later match
								' overwrites an earlier one, and tSizeCOA records the matched row.
								If UCase(tOptionName) = "SIZE" Then
									tSizeCOA = x
									TheSize = tOptionData
									tTheSize_IOV_Clean = tOptionData
									tTheSize_IOV_Orginal_Clean = tOptionData_Orginal
								ElseIf UCase(tOptionName) = "ATTRIBUTE" Then
									TheAttribute = tOptionData
								Else
									'Check for sizes.
									For tPtr As Short = 0 To UBound(SizeNamesAR)
										If UCase(tOptionName) = UCase(SizeNamesAR(tPtr)) Then
											tSizeCOA = x
											TheSize = tOptionData
											tTheSize_IOV_Clean = tOptionData
											tTheSize_IOV_Orginal_Clean = tOptionData_Orginal
											Exit For
										End If
									Next
								End If
							End If
						End If
					Next
				End If
			End If

		Next

		' A per-store size slot number overrides the name match. The number is 1-based, so a
		' setting of 2 reads row 1. The size takes the unreplaced value from that row.
		TXT = FormStoresAdvanced.txtSizeFieldNoListOf(ThisStoreNdx)

		If TXT.Text <> "" Then
			' Val returns 0 for non-numeric text.
			SlotPtr = CShort(Val(TXT.Text))
			If SlotPtr > 0 And SlotPtr <= UBound(pOutOptionsAR) Then
				tSizeCOA = SlotPtr - 1S
				TheSize = TheSizeOptionsAR(SlotPtr - 1, 1)
				tTheSize_IOV_Clean = pOutOptionsAR(SlotPtr - 1, 1)
				tTheSize_IOV_Orginal_Clean = TheSizeOptionsAR(SlotPtr - 1, 1)
			Else
				'Something is wrong with what the admin has set for the size option slot.
				'Try the attribute slot
				'cant do anything now.
			End If
		End If

		' -44 marks the attribute slot as unset, so the fallback at 379 does not run.
		Dim tAttributeCalcIndex As Int16 = -44
		TXT = FormStoresAdvanced.txtAttributeFieldNoListOf(ThisStoreNdx)
		If TXT.Text <> "" Then
			tAttributeCalcIndex = CShort(Val(TXT.Text))
			SlotPtr = tAttributeCalcIndex - 1S

			' When the attribute slot lands on the size row, it is moved up if it is the first row
			' and down otherwise. Example: size found at row 0 and an attribute setting of 1 give
			' index 2, which reads row 1.
			If SlotPtr = tSizeCOA Then
				If SlotPtr = 0 Then
					tAttributeCalcIndex += 1S
				Else
					tAttributeCalcIndex -= 1S
				End If
			End If

			' The attribute takes the replaced value, and its original takes the unreplaced value
			' from the same row.
			If tAttributeCalcIndex > 0 And tAttributeCalcIndex <= UBound(pOutOptionsAR) And Not tAttributeCalcIndex = tSizeCOA + 1 Then
				TheAttribute = pOutOptionsAR(tAttributeCalcIndex - 1, 1)
				tTheAttribute_Clean = pOutOptionsAR(tAttributeCalcIndex - 1, 1)
				tTheAttribute_IOV_Orginal_Clean = TheSizeOptionsAR(tAttributeCalcIndex - 1, 1)
			Else
				'Something is wrong with what the admin has set for the size option slot.
				'Try the attribute slot
				'cant do anything now.
			End If
		End If

		' When no size was found by name or by slot but an attribute slot is set, the size is
		' taken from row tAttributeCalcIndex + 1. The UBound check keeps that row inside the
		' arrays.
		If TheSize = "" And tSizeCOA < 0 And tAttributeCalcIndex > -1 Then
			If Not (tAttributeCalcIndex + 1) > UBound(TheSizeOptionsAR) Then
				TheSize = pOutOptionsAR(tAttributeCalcIndex + 1, 1)
			End If
		End If

		' The literal \n, \l, \r and \t pairs either become spaces, with the values trimmed, or
		' become real control characters, with \n written as CR+LF. When neither setting is
		' checked, the pairs stay as text.
		If frmSettings.chkReplaceStandardCtlChrsWithSpace.Checked Then
			TheSize = Trim(Replace(Replace(Replace(Replace(TheSize, "\n", " "), "\l", " "), "\r", " "), "\t", " "))
			TheAttribute = Trim(Replace(Replace(Replace(Replace(TheAttribute, "\n", " "), "\l", " "), "\r", " "), "\t", " "))
			tTheSize_IOV_Clean = Trim(Replace(Replace(Replace(Replace(tTheSize_IOV_Clean, "\n", " "), "\l", " "), "\r", " "), "\t", " "))
			tTheAttribute_Clean = Trim(Replace(Replace(Replace(Replace(tTheAttribute_Clean, "\n", " "), "\l", " "), "\r", " "), "\t", " "))
			tTheSize_IOV_Orginal_Clean = Trim(Replace(Replace(Replace(Replace(tTheSize_IOV_Orginal_Clean, "\n", " "), "\l", " "), "\r", " "), "\t", " "))
			tTheAttribute_IOV_Orginal_Clean = Trim(Replace(Replace(Replace(Replace(tTheAttribute_IOV_Orginal_Clean, "\n", " "), "\l", " "), "\r", " "), "\t", " "))
		ElseIf frmSettings.chkReplaceStandardCtlChrsWithCtlChars.Checked Then
			TheSize = Replace(Replace(Replace(Replace(TheSize, "\n", vbCrLf), "\l", vbLf), "\r", vbCr), "\t", vbTab)
			TheAttribute = Replace(Replace(Replace(Replace(TheAttribute, "\n", vbCrLf), "\l", vbLf), "\r", vbCr), "\t", vbTab)
			tTheSize_IOV_Clean = Trim(Replace(Replace(Replace(Replace(tTheSize_IOV_Clean, "\n", vbCrLf), "\l", vbLf), "\r", vbCr), "\t", vbTab))
			tTheAttribute_Clean = Trim(Replace(Replace(Replace(Replace(tTheAttribute_Clean, "\n", vbCrLf), "\l", vbLf), "\r", vbCr), "\t", vbTab))
			tTheSize_IOV_Orginal_Clean = Trim(Replace(Replace(Replace(Replace(tTheSize_IOV_Orginal_Clean, "\n", vbCrLf), "\l", vbLf), "\r", vbCr), "\t", vbTab))
			tTheAttribute_IOV_Orginal_Clean = Trim(Replace(Replace(Replace(Replace(tTheAttribute_IOV_Orginal_Clean, "\n", vbCrLf), "\l", vbLf), "\r", vbCr), "\t", vbTab))
		End If

		' Both values were blanked on entry, so unless a call in between sets them, they take this
		' call's unreplaced values.
		If TheSizeOrginalB4Repl = "" Then TheSizeOrginalB4Repl = tTheSize_IOV_Orginal_Clean
		If TheAttributeOrginalB4Repl = "" Then TheAttributeOrginalB4Repl = tTheAttribute_IOV_Orginal_Clean

		tItemOptionDidReplace = False
		' The size and attribute tables are re-applied to the unreplaced originals. This means
		' each table works on the raw source text once, rather than on a value that was already
		' replaced.
		If frmMain.chkReplaceSize.Checked Then
			tTheSize_IOV_Clean = MakeReplace(tTheSize_IOV_Orginal_Clean, RepSizesFndAR, RepSizesAR, RepSizesNdx, RepSizesOptsAR, , , tItemOptionDidReplace)
		End If
		tItemOptionDidReplace = False
		If frmMain.chkReplaceAttribute.Checked Then
			tTheAttribute_Clean = MakeReplace(tTheAttribute_IOV_Orginal_Clean, RepAttributesFndAR, RepAttributesAR, RepAttributesNdx, RepAttributesOptsAR, , , tItemOptionDidReplace)
		End If

		' These only fill names that are still blank, so the field values set at 95 and 114 take
		' priority over the slot-derived ones.
		If UseTheSizeForItemName = "" Then UseTheSizeForItemName = tTheSize_IOV_Clean
		If UseTheAttributeForItemName = "" Then UseTheAttributeForItemName = tTheAttribute_Clean

		If UseTheSizeForItemSA = "" Then UseTheSizeForItemSA = TheSizeOrginalB4Repl
		If UseTheAttributeForItemSA = "" Then UseTheAttributeForItemSA = TheAttributeOrginalB4Repl
		' Store option 3 forces the replaced slot values into the item name. Option 4 forces the
		' unreplaced originals, and because it is checked second it wins when both are set.
		If frmStoresAdvanced.lstOptsStore(ThisStoreNdx).GetItemChecked(lstOptsStoreAdvUseReplaceSAInItemSAEn) = True Then
			UseTheSizeForItemName = tTheSize_IOV_Clean
			UseTheAttributeForItemName = tTheAttribute_Clean
		End If
		If frmStoresAdvanced.lstOptsStore(ThisStoreNdx).GetItemChecked(lstOptsStoreAdvUseOrigSAInItemNmEn) = True Then
			UseTheSizeForItemName = TheSizeOrginalB4Repl
			UseTheAttributeForItemName = TheAttributeOrginalB4Repl
		End If

		' The return value is the raw option text gathered from every non-blank field.
		fnDebug("Get Item Option Exit " & tOptionsOut, 5)
		Return tOptionsOut

' The error number, description and WhereAT breadcrumb are combined into one message. When
' MyTesting is set, the debugger breaks first, and then a Yes/No dialog is shown. The function
' then ends without a Return, so the caller receives Nothing.
ErrorHandler:
		Ern = Err.Number
		Erd = Err.Description
		Msg = "Get Item .options Err=" & Ern & " " & Erd & " " & WhereAT
		If MyTesting Then
			Debugger.Break()
			'Resume
		End If
		If MyTesting Then
			Debugger.Break()
			'Resume
		End If
		'REALLY MAY NOT MAKE SENSE TO BE doing the errror block with this on.
		DoErrorsNoReturn(Msg, "ERROR" & vbTab & InCnt, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
	End Function
End Module
