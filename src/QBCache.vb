Imports System.Data.SqlClient
Imports Interop.qbposfc4
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports Microsoft.VisualBasic.FileIO
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Module QBCache
    ''' <summary>
    ''' Fixed file number shared by every cache writer. Whichever caller opens it, through pOpen or
    ''' DoCacheWriteIIF, must also close it, and the writers in between print to it, so only one
    ''' cache file can be open under this number at a time.
    ''' </summary>
    Public Const QBCacheListFNo As Short = 177
    ''' <summary>
    ''' Sizes IIFCFNamesAR, which is indexed directly by the INDEX field of CUSTITEMDICT rows, so an
    ''' INDEX above 2000 raises an error that lands in E1 of BuildListARsFromCache.
    ''' </summary>
    Const IIFCnamesMax As Short = 2000
    Const ItemXMaxCon As Short = 2000
    Public Const ItemsCacheFN$ = "ItemsCache.iif"
    ''' <summary>
    ''' BuildListARsFromCache and DoItemsCacheWriteIIF both build this path with the
    ''' QBPOSCommon.QBCompFile prefix before the file name.
    ''' </summary>
    Public ItemsCacheFFn$
    Public Const CustomersCacheFN$ = "CustomersCache.iif"
    Public Const VendorsCacheFn$ = "VendorsCache.iif"
    Public CustomersCacheFFn$
    Public VendorsCacheFFn$
    Public QBCachePth$
    ''' <summary>
    ''' InGroupBol, InAssembleBol and GrpAsmCntL are parse state shared between
    ''' BuildListARsFromCache and DoItemBuildIIF. They are reset at the start of
    ''' BuildListARsFromCache, and the flag and count are cleared when a group or assembly ends.
    ''' </summary>
    Dim InGroupBol As Boolean
    Dim InAssembleBol As Boolean
    Dim GrpAsmCntL%
    ''' <summary>
    ''' Counts every line read from the items cache, headers and skipped rows included, and restarts
    ''' at 0 on each build.
    ''' </summary>
    Dim Recrow%
    Public Const NameMax As Short = 200
    ''' <summary>
    ''' Next free slot in the QBPOSCommon customer arrays, and also the count
    ''' DoCustomersCacheWriteIIF writes (slots 0 to cCustPtr-1). BuildListARsFromCache does not
    ''' reset it, so customers read from the cache are appended after any already held.
    ''' </summary>
    Public cCustPtr As Integer
    ''' <summary>
    ''' DoItemBuildIIF takes the label of column CUSTFLDn from index n-1 and looks for it among the
    ''' custom-field names in CustFld4ItemsAR.
    ''' </summary>
    Dim IIFCFNamesAR$() 'I would have used CustFldNames but the case NAMES created IIF confuses that index with invalid/missing name

    ''' <summary>
    ''' Returns False without reading when the items cache file does not exist. It returns True only
    ''' when the loop reaches the end of the file. Any error path resumes at label 10, skipping the
    ''' True assignment, so the result stays False and pOutReason carries the message on the
    ''' critical path.
    ''' </summary>
    Function BuildListARsFromCache(Optional ByRef pOutReason As String = "") As Boolean
        Dim idx%, idx2%, UB%, J%, K%, L%, FF1%
        Dim oLine$, ln$, LnUp$, Value$, Value2$, Resp$, LnUP1$

        On Error GoTo E1

        ' Re-dimensioning without Preserve clears the custom-field labels and header index arrays
        ' from any earlier build before the file is read again.
        ReDim IIFCFNamesAR(IIFCnamesMax)

        ReDim CommonHeaderIIFM.sNdxAR(NameMax)
        ReDim CommonHeaderIIFM.tNdxAR(NameMax)
        ReDim CommonHeaderIIFM.IIFNamesAR(NameMax)

        pOutReason = ""
        CommonHeaderIIFM.CommonHeaderHouseKeeperIIF()
        Recrow = 0

        QBCachePth = ProdPath & "Cache\"
        ItemsCacheFFn$ = QBCachePth & QBPOSCommon.QBCompFile & ItemsCacheFN$
        ' The cache folder is created even when the file is missing and the function then returns
        ' False, so a later write has a folder to go to.
        If Not My.Computer.FileSystem.DirectoryExists(QBCachePth) Then MkDir(QBCachePth)
        If Not My.Computer.FileSystem.FileExists(ItemsCacheFFn$) Then Return False
        InGroupBol = False : InAssembleBol = False : GrpAsmCntL = 0
        ' Items are rebuilt from slot 0 and overwrite the old item list. Customers continue from
        ' cCustPtr instead.
        QBPOSCommon.ItemXndx = 0
        idx% = ItemXMaxCon
        QBPOSCommon.CheckItemXBounds(True, QBPOSCommon.ItemXndx + 1)
        QBPOSCommon.CheckCustomerBounds(False, cCustPtr + 100, 100, -99)
        ' The reader uses its own FreeFile number, so it does not collide with QBCacheListFNo used
        ' by the writers.
        FF1 = FreeFile()
        FileOpen(FF1, ItemsCacheFFn$, OpenMode.Input)
        While Not EOF(FF1)
            ln$ = LineInput(FF1)
            Recrow += 1
            ' Rows are tab separated. Padding Flds to NameMax lets header indexes up to 200 be
            ' used on short rows: a 7-field row (UBound 6) grows to 201 entries, and the added
            ' entries are unset.
            Flds = Split(ln$, vbTab)
            iFlds = UBound(Flds)
            If iFlds < NameMax Then ReDim Preserve Flds(NameMax)
            If Flds(0) = "!HDR" Then Continue While  'WOW wasted a lot of time on a typo in a dictionary sOrig: "!HDR" vs "HDR"
            If Flds(0) = "HDR" Then Continue While 'The heading is already saved
            ' Any row starting with "!" is a header. DoCommonHdr rebuilds sNdxAR, which maps field
            ' constants such as fNAME to the column positions of the rows that follow, as used by
            ' Flds(sNdxAR(fNAME)) in the item and customer builders.
            If Left$(Flds(0), 1) = "!" Then 'Save new heading
                If Flds(0) = "!ENDASSEMBLY" Then InAssembleBol = True
                CommonHeaderIIFM.Resetflds()
                CommonHeaderIIFM.DoCommonHdr()
                TheNdxAR = Support.CopyArray(CommonHeaderIIFM.sNdxAR)
            Else
                ' Data rows of 5 characters or fewer, or whose first five fields are all empty,
                ' are ignored.
                If Len(ln$) > 5 And Left$(ln$, 5) <> vbTab & vbTab & vbTab & vbTab & vbTab Then 'whatever to skip empty records
                    CommonHeaderIIFM.GetDynaNdxAR()
                    TheNdxAR = Support.CopyArray(CommonHeaderIIFM.sNdxAR)
                    ' ENDASSEMBLY and ENDGRP rows clear their flag and reset GrpAsmCntL.
                    If Flds(0) = "ENDASSEMBLY" Then
                        InAssembleBol = False : GrpAsmCntL = 0
                    ElseIf Flds(0) = "ENDGRP" Then
                        InGroupBol = False : GrpAsmCntL = 0
                    ElseIf Flds(0) = "INVITEM" Then
                        If CommonHeaderIIFM.sNdxAR(CommonHeaderIIFM.fNAME) < 0 Then idx = idx
                        DoItemBuildIIF()
                    ElseIf Flds(0) = "CUST" Then
                        DoCustomerBuildIIF()
                    ElseIf Flds(0) = "CUSTITEMDICT" Then
                        ' ln$ is reused to hold the INUSE field, since the row text is no longer
                        ' needed once Flds is split. Rows marked "N" store no label.
                        CommonHeadingsM.GetFldIfThere(ln$, CommonHeaderIIFM.fINUSE, True)
                        If ln$ <> "N" Then
                            CommonHeadingsM.GetFldIfThere(Value$, CommonHeaderIIFM.fINDEX)
                            ' Val gives 0 for a non-numeric INDEX, so such a label lands in slot
                            ' 0.
                            idx = Val(Value$)
                            CommonHeadingsM.GetFldIfThere(IIFCFNamesAR(idx), CommonHeaderIIFM.fLABEL) 'STUPIDLY DEPENDS ON CUSTFLD IN ORDER!!!
                        End If
                    End If
                End If
            End If
        End While
        BuildListARsFromCache = True
10:     FileClose(FF1)
        fnDebug($"Build List ARs From Cache exit {BuildListARsFromCache} {pOutReason}")
        Exit Function
' Error 70 offers a retry prompt. When retB is 2 the cache is reported disabled and execution
' resumes at label 10, which closes the file and returns False. Other errors, or other answers,
' fall through to the critical prompt. With MyTesting set, Stop breaks and Resume retries the
' failing statement.
E1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Build ItemX from Cache Err=" & Ern & " " & Erd
        If Ern = 70 Then         'File is locked by another process
            Msg = "File is locked by another process. Click Yes AFTER the file is freed, no to terminate, Cancel to ignore cache" & vbNewLine & ItemsCacheFFn
            DoErrorsNoReturn(Msg, $"WARNING{vbTab}{vbTab}{vbTab}{vbTab}{Msg}", "", MsgBoxStyle.YesNoCancel)
            If retB = MsgBoxResult.Cancel Then
                frmMain.lblMsg.Text = "Items Cache disabled"
                fnDebug($"BLAFC, {frmMain.lblMsg.Text}", 5, False)
                Resume 10
            End If
        End If
        If MyTesting Then Stop : Resume
        pOutReason = Msg
        DoErrorsNoReturn(Msg, $"CRITICAL{vbTab}{vbTab}{vbTab}{Msg}", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo)
        Resume 10
    End Function
    ''' <summary>
    ''' Fills slot ItemXndx of the parallel QBPOSCommon.ItemX arrays from the current Flds row,
    ''' using the column map the caller set up from the last header. The slot is advanced only when
    ''' the whole record has been taken.
    ''' </summary>
    Private Function DoItemBuildIIF(Optional ByRef pOutReason As String = "") As Boolean
        Dim idx%, UB%, J%, K$, L$, Value$, Value2$, FullName$, ShortName$
        Dim FirstListID As String

        On Error GoTo E1

        pOutReason = ""
        ' Inside a group or assembly, GrpAsmCntL counts rows. The GRP row itself is read while
        ' InGroupBol is still False and is stored; the first member after it makes the count 1 and
        ' is stored; later members return early.
        If InGroupBol Or InAssembleBol Then
            GrpAsmCntL += 1
            If GrpAsmCntL > 1 Then Return True
        End If
        QBPOSCommon.CheckItemXBounds(False, 1000)
        CommonHeadingsM.GetFldIfThere(Value$, CommonHeaderIIFM.fHIDDEN, True)
        ' Hidden items return True before any slot is written, so they use no slot.
        If Value$ = "Y" Then Return True  'ex: Discount will have first list id .. not sure if I want them
        FullName$ = Flds(CommonHeaderIIFM.sNdxAR(CommonHeaderIIFM.fNAME))
        ShortName$ = FullName$
        ' For example, "Tools:Hammer" splits into two parts (UB = 1), so the short name is
        ' "Hammer" and the full name stays in ItemXFNAR.
        sAR = Split(FullName$, ":")
        UB = UBound(sAR)
        If UB > 0 Then ShortName$ = sAR(UB)
        QBPOSCommon.ItemXFNAR(ItemXndx) = FullName$  'get the first full name with ':' qualifiers
        QBPOSCommon.ItemXNameAR(ItemXndx) = ShortName$
        TheNdxAR = Support.CopyArray(CommonHeaderIIFM.sNdxAR)  'fixes the sNDXAR (heading full) condition changed to current record
        CommonHeadingsM.GetFldIfThere(QBPOSCommon.ItemXListIDAR(ItemXndx), CommonHeaderIIFM.fListID)
        CommonHeadingsM.GetFldIfThere(Value$, CommonHeaderIIFM.fINVITEMTYPE)
        ' A GRP row only sets InGroupBol and leaves the type arrays of its slot unset.
        If Value$ = "GRP" Then
            InGroupBol = True
        Else
            QBPOSCommon.ItemXTypeAR(ItemXndx) = GetOrirFromIIFInvType(Value$)
            QBPOSCommon.ItemXTypeStrAR(ItemXndx) = GetItemTypeStringFromOrir(QBPOSCommon.ItemXTypeAR(ItemXndx),
                                QBPOSCommon.ItemXTypeCodeAR(QBPOSCommon.ItemXndx))
        End If
        CommonHeadingsM.GetFldIfThere(QBPOSCommon.ItemXPriceAR(ItemXndx), CommonHeaderIIFM.fPRICE)   'order price and Cost may differ. which default??
        CommonHeadingsM.GetFldIfThere(QBPOSCommon.ItemXOrderCostAR(ItemXndx), CommonHeaderIIFM.fCOST)     'curr
        CommonHeadingsM.GetFldIfThere(QBPOSCommon.ItemXDesc1AR(ItemXndx), CommonHeaderIIFM.fDESC)
        CommonHeadingsM.GetFldIfThere(Value$, CommonHeaderIIFM.fISPASSEDTHRU, True)
        If Value$ = "Y" Then
            QBPOSCommon.ItemXsalesAndPurchaseAR(ItemXndx) = True
        End If
        CommonHeadingsM.GetFldIfThere(QBPOSCommon.ItemXVendorAR(ItemXndx), CommonHeaderIIFM.fPREFVEND)
