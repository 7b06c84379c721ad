Option Explicit On
Imports Interop
Imports Newtonsoft.Json
Imports System.Security.Cryptography
Imports System.Numerics
Imports System.Math
Imports System.Net.Http
Imports System
Imports Newtonsoft.Json.Linq

Partial Public Class frmWebUpload
    Inherits System.Windows.Forms.Form

#Region "QB Classes"
    ''' <summary>
    ''' Returns True when the item was already changed, has an empty lookup name, or was processed.
    ''' A DBUpDoItem failure also returns True unless retB is 2. All other exits return False.
    ''' </summary>
    Private Function DBUpDoItemFromTrans(pLineRet As Object, Optional pSign As Integer = 1, Optional pTransAddObj As Object = Nothing, Optional ByRef pListID As String = "", Optional pUseColKey As String = "", Optional ByRef pOutReason As String = "") As Boolean
        On Error GoTo ERH
        ' Clears the shared retB so that a value left over from an earlier call cannot trigger the
        ' retB = 2 exit below.
        retB = 0

        pOutReason = ""
        Dim pSign2 As Integer = pSign
        fnDebug("DB Up Do Line from Trans Entered ", 5, False, True, True, False, False, 100000, 10000000)

        Dim myListID As String

        Dim oneItemRet As Interop.qbposfc4.IItemInventoryRet
        Dim ItemName As String
        Dim GotNdx As Integer
        Dim qbposName As String = ""

        Dim im As Integer

        Dim qbposCompanyDB As String

        ' A missing line returns False, with the reason passed back to the caller.
        If pLineRet Is Nothing Then
            pOutReason = "Line Ret is nothing "
            GoTo SUBEXIT
        End If

        Dim QBposTransactionType As String = ""
        Dim TransRefNumber As String = ""
        Dim TransAsString As String = ""
        Dim TransDoc As String = ""
        Dim TransDate As String = ""

        myListID = pLineRet.ListID.GetValue
        ' A nonblank pListID overrides the line's own ListID.
        If pListID <> "" Then
            myListID = pListID
        End If

        oneItemRet = Nothing
        frmMain.lblMsg.Text = "Polling Uploading - Query Items "
        ' If the query fails, the item number and ALU go into the message first. When a
        ' transaction object is supplied, these are replaced by its type, document number and
        ' date.
        If Not QBPOSItemQuerySub(-9999, "", "", "", "", "", "", "", "", "", "", "", "", myListID, False, True, 100, oneItemRet, Nothing, 0, "", Nothing, False, False, -9999, False, "", 0, 2, "", "", -4, "", "", "0", "", "", "", "", "", "", "", "", False, Nothing, "") Then

            TransDoc = pLineRet.ItemNumber.GetValue
            QBPOSGetVal(pLineRet.ALU, TransAsString, False, False)
            QBPOSGetVal(pLineRet.Desc1, TransDate, False, False)
            Msg = "Item query failed on " & TransDoc & " " & TransAsString & "   listid=" & myListID
            If pTransAddObj IsNot Nothing Then
                TransDoc = ""
                TransAsString = ""
                TransDate = ""
                ' Errors are suppressed while reading properties, because each transaction type
                ' exposes different fields. Normal handling is restored right after the date is
                ' read.
                On Error Resume Next
                TransAsString = pTransAddObj.type.getasstring
                TransRefNumber = pTransAddObj.ToString
                ' SalesR types read SalesReceiptNumber and SalesO types read SalesOrderNumber. Types
                ' matching none of these prefixes leave TransDoc blank.
                If TransAsString.StartsWith("SalesR") Then
                    QBPOSGetVal(pTransAddObj.SalesReceiptNumber, TransDoc, False, False)
                Else
                    If TransAsString.StartsWith("SalesO") Then
                        QBPOSGetVal(pTransAddObj.SalesOrderNumber, TransDoc, False, False)
                    Else
                        If TransAsString.StartsWith("Voucher") Then
                            QBPOSGetVal(pTransAddObj.VoucherNumber, TransDoc, False, False)
                        Else
                            If TransAsString.StartsWith("PurchaseOrder") Then
                                QBPOSGetVal(pTransAddObj.PurchaseOrderNumber, TransDoc, False, False)
                            End If
                        End If
                    End If

                End If
                QBPOSGetVal(pTransAddObj.TxnDate, TransDate, False, False)
                On Error GoTo ERH
                Msg = Msg & " Type Trans=" & TransAsString & " RefNo=" & TransDoc & " date=" & TransDate

            End If
            pOutReason = Msg
            WriteErr("INFO" & vbTab & Msg, False)
            Return False
        End If
        qbposName = QBPOSGetItemLookUPValue(oneItemRet, im)


        ' An empty lookup name skips all processing but still reaches ITEMDONE and returns True.
        If qbposName = "" Then
            im = im
        End If
        If qbposName <> "" Then
            frmMain.lblMsg.Text = "Polling Uploading - Query from Trans Item " & qbposName

            ' IndexOf only picks where the scan starts, and a miss restarts it at 0. The loop
            ' covers only indexes below ItemChangedNdx. For example, a name at index 3 with
            ' ItemChangedNdx 5 is matched at 3. A name found only at index 7 is not matched at
            ' all. Any match means the item is done.
            GotNdx = Array.IndexOf(ItemChangedNameAR, qbposName)
            If GotNdx < 0 Then
                GotNdx = 0
            End If
            For jj As Integer = GotNdx To ItemChangedNdx - 1
                If qbposName = ItemChangedNameAR(jj) Then
                    GoTo ITEMDONE
                End If
            Next jj
            ' -8881 marks that the name was not found among the first ItemXndx entries of
            ' ItemXFNAR.
            ThisItemNdx = -8881
            GotNdx = Array.IndexOf(ItemXFNAR, qbposName)
            If GotNdx < 0 Then
                GotNdx = 0
            End If
            For jj As Integer = GotNdx To ItemXndx - 1
                If qbposName = ItemXFNAR(jj) Then
                    ThisItemNdx = jj
                    Exit For
                End If
            Next jj

            ItemName = myListID
            ' A blank ListID exits with False.
            If myListID = "" Then
                fnDebug("DB Up Do Line - ListID blank for item=" & qbposName, 5, False, True, True, False, False, 100000, 10000000)
                GoTo SUBEXIT
            End If

            'Check against items already changed
            ThisItemChangedNdx = -93939
            GotNdx = Array.IndexOf(ItemChangedNameAR, qbposName)
            If GotNdx < 0 Then
                GotNdx = 0
            End If
            For jj As Integer = GotNdx To ItemChangedNdx - 1
                If qbposName = ItemChangedNameAR(jj) Then
                    ThisItemChangedNdx = jj
                    Exit For
                End If
            Next jj

            qbposCompanyDB = ""

            ' The item is re-added to the arrays and collection only if it is already changed and
            ' its queried flag is set. Otherwise nothing happens here and the function still
            ' returns True.
            If ThisItemChangedNdx > -1 Then
                'Already added to the database
                'Have we already checked this item from the Trans
                If ItemChangedAlreadyQueriedBolAR(ThisItemChangedNdx) Then
                    If FormMain.AddItemToARandCollection(qbposName, oneItemRet, 0, -4, True, Nothing, "No", "") Then
                        'Success
                    Else
                        GoTo SUBEXIT
                    End If
                End If
            Else
                ' pOutReason is passed through, so DBUpDoItem's reason reaches the caller.
                If DBUpDoItem(oneItemRet, pSign, False, -5, True, pOutReason) Then
                    'ok do nothing
                Else
                    If retB = 2 Then
                        GoTo SUBEXIT
                    End If
                End If
            End If
        End If
ITEMDONE:
        DBUpDoItemFromTrans = True


SUBEXIT:
        fnDebug("DB Up DO Item From Trans Exit " & DBUpDoItemFromTrans & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000)
        Exit Function
ERH:
        ' In MyTesting mode execution stops and the failing statement is retried. Otherwise the
        ' error is shown and control resumes at SUBEXIT, which returns False.
        Ern = Err.Number
        Erd = Err.Description
        Msg = "DB Upload Do Line From Trans Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume SUBEXIT
    End Function
#End Region


End Class
