Partial Module awsChannelAdvisorsStuff
    ''' <summary>
    ''' Start of a closing tag; joined with a prefix and an element name, e.g. "&lt;/" &amp; "q1:"
    ''' &amp; "ItemPromoList&gt;", it gives the end tags searched for in CAHandleMultipPromos.
    ''' </summary>
    Public Const XMLSoapStatEndTag As String = "</"

    ''' <summary>
    ''' Turns a SOAP reply that lists SKUs with a Result flag into four outputs: a dictionary, a
    ''' table with Sku and Exist columns, and two lists that separate existing SKUs from missing
    ''' ones. A file path wins over the XML text when both are given. With neither, an empty
    ''' dictionary comes back and the outputs are left untouched. Errors are logged, not thrown, so
    ''' the caller gets whatever was gathered before the failure and must check pOutReason.
    ''' </summary>
    Public Function DoesSkuExistsXML2Collections(Optional ByVal pXML As String = "", Optional ByVal pFFn As String = "", Optional ByRef pOutDataTable As DataTable = Nothing,
                                                 Optional ByRef pOutSkusExistsLO As List(Of String) = Nothing, Optional ByRef pOutSkusDontExistsLO As List(Of String) = Nothing,
                                                 Optional ByVal pClear As Boolean = True, Optional ByRef pOutReason As String = "") As Dictionary(Of String, Boolean)
        Dim Found As Boolean
        Dim rMyRes As String = ""
        Dim rDic As New Dictionary(Of String, Boolean)
        pOutReason = ""
        Try
            fnDebug("Does Sku Exists XML 2 Collections Enter ", 5, False, True, True, False, False, 100000, 10000000L)
            Dim DSelXML As New System.Xml.XmlDocument
            If pFFn <> "" Then
                DSelXML.Load(pFFn)
            ElseIf pXML <> "" Then
                DSelXML.LoadXml(pXML)
            Else
                Return rDic
            End If
            ' The table and both lists are rebuilt together when pClear is True or no table was
            ' passed. With pClear False and a table given, new rows are appended to the caller's
            ' existing collections, so results from several replies can be merged.
            If pClear = True OrElse pOutDataTable Is Nothing Then
                pOutDataTable = New DataTable
                pOutDataTable.Columns.AddRange(New DataColumn() {New DataColumn("Sku", GetType(String)), New DataColumn("Exist", GetType(Boolean))})
                pOutSkusExistsLO = New List(Of String)
                pOutSkusDontExistsLO = New List(Of String)
            End If
            Dim DSelXMLNL As System.Xml.XmlNodeList = Nothing
            Dim THeader = "soap:Body"
            ' Fixed path through the reply: Body, its first child, that node's first child, then
            ' the children of that node's third child, one element per SKU result. A reply with
            ' any other shape throws here and ends in the Catch.
            DSelXMLNL = DSelXML.DocumentElement.Item(THeader).FirstChild.FirstChild.ChildNodes(2).ChildNodes

            For Each gg As System.Xml.XmlElement In DSelXMLNL
                Dim R As New System.Xml.XmlDocument
                ' Each item's inner markup is wrapped in a single R root so it can be parsed on
                ' its own and its Sku and Result read by tag name, whatever their order.
                R.LoadXml("<R>" & gg.InnerXml & "</R>")
                Dim SkuL = R.GetElementsByTagName("Sku")(0).InnerText
                Dim ResS = R.GetElementsByTagName("Result")(0).InnerText
                ' A SKU seen twice keeps its first result, and its later entries are ignored in
                ' every output.
                If rDic.ContainsKey(SkuL) = False Then
                    ' Any Result text starting with T in any case counts as existing, e.g. "true"
                    ' or "True". Everything else, including an empty Result, counts as missing.
                    If ResS.ToUpper.StartsWith("T") Then
                        Found = True
                    Else
                        Found = False
                    End If
                    ' The dictionary value is Found, so it agrees with the table and the lists.
                    rDic.Add(SkuL, Found)
                    pOutDataTable.Rows.Add(SkuL, Found)
                    If Found Then
                        pOutSkusExistsLO.Add(SkuL)
                    Else
                        pOutSkusDontExistsLO.Add(SkuL)
                    End If
                End If
            Next
        Catch ex As Exception
            ' The reason carries Err.Number, the exception message, any inner message and the
            ' store name. The caller also receives it through pOutReason.
            pOutReason = "Does Sku Exists XML 2 Collections Err=" & Err.Number & " " & ex.Message & " for " & StoreName
            If ex.InnerException IsNot Nothing Then pOutReason &= " " & ex.InnerException.Message
            If MyTesting Then Debugger.Break()
            ' Logged as CRITICAL with the working counter and name. When MyTesting is set, the
            ' debugger stops first. If control returns, the dictionary filled so far is still
            ' returned.
            ErrorLogHandling.DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & pOutReason, "Click YES to continue, NO to terminate",
                                              MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        End Try
        fnDebug("Does Sku Exists XML 2 Collections Exit ", 5, False, True, True, False, False, 100000, 10000000L)
        Return rDic
    End Function


    ''' <summary>
    ''' Reads a SOAP reply to an update request and sorts each item ID into successes or failures
    ''' with its error text. It fills a dictionary, a three-column table whose columns are named
    ''' after the tag arguments, and parallel lists of failed IDs and reasons. Unlike
    ''' DoesSkuExistsXML2Collections, the XML text is preferred over the file path. The tag
    ''' parameters let the same walk read replies whose item, result and error elements have other
    ''' names.
    ''' </summary>
    Public Function CheckSyncResults(Optional ByVal pXML As String = "", Optional ByVal pFFn As String = "",
                         Optional ByRef pOutDataTable As DataTable = Nothing, Optional ByRef pOutSuccessLO As List(Of String) = Nothing,
                         Optional ByRef pOutFailedLO As List(Of String) = Nothing,
                         Optional ByRef pOutFailedReasonLO As List(Of String) = Nothing,
                         Optional ByVal pStartTag As String = "soap:Body",
                         Optional ByVal pIDTag As String = "Sku",
                         Optional ByVal pResultTag As String = "Result",
                         Optional ByVal pErrTag As String = "ErrorMessage",
                         Optional ByRef pOutReason As String = "") As Dictionary(Of String, Boolean)
        Dim rStatus As String = ""
        Dim rMessage As String = ""
        Dim rDBG As String = ""
        Dim Found As Boolean
        Dim rDic As New Dictionary(Of String, Boolean)
        pOutReason = ""
        ' Every output is replaced before any check, so callers always get new, non-null
        ' collections back, even on an early exit.
        pOutDataTable = New DataTable
        pOutSuccessLO = New List(Of String)
        pOutFailedLO = New List(Of String)
        pOutFailedReasonLO = New List(Of String)
        Try
            fnDebug("Check Sync Results Enter ", 5, False, True, True, False, False, 100000, 10000000L)
            Dim CheckSyncSelXML As New System.Xml.XmlDocument
            ' Exit Try jumps past the Catch to lbl_Exit, so this case is reported only in
            ' pOutReason and never reaches the error log.
            If pXML = "" AndAlso pFFn = "" Then
                pOutReason = "XML and FFn are empty "
                Exit Try
            End If
            If pXML <> "" Then
                CheckSyncSelXML.LoadXml(pXML)
            Else
                CheckSyncSelXML.Load(pFFn)
            End If
            pOutDataTable.Columns.AddRange(New DataColumn() {New DataColumn(pIDTag, GetType(String)), New DataColumn(pResultTag, GetType(Boolean)),
                                                               New DataColumn(pErrTag, GetType(String))})
            Dim CheckSyncSelXMLNL As System.Xml.XmlNodeList = Nothing
            Dim THeader = pStartTag
            CheckSyncSelXMLNL = CheckSyncSelXML.DocumentElement.Item(THeader).ChildNodes
            Dim DSelXMLN As System.Xml.XmlElement = CheckSyncSelXML.DocumentElement.Item(THeader)
            ' The first child of the result node holds the overall status. Only the exact text
            ' Success goes on to item parsing.
            rStatus = DSelXMLN.FirstChild.FirstChild.ChildNodes(0).InnerText
            If rStatus = "Success" Then
                ' On success, the item list is normally the third child of the result node.
                CheckSyncSelXMLNL = DSelXMLN.FirstChild.FirstChild.ChildNodes().Item(2).ChildNodes
                ' GetElementsByTagName returns a list rather than Nothing, so this test always
                ' passes. When no Message element exists, indexing the empty list yields Nothing
                ' and reading InnerText throws. The inner Catch absorbs that by overwriting
                ' rStatus, which leaves rMessage empty and the items at the third child.
                If CheckSyncSelXML.GetElementsByTagName("Message") IsNot Nothing Then
                    rMessage = ""
                    Try
                        rMessage = CheckSyncSelXML.GetElementsByTagName("Message")(0).InnerText
                    Catch ex As Exception
                        rStatus = ex.Message
                        If ex.InnerException IsNot Nothing Then rStatus &= " " & ex.InnerException.Message
                        If MyTesting Then Debugger.Break()
                    End Try
                    ' When any Message element has text, the items are read from the fourth child
                    ' instead of the third.
                    If rMessage <> "" Then
                        CheckSyncSelXMLNL = DSelXMLN.FirstChild.FirstChild.ChildNodes().Item(3).ChildNodes
                    End If

                End If
            Else
                ' On any other status, the second and third children are read as a code and a
                ' message. No items are parsed, so every output stays empty.
                rMessage = DSelXMLN.FirstChild.FirstChild.ChildNodes(2).InnerText
                rDBG = DSelXMLN.FirstChild.FirstChild.ChildNodes(1).InnerText
                pOutReason = "Status " & rStatus & " Code=" & rDBG & "  not success message=" & rMessage
                Exit Try
            End If
            For Each gg As System.Xml.XmlElement In CheckSyncSelXMLNL
                Dim R As New System.Xml.XmlDocument
                R.LoadXml("<R>" & gg.InnerXml & "</R>")
                Dim SkuL = R.GetElementsByTagName(pIDTag)(0).InnerText
                Dim ResS = R.GetElementsByTagName(pResultTag)(0).InnerText
                Dim ErrS As String = ""
                If rDic.ContainsKey(SkuL) = False Then
                    ' Same T-prefix rule as in DoesSkuExistsXML2Collections. Only failed items
                    ' have their error element read, so a success without one is fine but a
                    ' failure without one throws.
                    If ResS.ToUpper.StartsWith("T") Then
                        Found = True
                    Else
                        Found = False
                    End If
                    rDic.Add(SkuL, ResS)
                    If Found Then
                        pOutSuccessLO.Add(SkuL)
                    Else
                        ErrS = R.GetElementsByTagName(pErrTag)(0).InnerText
                        pOutFailedLO.Add(SkuL)
                        pOutFailedReasonLO.Add(ErrS)
                    End If
                    ' Successful rows carry an empty error string, so their error column is blank
                    ' rather than null.
                    pOutDataTable.Rows.Add(SkuL, Found, ErrS)
                End If
            Next
        Catch ex As Exception
            pOutReason = "Check Sync Results Err=" & Err.Number & " " & ex.Message
            If ex.InnerException IsNot Nothing Then pOutReason &= " " & ex.InnerException.Message
            If MyTesting Then Debugger.Break()
            ErrorLogHandling.DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & pOutReason, "Click YES to continue, NO to terminate",
                                              MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        End Try
lbl_Exit:
        rDBG = " Cnt=none"
        ' The exit log gives the number of distinct IDs read alongside the reason.
        If rDic IsNot Nothing Then rDBG = " Cnt=" & rDic.Count
        fnDebug("Check Sync Results Exit  Reason=" & pOutReason & rDBG, 5, False, True, True, False, False, 100000, 10000000L)
        Return rDic

    End Function
    ''' <summary>
    ''' Picks the changed-item array for the lookup type, calls CADoTheSKUsExist with it, and sends
    ''' whatever rSkusLO holds afterwards to CADoAddNewSKUBlock in batches of pMax. Returns True
    ''' only when that list was non-empty and every batch succeeded. An unknown lookup type, an
    ''' empty list or a failed batch returns False.
    ''' </summary>
    Public Function CADoAddNewSkus(Optional ByVal pItemLUStr As String = "NUM", Optional ByVal pMax As Integer = -2,
                                   Optional ByRef pOutReason As String = "") As Boolean
        Dim rVar As String = ""
        Dim rRB As Boolean
        Dim rSkusLO As List(Of String)
        Dim rSkuAR() As String = Nothing
        Dim rSkuUsedAR() As String
        Dim rTheItems As Integer
        Dim rTIdx As Integer
        Dim rSIdx As Integer
        ' A negative pMax, including the default -2, means DoSkuExistMax is used. Zero becomes 1,
        ' so every batch holds at least one SKU and the division below never divides by zero.
        If pMax < 0 Then pMax = DoSkuExistMax
        If pMax = 0 Then pMax = 1
        If pItemLUStr = "NUM" Then
            rSkuAR = ItemChangedItemNoAR
        ElseIf pItemLUStr = "ALU" Then
            rSkuAR = ItemChangedALUAR
        ElseIf pItemLUStr = "NAME" Then
            rSkuAR = ItemChangedNameAR
        Else
            pOutReason = "Unknown Item Lookup " & pItemLUStr
            GoTo lbl_Exit
        End If
        ' When the check fails and retB is 2, nothing is sent and False is returned without
        ' logging. A failure with any other retB still goes on to use rSkusLO.
        If Not CADoTheSKUsExist(rSkuAR, rSkusLO, Nothing, True, -2, "", pOutReason) AndAlso retB = 2 Then
        Else
            If rSkusLO Is Nothing OrElse rSkusLO.Count = 0 Then

            Else
                rSkuUsedAR = Nothing
                ' Sized for a full batch and reused for every batch; it is trimmed only to the
                ' number of slots actually filled.
                ReDim rSkuUsedAR(pMax - 1)
                rTIdx = -1
                ' The outer bound is Count / pMax rounded to Integer, plus one spare pass; the
                ' real stop is the check at the end of each pass. With 7 SKUs and pMax 3, 7 / 3 +
                ' 1 = 3.33 rounds to 3, and passes 0, 1 and 2 send items 0-2, 3-5 and 6.
                For rTIdx = 0 To rSkusLO.Count / pMax + 1
                    For rSIdx = 0 To pMax - 1
                        ' Position in rSkusLO is the pass number times pMax plus the slot, e.g.
                        ' pass 2, slot 0 with pMax 3 is item 6.
                        rTheItems = rSIdx + (rTIdx * pMax)
                        If rTheItems >= rSkusLO.Count Then Exit For
                        rSkuUsedAR(rSIdx) = rSkusLO.Item(rTheItems)
                    Next
                    ' rSIdx is pMax after a full inner loop, or the first unfilled slot after Exit
                    ' For, so this keeps only the filled slots. In the 7-by-3 example the last
                    ' batch shrinks to one element.
                    ReDim Preserve rSkuUsedAR(rSIdx - 1)
                    If CADoAddNewSKUBlock(rSkuUsedAR, True, "N", pOutReason) = False Then
                        ' With retB equal to 2, the method leaves quietly, without the prefixed
                        ' reason and without the error log.
                        If retB = 2 Then

                            GoTo lbl_Exit
                        End If
                        pOutReason = "CA Do Add New Skus failed to add new block of skus " & pOutReason
                        ErrorLogHandling.DoErrorsNoReturn(pOutReason, "ERROR" & vbTab & vbTab & vbTab & pOutReason, "Click YES to continue, NO to terminate",
                                                          MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                        GoTo lbl_Exit
                    End If
                    ' Once rTheItems reaches Count, the last SKU has been sent and no further pass
                    ' runs.
                    If rTheItems >= rSkusLO.Count Then Exit For
                Next
                rRB = True
            End If
        End If
lbl_Exit:
        fnDebug("CA Do Add New SKUs Exit " & rRB & " Reason=" & pOutReason, 5, False, True, True, False, False, 100000, 10000000L)
        Return rRB
    End Function

    ''' <summary>
    ''' Edits order XML text so that repeated promotion entries inside an item's promotion list get
    ''' distinct tag names, then returns the edited text. Item blocks are found through the prefixes
    ''' q1:, q2: and so on, in order. In each block with two or more OrderLineItemItemPromo entries,
    ''' later entries have every tag renamed with a _2, _3 ... suffix. Blank input, input without an
    ''' ItemPromoList, a failed end search or an error all return an empty string, with the cause in
    ''' pOutReason.
    ''' </summary>
    Public Function CAHandleMultipPromos(ByVal pS As String, Optional ByRef pOutReason As String = "") As String
        Dim E1 As Integer, E2 As Integer, E3 As Integer, E4 As Integer, E5 As Integer, E6 As Integer
        Dim rTag As String = ""
        Dim rTagS As String = ""
        Dim rTagE As String = ""
        Dim rTagPS As String = ""
        Dim rTagPE As String = ""
        Dim rFirstS As String = ""
        Dim rRestS As String = ""
        Dim rPromoIDStr As String
        Dim Q As Integer
        Dim a As Integer
        Dim Cnt As Integer = 1
        Dim rS As Integer
        Dim ixP1 As Integer, ixP2 As Integer, ixIS As Integer, ixIE1 As Integer, ixIE2 As Integer, ixE1 As Integer, ixE2 As Integer, ixIS2 As Integer
        Dim MaxDup As Integer
        Dim rDupCnt As Integer
        Dim rRmd As String = ""
        Dim rFndRepl As Boolean
        Dim rTagE1S As String, rTagE1E As String, rTagIS As String
        Dim rTagE2S As String, rTagE2E As String, rForI As String, rAS As String = ""
        Dim rAllPromoLO As New List(Of String)
        Dim rSSS2 As String = ""
        If pS = "" Then
            pOutReason = "Blank"
        ElseIf Not pS.Contains(":ItemPromoList>") Then
            pOutReason = "No Promos"
        Else
            Try
                fnDebug("CA Handle Multip Promos Entered ", 5, False, True, True, False, False, 100000, 10000000L)

                ' Each pass handles the next prefix. The search starts where the previous prefix
                ' was found, so prefixes must appear in ascending order, and a missing number ends
                ' the scan.
                For Q = 1 To 9999
                    Cnt = 0
                    rForI = "q" & Q & ":"
                    ixP1 = pS.IndexOf(rForI, ixP2)
                    ' A prefix found at position 0 ends the scan, just like one not found.
                    If ixP1 < 1 Then Exit For
                    ixP2 = ixP1
                    rTagPS = "<" & rForI & "ItemPromoList>"
                    rAS = GetTagData(pS, rTagPS, ixP1, "<", ">", E1, ixIS, ixE1)
                    WhereAT = "CAHMP Entered "
                    ' The list is examined only when E1 from GetTagData lies inside the text.
                    If E1 > 0 AndAlso E1 < pS.Length Then
                        E2 = E1
                        rS = E1
                        ixIE1 = pS.IndexOf("<" & rForI & "OrderLineItemItemPromo>", ixP1)
                        ' The second promo open tag is searched from just past the first one.
                        ' Finding it before the list's end tag is what marks an item as having
                        ' several promos.
                        ixIE2 = pS.IndexOf("<" & rForI & "OrderLineItemItemPromo>", ixIE1 + 10)
                        E3 = pS.IndexOf(XMLSoapStatEndTag & rForI & "OrderLineItemItemPromo>", ixIS)
                        E4 = pS.IndexOf(XMLSoapStatEndTag & rForI & "OrderLineItemItem>", ixIS)
                        rTagPE = XMLSoapStatEndTag & rForI & "ItemPromoList>"
                        E5 = pS.IndexOf(rTagPE, ixIS)
                        ' If no closing ItemPromoList follows the list start, the whole scan stops
                        ' and later prefixes are left untouched.
                        If E5 < ixIS Then Exit For
                        ' E5 now points just past the end tag and bounds this item's promo list
                        ' for the checks below.
                        E5 = E5 + rTagPE.Length
                        If ixIE2 > 2 AndAlso ixIE2 < E5 Then
                            rTagIS = rForI & "OrderLineItemItemPromo>"
                            rTagS = GetTagDataNew(pS, rTagIS, ixP2, "<", ">", ixIS2, ixE1, E6, "", "", False, """", ixE2)
                            rFirstS = Mid(pS, E2, E5 - E2 + 1)
                            If rFirstS <> "" AndAlso ixIS > 0 AndAlso ixIS2 > 0 Then
                                ' Has multiple promos
                                Cnt = 1
                                ' Cnt counts promos within this list; the segment handled while
                                ' Cnt is 1 keeps its names.
                                Do While ixP2 < E5
                                    ixP2 = E6
                                    rTagS = GetTagDataNew(pS, rTagIS, ixP2, "<", ">", ixIS2, ixE1, E6, "", "", False, """", ixE2)
                                    rTagE = XMLSoapStatEndTag & rForI & "OrderLineItemItemPromo>"
                                    a = pS.IndexOf(rTagE, ixE2)
                                    If a < 0 Then Exit Do
                                    If a < ixE2 Then
                                        pOutReason = "Cannot find end " & rTagE
                                        GoTo lbl_Exit
                                    End If
                                    a = a + rTagE.Length
                                    ' Mid is 1-based, so this covers 0-based positions ixE2 - 2
                                    ' through a - 1, ending with the promo close tag. Left(pS,
                                    ' ixE2 - 2) below keeps exactly the text before it.
                                    rRestS = Mid(pS, ixE2 - 1, a - ixE2 + 2)
                                    If Cnt > 1 Then
                                        rFndRepl = True
                                        ' Every > in the segment becomes _Cnt>, so each tag in it
                                        ' is renamed, e.g. with Cnt 2, <q1:Amount> becomes
                                        ' <q1:Amount_2> and its close tag changes the same way. A
                                        ' > inside element text would change too.
                                        rTagS = ">"
                                        rTagE = "_" & Cnt & ">"
                                        rSSS2 = Replace(rRestS, rTagS, rTagE)
                                        ' The renamed segment is spliced back in, followed by the
                                        ' text after it, and E5 moves by the change in length.
                                        pS = Left(pS, ixE2 - 2) & rSSS2 & Mid(pS, a + 1)
                                        E5 = E5 + rSSS2.Length - rRestS.Length
                                        rDupCnt = rDupCnt + 1
                                        If Cnt > MaxDup Then MaxDup = Cnt
                                        ' The prefix is recorded once per renamed segment for the
                                        ' exit log, so it can appear more than once.
                                        rAllPromoLO.Add(rForI)
                                        ' The search resumes a few characters before the end tag
                                        ' just found.
                                        ixP2 = a - 5
                                    End If
                                    Cnt += 1
                                    ' At most four entries per list are renamed, with suffixes _2
                                    ' to _5.
                                    If Cnt > 5 Then Exit Do
                                Loop
                            End If
                        End If
                    End If
                Next
                ' Reached only when the scan finishes normally, so only then is the edited text
                ' returned.
                rRmd = pS
            Catch ex As Exception
                pOutReason = "CA Handle Multip Promos Err=" & Err.Number & " " & ex.Message
                If ex.InnerException IsNot Nothing Then pOutReason &= " " & ex.InnerException.Message
                If MyTesting Then Debugger.Break()
                ErrorLogHandling.DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & pOutReason & " MaxDup Promos=" & MaxDup, "Click YES to continue, NO to terminate",
                                                  MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            End Try
        End If
lbl_Exit:
        rTag = " Found Qs=none"
        ' The exit log lists every recorded prefix and the number of renamed segments.
        If rAllPromoLO IsNot Nothing AndAlso rAllPromoLO.Count > 0 Then rTag = " found Qs=" & Join(rAllPromoLO.ToArray, ",")
        fnDebug("CA Handle Multip Promos Exit found=" & rDupCnt & " Reason=" & pOutReason & rTag, 5, False, True, True, False, False, 100000, 10000000L)
        Return rRmd
    End Function


End Module
