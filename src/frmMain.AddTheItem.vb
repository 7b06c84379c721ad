Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports System.Math
Imports Interop.qbposfc4
Imports ADODB
Imports AaaTeXAmazonSupportClass
Imports System.IO.File
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Data
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports <xmlns:s="http://www.mindfusion.eu/stockTicker.xsd">
Imports WooCommerceNET
Imports WooCommerceNET.WooCommerce.v2
Imports InteropXmlHttpRequest
Imports System.IO.Compression
Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

#End Region 
	
	
	''' <summary>
	''' Returns QBPOSRetry through ExitHere. Paths that leave by Exit Function return the default
	''' False, including the item-number message after a successful add.
	''' </summary>
	Public Function AddTheItem(ByRef pItem As String, ByRef pItemType As String, ByRef pOutOrItemType As Interop.qbposfc4.ENItemType, ByRef pOutObj As IItemInventoryRet, ByRef pAI As String, ByRef pAC As String, ByRef pAA As String, ByRef pAE As String, ByRef pPrice As String, ByRef pCost As String, ByRef pTax As String, Optional ByRef pTaxable As String = "", Optional ByVal pManufacturer As String = "", Optional ByRef pOutReason As String = "") As Boolean
		On Error Goto ErrorHandler
		pOutReason = ""
		Dim s As String
		Dim QBPOSRetry As Boolean
		fnDebug("Add The Item/Type/ptax/Taxable " & pItem & "/" & pItemType & "/" & pTax & "/" & pTaxable)
		Dim x As String
		Dim t As String
		x = pItem
		s = ""
		
		' Only the last colon segment is sent as the item name. For example, "Shoes:Men:Boot"
		' gives x = "Boot" and s = "Shoes:Men". With no colon, sarCnt is 0 and x stays the whole
		' name.
		sAR = Split(pItem, ":")
		sarCnt = UBound(sAR)
		
		If sarCnt > 0 Then
			x = sAR(sarCnt)
			ReDim Preserve sAR(sarCnt - 1)
			s = Join(sAR, ":")
		End If
		
		' A pending stop sets retB to 2, the value of MsgBoxResult.Cancel, so callers treat it as
		' a user cancel. Nothing is added and the function returns False.
		If bStop Then
			bStopIgnore = False
			retB = 2
		Else
			
			t = pTax
			' An explicit pTax always wins. Otherwise, when PaySalesTax is 0 or more, a taxable
			' flag starting with T or Y, such as "Yes", picks the default taxable code. Any other
			' flag, such as "No", picks the non-taxable code.
			If pTax = "" And pTaxable <> "" Then
				If PaySalesTax > - 1 Then
					If UCase(Microsoft.VisualBasic.Left(pTaxable, 1)) = "T" Or UCase(Microsoft.VisualBasic.Left(pTaxable, 1)) = "Y" Then 
						t = DefaultTaxableSalesTaxCode
					Else
						t = DefaultNonTaxableSalesTaxCode
					End If
				End If
			End If
			On Error GoTo ErrorHandler
			
			Dim Cost As String
			Cost = pCost
			
			QBPOSRetry = False
			pOutObj = Nothing
			
			' When the box is unchecked, Desc keeps whatever value it already had.
			If  chkUseItemDescInQB.Checked Then
				If chkItemUseNameIfDescBlank.Checked Then
					Desc = pItem
				Else
					Desc = DescOrig
				End If
			End If
			
			' Only the first letter counts, in any case, so "inventory" and "I" both map to
			' itInventory. For N and S, QBPOSRetry is still False here, so an earlier Cancel in
			' retB ends the add with a reason.
			If UCase(Microsoft.VisualBasic.Left(pItemType, 1)) = "I" Then
				pOutOrItemType = Interop.qbposfc4.ENItemType.itInventory
			ElseIf UCase(Microsoft.VisualBasic.Left(pItemType, 1)) = "A" Then 
				pOutOrItemType = Interop.qbposfc4.ENItemType.itAssembly
			ElseIf UCase(Microsoft.VisualBasic.Left(pItemType, 1)) = "N" Then 
				pOutOrItemType = Interop.qbposfc4.ENItemType.itNonInventory
				If QBPOSRetry = False Then
					If retB = MsgBoxResult.Cancel Then
						pOutReason = " Non INv"
						GoTo ExitHere
					End If
				End If
			ElseIf UCase(Microsoft.VisualBasic.Left(pItemType, 1)) = "S" Then 
				pOutOrItemType = Interop.qbposfc4.ENItemType.itService
				If QBPOSRetry = False Then
					If retB = MsgBoxResult.Cancel Then
						pOutReason = " Serv "
						GoTo ExitHere
					End If
				End If
			ElseIf UCase(Microsoft.VisualBasic.Left(pItemType, 1)) = "P" Then 
				pOutOrItemType = Interop.qbposfc4.ENItemType.itSpecialOrder
			ElseIf pItemType = "" Then 
				Msg = "Item Type in Add is blank " 
				DoErrorsNoReturnStdCancel(Msg, ErrorToString())
				If retB = MsgBoxResult.Cancel Then
					lblMsg.Text = "Operation Canceled (DTIA5332)"
				End If
				Exit Function
			Else
				Msg = "Unknown Item Type in Add The Item=" & pItemType
				DoErrorsNoReturnStdCancel(Msg, ErrorToString())
				If retB = MsgBoxResult.Cancel Then
					lblMsg.Text = "Operation Canceled (DTIA5332)"
				End If
				Exit Function
			End If
			ThisItemListID = ""
			Dim ItemU As String
			Dim TUse As Integer
			
			Dim DepListID As String
			DepListID = DefaultDepartmentListID
			If DepartmentName <> "" Then
				ItemU = DepartmentName.ToUpper
				' The department name must match exactly, ignoring case. With no match, the
				' default department ListID is used. Cost is reused here as scratch space, and the
				' add call takes pCost, not Cost.
				For	Each DepartmentRet In DepartmentCollection
					Cost = DepartmentRet.DepartmentName.GetValue.ToUpper
					If Cost = ItemU Then
						DepListID = DepartmentRet.ListID.GetValue
						DepartmentListID = DepListID
						Exit For
					End If
				Next 
			End If
			
			' In item-number lookup mode the number cannot be set on a new item, so the user is
			' warned first. Cancel abandons the add.
			If optItemNameLookupItemNo.Checked Then
				Msg = "New item to be added but item number (" & x & ") cannot be used (Not supported by QBPOS), item=" & x & ",Rec#=" & CStr(InCntWorkingOn)
				DoErrorsNoReturnCancelStop(Msg, "WARNING")
				Item = x
				If retB = MsgBoxResult.Cancel Then
					Exit Function
				End If
				TUse = TUse
			End If
			TUse = TUse
			DoEvents()

			' DoEvents lets queued UI events run, so bStop is checked again before the add.
			If bStop Then
				bStopIgnore = False
				retB = 2
			Else
				QBPOSRetry = QBPOSItemInventoryAddSub(x, pOutOrItemType, DepListID, "", Desc, Desc2, pPrice, pAI, , "", t, pCost, UPC, TheALU, UseTheSizeForItemSA, UseTheAttributeForItemSA, ThisVendorListID, pManufacturer, pOutReason)
				If QBPOSRetry = False Then
					If retB = MsgBoxResult.Cancel Then
						GoTo ExitHere
					End If
				End If

				' Without a returned object nothing can be recorded, so the add ends with this
				' reason put in front of any reason the add call gave.
				If ItemInventoryRet Is Nothing Then
					pOutReason = "Item Inventory Ret is nothing " & pOutReason
					GoTo ExitHere
				End If
				pOutObj = ItemInventoryRet
				ThisItemNo = ItemInventoryRet.ItemNumber.GetValue
				If QBPOSRetry = False Then
					If QBPOSRetry = False Then
						If retB = MsgBoxResult.Cancel Then
							GoTo ExitHere
						End If
					End If
					
					' The failure message includes StatusCode and StatusMessage from the last SDK
					' request.
					Msg = "Add Item failed rec#=" & CStr(InCntWorkingOn) & " " & pItem & vbCrLf & StatusCode & " " & StatusMessage
					DoErrorsNoReturn(Msg, "ERROR" & vbTab & CStr(InCntWorkingOn) & vbTab & pItem & vbTab & Msg)
					If retB = MsgBoxResult.Cancel Then
						lblMsg.Text = "Operation Stopped (DTIA5341)"
					End If

				Else
					ThisItemListID = ItemInventoryRet.ListID.GetValue
					If optItemNameLookupItemNo.Checked Then
						ItemU = ItemInventoryRet.ItemNumber.GetValue
						Msg = "New item added but item number has been changed, old=" & x & ",New=" & ItemU & ",Rec#=" & CStr(InCntWorkingOn)
						DoErrorsNoReturnCancelStop(Msg,"INFO")
						Item = ItemU
						x = ItemU
						If retB = MsgBoxResult.Cancel Then
							Exit Function
						End If
						TUse = TUse
					End If

					t = ""
					If pOutObj Is Nothing Then
						fnDebug("Do The Item Add - pOutObj is nothing " & pItem)
					Else
						t = pOutObj.ListID.GetValue
					End If
					WriteLog("INFO" & vbTab & CStr(InCntWorkingOn) & vbTab & pItem & "(" & Desc & ")" & vbTab & "Item Added" & vbTab & "Listid=" & vbTab & t, False)
					' Index 5 of TheCountsAR counts items added.
					TheCountsAR(5) = TheCountsAR(5) + 1

					Dim ItemReta As IItemInventoryRet
					' This assumes Response still holds the detail from the add request.
					ItemReta = CType(Response.Detail, IItemInventoryRet)

					ListID = ItemReta.ListID.GetValue

					' The result of this call replaces the add result, so it becomes the return
					' value.
					QBPOSRetry = AddItemToARandCollection(pItem, pOutObj, pOutOrItemType, - 4, True, Nothing, "", "")
					TUse = ThisItemNdx
				End If
			End If
		End If

ExitHere:
		fnDebug("Add The Item Exit " & CStr(QBPOSRetry) & " " & pOutReason)
		AddTheItem = QBPOSRetry
		Exit Function
		
ErrorHandler: 
		Ern = Err.Number
		Erd = Err.Description
		Msg = "Add The Item Err=" & CStr(Ern) & " " & Erd & " " & WhereAT
		' In testing mode execution halts in the debugger. Otherwise the error is reported and the
		' function returns QBPOSRetry as it stood when the error hit.
		If MyTesting = True Then
			Stop
			Exit Function
			Resume
		End If
		DoErrorsNoReturnStdCancel(Msg, "ERROR" & vbTab & ErrorToString())
		If retB = MsgBoxResult.Cancel Then
			lblMsg.Text = "Operation Stopped(5359)"
		End If
		Resume ExitHere
	End Function
	
End Class