30:
        ' UBound on an unallocated CustFld4ItemsAR raises an error. Resume Next turns that into a
        ' nonzero Ern, and the custom-field copy is skipped instead of jumping to E1.
        On Error Resume Next
        Err.Clear()
        idx = UBound(CustFld4ItemsAR)   'NEXT TWO LINES ARE ON ERROR HERE IF NO CUSTFLDS XLATE IF in FALSE
        Ern = Err.Number
        Erd = Err.Description
        On Error GoTo E1
        If Ern = 0 Then
            ' Only non-empty values of custom fields 1 to 15 are considered. Names are matched
            ' case-insensitively and the first match ends the inner loop.
            For idx = CommonHeaderIIFM.fCUSTFLD1 To CommonHeaderIIFM.fCUSTFLD15
                CommonHeadingsM.GetFldIfThere(Value$, idx)
                If Value$ = "" Then Continue For
                L = UCase(IIFCFNamesAR(idx - CommonHeaderIIFM.fCUSTFLD1))
                For J = 0 To UBound(CustFld4ItemsAR)
                    K = UCase(CustFld4ItemsAR(J))
                    If K = L Then
                        ItemXCustomFldValuesAR(J, QBPOSCommon.ItemXndx) = Value$
                        On Error Resume Next
                        QBPOSCommon.ItemXCustomFldNamesAR(J, QBPOSCommon.ItemXndx) = CustFld4ItemsAR(J)
                        Ern = Err.Number
                        Erd = Err.Description
                        On Error GoTo E1
                        If Ern <> 0 Then
                            QBPOSCommon.ItemXCustomFldNamesAR(J, QBPOSCommon.ItemXndx) = "**CustFld" & J 'Cust Field not setup
                        End If
                        Exit For    'we found the one we need
                    End If
                Next
            Next
        End If
        ' Advancing last means a record that fails part way leaves ItemXndx unchanged, and the
        ' next record reuses the slot.
        QBPOSCommon.ItemXndx += 1
        DoItemBuildIIF = True
