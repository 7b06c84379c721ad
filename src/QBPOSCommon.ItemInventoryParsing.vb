Imports System.Xml
Imports Interop.qbposfc4
Imports System.Data.OleDb
Imports Newtonsoft.Json
Imports System.Net.Http
Imports System.Web

Partial Module QBPOSCommon
    'QuickBooks common objects

    Public Function ParseItemInventoryQueryRs() As Boolean
        On Error GoTo ParseItemInventoryQueryRsErr
        '   Used for QuickBooks to parse the query response

        If (ResponseMsgSetI Is Nothing) Then   'Is there anything in the response message set?
            Return False
        End If
        ' The list is kept in the module-level ResponseList field, so code that runs afterward
        ' sees the most recently parsed list.
        ResponseList = ResponseMsgSetI.ResponseList
        If (ResponseList Is Nothing) Then
            Return False
        End If
        'Step through our responses
        Dim F As Integer
        Dim aRes As Interop.qbposfc4.IResponse

        Dim Rs As String
        ' An empty list gives a range of 0 to -1, so the loop runs zero times and the function
        ' still returns True.
        For F = 0 To ResponseList.Count - 1
            'Get the response.
            aRes = ResponseList.GetAt(F)
            ' Every response is logged, including failed ones, so non-zero status codes appear in
            ' the trace even though they are otherwise skipped.
            Rs = "QBPOSTrace Response " & vbTab & CStr(aRes.StatusCode) & " " & aRes.StatusMessage
            fnDebug(Rs, 29, False, True, True, False, False, 100000, 10000000L)
            ' Only responses with StatusCode 0 are examined further; any other status is logged
            ' above and then passed over.
            If (aRes.StatusCode = 0) Then
                'Is there a response?
                If Not aRes.Detail Is Nothing Then
                    ' Stores the type in the shared ResponseType field, so it ends up holding the
                    ' type of the last successful response that had a detail.
                    ResponseType = aRes.Type.GetValue    'Get the type of response 
                    'Handle item inventory query response
                    If (ResponseType = ENResponseType.rtItemInventoryQueryRs) Then

                        'cast to item inventory return list
                        Dim itemInventoryRetList As Interop.qbposfc4.IItemInventoryRetList
                        Dim itemInventoryRetListCount As Integer
                        ' The detail is assigned to the inventory list type only after the type
                        ' check above has matched, so it is never read as an item list for other
                        ' response types.
                        itemInventoryRetList = aRes.Detail
                        itemInventoryRetListCount = itemInventoryRetList.Count
                        For j As Integer = 0 To itemInventoryRetList.Count - 1
                            'get a ItemInventoryRet
                            Dim itemInventoryRet As Interop.qbposfc4.IItemInventoryRet
                            itemInventoryRet = itemInventoryRetList.GetAt(j)
                            Rs = ""
                            ' Rs is passed by reference as the reason text and cleared for every
                            ' item, and the Boolean result is ignored, so a failure on one item
                            ' does not stop the loop over the others.
                            ParseItemInventoryRet(itemInventoryRet, Rs)
                        Next
                    End If
                End If
            End If
        Next
        Return True

