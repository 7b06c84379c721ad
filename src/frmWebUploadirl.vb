Imports Interop.qbposfc4
Imports System.Math

Imports System.Security.Cryptography
Imports System.Web

Imports WooCommerceNET.WooCommerce.v3

Imports System.Data
Imports System.Data.SqlClient

Imports System.IO.Directory
Imports System.Data.OleDb

Imports Newtonsoft.Json

Partial Public Class frmWebUpload
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when pAskOnly stops after the prompt, or when a blank start date sends it to
    ''' ExitFunctionGood; otherwise it returns the item query's result. myGoTo reports which exit
    ''' label was reached and stays blank on the normal path. The matching items are left in the
    ''' shared ItemInventoryUpdateCol and are uploaded here one by one.
    ''' </summary>
    Private Function DoUploadAskIfAllAndQuery(ByRef myScanBy As String, ByRef ItemLUId As String, ByRef myALU As String, _
                                              ByRef myDesc1 As String, ByRef myDesc2 As String, ByRef myUPC As String, _
                          ByRef myItemNo As Integer, ByRef sFromModDate As String, ByRef sFromModTime As String, _
                          ByRef sToModDate As String, ByRef sToModTime As String, ByRef MyMatchType As ENMatchStringCriterion, ByRef MyGetDefault As Boolean, _
                                           ByRef myGoTo As String, Optional ByVal pAskOnly As Boolean = False, Optional ByRef pOutReason As String = "") As Boolean

        Dim iPos As Integer
        Dim iCnt As Integer
        Dim SKU As String = ""
        Dim sStartingWithText As String = ""
        Dim sItemIdsToStartFrom As String = ""
        Dim sItemAllType As String = ""
        Dim sLogLine As String

        ' retB is the shared answer from the message helpers, and 2 means Cancel; clearing it
        ' stops an earlier cancel from ending this run.
        pOutReason = ""
        retB = 0

        Try
            myGoTo = ""
            myALU = ""
            myDesc1 = ""
            myDesc2 = ""
            myALU = ""
            myUPC = ""
            ' This value is replaced only when the lookup resolves to Number.
            myItemNo = -22
            If chkScanItems.Checked OrElse Me.optUpLoadAllItems.Checked Then

                fnDebug("frm Web Download, Do Upl, items or load all ", 5, False, True)

                If Me.optUpLoadAllItems.Checked Then
                    sItemIdsToStartFrom = ""
                    Me.txtItemAllStart.Text = Trim(Me.txtItemAllStart.Text)

                    If Me.txtItemAllStart.Text <> "" Then
                        sStartingWithText = " starting with"
                        ' The first checked option on the main form sets the default lookup type
                        ' and the plural label shown in the prompt. Only Number uses "equal to";
                        ' the other types keep "starting with".
                        If FormMain.optItemNameLookupItemNo.Checked Then ' "Number"
                            sStartingWithText = " equal to"
                            sItemAllType = "Item #s"
                            myScanBy = "Number"
                        ElseIf FormMain.optItemNameLookupALU.Checked Then '"ALU"
                            sItemAllType = "ALUs"
                            myScanBy = "ALU"
                        ElseIf FormMain.optItemNameLookupItemDesc1.Checked Then '"Name"
                            sItemAllType = "Item Name / Desc 1s"
                            myScanBy = "Name"
                        ElseIf FormMain.optItemNameLookupItemDesc2.Checked Then '"Desc"
                            sItemAllType = "Desc 2s"
                            myScanBy = "Desc"
                        ElseIf FormMain.optItemNameLookupItemUPC.Checked Then '"UPC"
                            sItemAllType = "UPCs"
                            myScanBy = "UPC"
                        End If

                        If cboScanItemsBy.Text <> "" Then
                            myScanBy = cboScanItemsBy.Text
                        End If

                        ' Cuts a multi-word choice down to its first word, so "UPC Code" becomes
                        ' "UPC".
                        iPos = InStr(myScanBy, " ")
                        If iPos > 0 Then
                            myScanBy = Trim(Strings.Left(myScanBy, iPos - 1))
                        End If

                        If myScanBy <> "" Then
                            If sItemAllType <> "" Then
                                ' The label starts with the lookup word only for ALU, Desc and
                                ' UPC. "Name" and "Number" never match their labels, so they
                                ' always take this branch. When sItemAllType is blank because no
                                ' main-form option is checked, ItemLUId is not moved into any
                                ' filter.
                                If Not sItemAllType.StartsWith(myScanBy) Then
                                    If myScanBy = "ALU" Then
                                        ' ItemLUId moves into the matching filter and is then
                                        ' cleared. Number is the exception: ItemLUId keeps its
                                        ' value.
                                        myALU = ItemLUId
                                        ItemLUId = ""
                                        sItemAllType = "ALUs"
                                    ElseIf myScanBy = "Name" Then
                                        myDesc1 = ItemLUId
                                        ItemLUId = ""
                                    ElseIf myScanBy = "Number" Then
                                        ' Val reads only the leading digits, so "123abc" gives 123
                                        ' and "" gives 0.
                                        myItemNo = Val(ItemLUId)
                                        sStartingWithText = " equal to"
                                        sItemAllType = "Item #s"
                                    ElseIf myScanBy = "Desc" Then
                                        myDesc2 = ItemLUId
                                        ItemLUId = ""
                                        sItemAllType = "Desc 2s"
                                    ElseIf myScanBy = "UPC" Then
                                        myUPC = ItemLUId
                                        ItemLUId = ""
                                        sItemAllType = "UPCs"
                                    End If
                                    MyGetDefault = False
                                End If
                            End If
                        End If

                        sItemIdsToStartFrom = " these item " & sItemAllType & sStartingWithText & " with (" & Me.txtItemAllStart.Text & ")  "

                    End If

                    lblMsg.Text = "Retrieving ALL Items " & sItemIdsToStartFrom & " from QuickBooks Point Of Sale®"
                    ' Only Cancel (retB = 2) is handled here. It leaves through ExitFunctionBad
                    ' with the label text as the reason.
                    DoErrorsNoReturnCancelStop(lblMsg.Text, "WARNING", "Hit YES to Continue, No to Terminate or cancel to cancel", _
                                                   MsgBoxStyle.YesNoCancel, MsgBoxResult.No, _
                                                   False, False, True, MsgBoxResult.Ok, True)
                    If retB = MsgBoxResult.Cancel Then
                        lblMsg.Text = "Canceled (WebUDU00253)"
                        frmMain.Text = lblMsg.Text
                        pOutReason = lblMsg.Text
                        GoTo ExitFunctionBad
                    End If
                    ' In all-items mode the modified-date range is cleared, so the query is not
                    ' limited by date.
                    sFromModDate = ""
                    sFromModTime = ""
                    sToModDate = ""
                    sToModTime = ""
                Else
                    lblMsg.Text = "Retrieving modified Items from QuickBooks Point Of Sale® since " & sFromModDate
                End If


                ' In modified-only mode with no start date, the date comes from this store's
                ' last-run picker, falling back to seven days added to today. The controls are
                ' re-enabled and the function returns True through ExitFunctionGood without
                ' running a query.
                If sFromModDate = "" AndAlso Not Me.optUpLoadAllItems.Checked Then
                    lblMsg.Text = "Do Upload - s From Mod Date is blank "
                    fnDebug(lblMsg.Text, 5, False, True)
                    sFromModDate = frmWebDownLoad.dtpFromLast(ThisStoreNdx).Value
                    If sFromModDate = "" Then
                        sFromModDate = DateAdd(DateInterval.Day, 7, Today)
                    End If
                    SetCtls(True)
                    GoTo ExitFunctionGood
                End If

                ' Ask-only callers get True after the prompt and the date checks. Exit Try skips
                ' both labels, so myGoTo stays blank.
                If pAskOnly Then
                    DoUploadAskIfAllAndQuery = True
                    Exit Try
                End If

                WhereAT = "DoUpl, B4 IQSUB "
                frmMain.lblMsg.Text = "Polling Uploading - Query items from " & sFromModDate & " " & sFromModTime

                ' For name lookups only, a trailing "*" switches to a wildcard match and is
                ' removed, so "Shirt* " is sent as "Shirt".
                If myScanBy = "Name" AndAlso myDesc1.Trim.EndsWith("*") Then
                    MyMatchType = ENMatchStringCriterion.msWildCardSearch
                    myDesc1 = myDesc1.Trim()
                    myDesc1 = Strings.Left(myDesc1, myDesc1.Length - 1)
                End If

                ' Fills the shared ItemInventoryUpdateCol with inventory items that match the
                ' chosen filters and the start date and time. myDesc1 is passed a second time as
                ' the match text used with MyMatchType.
                DoUploadAskIfAllAndQuery = QBPOSItemQuerySub(myItemNo, _
                                   myALU, _
                                   myUPC, _
                                   myDesc1, _
                                   myDesc2, _
                                   sFromModDate, _
                                   sFromModTime, _
                                   "", _
                                   "", _
                                   "", _
                                   "", _
                                   "", _
                                   "", _
                                   "", _
                                   False, True, 100, _
                                   Nothing, _
                                   Nothing, _
                                   ENItemType.itInventory, _
                                   "", _
                                   ItemInventoryUpdateCol, _
                                   True, _
                                   False, _
                                   -9999, _
                                   MyGetDefault, _
                                   myDesc1, _
                                   MyMatchType, _
                                   ENMatchNumericCriterion.mncEqual, _
                                   "", "", _
                                   0, "", "", _
                                   "0", "", _
                                   "", "", "", "", "", _
                                   "No", "", _
                                   False, Nothing, pOutReason)

                ' A failed query ends the run only in all-items mode or after a cancel. In
                ' modified-only mode the loop below still runs over whatever
                ' ItemInventoryUpdateCol holds.
                If DoUploadAskIfAllAndQuery = False Then

                    sLogLine = "Do Upload - Item Query failed " & StatusCode & " " & StatusMessage
                    fnDebug(sLogLine, 5, False, True)
                    sItemIdsToStartFrom = ""
                    If ItemLUId <> "" Then
                        sItemIdsToStartFrom = " starting with " & ItemLUId
                    End If

                    lblMsg.Text = "No Items returned from Query " & sItemIdsToStartFrom & " err=" & pOutReason
                    If Me.optUpLoadAllItems.Checked OrElse retB = 2 Then
                        pOutReason = lblMsg.Text
                        GoTo ExitFunctionBad
                    End If

                End If

                iPos = ItemInventoryUpdateCol.Count
                sLogLine = "Do Upload, Col size=" & ItemInventoryUpdateCol.Count
                fnDebug(sLogLine, 5)
                iCnt = 0

                WhereAT = "DoUpl, B4 Item loop "
                ' ItemInventoryRet is a shared variable that is reused as the loop variable.
                ' sItemIdsToStartFrom is reused to hold each item's Desc1.
                For Each ItemInventoryRet In ItemInventoryUpdateCol
                    iCnt += 1
                    SKU = ItemInventoryRet.ItemNumber.GetValue
                    QBPOSGetVal(ItemInventoryRet.Desc1, sItemIdsToStartFrom)

                    ' Only items that pass the web-update flag check are uploaded. A failed upload
                    ' ends the loop only when retB shows a cancel; any other failure moves on to
                    ' the next item.
                    If IsItemFlaggedForWebUpdateByItem(ItemInventoryRet, "~~~~", pOutReason) Then
                        If DBUpDoItem(ItemInventoryRet, 1, False, -5, True, "") = False Then
                            If retB = 2 Then ' is Canceled
                                DoUploadAskIfAllAndQuery = False
                                GoTo ExitFunctionBad
                            End If
                        End If
                    End If

                    ' The "#,###0" format turns 1250 into "1,250", giving progress such as "3 out
                    ' of 1,250".
                    lblMsg.Text = "Getting items from QuickBooks Point Of Sale® contintuing " & Format(iCnt, "#,###0") & " out of " & Format(ItemInventoryUpdateCol.Count, "#,###0")
                    frmMain.lblMsg.Text = lblMsg.Text

                Next

            End If

            ' The normal path skips both labels, so the return value stays as the query result, or
            ' False when neither option was checked.
            Exit Try

