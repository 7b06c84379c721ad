Option Explicit On
Imports Interop.qbposfc4

Partial Module QBPOSCommon

    ''' <summary>
    ''' Returns True once at least one vendor record is read, adding each record to pCol and leaving
    ''' the last record's ListID in pOutVendorListID; retB becomes 2 when the user stops it.
    ''' </summary>
    Public Function VendorQuerySub(ByRef pOutVendorListID As String, ByRef pOutObj As IVendorRet, ByRef pCol As Collection _
                                   , Optional ByVal pName As String = "" _
                                   , Optional ByVal pCode As String = "" _
                                   , Optional ByVal pFromModDate As String = "" _
                                   , Optional ByVal pToModDate As String = "" _
                                   , Optional ByVal pFromCreatedDate As String = "" _
                                   , Optional ByVal pToCreatedDate As String = "" _
                                   , Optional ByVal pVendorType As String = "" _
                                   , Optional ByVal pListIDar() As String = Nothing _
                                   , Optional ByVal pListID As String = "" _
                                   , Optional ByVal pReportErr As Boolean = False _
                                   , Optional ByVal pUseIteration As Boolean = True _
                                   , Optional ByVal pIterationMax As Short = 300 _
                                   , Optional ByVal pColClear As Boolean = False _
                                   , Optional ByRef pOutReason As String = "" _
                                       ) As Boolean

        Const cFunctionName As String = "VendorQuerySub"

        Dim IteratorIDSt As String

        Dim LoopCountInt As Integer
        Dim i As Integer
        Dim NumVendorRecords As Integer
        Dim VendorRetList As IVendorRetList

        Dim VendorQueryRq As IVendorQuery
        Dim ZeroOrOne As Boolean

        ' Every failure goes to the handler below, which fills pOutReason and either resumes the
        ' next line or ends the call.
        On Error GoTo VendorQuerySubERR
        retB = 0
        pOutReason = ""

        Dim ConnectionString As String = ""
        Dim QBPOSLocal As Boolean = True
        Dim QBPOSDataDirAS As Boolean = False
        Dim QBPOSDataDir As String = ""
        Call QBPOSOpen(ConnectionString, QBPOSLocal, QBPOSDataDirAS, QBPOSDataDir, "")
10:     RequestMsgSetV.ClearRequests()
        RequestMsgSetV.Attributes.OnError = ENRqOnError.roeStop
20:     WhereAT = "VQS, Enter "
        ' With pColClear False, results are appended to whatever pCol already holds, so repeated
        ' calls accumulate records.
        If pColClear Then
            Call CollectionClear(pCol)
        End If
        pOutVendorListID = ""
        pOutObj = Nothing

        ' Batching is used only for unfiltered searches; any ListID, name or code filter sends a
        ' single request, since the check below turns ZeroOrOne off.
        ZeroOrOne = IterationSupportedBol And pUseIteration
30:     If ZeroOrOne = True AndAlso pName = "" AndAlso pListID = "" AndAlso pCode = "" Then 'QBPOS
            ZeroOrOne = True
        Else
            ZeroOrOne = False
        End If

40:     bDoingListAR = False

41:     Call fnDebug("QBPOSTrace Request " & Chr(9) & RequestMsgSetV.ToXMLString, 39, False, True, True, False, False, 100000, 10000000L)
42:     VendorQueryRq = RequestMsgSetV.AppendVendorQueryRq


57:     If pListID <> "" Then
            ' Only one filter is applied, in priority order ListID, then name (contains match),
            ' then code (exact match); later filters are ignored when an earlier one is given.
            Call QBPOSSetVal(VendorQueryRq.ListID, pListID, False, "", Nothing, 0, True)
62:     ElseIf pName <> "" Then
            Call QBPOSSetVal(VendorQueryRq.ORCompanyNameFilters.CompanyNameFilter.CompanyName, pName, False, "", Nothing, 0, True)
63:         VendorQueryRq.ORCompanyNameFilters.CompanyNameFilter.MatchStringCriterion.SetValue(ENMatchStringCriterion.mscContains)
64:     ElseIf pCode <> "" Then
            Call QBPOSSetVal(VendorQueryRq.ORVendorCodeFilters.VendorCodeFilter.VendorCode, pCode, False, "", Nothing, 0, True)