ParseItemInventoryQueryRsErr:
        ' Any runtime error in the loop jumps here, and the log line also carries the shared
        ' Country field.
        Ern = Err.Number
        Erd = Err.Description
        Msg = "QB POS Open Err " & Ern & " Hex(" & Hex(Ern) & ") " & Erd
        Rs = Msg & " " & Country
        fnDebug(Rs, 5, False, True, True, False, False, 100000, 10000000L)
        ' In testing mode, Stop breaks into the debugger and Resume retries the statement that
        ' failed.
        If MyTesting = True Then Stop : Resume
        ' Nothing in a Boolean function turns into False, so callers see a failed parse.
        Return Nothing
    End Function

    Private Function ParseItemInventoryRet(itemInventoryRet As IItemInventoryRet, Optional ByRef pOutReason As String = "") As Boolean
        On Error GoTo ParseItemInventoryRetErr
        ' This local hides the module-level ListID, so the list ID read below lands here and
        ' leaves the shared field unchanged.
        Dim ListID As String
        ' The reason is cleared at the start so that text left over from an earlier item never
        ' carries into this one.
        pOutReason = ""
        Dim rs As String = "Parse Item Inventory Ret Entered "
        fnDebug(rs, 5, False, True, True, False, False, 100000, 10000000L)
        ' A missing record returns False with a reason rather than raising an error when its
        ' fields are read.
        If itemInventoryRet Is Nothing Then
            pOutReason = "Ret is nothing "
            Return False
        End If
        'get list id
        QBPOSGetVal(itemInventoryRet.ListID, ListID, False, False)
        ' Each optional field is read only when the SDK returns it as non-Nothing, because calling
        ' GetValue on Nothing would raise an error, jump to the handler and abandon the remaining
        ' fields.
        If Not itemInventoryRet.ALU Is Nothing Then
            Dim ALU As String = itemInventoryRet.ALU.GetValue
        End If
        If Not itemInventoryRet.Attribute Is Nothing Then
            Dim Attribute As String = itemInventoryRet.Attribute.GetValue
        End If
        If Not itemInventoryRet.COGSAccount Is Nothing Then
            Dim COGSAccount As String = itemInventoryRet.COGSAccount.GetValue
        End If
        If Not itemInventoryRet.OrderCost Is Nothing Then
            Dim OrderCost As Double = itemInventoryRet.OrderCost.GetValue
        End If
        If Not itemInventoryRet.DepartmentCode Is Nothing Then
            Dim DepartmentCode As String = itemInventoryRet.DepartmentCode.GetValue
        End If
        If Not itemInventoryRet.DepartmentListID Is Nothing Then
            Dim DepartmentListID As String = itemInventoryRet.DepartmentListID.GetValue
        End If
        If Not itemInventoryRet.Desc1 Is Nothing Then
            Dim sDesc1 As String = itemInventoryRet.Desc1.GetValue
        End If
        If Not itemInventoryRet.Desc2 Is Nothing Then
            Dim sDesc2 As String = itemInventoryRet.Desc2.GetValue
        End If
        If Not itemInventoryRet.IncomeAccount Is Nothing Then
            Dim IncomeAccount As String = itemInventoryRet.IncomeAccount.GetValue
        End If
        If Not itemInventoryRet.IsBelowReorder Is Nothing Then
            Dim IsBelowReorder As Boolean = itemInventoryRet.IsBelowReorder.GetValue
        End If
        If Not itemInventoryRet.IsEligibleForCommission Is Nothing Then
            Dim IsEligibleForCommission As Boolean = itemInventoryRet.IsEligibleForCommission.GetValue
        End If
        If Not itemInventoryRet.IsPrintingTags Is Nothing Then
            Dim IsPrintingTags As Boolean = itemInventoryRet.IsPrintingTags.GetValue
        End If
        If Not itemInventoryRet.IsUnorderable Is Nothing Then
            Dim IsUnorderable As Boolean = itemInventoryRet.IsUnorderable.GetValue
        End If
        If Not itemInventoryRet.ItemNumber Is Nothing Then
            Dim ItemNumber As Integer = itemInventoryRet.ItemNumber.GetValue
        End If
        If Not itemInventoryRet.ItemType Is Nothing Then
            Dim ItemType As ENItemType = itemInventoryRet.ItemType.GetValue
        End If
        If Not itemInventoryRet.LastReceived Is Nothing Then
            Dim LastReceived As Date = itemInventoryRet.LastReceived.GetValue
        End If
        If Not itemInventoryRet.MarginPercent Is Nothing Then
            Dim MarginPercent As Integer = itemInventoryRet.MarginPercent.GetValue
        End If
        If Not itemInventoryRet.MarkupPercent Is Nothing Then
            Dim MarkupPercent As Integer = itemInventoryRet.MarkupPercent.GetValue
        End If
        If Not itemInventoryRet.MSRP Is Nothing Then
            Dim MSRP As Double = itemInventoryRet.MSRP.GetValue
        End If

        ' When the store quantity step fails and retB is 2, the fields after this point are
        ' skipped and control goes to the exit logging. Any other failure lets parsing continue.
        If MSGetStoresQuantities(itemInventoryRet, pOutReason) = False Then
            If retB = 2 Then GoTo ParseItemInventoryRetExit
        End If

        If Not itemInventoryRet.OrderCost Is Nothing Then
            Dim OrderCost As Double = itemInventoryRet.OrderCost.GetValue
        End If
        If Not itemInventoryRet.Price1 Is Nothing Then
            Dim Price1 As Double = itemInventoryRet.Price1.GetValue
        End If
        If Not itemInventoryRet.Price2 Is Nothing Then
            Dim Price2 As Double = itemInventoryRet.Price2.GetValue
        End If
        If Not itemInventoryRet.Price3 Is Nothing Then
            Dim Price3 As Double = itemInventoryRet.Price3.GetValue
        End If
        If Not itemInventoryRet.Price4 Is Nothing Then
            Dim Price4 As Double = itemInventoryRet.Price4.GetValue
        End If

        ' The item is used as Object here, so qtyOnHand is resolved by late binding at run time.
        ' If that member is missing, the error goes to the On Error handler.
        If Not CObj(itemInventoryRet).qtyOnHand Is Nothing Then
            Dim qtyOnHand As Double = CObj(itemInventoryRet).qtyOnHand.GetValue
        End If

        If Not itemInventoryRet.QuantityOnOrder Is Nothing Then
            Dim QuantityOnOrder As Double = itemInventoryRet.QuantityOnOrder.GetValue
        End If
        If Not itemInventoryRet.ReorderPoint Is Nothing Then
            Dim ReorderPoint As Double = itemInventoryRet.ReorderPoint.GetValue
        End If
        If Not itemInventoryRet.SerialFlag Is Nothing Then
            Dim SerialFlag As ENSerialFlag = itemInventoryRet.SerialFlag.GetValue
        End If
        If Not itemInventoryRet.Size Is Nothing Then
            Dim Size As String = itemInventoryRet.Size.GetValue
        End If
        If Not itemInventoryRet.StoreExchangeStatus Is Nothing Then
            Dim StoreExchangeStatus As ENStoreExchangeStatus = itemInventoryRet.StoreExchangeStatus.GetValue
        End If
        If Not itemInventoryRet.TaxCode Is Nothing Then
            Dim TaxCode As String = itemInventoryRet.TaxCode.GetValue
        End If
        If Not itemInventoryRet.UPC Is Nothing Then
            Dim UPC As String = itemInventoryRet.UPC.GetValue
        End If
        If Not itemInventoryRet.VendorCode Is Nothing Then
            Dim VendorCode As String = itemInventoryRet.VendorCode.GetValue
        End If
        If Not itemInventoryRet.VendorListID Is Nothing Then
            Dim VendorListID As String = itemInventoryRet.VendorListID.GetValue
        End If
        Return True