' Reached only from the blank start-date branch.
ExitFunctionGood:
            DoUploadAskIfAllAndQuery = True
            myGoTo = "ExitFunctionGood"
            Exit Try

' Reached after a cancel or a failed all-items query. The return value is still False at this
' point.
ExitFunctionBad:
            myGoTo = "ExitFunctionBad"

        Catch ex As Exception
            ' Builds the reason from Err.Number, the message and any inner message, then reports
            ' it as CRITICAL. The return value keeps whatever was set before the exception.
            pOutReason = "Do Upload Ask if All Err=" & Err.Number & " " & ex.Message
            If ex.InnerException IsNot Nothing Then
                pOutReason += " " & ex.InnerException.Message
            End If
            ' When MyTesting is set, execution halts here in the debugger.
            If MyTesting Then Stop
            DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & pOutReason, "Click YES to continue, NO to terminate", _
                             MsgBoxStyle.YesNo, MsgBoxResult.No, _
                             False, False, True, MsgBoxResult.Ok, True)
        End Try

        ' Runs after the Try block on every path, exceptions included, so each call logs its
        ' result and reason.
        sLogLine = "Do Upload Ask if All Exit=" & DoUploadAskIfAllAndQuery & " Reason=" & pOutReason
        fnDebug(sLogLine, 5, False, True)

    End Function

    Private Sub DoUploadCommentedOut()
    End Sub

End Class