10:     fnDebug($"Do Item Build IIF exit {DoItemBuildIIF} {pOutReason} Count={QBPOSCommon.ItemXndx}")
        Exit Function
' Same prompt flow as BuildListARsFromCache. Resume 10 logs and returns False, and pOutReason
' holds the message on the critical path.
E1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Item Build IIF Err=" & Ern & " " & Erd
        If Ern = 70 Then         'File is locked by another process
            Msg = "File is locked by another process. Click Yes AFTER the file is freed, no to terminate, Cancel to ignore cache" & vbNewLine & ItemsCacheFFn & vbNewLine & Msg
            DoErrorsNoReturn(Msg, $"WARNING{vbTab}{vbTab}{vbTab}{vbTab}{Msg}", "", MsgBoxStyle.YesNoCancel)
            If retB = MsgBoxResult.Cancel Then
                frmMain.lblMsg.Text = "Customers Cache disabled"
                fnDebug($"BLAFC, {frmMain.lblMsg.Text}", 5, False)
                Resume 10
            End If
        End If
        If MyTesting Then Stop : Resume
        pOutReason = Msg
        DoErrorsNoReturn(Msg, $"CRITICAL{vbTab}{vbTab}{vbTab}{Msg}", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo)
        Resume 10
    End Function
    ''' <summary>
    ''' Only runs while chkCacheCustomers is checked. Otherwise the CUST row is dropped and True is
    ''' returned. On error there is no Resume, so after the prompt the function returns False.
    ''' </summary>
    Private Function DoCustomerBuildIIF() As Boolean
        Dim UB As Short, Idx As Short, J%, K%, L%, Value$, Value2$, Idx2%
        Dim FullName$, ShortName$
        Dim FirstListID As String

        On Error GoTo E1
        If frmSettingsBase.chkCacheCustomers.Checked Then
            QBPOSCommon.CheckCustomerBounds(False, 500, 100, cCustPtr + 100)
            FullName$ = Flds(CommonHeaderIIFM.sNdxAR(CommonHeaderIIFM.fNAME))
            ShortName$ = FullName$
            ' As with items, "Parent:Child" keeps the full name and stores "Child" as the short
            ' name.
            sAR = Split(FullName$, ":")
            UB = UBound(sAR)
            If UB > 0 Then ShortName$ = sAR(UB)
            QBPOSCommon.CustomerFullNameAR(cCustPtr) = FullName$    'get the first full name with ':' qualifiers
            QBPOSCommon.CustomerNameAR(cCustPtr) = ShortName$
            CommonHeadingsM.GetFldIfThere(QBPOSCommon.CustomerListIDAR(cCustPtr), CommonHeaderIIFM.fListID)
            ' Advancing after the fields are stored keeps cCustPtr equal to the number of filled
            ' customer slots.
            cCustPtr += 1
        End If
        DoCustomerBuildIIF = True
        Exit Function