ParseItemInventoryRetExit:
        ' CStr(ParseItemInventoryRet) reads the function's own implicit return value, which is
        ' False unless it has been set, and logs it with the reason.
        rs = "Parse Item Inventory Ret Exit " & CStr(ParseItemInventoryRet) & " " & pOutReason
        fnDebug(rs, 5, False, True, True, False, False, 100000, 10000000L)
        Exit Function

' The error log line uses the shared Country field. Msg is assigned here and is also set by the
' handler of ParseItemInventoryQueryRs.
ParseItemInventoryRetErr:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "QB Open Err " & Ern & " " & Erd
        rs = "Parse Item Inventory Ret Err " & Ern & " " & Erd & "--" & Country
        fnDebug(rs, 5, False, True, True, False, False, 100000, 10000000L)
        ' In testing mode this breaks into the debugger and then retries the failing statement.
        If MyTesting = True Then Stop : Resume
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns True only when at least one server entry was added to the selection box. Any failure
    ''' is reported through pOutReason and the error handler, not by raising.
    ''' </summary>
    Public Function GetNewServersNew(Optional ByRef pOutReason As String = "") As Boolean
        Dim ServerIndex As Short = 0
        Dim ServerName As String = ""
        Dim CompanyName As String = ""
        Dim Version As String = ""
        Dim ServID As String = ""
        Dim pMsg As String
        Dim rs As String
        Dim Ret As String
        Dim BB As Boolean
        Dim Found As Boolean = False
        Dim DBPath As String = ""
        Dim UnitOfMeasureSetItem As String = ""
        ' The variables initialized here all start empty or False, so the exit log line always has
        ' defined values even when an exception happens early.
        Dim ItemListFile As String = "19"

        pOutReason = ""

        Try

            fnDebug("Get New Servers New Entered ", 5, False, True, True, False, False, 100000, 10000000L)
            ' WhereAT is updated at each stage so the exit log shows how far the method got before
            ' any failure.
            WhereAT = "GNS, Start 1"

            ' This session manager is local and hides the module-level QBPOSSessionManager field,
            ' so the shared field is not set by this method.
            Dim QBPOSSessionManager As New Interop.qbposfc4.QBPOSSessionManager
            WhereAT = "GNS, After start "
            ' The practice checkbox state is stored in B and decides which set of servers
            ' POSServers reports.
            B = frmMain.chkQBPOSPractice.Checked
            If MyTesting = True Then
            End If
            WhereAT = "GNS, Before QBSessMan "
            Ret = QBPOSSessionManager.POSServers(B)

            pMsg = ""
            Dim xmldoc As New XmlDocument()
            ' Ret must be well-formed XML. If it is not, LoadXml throws and the Catch block
            ' handles it, leaving Found False.
            xmldoc.LoadXml(Ret)
            ' Selects POSServers as the root element. If the response has no such root,
            ' xmlnodelist(0) is Nothing and the For Each below throws, which is handled by the
            ' Catch block.
            Dim xmlnodelist As XmlNodeList = xmldoc.SelectNodes("POSServers")
            Dim xmlnode As XmlNode
            xmlnode = xmlnodelist(0)

            ' Each child of POSServers must contain ServerName, CompanyName and Version elements.
            ' If any is missing, SelectSingleNode returns Nothing, InnerText throws, and the
            ' entries added before that point stay in the box.
            For Each xmlinside As XmlNode In (xmlnodelist(0))
                rs = ""
                ServerName = xmlinside.SelectSingleNode("ServerName").InnerText.Trim
                CompanyName = xmlinside.SelectSingleNode("CompanyName").InnerText.Trim
                Version = xmlinside.SelectSingleNode("Version").InnerText.Trim
                ' For example, a server named POS1 with company Acme and version 12 becomes the
                ' entry "POS1 - Acme - 12".
                rs = ServerName & " - " & CompanyName & " - " & Version
                fnDebug("Get New Servers Found " & rs, 5, False, True, True, False, False, 100000, 10000000L)
                ' The entry goes to the selection box on aaaBase.FormMain, while the practice flag
                ' was read from frmMain. Items are added without clearing the box first, so
                ' calling this again adds to the existing entries.
                aaaBase.FormMain.cboServers.Items.Add(rs)
                ' Found becomes True on the first server added and never goes back to False, even
                ' if a later node fails.
                Found = True
            Next
            WhereAT = "GNS, After start 2"

            If MyTesting = True Then
                XMLDeb(Ret, False, "", "", "POSservers")
            End If
            ' The full raw server XML is logged on every successful run, not only in testing mode.
            fnDebug("Get New Servers New " & Ret, 5, False, True, True, False, False, 100000, 10000000L)

        Catch ex As Exception
            Ern = Err.Number
            Erd = ex.Message
            ' The reason combines the error number, the exception message and, when present, the
            ' inner exception's message, so the caller gets the full failure text.
            pOutReason = "Get New Servers New Err=" & Err.Number & " " & ex.Message
            If ex.InnerException Is Nothing = False Then
                pOutReason &= " " & ex.InnerException.Message
            End If
            Dim RR As String = Right(ex.StackTrace, 20)
            If MyTesting = True Then Stop
            ' The error is passed on to the shared error handler with the current work count and
            ' name, and the method then continues to the exit log instead of rethrowing.
            ErrorLogHandling.DoErrorsNoReturn(pOutReason, "ERROR" & vbTab & CStr(InCntWorkingOn) & vbTab & TheName & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        End Try

        ' The exit line always runs after success or failure and records the result, the reason
        ' and the last WhereAT stage reached.
        fnDebug("Get New Servers New Exit " & CStr(Found) & " " & pOutReason & " " & WhereAT, 5, False, True, True, False, False, 100000, 10000000L)
        Return Found
    End Function

End Module
