Imports System.Math
Imports System.Data.OleDb
Imports Interop.qbposfc4
Imports System.ComponentModel
Imports System.Threading.Timer
Imports System.Runtime.InteropServices
Imports System.Security.Permissions
Partial Module QBPOSCommon
#Region "Customer"

    ''' <summary>
    ''' Copies stored card fields onto a customer add or modify request object pobj. It returns True
    ''' on success, and on a runtime error it returns False after prompting the operator.
    ''' </summary>
    Public Function DoCustCreditCard(ByVal pobj) As Boolean
        On Error GoTo ErrHandler
        Dim ExpMon As String = ""
        Dim ExpYr As String = ""
        Dim CCNum As String = ""
        Dim CCName As String = ""
        Dim CCAddr As String = ""
        Dim CCPost As String = ""
        Dim CCBytes As String = ""
        Dim CCDate As String = ""
        Dim sCCMOd As String = ""
        Dim retI As Short = 0
        Dim sCCNum As String = ""
        Dim sExpMon As String = ""
        Dim sExpYr As String = ""
        Dim ss As String
        Dim bUpdateCC As Boolean = False

        fnDebug("Do Cust Credit Card Entered ")
        ' bUpdateCC is always False here, so only bCanDoCC decides whether any card field is
        ' written.
        If (bCanDoCC Or bUpdateCC) Then
            GetFldIfThere(CCDate, pgmFCCDATE)
            If (GetCCInfo(ExpMon, ExpYr, CCNum, CCName, sCCMOd) = False) Then
                retI = retI
            Else
                retI = retI
            End If
            ' Postal code, name and address are copied whenever card handling is on, even if no
            ' card date was stored.
            QBPOSSetValNdx(pobj.CreditCardInfo.CreditCardPostalCode, pgmFCCPostalCode)
            QBPOSSetValNdx(pobj.CreditCardInfo.NameOnCard, pgmFCCName)
            QBPOSSetValNdx(pobj.CreditCardInfo.CreditCardAddress, pgmFCCAddr)
            If (Len(CCDate) > 0) Then
                ' And binds tighter than Or, so this reads as bCanDoCC And ((checkbox And type
                ' ends "Mod") Or type ends "Add"). For example, an Add request writes the number
                ' even with the checkbox cleared, while a Mod request needs the checkbox.
                If (bCanDoCC And (frmMain.chkUpdateCustCC.Checked = True _
                     And Right(pobj.Type.GetAsString(), 3) = "Mod" Or Right(pobj.Type.GetAsString(), 3) = "Add")) Then

                    GetFldIfThere(CCBytes, pgmFCC)
                    ss = CCBytes
                    ' The decoded number replaces the raw stored field, but if decoding yields an
                    ' empty string, the raw field value saved in ss is used instead.
                    CCBytes = CreditCardDecode()
                    If (CCBytes = "") Then
                        CCBytes = ss
                    End If
                    QBPOSSetVal(pobj.CreditCardInfo.CreditCardNumber, CCBytes, False)
                    ' Expiry values are written only when GetCCInfo left sCCMOd empty.
                    If (sCCMOd = "") Then
                        QBPOSSetVal(pobj.CreditCardInfo.ExpirationMonth, ExpMon)
                        QBPOSSetVal(pobj.CreditCardInfo.ExpirationYear, CCNum)
                    End If
                End If
            End If
        End If
        DoCustCreditCard = True
NormExit:
        Exit Function