65:         VendorQueryRq.ORVendorCodeFilters.VendorCodeFilter.MatchStringCriterion.SetValue(ENMatchStringCriterion.mscEqual)
        End If
        ' The user gets a chance to cancel before the first request; bStop is reset so the next
        ' search does not stop at once.
        If ZeroOrOne Then
            System.Windows.Forms.Application.DoEvents()
            If bStop Then
                bStop = False
                retB = 2
                Return False
            End If
            ' If setting the iterator raises error 438 or -2147220725, the handler records it in
            ' Ern and resumes here, so the query falls back to a single non-batched request.
            Ern = 0
66:         VendorQueryRq.iterator.SetValue(ENiterator.itStart)
            If Ern = 0 Then
                If Ern = 0 Then VendorQueryRq.MaxReturned.SetValue(CInt(pIterationMax))

            Else
                ZeroOrOne = False
            End If
        End If

        ' LoopCountInt starts at 1 only to force the first pass; after that it holds the server's
        ' remaining count.
        IteratorIDSt = ""

        LoopCountInt = 1
        ' Example with pIterationMax 300 and 750 matches: batches of 300, 300 and 150 return
        ' remaining counts of 450, 150 and 0, and the loop ends after the third batch.
        While LoopCountInt <> 0
100:        ResponseMsgSetV = Nothing

102:        Call fnDebug("QBPOSTrace Request " & Chr(9) & RequestMsgSetV.ToXMLString, 39, False, True, True, False, False, 100000, 10000000L)
103:        ResponseMsgSetV = QBPOSSessionManager.DoRequests(RequestMsgSetV)

            ResponseList = ResponseMsgSetV.ResponseList
118:        Response = ResponseMsgSetV.ResponseList.GetAt(0)

            Call fnDebug("QBPOSTrace Response " & Chr(9) & Response.StatusCode & " " & Response.StatusMessage, 39, False, True, True, False, False, 100000, 10000000L)
120:        StatusCode = Response.StatusCode
121:        StatusMessage = Response.StatusMessage
122:        StatusSeverity = Response.StatusSeverity
            Msg = Response.Type.GetAsString & " Status: Code = " & StatusCode & ", Message = " & StatusMessage & ", Severity = " & StatusSeverity & vbCrLf

124:        VendorRetList = Response.Detail

126:        ResponseType = Response.Type.GetValue

128:        If ZeroOrOne Then
                ' Read straight after each response, so the status checks below see the current
                ' batch's iterator state.
                IteratorIDSt = Response.iteratorID
                LoopCountInt = Response.iteratorRemainingCount

            End If
130:        If StatusCode <= 0 Then
                'ok
131:        ElseIf StatusCode = 1 Then
                'get no records
                Exit While
132:        ElseIf StatusCode = 500 Then
                ' Status 1 (no records) and 500 both end the loop quietly; any earlier batches
                ' already added stay in pCol.
                Exit While
133:        Else
                'other than 0=OK
                If ResponseMsgSetV Is Nothing Then
                    Call fnDebug("Vendor Query Sub Response is nothing ", 5, False, True, True, False, False, 100000, 10000000L)
                Else
                    Call fnDebug("Vendory Query Sub Response XML is=" & ResponseMsgSetV.ToXMLString, 5, False, True, True, False, False, 100000, 10000000L)
                End If
                ' Any other status logs the full response XML and stops without raising an error.
                Exit While ' NO DATA
            End If

135:        If VendorRetList Is Nothing Then
                ' A missing detail list returns False at once, even when earlier batches added
                ' records, and the exit log below is skipped.
                Return False
            End If

            NumVendorRecords = VendorRetList.Count
136:        For i = 0 To NumVendorRecords - 1


139:            VendorRet = VendorRetList.GetAt(i)

140:            VendorQuerySub = True

142:            pOutVendorListID = VendorRet.ListID.GetValue

                ' pCol is created on demand, so callers may pass Nothing.
                If pCol Is Nothing Then pCol = New Collection
151:            pCol.Add(VendorRet)

            Next i

