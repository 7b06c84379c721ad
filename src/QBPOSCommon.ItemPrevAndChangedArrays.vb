Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports System.Net.Http
Imports System.Net.Security
Imports System.Net.WebRequestMethods
Imports System.Runtime
Imports System.Runtime.CompilerServices
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography.X509Certificates
Imports ADODB
Imports com.shopsite.store
Imports Interop.qbposfc4
Imports Microsoft
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Information
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Partial Module QBPOSCommon

    ''' <summary>
    ''' Returns True once every inventory item has been copied on a first fill. pOutReason carries
    ''' the reason for an early exit.
    ''' </summary>
    Public Function UpdateItemXPrevs(Optional ByRef pOutReason As String = "") As Boolean

        Dim x As Integer = 0
        Dim PrevNdx As Integer = 0
        ' A runtime error jumps to the handler, so the function keeps its default False result.
        On Error GoTo UpdateItemXPrevsErr


        If Not ItemXListIDAR Is Nothing Then

            If ItemXListIDPrevAR Is Nothing Then

                ' Using the item count as pInit makes the upper bound equal the count, which
                ' leaves one spare slot. For example, 250 items give indices 0 to 250. The -99
                ' pVal is ignored.
                CheckItemPrevBounds(True, ItemXListIDAR.Length, 1000, -99)

                For x = 0 To ItemXListIDAR.Length - 1
                    ' PrevNdx counts copies, not source positions. If items 0 and 2 are inventory
                    ' and item 1 is not, they land in slots 0 and 1.
                    If ItemXTypeAR(x) = ENItemType.itInventory Then
                        ' A failed copy returns at once, leaving False and Prev arrays that are
                        ' only partly filled.
                        If Not Copy1FromItemX2Prev(PrevNdx, x, pOutReason) Then Exit Function
                        PrevNdx += 1
                    End If
                Next x

                ItemXPrevNdx = PrevNdx
                UpdateItemXPrevs = True

            Else

                For x = 0 To ItemXListIDAR.Length - 1

                    ' IndexOf searches the whole Prev array, unused slots included. A matched item
                    ' is not copied again, so its Prev values stay as they were.
                    PrevNdx = Array.IndexOf(ItemXListIDPrevAR, ItemXListIDAR(x))
                    If PrevNdx < 0 Then 'New Item
                        PrevNdx = ItemXPrevNdx
                        ' An unmatched ID is written at ItemXPrevNdx, which appends it after the
                        ' entries already stored.
                        If Not Copy1FromItemX2Prev(PrevNdx, x, pOutReason) Then Exit Function
                        ItemXPrevNdx = PrevNdx + 1
                    End If
                Next x

            End If

        Else
            ' The function returns False with this reason, and no array is touched.
            pOutReason = "Item X is nothing"
        End If

Exit_Function:
        Exit Function

