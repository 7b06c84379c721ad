Option Strict Off
Option Explicit On

Imports Interop.qbposfc4
Imports System.Math
Imports VB = Microsoft.VisualBasic

Partial Module QBPOSCommon

 ''' <summary>
 ''' Returns True only when the change succeeds, or when pDoAddIfFails is set and the fallback add
 ''' succeeds; every other path keeps the False set at the start.
 ''' </summary>
 Public Function DataExtModTxnSub(ByRef pField As String, ByRef pData As String, ByRef pTxnID As String, Optional ByRef pLineTxnID As String = "", Optional ByRef pTxnType As ENListDataExtType = 5, Optional ByRef pOwner As String = "0", Optional ByRef pDoAddIfFails As Object = False) As Boolean

        Dim cnt As Short
        Dim I As Short
        Dim k As Short
        Dim ODFlg As Short
        Dim LCnt As Short
        On Error GoTo ErrorHandler

        DataExtModTxnSub = False
        ' An empty value or transaction ID sends nothing and returns False.
        If Len(pData) = 0 Then Exit Function
        If Len(pTxnID) = 0 Then Exit Function

        Dim request As IDataExtMod

        QBPOSOpen()
        Dim what As String
        ' Clearing first leaves exactly one request in the shared set, since earlier calls leave
        ' theirs behind.
        RequestMsgSetX.ClearRequests()
        request = RequestMsgSetX.AppendDataExtModRq()

        request.OwnerID.SetValue(pOwner)
        request.DataExtName.SetValue(pField)
        request.ORListTxn.TxnDataExt.TxnID.SetValue(pTxnID)
        request.ORListTxn.TxnDataExt.TxnDataExtType.SetValue(pTxnType)


        If Len(pLineTxnID) > 0 Then
            ' The line ID is set only when one is given, so an empty pLineTxnID leaves that
            ' element unset.
            QBPOSSetVal(request.ORListTxn.TxnDataExt.TxnLineID, pLineTxnID, , , , , True)
            On Error GoTo ErrorHandler
        End If
        request.DataExtValue.SetValue(pData)
        what = "Data Ext Mod"


        If Not qbPOSDoRequest(what, False, RequestMsgSetX, ResponseMsgSetX, False, Not pDoAddIfFails) Then
            ' Only status 3120 leads to the add. Any other failure, or a 3120 when pDoAddIfFails
            ' is off, goes to the warning dialog.
            If pDoAddIfFails And StatusCode = 3120 Then
                'there is nothing to perform/returned, status code 3120.
                'are there transactions where there is nothing to perform?
                If DataExtAddTxnSub(pField, pData, pTxnID, pLineTxnID, pTxnType, pOwner) Then
                    DataExtModTxnSub = True
                Else
                    DataExtModTxnSub = False
                End If
            Else
                DoErrorsNoReturnStd(Msg, "WARNING", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                ' Case 2 is Cancel, which shows a message on the main form. Yes and No both fall
                ' through, and every one of these answers returns False.
                Select Case retB
                    Case MsgBoxResult.Cancel
                        frmMain.lblMsg.Text = "Operation Canceled DEMTS8024)"
                        Exit Function
                    Case Else
                End Select

            End If
        Else
            Return True
        End If


        Exit Function
ErrorHandler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Data Ext Mod Txn Sub err " & Ern & " " & Erd
        fnDebug(Msg, 5, False, , True)

        ' After logging, this error number returns False quietly, without the error dialog.
        If Ern = -2147220725 Then
            Return False
        End If

        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg)

    End Function

    ''' <summary>
    ''' Deletes one field from a transaction or transaction line and returns the success reported by
    ''' qbPOSDoRequest.
    ''' </summary>
    Public Function DataExtDelTxnSub(ByRef pField As String, ByRef pTxnID As String, Optional ByRef pLineTxnID As String = "", Optional ByRef pTxnType As ENListDataExtType = 5, Optional ByRef pOwner As String = "0") As Boolean

        Dim cnt As Short
        Dim I As Short
        Dim k As Short
        Dim ODFlg As Short
        Dim LCnt As Short
        On Error GoTo ErrorHandler

        fnDebug("Data Ext Del Txn Sub " & pField & "," & pTxnID & "," & pLineTxnID)


        Dim request As IDataExtDel

        QBPOSOpen()
        Dim what As String

        RequestMsgSetD.ClearRequests()
        ' roeStop makes the SDK stop processing the set at the first failed request.
        RequestMsgSetD.Attributes.OnError = ENRqOnError.roeStop

        request = RequestMsgSetD.AppendDataExtDelRq()

        request.OwnerID.SetValue(pOwner)
        request.DataExtName.SetValue(pField)
        request.ORListTxn.TxnDataExt.TxnID.SetValue(pTxnID)
        request.ORListTxn.TxnDataExt.TxnDataExtType.SetValue(pTxnType)
        ' Unlike in the change routine, the line ID is always set here, even when it is empty.
        request.ORListTxn.TxnDataExt.TxnLineID.SetValue(pLineTxnID)

        what = "Data Ext Del"
        DataExtDelTxnSub = qbPOSDoRequest(what, False, RequestMsgSetD, ResponseMsgSetD, False, True)


        Exit Function
ErrorHandler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Data Ext del Txn err=" & Ern & " " & Erd
        ' In testing mode the debugger breaks and Resume retries the failing statement, so the
        ' dialog below is reached only outside testing.
        If MyTesting Then
            Debugger.Break()
            Resume
        End If
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg)

    End Function
    ''' <summary>
    ''' This is the list counterpart of DataExtDelTxnSub. It addresses the record by ListID and list
    ''' type rather than by transaction ID, and it takes Object parameters.
    ''' </summary>
    Public Function DataExtDelListSub(ByRef pField As Object, ByRef pListID As Object, Optional ByRef pListType As Object = 1, Optional ByRef pOwner As Object = 0) As Boolean

        Dim cnt As Short
        Dim what As String = ""

        On Error GoTo ErrorHandler

        Dim request As IDataExtDel

        fnDebug("Data Ext Del List Sub " & pField & "," & pListID)
        QBPOSOpen()

        RequestMsgSetD.ClearRequests()
        RequestMsgSetD.Attributes.OnError = ENRqOnError.roeStop

        request = RequestMsgSetD.AppendDataExtDelRq()

        request.ORListTxn.ListDataExt.ListObjRef.ListID.SetValue(pListID)
        ' The default owner 0 becomes "0" here, which matches the string default used by the
        ' transaction routines.
        request.OwnerID.SetValue(CStr(pOwner))
        request.DataExtName.SetValue(CStr(pField))
        request.ORListTxn.ListDataExt.ListDataExtType.SetValue(pListType)

        DataExtDelListSub = qbPOSDoRequest("Data Ext List Del", False, RequestMsgSetD, ResponseMsgSetD, False, True)

        Exit Function
ErrorHandler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Data Ext del List err=" & Ern & " " & Erd
        ' Uses the same testing break-and-retry as the transaction delete; outside testing the
        ' function returns False after the dialog.
        If MyTesting Then
            Debugger.Break()
            Resume
        End If
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg)

    End Function


End Module