171:        If ZeroOrOne Then
                ' The stop check between batches lets the UI repaint and cancel a long scan;
                ' records already collected stay in pCol.
                System.Windows.Forms.Application.DoEvents()
                If bStop Then
                    bStop = False
                    retB = 2 'Stopped
                    Return False
                End If
                ' The continue request needs the iterator ID from the last response; without it
                ' the server cannot resume the same result set.
                IteratorIDSt = Response.iteratorID
                LoopCountInt = Response.iteratorRemainingCount

172:            RequestMsgSetV.ClearRequests()
173:            RequestMsgSetV.Attributes.OnError = ENRqOnError.roeStop
174:            VendorQueryRq = RequestMsgSetV.AppendVendorQueryRq
                'receive iterator response
176:            VendorQueryRq.iterator.SetValue(ENiterator.itContinue)
177:            VendorQueryRq.iteratorID.SetValue(IteratorIDSt)
178:            VendorQueryRq.MaxReturned.SetValue(CInt(pIterationMax))
            Else
180:            Exit While 'no iteration
            End If
        End While
' Normal completion and handled errors both end here, logging the result and pOutReason.
VendorQuerySubX:
310:    Call fnDebug("Vendor Query Sub Exit " & VendorQuerySub & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000L)
321:    Exit Function
' Error 438 and -2147220725 resume at the next line; all other errors are reported through the
' standard error dialog and end at the exit label.
VendorQuerySubERR:
340:    Ern = Err.Number
341:    Erd = Err.Description
342:    pOutReason = "Vendor Query Sub Err=" & Ern & " " & Erd & " " & WhereAT
344:    If MyTesting Then Stop : Resume
350:    If Ern = ErrFunctionNotSupported438 OrElse Ern = -2147220725 Then Resume Next
370:    Call ErrorLogHandling.DoErrorsNoReturnStd(pOutReason, "ERROR", "Click YES to continue, NO to terminate", vbYesNo, vbNo, False, False, True, vbOK, True, Nothing)
380:    Resume VendorQuerySubX

    End Function
    ''' <summary>
    ''' Walks every response in the stored inventory response set, skipping non-zero statuses and
    ''' empty details, and reads the record count only for responses of type 1039.
    ''' </summary>
    Public Function ParseItemInventoryQueryRs(ByVal responseMsgSet As IMsgSetResponse) As Boolean

        Const cFunctionName As String = "ParseItemInventoryQueryRs"
        Dim ResponseList As IResponseList
        Dim Response As IResponse
        Dim ItemInventoryRetList As IItemInventoryRetList
        Dim i As Integer
        Dim NumItemInventoryRecords As Integer

        ' Errors jump to the handler, which logs Ern, Erd and Country.
        On Error GoTo ParseItemInventoryQueryRsERR

200:    If ResponseMsgSetI Is Nothing Then
            ' A missing response set or response list leaves the function at its default return
            ' value of False.
            Exit Function
        End If

204:    ResponseList = ResponseMsgSetI.ResponseList

206:    If ResponseList Is Nothing Then
            Exit Function
        End If

211:    For i = 0 To ResponseList.Count - 1

213:        Response = ResponseList.GetAt(i)

            ' Each response is logged before its status is checked, so failed responses still
            ' appear in the trace.
            Call fnDebug("QBPOSTrace Response " & Chr(9) & Response.StatusCode & " " & Response.StatusMessage, 39, False, True, True, False, False, 100000, 10000000L)
216:        If Response.StatusCode = 0 Then
218:            If Response.Detail IsNot Nothing Then
225:                ResponseType = Response.Type.GetValue
226:                If ResponseType = 1039 Then 'ItemInventoryQueryRs
227:                    ItemInventoryRetList = Response.Detail
230:                    NumItemInventoryRecords = ItemInventoryRetList.Count
231:                    For NumItemInventoryRecords = 0 To ItemInventoryRetList.Count - 1
239:                    Next NumItemInventoryRecords
                    End If
                End If
            End If
        Next i
299:    Return True

' The handler records the error in Msg and the debug log.
ParseItemInventoryQueryRsERR:
        Ern = Err.Number
        Erd = Err.Description
320:    Msg = "Parse Item Inventory Query Rs Err " & Ern & " " & Erd
        Call fnDebug("Parse Item Inventory QueryRs Err=" & Ern & " " & Erd & "--" & Country, 5, False, True, True, False, False, 100000, 10000000L)
330:    If MyTesting Then Stop : Resume

    End Function

End Module
