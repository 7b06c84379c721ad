Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports Interop.qbposfc4
Imports VelmeLor.CommonM


Partial Module QBPOSCommon


#Region "Customers"

#End Region


#Region "Misc Custom Fields"

#End Region


   ''' <summary>
   ''' With pNew, the arrays are reallocated empty with upper bound pInitVal (500 gives indices 0 to
   ''' 500) and cNdx and QBCache.cCustPtr are reset to 0. Otherwise they are grown with Preserve
   ''' once the checked index reaches the last slot. For example, with cNdx = 500, a bound of 500
   ''' and pIncrVal = 100, every array is extended to 600 and its contents are kept.
   ''' </summary>
   Public Function CheckCustomerBounds(Optional ByRef pNew As Boolean = False, Optional ByRef pInitVal As Short = 500, Optional ByRef pIncrVal As Short = 100, Optional ByRef pVal As Integer = -99, Optional pForceRedimPreserve As Boolean = False) As Boolean
      '!!! always set internal vars here, so that proc always works on the module level array variables / not some local variables
      Dim ttNdx As Integer

      On Error GoTo ErrorHandler

      ' The checked index defaults to cNdx; only a positive pVal replaces it, so the default -99
      ' and 0 both fall back to cNdx.
      ttNdx = cNdx

      If pVal > 0 Then
         ttNdx = pVal
      End If


      If pNew Then
         QBCache.cCustPtr = 0
         cNdx = 0

         Dim ttUpperBound = pInitVal

         ReDim CustomerTypeAR(ttUpperBound)
         ReDim CustomerNameAR(ttUpperBound)
         ReDim CustomerFullNameAR(ttUpperBound)
         ReDim CustomerTaxCategoryAR(ttUpperBound)
         ReDim CustomerEmailAR(ttUpperBound)
         ReDim CustomerLNameAR(ttUpperBound)
         ReDim CustomerFNameAR(ttUpperBound)
         ReDim CustomerCompanyAR(ttUpperBound)
         ReDim CustomerStreetAR(ttUpperBound)
         ReDim CustomerCityAR(ttUpperBound)
         ReDim CustomerZipAR(ttUpperBound)
         ReDim CustomerPhone1AR(ttUpperBound)
         ReDim CustomerPhone2AR(ttUpperBound)
         ReDim CustomerPhone3AR(ttUpperBound)
         ReDim CustomerPhone4AR(ttUpperBound)
         ReDim CustomerCustomFldValuesAR(20, ttUpperBound)
         ReDim CustomerCustomFldNamesAR(20, ttUpperBound)
         ReDim CustomerListIDAR(ttUpperBound)
         ReDim CustomerEditSequenceAR(ttUpperBound)
         ReDim CustomerConfirmedBolAR(ttUpperBound)

         ReDim CustomFldNames4ItemsCboAR(ttUpperBound)
         ReDim CustomFldValues4ItemsCboAR(ttUpperBound)
         ReDim CustomFldNames4CustomersCboAR(ttUpperBound)
         ReDim CustomFldValues4CustomersCboAR(ttUpperBound)

      Else ' If Not pNew Then


         ' The new bound is measured from the checked index, not from the current bound: pVal =
         ' 550 against a bound of 500 gives 650.
         Dim ttUpperBound = ttNdx + pIncrVal

         ' Only CustomerFullNameAR's bound is tested, which relies on all arrays staying the same
         ' size. With pForceRedimPreserve, a new bound below the current one shrinks every array
         ' and drops its tail entries.
         If ttNdx >= UBound(CustomerFullNameAR) _
         OrElse pForceRedimPreserve Then

            ReDim Preserve CustomerTypeAR(ttUpperBound)
            ReDim Preserve CustomerNameAR(ttUpperBound)
            ReDim Preserve CustomerFullNameAR(ttUpperBound)
            ReDim Preserve CustomerTaxCategoryAR(ttUpperBound)
            ReDim Preserve CustomerEmailAR(ttUpperBound)
            ReDim Preserve CustomerLNameAR(ttUpperBound)
            ReDim Preserve CustomerFNameAR(ttUpperBound)
            ReDim Preserve CustomerCompanyAR(ttUpperBound)
            ReDim Preserve CustomerStreetAR(ttUpperBound)
            ReDim Preserve CustomerCityAR(ttUpperBound)
            ReDim Preserve CustomerZipAR(ttUpperBound)
            ReDim Preserve CustomerPhone1AR(ttUpperBound)
            ReDim Preserve CustomerPhone2AR(ttUpperBound)
            ReDim Preserve CustomerPhone3AR(ttUpperBound)
            ReDim Preserve CustomerPhone4AR(ttUpperBound)
            ReDim Preserve CustomerCustomFldValuesAR(20, ttUpperBound)
            ReDim Preserve CustomerCustomFldNamesAR(20, ttUpperBound)
            ReDim Preserve CustomerListIDAR(ttUpperBound)
            ReDim Preserve CustomerEditSequenceAR(ttUpperBound)
            ReDim Preserve CustomerConfirmedBolAR(ttUpperBound)

            ReDim Preserve CustomFldNames4ItemsCboAR(ttUpperBound)
            ReDim Preserve CustomFldValues4ItemsCboAR(ttUpperBound)
            ReDim Preserve CustomFldNames4CustomersCboAR(ttUpperBound)
            ReDim Preserve CustomFldValues4CustomersCboAR(ttUpperBound)

         End If

      End If

      Exit Function

' Errors are logged as CRITICAL. Under MyTesting the code breaks into the debugger and exits
' without logging.
ErrorHandler:
      Ern = Err.Number
      Erd = Err.Description
      Msg = "Check Customer Bounds Err=" & Ern & " " & Erd

      If MyTesting Then

         Debugger.Break()

         Exit Function

         Resume

      End If

      ErrorLogHandling.DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & vbTab & vbTab & Msg)

      Exit Function

   End Function

   ''' <summary>
   ''' Sends one DataExtAddRq for the list record pListID. An empty pData or a blank pListID returns
   ''' False and sends nothing. A failed add can fall back to DataExtModListSub. After a successful
   ''' add, the item may be queried again so its stored edit sequence matches the record's current
   ''' one.
   ''' </summary>
   Public Function DataExtAddListSub(ByRef pField As Object, ByRef pData As Object, ByRef pListID As Object,
                                     Optional ByRef pType As Object = 1, Optional ByRef pOwner As Object = "0",
                                     Optional ByRef pDoModIfFails As Object = False) As Boolean

      Dim ei As Integer

      Dim bDebOrderByTracking As Boolean = False

      On Error GoTo ErrorHandler

      ' PLEASE BE CAREFUL OF USING GROUP NAMES. IE. Card on File, Discount Available, etc.

      If Len(pData) = 0 Then Exit Function

      Dim RowEditSequence As String

      Dim iListID As String = pListID

      Dim tCompRespMsg As String = ""

      Dim RespResult As Boolean = True

      Dim SetRqDebug As Boolean = False

      Dim rl2Msg As String = ""

      ' The session is opened on every call, before the shared request set is cleared and rebuilt.
      QBPOSOpen(tCompRespMsg, RespResult, SetRqDebug, "", rl2Msg)

      RequestMsgSetI.ClearRequests()

      ' A blank list ID is logged as ERROR and returns False.
      If Len(pListID) = 0 Then
         Msg = "Pgm Err Data Extent Add requires listid"

         ErrorLogHandling.DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & Msg)

         Exit Function

      Else

         With RequestMsgSetI.AppendDataExtAddRq

            .OwnerID.SetValue(pOwner)
            .DataExtName.SetValue(pField)

            .ORDataExtOwner.ListDataExt.ListObjRef.ListID.SetValue(pListID)
            .ORDataExtOwner.ListDataExt.ListDataExtType.SetValue(pType)

            ' Only the first 30 characters are sent, so a 35-character value arrives truncated.
            .DataExtValue.SetValue(Left(pData, 30))

         End With

      End If

      rl2Msg = "Data Ext Add"

      ' A failed add returns False unless pDoModIfFails is True. In that case the existing value
      ' is modified using the same field, data, list ID, type and owner, and the result of that
      ' call is returned.
      If Not qbPOSDoRequest(rl2Msg, False, RequestMsgSetI, ResponseMsgSetI, False, Not pDoModIfFails,
                            Nothing) Then

         ' response does not matter

         If CBool(pDoModIfFails) Then

            ' something is likely wrong with this value
            ' so none get added - for the listitem

            DataExtAddListSub = DataExtModListSub(pField, pData, pListID, pType, pOwner, False, "")

         End If

      Else ' If Not QBPOSDoRequest("Data Ext Add") Then

         iXi = frmSpecial.chkListQueryDO(1).CheckState

         ' The edit-sequence refresh runs only when the checkbox at index 1 is checked. Otherwise
         ' a successful add returns True without querying again.
         If frmSpecial.chkListQueryDO(1).Checked Then

            ' Holds the value from before the refresh; only the debug trace below reads it.
            RowEditSequence = ItemXEditSequenceAR(ItemXndx)

            If iListID = "" Then

               Msg = "Data Ext Add list Sub sub - mListID is blank err"

               ' right now we are only concerned with data ext add for Item 
               ' commented out of vendor code 
               ' and customer code is specifically coded
               ' to add data ext for customer too
               '  so it is specifically set in service
               ' and this function is only call there and for qb item add thru integrator

               If True Then

                  ErrorLogHandling.DoErrorsNoReturnStd(Msg, "ERROR")

                  Exit Function

               End If

            End If

            ' Queries the item by iListID alone. On success, EditSequence is stored at ThisItemNdx
            ' so that later edits to that item use the current sequence.
            If QBPOSItemQuerySub(-9999, "", "", "", "", "", "",
                                 "", "", "", "", "", "",
                                 iListID, False, True, 100, oJunk) Then

               If MyTesting And bDebOrderByTracking Then

                  ' Each trace entry records the old and new edit sequences and the item name,
                  ' with both arrays kept 10 slots ahead of iDebNdx.
                  If iDebNdx >= UBound(DebESAr) Then
                     ReDim Preserve DebESAr(iDebNdx + 10)
                  End If
                  ReDim Preserve DebListIDAr(iDebNdx + 10)

                  Dim iName = ""

                  If ThisItemNdx > -1 Then

                     iName = ItemXNameAR(ThisItemNdx)
                  End If

                  DebESAr(CInt(iDebNdx)) = RowEditSequence & "," & EditSequence & "," & iName & " DEA-10"
                  iDebNdx += 1S

               End If

               If ThisItemNdx > -1 Then

                  ItemXEditSequenceAR(ThisItemNdx) = EditSequence

               End If

            Else

               ei = ei

            End If

         End If

         ' True is returned after any successful add, whether or not the refresh query succeeded.
         DataExtAddListSub = True

      End If

      If Len(pListID) = 0 Then pListID = iListID

      Exit Function