E1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Customer Build IIF Err=" & Ern & " " & Erd
        If MyTesting Then Stop : Resume
        DoErrorsNoReturn(Msg, $"CRITICAL{vbTab}{vbTab}{vbTab}{Msg}", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo)
    End Function
    ''' <summary>
    ''' Has the items writer open the items cache on the shared number, then calls the other
    ''' writers with pOpen and pClose False, so their rows all go into that one file. The function
    ''' assigns no result, so it returns False.
    ''' </summary>
    Function DoCacheWriteIIF() As Boolean
        DoItemsCacheWriteIIF(True, False)
        DoCustomersCacheWriteIIF(False, False)
        DoVendorsCacheWriteIIF(False, False)
        FileClose(QBCacheListFNo)
    End Function
    ''' <summary>
    ''' Writes the "!CUST" header only before the first row. With cCustPtr = 0 nothing is written;
    ''' with 2 customers the header and two CUST rows are written. pOpen and pClose let it run alone
    ''' or inside DoCacheWriteIIF.
    ''' </summary>
    Public Function DoCustomersCacheWriteIIF(Optional ByRef pOpen = False, Optional ByRef pClose = False) As Boolean
        Dim idx As Short
        Dim J As Short
        Dim K As Short
        Dim L As Short
        Dim M As Short
        Dim N As Short
        Dim O As Short

        On Error GoTo E1

        Dim Pth$ = ProdPath & "Cache\"
        CustomersCacheFFn = Pth$ & CustomersCacheFN$
        If frmSettingsBase.chkCacheCustomers.Checked Then
            If Not My.Computer.FileSystem.DirectoryExists(Pth$) Then MkDir(Pth$)
            If pOpen Then
                FileOpen(QBCacheListFNo, CustomersCacheFFn, OpenMode.Output)
            End If
            For idx = 0 To cCustPtr - 1
                If idx = 0 Then
                    PrintLine(QBCacheListFNo, "!CUST" & vbTab & "NAME" & vbTab & "LISTID")
                End If
                PrintLine(QBCacheListFNo, "CUST" & vbTab & CustomerFullNameAR(idx) & vbTab & CustomerListIDAR(idx))
            Next
            If pClose Then FileClose(QBCacheListFNo)
        End If
        DoCustomersCacheWriteIIF = True
        Exit Function

