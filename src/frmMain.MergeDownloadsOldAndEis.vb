Imports System.IO
Imports System.ComponentModel

Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form
	'*******************************************************************************************
	'   Unit Name: frmMain
	'      Purpose:  Main menu for VelmeLor
	'*******************************************************************************************

	''' <summary>
	''' Branches on the cart name shown in cboCart(ThisStoreNdx). pPattern overrides txtPattern, and
	''' pFn skips the list selection. Returns True when a branch finishes, and False when no file is
	''' selected, a file fails to parse, a missing file is canceled, YahooMergeMain fails or the error handler runs.
	''' </summary>
	Public Function DoMergeDownloadedFilesOld(Optional ByRef pPattern As String = "", Optional ByRef pFn As String = "", Optional ByVal pPath As String = "") As Boolean

		Dim i, Loopi, LoopJ, Loopc As Integer, pFfn, pFCfn, pFCfnCopy, WkStr, WkStr1, WkStr2, WkStr3, WkStr4, WkPatt, WkStr5 As String

		Cursor.Current = Cursors.WaitCursor
		fnDebug("cmd Merge Downloaded files entered " & pPattern & "," & pFn)
		' Any runtime error jumps to DoMergeErr. With MyTesting on, that handler stops and retries
		' the failing line; otherwise it reports the error and returns False.
		On Error GoTo DoMergeErr

		WhereAT = "Yahoo Do Merge entry "
		pFfn = ""
		WkStr1 = ""
		WkPatt = txtPattern.Text
		If Len(pPattern) > 0 Then
			WkPatt = pPattern
		End If
		If cboCart(ThisStoreNdx).Text = "Americart" Then
			lblMsg.Text = "Merging " & cboCart(ThisStoreNdx).Text & " files"
			CloseEnd()
			If Len(FileToImport) > 0 Then
				PreDoIt(FileToImport)
			End If

		ElseIf cboCart(ThisStoreNdx).Text = "EIS{ODBC}" Then
			' When DoingParseSecond is False this branch does nothing, and the function still
			' returns True.
			If DoingParseSecond Then

				' Make sure the appropriate mapping file is in the production folder
				MappingHouseKeeper(ProdPath & cboCart(ThisStoreNdx).Text & ".map", False)

				If Len(pFn) > 0 Then
					If Not DoEISstuff(pFn, FileToImport) Then
						Return False
					End If
				Else
					Dim FileSelected As Boolean = False
					' Each selected file is parsed in turn. Every successful DoEISstuff call
					' rewrites FileToImport with its output name, so DoTheFile receives only the
					' last parsed file.
					For Loopi = 0 To filXLS.Items.Count - 1
						If filXLS.GetSelected(Loopi) Then
							' select which ever 1 or more files is in the Settings input folder
							FileSelected = True
							If Not DoEISstuff(filXLS.Path & "\" & filXLS.Items(Loopi), FileToImport) Then
								Return False
							End If
						End If
					Next
					If Not FileSelected Then
						MyMsgBox("No file selected")
						filXLS.Focus()
						Return False
					End If
				End If
				lblMsg.Text = "Done"
				DoTheFile(FileToImport)
			End If

		ElseIf cboCart(ThisStoreNdx).Text = "Yahoo" Then
			lblMsg.Text = "Merging Yahoo files"

			' The suffix is the text after the last dot, e.g. "orders.txt" gives "txt". With no
			' dot, CartFileSuffix keeps whatever value it already held.
			sAR = Split(WkPatt, ".")
			Loopc = UBound(sAR)
			If Loopc > 0 Then
				CartFileSuffix = sAR(Loopc)
			End If
			CartFilePrefix = ""
			' For each of the first CfnNdx base names, checks that the downloaded file exists and
			' deletes any old LorveTor<name>.csv. For .txt downloads it then recreates that copy,
			' so the merge finds .csv names.
			For Loopc = 0 To CfnNdx - 1
				WkStr2 = CartFileNamesAR(Loopc)
				WkStr3 = WkStr2 & "." & CartFileSuffix
				If Not My.Computer.FileSystem.FileExists(Pth & WkStr3) Then
					Msg = "Required " & cboCart(ThisStoreNdx).Text & " file missing " & Pth & WkStr3
					DoErrorsNoReturnCancelStop(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg)
					If retB = MsgBoxResult.Cancel Then
						lblMsg.Text = "Operation Canceled (DMDF10509):exit function"
						Return False
					End If
				End If
				WkStr5 = "LorveTor" & WkStr2 & ".csv"
				If My.Computer.FileSystem.FileExists(Pth & WkStr5) Then
					Kill(Pth & WkStr5)
				End If

				If LCase(CartFileSuffix) = "txt" Then
					CartFilePrefix = "LorveTor"
					WkStr5 = CartFilePrefix & WkStr2 & ".csv"
					SysFileObj.CopyFile(Pth & WkStr3, Pth & WkStr5, True)
				End If
			Next
			If CartFileSuffix = "" Then
				CartFileSuffix = "csv"
			End If
			If Not YahooMergeMain(pPath) Then
				Return False
			End If
			' end the SS so it is clean below
			closeSS()
			' Scans backwards for the last backslash, so Left keeps the folder with its trailing
			' slash, e.g. "C:\In\out.csv" stops at i=6 and gives "C:\In\". With no backslash the
			' loop ends at i=0 and the folder is empty.
			For i = Len(FileToImport) To 1 Step -1
				If Mid(FileToImport, i, 1) = "\" Then
					Exit For
				End If
			Next
			WkStr5 = Microsoft.VisualBasic.Left(FileToImport, i)
			lblMsg.Text = "Merge complete - now importing"
			sAR = Split(FileToImport, "\")
			Loopc = UBound(sAR)
			If Loopc > 0 Then
				' filXLS is only repointed when the path has a backslash and the name has a dot.
				' The pattern is the text before the first dot plus the suffix, e.g.
				' "out.merged.csv" with suffix csv gives "out.csv".
				sAR = Split(sAR(Loopc), ".")
				LoopJ = UBound(sAR)
				If LoopJ > 0 Then
					WkStr1 = sAR(LoopJ - 1)
					filXLS.Path = WkStr5
					filXLS.Pattern = sAR(0) & "." & CartFileSuffix
				End If
			End If
			If Len(FileToImport) > 0 Then
				PreDoIt(FileToImport)
			End If
		End If
		Refresh()
		Cursor.Current = Cursors.Default
		Return True

DoMergeErr:
		Ern = Err.Number
		Erd = Err.Description
		Msg = "Do Merge Dowloaded Files Err=" & Ern & " " & Erd & " " & WhereAT
		If MyTesting Then
			Stop
			Resume
		End If
		DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, _
		 "Click YES to continue, NO to terminate")
		Return False
	End Function

	''' <summary>
	''' Reads tab-delimited records from pFn and writes &lt;name&gt;Parsed.&lt;ext&gt; with one line
	''' per parsed detail item. Only on success does it set pOutFFN to that name and return True.
	''' </summary>
	Public Function DoEISstuff(ByRef pFn As Object, ByRef pOutFFN As Object) As Boolean
		Dim rsLines As Object

		On Error GoTo DoEISerr
		Dim Cnt, Cnt2 As Object, OutFn As String, ItemCnt As Short

		Dim TempStr As String, TstFn As String
		Dim NwOrdNum As Object, WkStr As String, WkAAR As Object
		Dim InFnAR, ParseStr, WkStr2, OutStr, OdrNum As Object, IF2cnt As Short
		Dim WkAAR2 As Object
		Dim ParseCom As Object, Fcnt, FldCnt As Object
		Dim LoopJ As Object

		DoEISstuff = False

		' Open our infile
		FileOpen(1, pFn, OpenMode.Input)

		' Create Outfile Name and open it for output
		WkAAR = Split(pFn, ".")
		' Example: "C:\In\inv.txt" splits into "C:\In\inv" and "txt", so Cnt2 is 1 and the output
		' becomes "C:\In\invParsed.txt".
		Cnt2 = UBound(WkAAR)
		If Cnt2 = 0 Then
			'file extension missing;
			CloseWmsg("invoice file name")
		End If

		WkAAR(Cnt2 - 1) = WkAAR(Cnt2 - 1) & "Parsed"

		OutFn = Join(WkAAR, ".")
		DeleteOldFiles("", "", FormSettingsBase.txtDeleteDays.Text, "_", OutFn, False)
		FileOpen(5, OutFn, OpenMode.Output)

		' strip header and replace it with PO # 
		Cnt = LineInput(1)
		InCnt += 1
		ParseIt(Cnt, Flds, vbTab, True, 30, True, 0, 0, "")

		' setup for output
		If Not FillNameFldNdxArray(OthNdxAR, MapMax, Flds, othMapNmAR, OthNamesAR, OthNamesCntAR) Then
			FileClose(1)
			FileClose(5)
			Exit Function
		End If

		ItemCnt = 0
		While Not EOF(1)
			' get the next supplier record
			NwOrdNum = LineInput(1)
			InCnt += 1
			TempStr = NwOrdNum
			' put the record in the Flds array and make it TAB delimited
			ParseIt(TempStr, Flds, vbTab, True, 30, True)

			' set Outputrec - data is suitable for output without other manipulation
			NwOrdNum = TempStr

			' initialize for each new Order#
			IF2cnt = 0

			' Order number and details are taken from the current record's Flds by the pgmFDocNum
			' and pgmFDetails column indexes.
			GetFldIfThere(OdrNum, pgmFDocNum)
			lblMsg.Text = "Parsing Order " & OdrNum
			lblMsg.Refresh()
			GetFldIfThere(ParseStr, pgmFDetails) ' description / item column
			If Len(ParseStr) = 0 Then
				Msg = "Record has no details, rec#=" & InCnt
				DoErrorsNoReturn(Msg, "ERROR" & vbTab & InCntWorkingOn & vbTab & Msg, _
					   "Click YES to continue, NO to terminate")
			Else

				' change tabs to spaces since tab becomes the new delmeter
				ParseStr = Replace(ParseStr, frmSpecial.txtTab.Text, " ")
				If Not CustomerSpecific.ItemParseEIS(ParseStr, LinesAR) Then
					CloseWmsg("Item Parse2 EDI failed")
				End If
				' we hast two record one for each item in the descriptionparse ( we could probably handle all this
				'  buy setting delem to CRLF but I left it like this (proven) process
				WkStr = ""
				rsLines = ""
				WkStr2 = ""
				' IF2cnt resets per record, and only lines longer than 4 characters after trimming
				' count. For the file's first record, element 0 is written after the header and
				' later elements after the record. Later records skip element 0 by forcing LoopJ
				' to 1. Example: ["Item Qty","ABC 2"] then ["Item Qty","XYZ 1"] writes
				' header+"Item Qty", record1+"ABC 2", record2+"XYZ 1".
				For LoopJ = 0 To UBound(LinesAR)
					If ItemCnt > 0 AndAlso IF2cnt = 0 AndAlso LoopJ = 0 Then
						If UBound(LinesAR) = 0 Then Exit For
						LoopJ = 1
						IF2cnt = 1
					End If
					rsLines = Trim(LinesAR(LoopJ))
					If Len(rsLines) > 4 Then
						If IF2cnt = 0 Then
							If ItemCnt = 0 Then
								' change newline to tabs
								PrintLine(5, Cnt & vbTab & LinesAR(0))
							End If
						Else
							If MyTesting AndAlso InStr(UCase(rsLines), "QTY") > 0 Then
								Stop
							End If
							WkStr2 = TempStr & vbTab & rsLines
							PrintLine(5, WkStr2)
						End If
						ItemCnt += 1
						IF2cnt += 1
					End If
				Next LoopJ
			End If
		End While
		' close open files
		FileClose(1)
		FileClose(5)

		' all done - good 
		DoEISstuff = True
		pOutFFN = OutFn
		Exit Function
DoEISerr:
		Ern = Err.Number
		Erd = Err.Description
		Msg = "Do EIS Stuff Err=" & Ern & " " & Erd & " " & WhereAT
		' Error 70 is handled as the output file being locked. OK retries the failing statement
		' through Resume, and Cancel calls CloseEnd.
		If Ern = 70 Then
			Msg = "Output file is held by another process, please release it or Cancel"
			retB = MyMsgBox(Msg, MsgBoxStyle.OkCancel, "VelmeLor")
			If retB = MsgBoxResult.Cancel Then
				CloseEnd()
			End If
			' come back here to retry (the for loop will try to get the next file but we ARE going to reread same file
			Resume
		End If
		' this is just a test to see if we can continue from the error
		If MyTesting Then
			Stop
			Resume
		End If

		FileClose(1)
		FileClose(5)
		' After the error is reported, the function falls through and returns its default False.
		DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, _
		  "Click YES to continue, NO to terminate")
	End Function

	''' <summary>
	''' Checking waits until MainComplete is set, and an empty box is accepted. Non-numeric or
	''' negative input cancels validation, which keeps focus in the box.
	''' </summary>
	Private Sub txtResumeRecNo_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtResumeRecNo.Validating
		Dim Cancel As Boolean = eventArgs.Cancel
		If Not MainComplete Then Exit Sub
		txtResumeRecNo.Text = Trim(txtResumeRecNo.Text)
		If txtResumeRecNo.Text = "" Then Exit Sub
		Dim WkInt As Double
		If Not IsNumeric(txtResumeRecNo.Text) Then
			MyMsgBox("Not numeric")
			eventArgs.Cancel = True
		Else
			WkInt = Val(txtResumeRecNo.Text)
			If WkInt < 0 Then
				MyMsgBox("Invalid - must be positive")
				eventArgs.Cancel = True
			End If
		End If
	End Sub

	''' <summary>
	''' The text is trimmed even when DoingQBOE is off, but it is only checked when DoingQBOE is on.
	''' One trailing percent sign is removed and written back, e.g. "7.25%" becomes "7.25".
	''' Non-numeric text sets Cancel.
	''' </summary>
	Private Sub txtSalesTaxRate_Validate(ByRef Cancel As Boolean)
		Dim i As Object, WkStr As Object
		txtSalesTaxRate.Text = Trim(txtSalesTaxRate.Text)
		If Not DoingQBOE Then Exit Sub
		WkStr = txtSalesTaxRate.Text
		If Microsoft.VisualBasic.Right(WkStr, 1) = "%" Then
			WkStr = Microsoft.VisualBasic.Left(WkStr, Len(WkStr) - 1)
			txtSalesTaxRate.Text = WkStr
		End If

		If Not IsNumeric(WkStr) Then
			MyMsgBox("Sales Tax Rate is invalid ")
			Cancel = True
		End If
	End Sub

	'--------------------------------------------------------------------------------
	Public Function MoveErrFile() As Boolean
		Dim WkStr2 As Object
		If chkLogInInputFolder.Checked Then
			If Pth = ProdPath Then
				' moving to production is useless
				Exit Function
			End If
			' The log is closed first so its file can be moved.
			CloseErrLog()
			TheFFN = Pth & TheErrFN
			If My.Computer.FileSystem.FileExists(TheFFN) Then
				Msg = TheFFN & vbCrLf & "Log file exists in destination folder, replace it? "
				retB = MyMsgBox(Msg, MsgBoxStyle.YesNoCancel)
				' No asks for a new name, and an empty reply leaves the log unmoved. Yes deletes
				' the existing file. Cancel leaves the log unmoved.
				If retB = MsgBoxResult.No Then
					WkStr2 = InputBox("Enter new name", , TheErrFN)
					If Len(WkStr2) > 0 Then
						TheFFN = Pth & WkStr2
					Else
						Exit Function
					End If
				ElseIf retB = MsgBoxResult.Yes Then
					Kill(TheFFN)
				Else
					Exit Function
				End If
			End If
			fnDebug("moving " & TheErrFFN & " to " & TheFFN)
			SysFileObj.MoveFile(TheErrFFN, TheFFN)
			MoveErrFile = True
		End If
	End Function

End Class
