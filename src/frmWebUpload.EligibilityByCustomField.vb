Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Interop.qbposfc4
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports ADODB

Partial Public Class frmWebUpload
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when the filter is not set up or the item's matching data extension value fits
    ''' any pattern; every other path returns the default False with pOutReason saying why. The
    ''' pCustFldVal value "~~~~" marks "no value supplied".
    ''' </summary>
    Private Function IsItemEligibleByCFByItem(ByVal pItemInventoryRet As IItemInventoryRet, ByVal pCustFldVal As String, Optional ByRef pOutReason As String = "") As Boolean
        Dim i As Integer
        Dim k As Integer
        Dim h As Integer
        Dim p As Integer
        Dim q As Integer
        Dim u As String = ""
        Dim CriteriaStr As String = ""
        Dim RealCFName As String = ""
        Dim CustFldval As String = ""
        Dim I2 As Short

        On Error GoTo ErrorHandler

        retB = 0
        pOutReason = ""
        ' A blank field-name combo or a blank pattern box turns filtering off, so every item
        ' passes with reason "Not Needed".
        If cboCFItemImportCriteria.Text = "" OrElse txtImportCriteriaAll.Text = "" Then pOutReason = "Not Needed" : IsItemEligibleByCFByItem = True : GoTo Done
        If pItemInventoryRet.DataExtRetList Is Nothing Then
            ' No data extensions and no supplied value means the item is not eligible.
            If pCustFldVal = "~~~~" Then pOutReason = "IIFFWU, exit data ext is nothing or no val " : GoTo Done
        End If

        If Not pItemInventoryRet.DataExtRetList Is Nothing Then
            With pItemInventoryRet.DataExtRetList
                If .Count > 0 Then
                    ' The first data extension whose name equals the combo text, ignoring case,
                    ' supplies the value, and the loop stops there.
                    For I2 = 0 To pItemInventoryRet.DataExtRetList.Count - 1
                        DataExtRet = pItemInventoryRet.DataExtRetList.GetAt(I2)
                        DataExtName = DataExtRet.DataExtName.GetValue
                        QBPOSGetVal(DataExtRet.DataExtValue, DataExtValue, False, False)
                        DataExtOwnerID = DataExtRet.OwnerID.GetValue
                        If UCase(DataExtName) = UCase(cboCFItemImportCriteria.Text) Then CustFldval = DataExtValue : Exit For
                    Next
                End If
            End With
        Else
            ' The passed-in value is only a fallback for items that have no data extension list at
            ' all.
            If pCustFldVal <> "~~~~" Then CustFldval = pCustFldVal
        End If

        ' An empty value fails the filter even though a filter is configured.
        If CustFldval = "" Then pOutReason = "DE nothing" : GoTo Done

        ' Tildes in the criteria stand for spaces. For example, "RED~SHIRT*,BLUE" becomes the
        ' patterns "RED SHIRT*" and "BLUE". Split pieces are not trimmed, so "A, B" yields " B"
        ' with a leading space.
        CriteriaStr = Replace(Trim(txtImportCriteriaAll.Text), "~", " ",,, vbBinaryCompare) : sAR = Split(UCase(CriteriaStr), ",") : sarCnt = UBound(sAR)
        ' Both the value and the patterns are upper-cased, so the Like test ignores case. For
        ' example, "red shirt xl" becomes "RED SHIRT XL" and matches "RED SHIRT*".
        RealCFName = UCase(CustFldval)
        For i = 0 To sarCnt
            If (RealCFName Like sAR(i)) Then IsItemEligibleByCFByItem = True : GoTo Done
        Next i

        pOutReason = "IIFFWU, exit data ext not a match "
        fnDebug("IIFFWU, exit data ext not a match ", 5, False, True, True, False, False, 100000, 10000000)
        GoTo Done

Done:
        fnDebug("Is Item Eligible By CF by Item  Exit " & IsItemEligibleByCFByItem & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000)
        Exit Function
' Errors 438 and -2147220725 resume at the next statement. Any other error is reported, put in
' pOutReason, and the function exits through Done with its result unchanged.
ErrorHandler:
        Erd = Err.Description
        Ern = Err.Number
        Msg = "Is Item Eligible By Custom Flds Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            If Ern = 438 Or Ern = -2147220725 Then Resume Next ' only for OB on-line order
            Resume
        End If
        If Ern = 438 Or Ern = -2147220725 Then Resume Next ' only for OB on-line order
        pOutReason = Msg : DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing) : Resume Done
    End Function
    ''' <summary>
    ''' Applies the same pattern test, but takes the value from column pItemChangedPtr of
    ''' ItemChangedCustomFlds, whose cells hold "name&lt;TAB&gt;value". A negative pStoreNdx means
    ''' the current store.
    ''' </summary>
    Private Function IsItemEligibleByCFByEComm(ByVal pItemChangedPtr As Integer, ByVal pCustFldVal As String,
                                    Optional ByVal pStoreNdx As Integer = -3, Optional ByRef pOutReason As String = "") As Boolean
        Dim i As Integer
        Dim k As Integer
        Dim h As Integer
        Dim p As Integer
        Dim q As Integer
        Dim u As String = ""
        Dim CriteriaStr As String = ""
        Dim RealCFName As String = ""
        Dim CustFldVal As String = ""
        Dim I2 As Short

        On Error GoTo ErrorHandler

        retB = 0
        pOutReason = ""
        If pStoreNdx < 0 Then pStoreNdx = ThisStoreNdx
        ' The filter only applies when the store's criteria field combo names a "Custom Field";
        ' otherwise the item passes straight away.
        If cboInventoryCriteriaFld(pStoreNdx).Text <> "" AndAlso cboInventoryCriteriaFld(pStoreNdx).Text.StartsWith("Custom Field") Then
            If ItemChangedCustomFlds Is Nothing Then pOutReason = "IIFFWU, exit data ext is nothing or no val " : GoTo Done
            Dim Found As Boolean = True
            ' Walks the first dimension of the table; cells that don't split into exactly two
            ' tab-separated parts are skipped.
            For I2 = 0 To ItemChangedCustomFlds.GetLength(0) - 1
                sAR = Split(ItemChangedCustomFlds(I2, pItemChangedPtr), vbTab)
                If sAR.Length = 2 Then
                    DataExtName = sAR(0)
                    QBPOSGetVal(DataExtRet.DataExtValue, DataExtValue, False, False)
                    DataExtValue = sAR(1)
                    ' The field name is compared, ignoring case, with the store's criteria value
                    ' text box, not with the combo box.
                    If UCase(DataExtName) = UCase(txtInventoryCriteriaVal(pStoreNdx).Text) Then CustFldVal = DataExtValue : Exit For
                End If
            Next I2

            If CustFldVal = "" Then pOutReason = "DE nothing" : GoTo Done

            ' Unlike the by-item check, no tilde-to-space replacement is applied to these
            ' patterns.
            sAR = Split(Me.StoreCriteriaStr.ToUpper, ",") : sarCnt = UBound(sAR)
            RealCFName = UCase(CustFldVal)
            For i = 0 To sarCnt
                If (RealCFName Like sAR(i)) Then IsItemEligibleByCFByEComm = True : GoTo Done
            Next i

            pOutReason = "IIFFWU, exit data ext not a match "
            fnDebug("IIFFWU, exit data ext not a match ", 5, False, True, True, False, False, 100000, 10000000)
        Else
            IsItemEligibleByCFByEComm = True
        End If