UpdateItemXPrevsErr:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Update Item X Prevs Err=" & Ern & " " & Erd

        ' While testing, Stop breaks into the debugger and Resume retries the statement that
        ' failed.
        If MyTesting Then
            Stop
            Resume
        End If

        ErrorLogHandling.DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", vbYesNoCancel, vbNo, False, False, True, vbOK, True, Nothing)
        ' A retB of 2 equals vbCancel. In that case the main form label shows the message.
        If retB = MsgBoxResult.Cancel Then
            frmMain.lblMsg.Text = "Operation Canceled " & Msg
        End If
        ' Resume clears the error state and leaves through Exit_Function.
        Resume Exit_Function

    End Function

    ''' <summary>
    ''' Blanks every product id slot but keeps the array size, so positions still line up with the
    ''' other ItemChanged arrays. It does nothing when the array is unallocated.
    ''' </summary>
    Function ClearItemChangedPerStore() As Boolean
        Dim x As Integer
        If Not ItemChangedProductIdThisStoreAR Is Nothing Then
            For x = 0 To ItemChangedProductIdThisStoreAR.Length - 1
                ItemChangedProductIdThisStoreAR(x) = ""
            Next x

        End If

    End Function

    ''' <summary>
    ''' pNew forces a fresh allocation, pInit sets its upper bound, and pIncr sets the growth step.
    ''' A positive pVal replaces ItemChangedNdx as the index that is checked, and
    ''' pForceRedimPreserve grows the arrays without any check.
    ''' </summary>
    Function CheckItemChangedBounds(Optional ByVal pNew As Boolean = False,
                                    Optional ByVal pInit As Integer = 1000,
                                    Optional ByVal pIncr As Integer = 1000,
                                    Optional ByVal pVal As Integer = -99,
                                    Optional ByVal pForceRedimPreserve As Boolean = False) As Boolean

        Dim LastNdx As Integer = 0
        Dim NewS As Integer = 0
        On Error GoTo CheckItemChangedBoundsErr

        LastNdx = ItemChangedNdx ' + 1
        ' Only a positive pVal counts, so the default -99 or a 0 falls back to ItemChangedNdx.
        If pVal > 0 Then
            LastNdx = pVal
        End If


        ' An unallocated names array also counts as new, so a first call with pNew False still
        ' allocates instead of failing on UBound.
        If pNew OrElse ItemChangedNameAR Is Nothing Then 'This is New

            If Not ItemRetChangedListOf Is Nothing Then

                ' The returned-item list is emptied together with the arrays, so it never holds
                ' items from an earlier allocation.
                ItemRetChangedListOf.Clear()

            Else
                ItemRetChangedListOf = New List(Of IItemInventoryRet)

            End If

            NewS = pInit
            ' A fresh allocation restarts filling at slot 0.
            ItemChangedNdx = 0

            ReDim ItemChangedNameAR(NewS)
            ReDim ItemChangedListIDAR(NewS)
            ReDim ItemChangedItemNoAR(NewS)
            ReDim ItemChangedDesc1AR(NewS)
            ReDim ItemChangedDesc2AR(NewS)
            ReDim ItemChangedALUAR(NewS)
            ReDim ItemChangedUPCAR(NewS)
            ReDim ItemChangedQtyOnHandAR(NewS)
            ReDim ItemChangedQtyOnPOAR(NewS)
            ReDim ItemChangedQtyOnPendingOrderAR(NewS)
            ReDim ItemChangedQtyAvailAR(NewS)
            ReDim ItemChangedQtyOnSOAR(NewS)
            ReDim ItemChangedQtyChangedNotUsedAR(NewS)
            ReDim ItemChangedSizeAR(NewS)
            ReDim ItemChangedAttrbAR(NewS)
            ReDim ItemChangedExclQtyDblAR(NewS)
            ReDim ItemChangedVendorCodeAR(NewS)
            ReDim ItemChangedVendorCompanyAR(NewS)
            ReDim ItemChangedVendorListIDAR(NewS)
            ' The item index is the last dimension because ReDim Preserve can only change the last
            ' one, and the growth path below depends on that.
            ReDim ItemChangedCustomFlds(20, NewS)
            ReDim ItemChangedDBIDAR(NewS)
            ReDim ItemChangedXPtrAR(NewS)
            ReDim ItemChangedAlreadyQueriedBolAR(NewS)
            ReDim ItemChangedPriceStrAR(NewS)
            ReDim ItemChangedSKUAR(NewS)
            ReDim ItemChangedDoneBolAR(NewS)
            ReDim ItemChangedProductIdThisStoreAR(NewS)
            ReDim ItemChangedQtyOnHandNotExclAR(NewS)
            ReDim ItemChangedQtyAvailNotExclAR(NewS)
            ReDim ItemChangedDeptCodeAR(NewS)

            ' These all-stores arrays get fixed sizes only on a fresh allocation. The growth path
            ' never changes them.
            ReDim ItemChangeQtyOhAllStoresAR(20)
            ReDim ItemChangeQtyAvailAllStoresAR(20, 20)

        Else

            ' Growth happens when the checked index reaches the last slot. For example, with an
            ' upper bound of 1000 and ItemChangedNdx at 1000, the arrays grow.
            If LastNdx >= UBound(ItemChangedNameAR) OrElse pForceRedimPreserve Then
                ' The new size comes from ItemChangedNdx, not from LastNdx. With ItemChangedNdx
                ' 1000 and pIncr 1000, NewS is 2000 even when pVal is 1500.
                NewS = pIncr + ItemChangedNdx

                ReDim Preserve ItemChangedNameAR(NewS)
                ReDim Preserve ItemChangedListIDAR(NewS)
                ReDim Preserve ItemChangedItemNoAR(NewS)
                ReDim Preserve ItemChangedDesc1AR(NewS)
                ReDim Preserve ItemChangedDesc2AR(NewS)
                ReDim Preserve ItemChangedALUAR(NewS)
                ReDim Preserve ItemChangedUPCAR(NewS)
                ReDim Preserve ItemChangedQtyOnHandAR(NewS)
                ReDim Preserve ItemChangedQtyOnPOAR(NewS)
                ReDim Preserve ItemChangedQtyOnPendingOrderAR(NewS)
                ReDim Preserve ItemChangedQtyAvailAR(NewS)
                ReDim Preserve ItemChangedQtyOnSOAR(NewS)
                ReDim Preserve ItemChangedQtyChangedNotUsedAR(NewS)
                ReDim Preserve ItemChangedExclQtyDblAR(NewS)
                ReDim Preserve ItemChangedSizeAR(NewS)
                ReDim Preserve ItemChangedAttrbAR(NewS)
                ReDim Preserve ItemChangedVendorCodeAR(NewS)
                ReDim Preserve ItemChangedVendorCompanyAR(NewS)
                ReDim Preserve ItemChangedVendorListIDAR(NewS)
                ReDim Preserve ItemChangedCustomFlds(20, NewS)
                ReDim Preserve ItemChangedDBIDAR(NewS)
                ReDim Preserve ItemChangedXPtrAR(NewS)
                ReDim Preserve ItemChangedAlreadyQueriedBolAR(NewS)
                ReDim Preserve ItemChangedPriceStrAR(NewS)
                ReDim Preserve ItemChangedSKUAR(NewS)
                ReDim Preserve ItemChangedDoneBolAR(NewS)
                ReDim Preserve ItemChangedProductIdThisStoreAR(NewS)
                ReDim Preserve ItemChangedQtyOnHandNotExclAR(NewS)
                ReDim Preserve ItemChangedQtyAvailNotExclAR(NewS)
                ReDim Preserve ItemChangedDeptCodeAR(NewS)

            End If

        End If

        ' Reached only when no error occurred. The error path returns the default False.
        Return True

Exit_Function:
        Exit Function

CheckItemChangedBoundsErr:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Check Item Changed Bounds Err= hex(" & VB.Hex(Ern) & ") " & Erd

        If MyTesting Then
            Stop
            Resume
        End If

        ErrorLogHandling.DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", vbYesNoCancel, vbNo, False, False, True, vbOK, True, Nothing)
        If retB = MsgBoxResult.Cancel Then
            frmMain.lblMsg.Text = "Operation Canceled " & Msg
        End If
        Resume Exit_Function

    End Function


    ''' <summary>
    ''' Allocates or grows the six Prev arrays together. Its arguments mean the same as those of
    ''' CheckItemChangedBounds.
    ''' </summary>
    Public Function CheckItemPrevBounds(Optional ByVal pNew As Boolean = False,
                                        Optional ByVal pInit As Integer = 1000,
                                        Optional ByVal pIncr As Integer = 1000,
                                        Optional ByVal pVal As Integer = -99) As Boolean

        Dim LastNdx As Integer = 0
        Dim NewS As Integer = 0
        On Error GoTo CheckItemPrevBoundsErr

        If Not ItemXListIDPrevAR Is Nothing Then
            ' Length is one more than UBound, so without pVal the test below always holds for an
            ' allocated array. An upper bound of 250 gives a Length of 251, and the arrays grow to
            ' 1251.
            LastNdx = ItemXListIDPrevAR.Length
        End If
        If pVal > 0 Then
            LastNdx = pVal
        End If

        ' A fresh allocation throws away every earlier Prev value.
        If pNew Then
            NewS = pInit
            ReDim ItemXNamePrevAR(NewS)
            ReDim ItemXFNPrevAR(NewS)
            ReDim ItemXListIDPrevAR(NewS)
            ReDim ItemXQtyOnCustomerOrderPrevAR(NewS)
            ReDim ItemXQtyPendingPrevAR(NewS)
            ReDim ItemXQtyMyCalcAvailPrevAR(NewS)


        Else
            ' If the Prev arrays are unallocated and pNew is False, UBound raises an error, which
            ' goes to the handler and returns False.
            If LastNdx >= UBound(ItemXListIDPrevAR) Then
                NewS = pIncr + LastNdx
                ReDim Preserve ItemXNamePrevAR(NewS)
                ReDim Preserve ItemXFNPrevAR(NewS)
                ReDim Preserve ItemXListIDPrevAR(NewS)
                ReDim Preserve ItemXQtyOnCustomerOrderPrevAR(NewS)
                ReDim Preserve ItemXQtyPendingPrevAR(NewS)
                ReDim Preserve ItemXQtyMyCalcAvailPrevAR(NewS)
            End If

        End If

        Return True


Exit_Function:
        Exit Function

CheckItemPrevBoundsErr:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Check Item Prev Bounds Err=" & Ern & " " & Erd

        If MyTesting Then
            Stop
            Resume
        End If

        ErrorLogHandling.DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", vbYesNoCancel, vbNo, False, False, True, vbOK, True, Nothing)
        If retB = MsgBoxResult.Cancel Then
            frmMain.lblMsg.Text = "Operation Canceled " & Msg
        End If
        Resume Exit_Function

    End Function


End Module