E1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Customer Write IIF Err=" & Ern & " " & Erd
        ' On error 70 with retB = 2 the function exits and returns False. Otherwise the critical
        ' prompt is shown and the function returns False as well.
        If Ern = 70 Then         'File is locked by another process
            Msg = "File is locked by another process. Click Yes AFTER the file is freed, no to terminate, Cancel to ignore cache" & vbNewLine & CustomersCacheFFn
            DoErrorsNoReturn(Msg, $"WARNING{vbTab}{vbTab}{vbTab}{vbTab}{Msg}", "", MsgBoxStyle.YesNoCancel)
            If retB = MsgBoxResult.Cancel Then
                frmMain.lblMsg.Text = "Customers Cache disabled"
                fnDebug($"BLAFC, {frmMain.lblMsg.Text}", 5, False)
                Exit Function
            End If
        End If
        If MyTesting Then Stop : Resume
        DoErrorsNoReturn(Msg, $"CRITICAL{vbTab}{vbTab}{vbTab}{Msg}", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo)
    End Function
    ''' <summary>
    ''' Touches the shared file number only when pOpen or pClose is set. From DoCacheWriteIIF both
    ''' are False, so the file opened there is left open for the caller to close.
    ''' </summary>
    Public Function DoVendorsCacheWriteIIF(Optional ByRef pOpen = False, Optional ByRef pClose = False) As Boolean
        Dim idx As Short, J As Short, K As Short, L As Short, M As Short, N As Short, O As Short

        On Error GoTo E1

        Dim Pth$ = ProdPath & "Cache\"
        VendorsCacheFFn = Pth$ & ItemsCacheFN$
        If Not My.Computer.FileSystem.DirectoryExists(Pth$) Then MkDir(Pth$)
        If pOpen Then
            FileOpen(QBCacheListFNo, ItemsCacheFFn, OpenMode.Output)
        End If
        Pth = ProdPath & "Cache\"
        CustomersCacheFFn = Pth & CustomersCacheFN
        If frmSettingsBase.chkCacheCustomers.Checked Then

        End If
        If pClose Then FileClose(QBCacheListFNo)
        DoVendorsCacheWriteIIF = True
        Exit Function