Done:
        fnDebug("Is Item Eligible By Custom Flds During Interfaces  Exit " & IsItemEligibleByCFByEComm & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000)
        Exit Function
ErrorHandler:
        Erd = Err.Description
        Ern = Err.Number
        Msg = "Is Item Eligible By Custom Flds During Interfaces  Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            If Ern = 438 Or Ern = -2147220725 Then Resume Next ' only for OB on-line order
            Resume
        End If
        If Ern = 438 Or Ern = -2147220725 Then Resume Next ' only for OB on-line order
        pOutReason = Msg : DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing) : Resume Done
    End Function
    ''' <summary>
    ''' When showing the cart defaults fails, the failure reason is shown in lblMsg.
    ''' </summary>
    Private Sub cmdShowCartDefaults_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdShowCartDefaults.Click
        Dim pOutMsg As String = ""
        Dim pOutReason As String = ""
        If Not CartDefaultsShow(pOutReason) Then lblMsg.Text = pOutReason
    End Sub
    Private Sub cboQtyIfNotPositive_DropDown(sender As Object, e As EventArgs)
        Dim i As Integer = GetCTLIndex(sender)
        cboQtyIfNotPositive(i).Width = OrigWidthQtyIfNeg * 3
    End Sub
    Private Sub cboQtyIfNotPositive_LostFocus(sender As Object, e As EventArgs)
        Dim i As Integer = GetCTLIndex(sender)
        cboQtyIfNotPositive(i).Width = OrigWidthQtyIfNeg
    End Sub
    ''' <summary>
    ''' After trimming, a blank entry or one starting with "--" is accepted as is. Anything else
    ''' must be numeric: "0" or "-1" pass, while "abc" shows a message and cancels, which keeps
    ''' focus in the box.
    ''' </summary>
    Private Sub cboQtyIfNotPositive_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs)
        Dim i As Integer = GetCTLIndex(sender)
        cboQtyIfNotPositive(i).Text = Trim(cboQtyIfNotPositive(i).Text)
        If cboQtyIfNotPositive(i).Text = "" Then Exit Sub
        If cboQtyIfNotPositive(i).Text.StartsWith("--") Then Exit Sub
        If Not IsNumeric(cboQtyIfNotPositive(i).Text) Then
            MsgBox("Replace Qty is invalid ")
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' Together with the handler below, this enables grpItemsAll only while "upload all items" is
    ''' chosen.
    ''' </summary>
    Private Sub optDownLoadAllItems_CheckedChanged(sender As Object, e As EventArgs) Handles optUpLoadAllItems.CheckedChanged
        grpItemsAll.Enabled = optUpLoadAllItems.Checked
    End Sub
    Private Sub optUpLoadByDates_CheckedChanged(sender As Object, e As EventArgs) Handles optUpLoadByDates.CheckedChanged
        grpItemsAll.Enabled = Not optUpLoadByDates.Checked
    End Sub
    Public Function MSExcludeQtySubMovedToQBPOSmultiStore(ByVal pItemRet As IItemInventoryRet, ByRef pOutQtyExcl As Double,
            Optional ByRef pOutQtyOnHandDbl As Double = 0.0,
            Optional ByRef pOutQtyLessDbl As Double = 0.0,
            Optional ByRef pOutQtyOnHNotExcludedDbl As Double = 0.0,
            Optional ByRef pOutQtyAvailNotExcludedDbl As Double = 0.0,
            Optional ByRef pOutReason As String = "") As Boolean
        Dim MaxMove As Integer = 0
        Dim iVDM As Integer = 0
        Dim sp As Integer
        Dim iDN As Integer = 0
        Dim iIL As Integer = 0
        Dim pItemName As String = ""
        Dim VendName As String = ""
        Dim DCName As String = ""
        Dim DeptName As String = ""
        Dim CFName As String = ""
        Dim CFVal As String = ""
        Dim ItemNumber As String = ""
        Dim OwnerID As String = ""
        Dim iFromStore As Integer = 0
        Dim MoveDt As String = ""
        Dim iToStore As Integer = 0
    End Function
    ''' <summary>
    ''' Runs only once MainComplete is set. Each comma-separated entry is looked up first as an
    ''' upper-cased code in DepartmentCodeUCLO, then as a trimmed name in DepartmentNameLO. Entries
    ''' that are not found are listed in lblMsg, and validation is never cancelled.
    ''' </summary>
    Private Sub txtExcludeItemDepts_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtExcludeItemDepts.Validating
        Dim i As Integer
        Dim u As String = ""
        Dim v As String = ""
        Dim w As String = ""
        Dim DepAr() As String
        If MainComplete = False Then Exit Sub
        If txtExcludeItemDepts.Text = "" Then Exit Sub
        DepAr = txtExcludeItemDepts.Text.Split(",")
        Msg = ""

        Dim ndx As Integer = -1
        For Each s As String In DepAr
            ndx += 1
            s = Trim(s)
            u = Trim(s).ToUpper
            ' Empty entries, from ",," or a trailing comma, are skipped. For example, "10,
            ' Shoes,,XX" with only XX unknown gives "These departments not found: XX," with the
            ' trailing comma kept.
            If u = "" Then Continue For
            i = DepartmentCodeUCLO.IndexOf(u)
            If (i < 0) Then
                i = DepartmentNameLO.IndexOf(s)
                If Not i < i Then DepAr(ndx) = s
                If (i < 0) Then
                    For Each v In DepartmentNameLO
                        w = UCase(v.Trim)
                        If w = u Then
                            i = DepartmentNameLO.IndexOf(v)
                            Exit For
                        End If
                    Next
                End If
            End If
            If i < 0 Then
                Msg &= s & ","
            End If
        Next
        If Not Msg = "" Then
            Msg = "These departments not found: " & Msg
            lblMsg.Text = Msg
        End If
    End Sub

End Class