ErrHandler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Cust Add Update Err=" & Ern & " " & Erd
        ' In testing mode, Stop breaks into the debugger and Resume re-runs the failing statement.
        If (MyTesting) Then
            Stop
            Resume
        End If
        Msg = "Unable to complete Customer Add/Upd " & vbCrLf & Msg
        DoErrorsNoReturnStd(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        ' retB is checked after the prompt; a value of 2 shows the abort message.
        If (retB = MsgBoxResult.Cancel) Then
            frmMain.lblMsg.Text = "Operation aborted (CAU38)"
        End If
        Exit Function
    End Function
#End Region

#Region "DED"
    ''' <summary>
    ''' Sends one data-extension modify request for a transaction, or for one of its lines when
    ''' pLineTxnID is given. Empty data or an empty field name returns False without contacting the
    ''' server, and pOutReason is set to "No data" or "No field".
    ''' </summary>
    Public Function DataExtModSub(ByRef pField As String, ByRef pData As String, ByRef pTxnID As String _
            , Optional ByRef pLineTxnID As String = "", Optional ByRef pTxnType As ENListDataExtType = ENListDataExtType.ldetSalesReceipt _
            , Optional ByRef pOwner As String = "0", Optional ByRef pOutReason As String = "") As Boolean
        Dim retI As Short = 0
        Dim retS As String = ""
        pOutReason = ""
        retB = 0

        Dim DatExtMod As IDataExtMod

        fnDebug("Data Ext Mod Sub entered " & pField & "," & pData & "," & pTxnID & "," & pLineTxnID & "," & pTxnType)
        ' Data is checked before the field name, so if both are empty the reason is "No data".
        If (Len(pData) = 0) Then
            pOutReason = "No data"
            GoTo DEMEx
        End If
        If (pField = "") Then
            pOutReason = "No field"
            GoTo DEMEx
        End If
        QBPOSOpen()
        RequestMsgSet.ClearRequests()
        DatExtMod = RequestMsgSet.AppendDataExtModRq
        DatExtMod.OwnerID.SetValue(pOwner)
        DatExtMod.DataExtName.SetValue(pField)
        DatExtMod.ORListTxn.TxnDataExt.TxnID.SetValue(pTxnID)
        DatExtMod.ORListTxn.TxnDataExt.TxnDataExtType.SetValue(pTxnType)
        QBPOSSetVal(DatExtMod.ORListTxn.TxnDataExt.TxnLineID, pLineTxnID)
        DatExtMod.DataExtValue.SetValue(pData)

        ' pOutReason is passed through, so the caller receives the request's failure reason.
        DataExtModSub = qbPOSDoRequest("Data Ext Mod", False, Nothing, Nothing, False, True, Nothing, True, True, True, False, pOutReason)
DEMEx:
        Exit Function
    End Function
    ''' <summary>
    ''' Same as DataExtModSub, but it builds an add request through the WithMacro transaction
    ''' branch. The same empty-input checks and reasons apply.
    ''' </summary>
    Public Function DataExtAddSub(ByRef pField As String, ByRef pData As String, ByRef pTxnID As String _
            , Optional ByRef pLineTxnID As String = "", Optional ByRef pTxnType As ENListDataExtType = ENListDataExtType.ldetSalesReceipt _
            , Optional ByRef pOwner As String = "0", Optional ByRef pOutReason As String = "") As Boolean
        Dim retI As Short = 0
        Dim retS As String = ""
        pOutReason = ""
        retB = 0

        Dim DatExtAdd As IDataExtAdd


        If (Len(pData) = 0) Then
            pOutReason = "No data"
            GoTo DEMEx
        End If
        If (pField = "") Then
            pOutReason = "No field"
            GoTo DEMEx
        End If
        QBPOSOpen()
        RequestMsgSet.ClearRequests()
        DatExtAdd = RequestMsgSet.AppendDataExtAddRq
        DatExtAdd.OwnerID.SetValue(pOwner)
        DatExtAdd.DataExtName.SetValue(pField)
        DatExtAdd.ORListTxnWithMacro.TxnDataExtWithMacro.TxnID.SetValue(pTxnID)
        DatExtAdd.ORListTxnWithMacro.TxnDataExtWithMacro.TxnDataExtType.SetValue(pTxnType)
        QBPOSSetVal(DatExtAdd.ORListTxnWithMacro.TxnDataExtWithMacro.TxnLineID, pLineTxnID)
        DatExtAdd.DataExtValue.SetValue(pData)

        ' An empty string is passed in place of pOutReason, so only the checks above set the
        ' caller's reason.
        DataExtAddSub = qbPOSDoRequest("Data Ext Add", False, Nothing, Nothing, False, True, Nothing, True, True, True, False, "")
DEMEx:
        Exit Function
    End Function

    ''' <summary>
    ''' Adds a data-extension value using the separate X request set. It can fall back to a modify
    ''' call when the add fails. pField is not checked for empty here; only empty pData exits early,
    ''' returning False.
    ''' </summary>
    Public Function DataExtAddTxnSub(ByRef pField As String, ByRef pData As String, ByRef pTxnID As String _
            , Optional ByRef pLineTxnID As String = "", Optional ByRef pTxnType As Object = ENListDataExtType.ldetSalesReceipt _
            , Optional ByRef pOwner As String = "0", Optional ByRef pDoModIfFails As Boolean = False) As Boolean
        Dim retI As Short = 0
        Dim retS As String = ""
        Dim DatExtAdd As IDataExtAdd

        Dim Fname As String

        If (Len(pData) = 0) Then
            Exit Function
        End If
        QBPOSOpen()
        RequestMsgSetX.ClearRequests()
        DatExtAdd = RequestMsgSetX.AppendDataExtAddRq
        DatExtAdd.OwnerID.SetValue(pOwner)
        DatExtAdd.DataExtName.SetValue(pField)

        DatExtAdd.ORListTxnWithMacro.TxnDataExtWithMacro.TxnID.SetValue(pTxnID)
        DatExtAdd.ORListTxnWithMacro.TxnDataExtWithMacro.TxnDataExtType.SetValue(pTxnType)
        ' The error trap covers only setting the line ID; On Error GoTo 0 then restores normal
        ' error propagation for the remaining calls.
        If (Len(pLineTxnID) > 0) Then
            On Error GoTo LetsGoLoosey
            DatExtAdd.ORListTxnWithMacro.TxnDataExtWithMacro.TxnLineID.SetValue(pLineTxnID)
            On Error GoTo 0
        End If

        DatExtAdd.DataExtValue.SetValue(pData)
        Dim doMod As Boolean = False
        ' doMod is the sixth argument to qbPOSDoRequest and is True exactly when no modify
        ' fallback was requested.
        If Not pDoModIfFails Then doMod = True
        Fname = "Data Ext Add"
        If qbPOSDoRequest(Fname, False, RequestMsgSetX, ResponseMsgSetX, False, doMod, Nothing, True, True, True, False, "") Then
            DataExtAddTxnSub = True
        ElseIf pDoModIfFails Then
            ' The fallback is the only path that calls DataExtModTxnSub, and it passes False as
            ' the last argument.
            DataExtAddTxnSub = DataExtModTxnSub(pField, pData, pTxnID, pLineTxnID, pTxnType, pOwner, False)
        End If
GoodExit:
        Exit Function
LetsGoLoosey:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Data Ext Mod Txn Sub err " & Ern & " " & Erd
        fnDebug(Msg)
        ' This one error code returns False quietly, with no prompt; any other error shows the
        ' Yes/No dialog and also returns False.
        If Ern = &H8004030B Then
            DataExtAddTxnSub = False
            Resume GoodExit
        End If
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

        Resume GoodExit
    End Function
#End Region
End Module