E1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Items Write IIF Err=" & Ern & " " & Erd
        If Ern = 70 Then         'File is locked by another process
            Msg = "File is locked by another process. Click Yes AFTER the file is freed, no to terminate, Cancel to ignore cache" & vbNewLine & ItemsCacheFFn
            DoErrorsNoReturn(Msg, $"WARNING{vbTab}{vbTab}{vbTab}{vbTab}{Msg}", "", MsgBoxStyle.YesNoCancel)
            If retB = MsgBoxResult.Cancel Then
                frmMain.lblMsg.Text = "Items Cache disabled"
                fnDebug($"BLAFC, {frmMain.lblMsg.Text}", 5, False)
                Exit Function
            End If
        End If
        If MyTesting Then Stop : Resume
        DoErrorsNoReturn(Msg, $"CRITICAL{vbTab}{vbTab}{vbTab}{Msg}", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo)
        DoVendorsCacheWriteIIF = False
    End Function
    ''' <summary>
    ''' Writes one header and one INVITEM row per slot 0 to ItemXndx-1, with columns NAME, LISTID,
    ''' INVTYPE, PRICE, COST and DESC. COST comes from ItemXOrderCostAR, and the type goes through
    ''' GetIIFInvTypeFromOrir. Nothing is written when chkCacheItems is unchecked or there are no
    ''' items.
    ''' </summary>
    Public Function DoItemsCacheWriteIIF(Optional ByRef pOpen = False, Optional ByRef pClose = False) As Boolean
        Dim idx As Short, J As Short, K As Short, L As Short, M As Short, N As Short, O As Short

        On Error GoTo E1

        Dim Pth$ = ProdPath & "Cache\"
        ItemsCacheFFn = Pth$ & QBPOSCommon.QBCompFile & ItemsCacheFN$
        If Not My.Computer.FileSystem.DirectoryExists(Pth$) Then MkDir(Pth$)
        If pOpen Then
            FileOpen(QBCacheListFNo, ItemsCacheFFn, OpenMode.Output)
        End If
        If frmSettingsBase.chkCacheItems.Checked Then
            For idx = 0 To ItemXndx - 1
                If idx = 0 Then
                    PrintLine(QBCacheListFNo, "!INVITEM" & vbTab & "NAME" & vbTab & "LISTID" & vbTab & "INVTYPE" & vbTab & "PRICE" & vbTab & "COST" & vbTab & "DESC")
                End If
                PrintLine(QBCacheListFNo, "INVITEM" & vbTab & ItemXFNAR(idx) & vbTab & ItemXListIDAR(idx) & vbTab & $"{GetIIFInvTypeFromOrir(ItemXTypeAR(idx))}" & vbTab & ItemXPriceAR(idx) & vbTab & ItemXOrderCostAR(idx) & vbTab & ItemXDesc1AR(idx))
            Next
        End If
        If pClose Then FileClose(QBCacheListFNo)
        DoItemsCacheWriteIIF = True
        Exit Function

