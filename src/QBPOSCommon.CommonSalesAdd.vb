Imports System.Data.SqlClient
Imports Interop.qbposfc4
Imports System.Windows
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports Interop.MSXML2
Imports System.Net.Http
Imports WooCommerceNET
Imports WooCommerceNET.WooCommerce.v2
Imports System.Data.OleDb
Imports System.Math
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Net.Mail
Partial Module QBPOSCommon

	''' <summary>
	''' Works on any header object through late binding. It returns True only when every step
	''' succeeds; on failure pOutReason holds the error text and the error is reported.
	''' </summary>
	Function DoCommonSalesAddSub(ByVal pObj As Object, Optional pShipMethod As String = "", Optional pRep As String = "", Optional pMemo As String = "",
								 Optional pCFAR() As String = Nothing, Optional pPending As String = "",
								 Optional pRefNo As String = "", Optional pDateStr As String = "",
								 Optional ByRef pOutReason As String = "") As Boolean
		Dim I As Integer
		Dim J As Integer
		Dim K As Integer
		Dim Fld As Integer

		Dim TheDate As String
		Dim Datestr As String = ""
		Dim TempStr24 As String = ""

		Dim HdrType As String
		Dim LineType As String
		Dim SubType As String
		Dim HdrTypeMayIgnoreTax As String
		Dim LineTypeMayIgnoreTax As String
		Dim MayIgnoreTax As Boolean
		Dim pRcptPmt As Interop.qbposfc4.ISalesReceiptAdd
		Dim pOrderSvc As Interop.qbposfc4.ISalesOrderAdd
		Dim P As String
		Dim ThisHdrType As String
		Dim ThisCode As ENTxnState
		Dim Found As Boolean
		Try
			DoCommonSalesAddSub = False
			Call fnDebug("Do Common Sales Add Sub Entered tax cat=" & Taxes.useCustTaxCategory, 5, False, True, True, False, False, 100000, 10000000L)

			P = pPending : ThisHdrType = ""

			ThisHdrType = pObj.type.getasstring()
			' D is the order's tax amount and drives the choice of tax category below.
			D = GetTaxAmt(True, True)

			If CartProfile = "ChannelAdvisors" Then				'20150507
				If TheMarketPlace <> "" Then
					If FormCartDefaults.chkCAMarketPlaceIgnoreTaxFor.Checked Then
						If Trim(FormCartDefaults.txtCAMarketPlaceIgnoreTax.Text) <> "" Then
							If D <> 0 Then
								If Taxes.IsTaxExcluded(pOutReason) Then
								Else
								End If
							End If
						End If
					End If
				End If
			End If

			' With tax 0.004, the rounded value is 0.00, so the non-tax category is used only if
			' no category was already chosen. Because 0.004 is not exactly zero, the next block is
			' skipped.
			If Taxes.useCustTaxCategory = "" AndAlso System.Math.Round(D, 2) < 0.01 Then
				Taxes.useCustTaxCategory = FormSettings.cboNonTaxItem.Text
				CustTaxCategory = Taxes.useCustTaxCategory
				Taxes.UseTaxCategory = Taxes.UseTaxCategory		'this is a bad line... that is not how you set usetax
			End If

			If D = 0.00 Then
				Taxes.useCustTaxCategory = FormSettings.cboNonTaxItem.Text
				Taxes.UseTaxCategory = FormSettings.cboNonTaxItem.Text
				CustTaxCategory = FormSettings.cboNonTaxItem.Text
			End If

			' When tax is charged as an item, the header itself is always left non-taxable.
			If FormSettings.chkTaxIsItem.Checked Then
				Taxes.useCustTaxCategory = FormSettings.cboNonTaxItem.Text
			End If

			' This category can still be replaced near the end when chkTaxForceThis is checked.
			QBPOSSetVal(pObj.TaxCategory, Taxes.useCustTaxCategory, False, "", Nothing, 0, True)

			QBPOSSetVal(pObj.CustomerListID, ThisCustomerListID, False, "", Nothing, 0, True)

			' A passed date wins over the order's date field. The date is written only when
			' FixDate can normalise it into TempStr24.
			If pDateStr <> "" Then
				Datestr = pDateStr
			Else
				GetIfThere(Datestr, TheNdxAR, pgmFTrnsDate, Flds, False, 0, True, False, True)
			End If

			If Datestr <> "" Then
				If FixDate(TempStr24, Datestr) Then
					QBPOSSetVal(pObj.TxnDate, TempStr24, False, "", Nothing, 0, True)
				End If
			End If

			QBPOSSetVal(pObj.ShippingInformation.ShipBy, pShipMethod, False, "", Nothing, 0, True)

			I = I 'may be in debug mode with no breakpoint, need inorder to set break point

			If Len(pMemo) > 0 Then
				Try
					QBPOSSetVal(pObj.Memo, pMemo, False, "", Nothing, 0, True)
					QBPOSSetVal(pObj.Instructions, pMemo, False, "", Nothing, 0, True)
				Catch ex As Exception
					I = I
				End Try
			Else
				' Each memo field found is put in front of the running text. For example, Memo "A"
				' and Memo2 "B" give "B A".
				TempStr24 = ""
				For I = pgmFMemo To pgmFMemo9
					GetFldIfThere(Datestr, I, False, 0, Found, Nothing, True)
					If Found AndAlso Datestr <> "" Then
						TempStr24 = Trim((Datestr & " " & TempStr24))
					End If
				Next I

				Try
					QBPOSSetVal(pObj.Memo, TempStr24, False, "", Nothing, 0, True)
				Catch ex As Exception
					I = I
				End Try

				Try
					QBPOSSetVal(pObj.Instructions, TempStr24, False, "", Nothing, 0, True)
				Catch ex As Exception
					I = I
				End Try

				Try
					QBPOSSetVal(pObj.comments, TempStr24, False, "", Nothing, 0, True)
				Catch ex As Exception
					I = I
				End Try
			End If

			TempStr24 = ""
			' Instruction fields are joined the same way. They are used only for a sales order, or
			' as the comment text for a receipt.
			For I = pgmFInstructions To pgmFInstructions9
				GetFldIfThere(Datestr, I, False, 0, Found, Nothing, True)
				If Found AndAlso Datestr <> "" Then
					TempStr24 = Trim((Datestr & " " & TempStr24))
				End If
			Next I

			Datestr = TempStr24

			HdrType = pObj.type.getasstring()
			' Splits the type string into a header part and a three-character line part. For
			' example, "SalesOrderAdd" gives "SalesOrder" and "Add".
			LineType = Right(HdrType, 3)
			HdrType = Left(HdrType, Len(HdrType) - 3)

			If Left(HdrType, 6) = "SalesO" Then
				QBPOSSetVal(pObj.Instructions, Datestr, False, "", Nothing, 0, True)
				QBPOSSetVal(pObj.SalesOrderNumber, pRefNo, False, "", Nothing, 0, True)
				I = I
				If MyTesting Then
					If pRefNo <> "" Then
					End If
				End If
			Else
				' A receipt's comment falls back from instructions to memo fields, and then to
				' comment fields, so it is only empty when all three are empty.
				If Datestr = "" Then
					TempStr24 = ""
					For I = pgmFMemo To pgmFMemo9
						GetFldIfThere(Datestr, I, False, 0, Found, Nothing, True)
						If Found AndAlso Datestr <> "" Then
							TempStr24 = Trim((Datestr & " " & TempStr24))
						End If
					Next I
					Datestr = Trim(TempStr24)
				End If

				If Datestr = "" Then
					For I = pgmFComments To pgmFComments9
						GetFldIfThere(TempStr24, I, False, 0, False, Nothing, True)
						Datestr = Datestr & TempStr24 & " "
					Next I
					Datestr = Trim(Datestr)
				End If

				QBPOSSetVal(pObj.Comments, Datestr, False, "", Nothing, 0, True)
			End If

			Datestr = pRep

			' Only the first letter of the pending flag counts. "yes" gives "Y" and marks the
			' transaction pending, while "False" does not. An empty flag uses the checkbox, where
			' True gives "T".
			Datestr = UCase(Left(P, 1))
			If Datestr = "" Then					'20131027
				Datestr = UCase(Left(CStr(FormMain.chkMarkPending.Checked), 1))
			End If
			If Datestr = "T" OrElse Datestr = "Y" OrElse Datestr = "1" Then
				pObj.TxnState.SetValue(CType(1, ENTxnState))				'20130322
			End If

			If FormMain.optTempSalesReceipt.Checked Then
				GetFldIfThere(Datestr, pgmFShipDate, False, 0, False, Nothing, True)
				If Datestr <> "" Then
					FixDate(TempStr24, Datestr)
					QBPOSSetVal(pObj.shipdate, TempStr24, False, "", Nothing, 0, True)
				End If
			End If

			' Each staff and promo value comes first from the module variable, then from the
			' current store's form control, then from the order field.
			If (Associate <> "") Then
				QBPOSSetVal(pObj.Associate, Associate, False, "", Nothing, 0, True)
			Else
				QBPOSSetValNdx(pObj.Associate, pgmFAssociate, False, 0, True)
			End If
			If (Cashier <> "") Then
				QBPOSSetVal(pObj.cashier, Cashier, False, "", Nothing, 0, True)
			Else
				If FormMain.cboCashier(ThisStoreNdx).Text <> "" Then
					QBPOSSetVal(pObj.cashier, FormMain.cboCashier(ThisStoreNdx).Text, False, "", Nothing, 0, True)
				Else
					QBPOSSetValNdx(pObj.Cashier, pgmFCashier, False, 0, True)
				End If
			End If
			If (PromoCode <> "") Then
				QBPOSSetVal(pObj.PromoCode, PromoCode, False, "", Nothing, 0, True)
			Else
				If FormMain.txtPromoCode(ThisStoreNdx).Text <> "" Then
					QBPOSSetVal(pObj.promocode, FormMain.txtPromoCode(ThisStoreNdx).Text, False, "", Nothing, 0, True)
				Else
					QBPOSSetValNdx(pObj.PromoCode, pgmFPromoCode, False, 0, True)
				End If
			End If

			If FormSettings.chkTaxForceThis.Checked Then
				QBPOSSetVal(pObj.TaxCategory, FormSettings.cboNonTaxItem.Text, False, "", Nothing, 0, True)
			End If

			' The address is filled last, after the tax category and the other header values.
			DoCommonAddr(pObj, True, Nothing, Nothing, True, "")

			' Uses And rather than AndAlso, so both conditions are always evaluated.
			If Not bQBLineDEsNotSupported And Not IsNothing(pCFAR) Then
				Call DEAddSub(pObj, pCFAR)
			End If

			DoCommonSalesAddSub = True

		Catch ex As Exception
			' The function result stays False from the start of the Try block, so callers see
			' failure along with this reason.
			pOutReason = "xxx Err=" & Err.Number & " " & ex.Message
			If ex.InnerException IsNot Nothing Then
				pOutReason = pOutReason & " " & ex.InnerException.Message
			End If

			If MyTesting Then
				Stop
			End If
			Call DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
		End Try

		' Logged on both the success and the failure paths.
		Call fnDebug("Do Common Sales Add Sub Exit " & DoCommonSalesAddSub & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000L)
	End Function

	''' <summary>
	''' Adds one item line to the shared receipt and creates the header first only when needed. It
	''' returns True only when the item line is added.
	''' </summary>
	Function SalesReceiptLineAddSubComHdr(ByRef pName As String, Optional ByRef pItem As String = "",
										  Optional ByRef pDoTax As Boolean = True,
										  Optional ByRef pPending As String = "",
										  Optional ByRef pShipMethod As String = "",
										  Optional ByRef pGroup As Boolean = False,
										  Optional ByRef pListID As String = "",
										  Optional ByRef pDesc As String = "",
										  Optional ByRef pDescOnly As Boolean = False,
										  Optional ByRef pOffSet As Short = 0,
										  Optional ByRef pCFAR() As String = Nothing,
										  Optional ByRef pRep As String = "",
										  Optional pServiceDate As String = "",
										  Optional ByRef pOutReason As String = "") As Boolean

		Call fnDebug("Sales Receipt Line Add Sub ComHdr " & pName, 5, False, True, True, False, False, 100000, 10000000L)

		' The header is built from pName, pPending, pShipMethod and pRep. Setting Doing to "L"
		' makes every later call skip header creation until Doing is changed.
		If Doing = "L" OrElse SalesReceiptAddSubComHdr(pName, pPending, pShipMethod, "", "", "", Nothing, pRep, -1, -1, "") Then
			Doing = "L"
			' The handler is installed only after header creation, so errors raised while creating
			' the header are not handled here.
			On Error GoTo ErrHandler

			If ReceiptItemAddComHdr(SalesReceiptAdd, pDesc, False, False, pDoTax, pOffSet,
									pItem,
									pCFAR, -1, pOutReason) Then
				SalesReceiptLineAddSubComHdr = True
			End If
		End If

		Call fnDebug("Sales Receive Item Add Sub Com Hdr Exit " & SalesReceiptLineAddSubComHdr & " " & pOutReason & " item=" & Item, 5, False, True, True, False, False, 100000, 10000000L)
		Exit Function

ErrHandler:
		Ern = Err.Number
		Erd = Err.Description
		Msg = "Sales receipt line add sub com hdr err=" & Ern & " " & Erd
		' In testing, Resume retries the failing statement after the break.
		If MyTesting Then
			Stop
			Resume
		End If
		' Error 438 and this COM error code skip the failing statement and continue with the next
		' one. Any other error is reported as critical.
		If Err.Number = -2147220725 Or Ern = ErrFunctionNotSupported438 Then
			Resume Next
		End If
		Call DoErrorsNoReturnStd(Msg, "CRITICAL", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

	End Function

End Module