' Errors are logged as ERROR. Under MyTesting, Resume retries the statement that failed.
ErrorHandler:
      Ern = Err.Number
      Erd = Err.Description
      Msg = "Data Ext Add List Sub Err=" & Ern & " " & Erd


      If MyTesting Then

         Debugger.Break()

         Resume

      End If

      ErrorLogHandling.DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg)

      Exit Function

   End Function

   ''' <summary>
   ''' Appends data extensions from pCFAR to pobj's DataExtList. Each entry is a tab-separated
   ''' string: the name is at index 0, the value at index 1 and the owner at index 3, while index 2
   ''' is ignored. For example, "Color&lt;tab&gt;Red&lt;tab&gt;&lt;tab&gt;X" gives name Color, value
   ''' Red and owner X, and "Color&lt;tab&gt;Red" gives owner "0".
   ''' </summary>
   Public Function DEAddSub(ByVal pobj As Object, ByRef pCFAR As Object) As Boolean

      Dim ei, di, dix, ixC, fdNdx As Short
      Dim cs As String
      Dim cs2 As String
      Dim DataExtName As String
      Dim DataExtValue As String

      On Error GoTo ErrorHandler

      ' currently QB only supports DE on Line Items for Item
      ' Not Header or Customer 
      ' Exit if any other type

      If Not bQBLineDEsNotSupported And Not IsNothing(pCFAR) Then

         ' An object whose type string lacks "Line" returns False with nothing appended, unlike
         ' the unsupported or Nothing cases, which return True.
         If InStr(pobj.Type.GetAsString(), "Line") = 0 Then Exit Function

         If IsArray(pCFAR) Then

            ' UBound is probed under Resume Next, so a non-array or empty array is logged through
            ' fnDebug and the call returns True instead of reaching the handler.
            On Error Resume Next
            fdNdx = UBound(pCFAR)
            Ern = Err.Number

            Erd = Err.Description

            On Error GoTo ErrorHandler

            If Ern Then

               fnDebug("DE Add Sub Bad Array ern=" & Ern & " " & Erd)

               DEAddSub = True

               Exit Function

            End If

            fnDebug("DE Add Sub Doing Line Data Ext ")

            For ixC = 0 To UBound(pCFAR)

               DataExtName = ""
               DataExtValue = ""
               cs2 = ""

               cs = pCFAR(ixC)

               WhereAT = "DEADS,  111111 loop " & ixC

               If cs <> "" Then

                  sAR = Split(cs, vbTab)

                  dix = UBound(sAR)

                  ' An entry that has text but no tab fails on sAR(1), goes to the handler and
                  ' ends the loop for every remaining entry.
                  DataExtName = sAR(0)
                  DataExtValue = sAR(1)

                  ' The owner is read only when the split yields at least four parts.
                  If dix > 2 Then

                     cs2 = sAR(3)

                  End If

                  WhereAT = "DEADS,  22222 loop " & ixC

                  ' Entries are skipped when either the name or the value is empty, so a blank
                  ' value is never sent.
                  If DataExtName <> "" And DataExtValue <> "" Then

                     WhereAT = "DEADS,  33333 loop " & ixC

                     If cs2 = "" Then

                        cs2 = "0" ' This would have been done for items 

                     End If

                     DataExt = pobj.DataExtList.Append()

                     DataExt.DataExtName.SetValue(DataExtName)
                     DataExt.DataExtValue.SetValue(DataExtValue)
                     DataExt.OwnerID.SetValue(cs2)

                  End If

               End If

            Next

         End If

         WhereAT = "DEADS,  done "

      End If

      DEAddSub = True

      Exit Function

ErrorHandler:
      Ern = Err.Number
      Erd = Err.Description
      Msg = "DE Add Sub Err=" & Ern & " " & Erd

      If MyTesting Then

         Exit Function

         Resume

      End If

      ' Only this error number resumes at the next statement, which lets the loop continue. All
      ' other errors are logged as WARNING and return False.
      If Ern = -2147220725 Then

         Resume Next

      End If

      ErrorLogHandling.DoErrorsNoReturn(Msg, "WARNING" & vbTab & vbTab & vbTab & Msg)

      Exit Function

   End Function


End Module