E1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Items Write IIF Err=" & Ern & " " & Erd
        If Ern = 70 Then         'File is locked by another process
            Msg = "File is locked by another process. Click Yes AFTER the file is freed, no to terminate, Cancel to ignore cache" & vbNewLine & ItemsCacheFFn
            DoErrorsNoReturn(Msg, $"WARNING{vbTab}{vbTab}{vbTab}{vbTab}{Msg}", "", MsgBoxStyle.YesNoCancel)
            If retB = MsgBoxResult.Cancel Then
                frmMain.lblMsg.Text = "Items Cache disabled"
                fnDebug($"BLAFC, {frmMain.lblMsg.Text}", 5, False)
                Exit Function
            End If
        End If
        If MyTesting Then Stop : Resume
        DoErrorsNoReturn(Msg, $"CRITICAL{vbTab}{vbTab}{vbTab}{Msg}", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo)
    End Function
    ''' <summary>
    ''' Compares case-insensitively, so "serv" gives itService. An unknown or empty type leaves the
    ''' -9 default, and the result is typed Object.
    ''' </summary>
    Function GetOrirFromIIFInvType(ByRef pType) As Object
        On Error GoTo E1

        GetOrirFromIIFInvType = -9    'THIS IS THE DEFAULT CONDITION if NOT SPECIFIED
        Select Case UCase(pType)
            Case "INVENTORY"
                Return ENItemType.itInventory
            Case "PART"
                Return ENItemType.itNonInventory
            Case "SERV"
                Return ENItemType.itService
            Case "GRP"
                Return ENItemType.itGroup 'hmmmmmm
            Case "ASSEMBLY"
                Return ENItemType.itInventory   'the default
            Case "SPECIAL"
                Return ENItemType.itSpecialOrder 'hmmmmmm
            Case Else
        End Select
        Exit Function
E1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Customer Write IIF Err=" & Ern & " " & Erd
        If MyTesting Then Stop : Resume
        DoErrorsNoReturn(Msg, $"CRITICAL{vbTab}{vbTab}{vbTab}{Msg}", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo)
    End Function
    Function GetIIFInvTypeFromOrir$(ByRef pType)
        On Error GoTo E1

        Return ""

        ' Negative type codes, such as the -9 default from GetOrirFromIIFInvType, give an empty
        ' string.
        If pType < 0 Then Exit Function
        Select Case pType
            Case ENItemType.itInventory
                Return "INVENTORY"
            Case ENItemType.itNonInventory
                Return "PART"
            Case ENItemType.itService
                Return "SERV"
            Case ENItemType.itGroup
                Return "GRP"
            Case ENItemType.itAssembly
                Return "ASSEMBLY"
            Case ENItemType.itSpecialOrder
                Return "SPECIAL"
        End Select

        Return ""
' Shows the critical prompt and returns an empty string, so a caller building a cache row gets an
' empty INVTYPE column instead of an error.
E1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Customer Write IIF Err=" & Ern & " " & Erd
        If MyTesting Then Stop : Resume
        DoErrorsNoReturn(Msg, $"CRITICAL{vbTab}{vbTab}{vbTab}{Msg}", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo)
        Return ""
    End Function

End Module
