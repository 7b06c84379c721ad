Imports Interop
Imports System.Web.HttpUtility
Imports System.IO
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports Shopify.ShopifyAPI
Imports System.Data.SqlClient


Partial Public Class frmWebUpload
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs before an update pass and re-enables the form controls; it returns True unless an error
    ''' is raised, and the arguments other than pOutReason are not read.
    ''' </summary>
    Public Function DoPreUpdateStuff(
            ByVal pContCount As Integer,
            ByVal pItemChangedPtr As Integer,
            Optional ByRef pOutReason As String = "") As Object
        On Error GoTo ErrorHandler
Top:
        If CartProfile = "Magento" Then
        End If

        Dim myReasons As String
        Dim myF As Boolean = True

        myReasons = "Do Pre Update Stuff Exit " & myF & " " & pOutReason
        fnDebug(myReasons, 5, False, True, True, False, False, 100000, 10000000L)

        ' Controls are re-enabled before returning so the user can act again after the pre-update
        ' step.
        SetCtls(True)
        DoPreUpdateStuff = myF
        Exit Function

ErrorHandler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Pre Update Stuff err=" & Ern & " " & Erd & " " & WhereAT
        If MyTesting = True Then
            Stop
            If Ern = 70 Then
                retB = MsgBox("The file below is locked by another process. Please release the file then hit YES, no to terminate" & vbNewLine & TheFFN,
                              MsgBoxStyle.YesNoCancel)
                If retB = MsgBoxResult.Cancel Then
                    lblMsg.Text = "Canceled"
                End If
                If retB = MsgBoxResult.No Then
                    CloseEnd()
                End If
                Resume
            End If
            Resume
            If Ern = 438 Or Ern = -2147220725 Then Resume Next
            Resume
        Else
            ' Outside testing, error 438 and COM error -2147220725 are skipped by resuming at the
            ' next statement; any other error goes to the dialog below, and the function result
            ' stays unassigned.
            If Ern = 438 Or Ern = -2147220725 Then Resume Next
        End If
        pOutReason = Msg
        DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ",
                                   MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        ' retB is read here after the shared error dialog, so Cancel shows its own status text.
        If retB = MsgBoxResult.Cancel Then
            lblMsg.Text = "Canceled (UpCUF00313)"
        End If

    End Function
    ''' <summary>
    ''' Works out the quantities for one changed item, either through the suffix-customization
    ''' routine or through the standard store-quantity path, and returns 0 on success, -2 when the
    ''' item should be skipped, or -9999 on the other early exits.
    ''' </summary>
    Private Function DoUploadQty(ByRef pItemChangedPtr As Integer,
                     ByRef ItemSuffixedNdxAR() As Integer,
                     ByRef ItemSuffixedNdx As Integer,
                     ByRef TheItemName As String, ByRef QtyOHDbl As Double,
                     ByRef QTYOPendingDBL As Double,
                     ByRef QtyAvailDbl As Double,
                     ByRef QtyOnPODbl As Double, ByRef QtyOnSODbl As Double,
                     ByRef QtyAvailStr As String, ByRef QtyOHStr As String,
                     ByRef QtyToUpdateStr As String,
                     ByRef MyDoUpdate As Boolean, ByRef MyMsg As String, ByRef pPOSStoreNo As Integer,
                     Optional ByRef pOutReason As String = "") As Object
        On Error GoTo ErrorHandler
        ' -9999 stays as the result on every exit that does not pass through DidCust222 or
        ' ErrorHandler1.
        Dim iNdx As Integer = -9999
Top:
        ' retB is cleared so the retB = 2 checks below see only what this call's helpers set.
        retB = 0
        pOutReason = ""
        Dim myReasons As String
        myReasons = "Do Upload Qty Entry Item=" & TheItemName & " oh=" & QtyOHDbl & " Avail=" & QtyAvailDbl
        fnDebug(myReasons, 5, False, True, True, False, False, 100000, 10000000L)

        WhereAT = "DUQ, Entry "
        MyDoUpdate = True

#Region "item customized"
Customized222:
        Dim nItemKey As String = ""
        Dim ItemSuffix As String = ""
        Dim QtyAvR As qbposfc4.IItemInventoryRet = Nothing
        Dim qi As Integer = 0
        Dim ItemCustomOption2 As String = ""
        Dim SuffixNdx As Integer
        Dim sAR51() As String
        WhereAT = "DUQ, Cust Test 11 "
        ' With no suffix text boxes configured, the reason is noted and control falls through to
        ' the standard quantity path at gCOM.
        If FormSettings.txtItemCustomizationSuffixes Is Nothing OrElse FormSettings.txtItemCustomizationSuffixes.Count < 1 Then
            pOutReason = "No txt Customization Suffixes "
        Else
            ' A "~" in the option-1 setting stands for a space, so a setting of "~-~" becomes the
            ' separator " - ".
            ItemCustomizationSplitValue = Replace(FormSettings.txtItemCustomizationOpt1.Text, "~", " ")
RetryCust:
            If FormSettings.txtItemCustomizationSuffixes IsNot Nothing AndAlso FormSettings.txtItemCustomizationSuffixes.Count >= 1 Then
                ReDim ItemCustomizationItemSuffixesAR(FormSettings.txtItemCustomizationSuffixes.Count - 1)
                For Each TXT In FormSettings.txtItemCustomizationSuffixes
                    If TXT.Text = "" Then
                    Else
                        ItemCustomizationItemSuffixesAR(SuffixNdx) = TXT.Text.ToUpper
                        SuffixNdx += 1
                    End If
                Next
            End If
            ItemCustomOption2 = ""
            ' The item's first description is split on that separator and the last piece is kept;
            ' for example "Shirt - Red" with " - " gives ItemCustomOption2 = "Red", and a
            ' description without the separator leaves it blank.
            sAR3 = Split(ItemChangedDesc1AR(pItemChangedPtr), ItemCustomizationSplitValue)
            If sAR3.Length > 1 Then
                ItemCustomOption2 = sAR3(sAR3.Length - 1)
            End If
            ' A blank separator or an empty suffix array also falls back to the standard path.
            If Trim(ItemCustomizationSplitValue) = "" OrElse ItemCustomizationItemSuffixesAR Is Nothing OrElse ItemCustomizationItemSuffixesAR.Length = 0 Then
                pOutReason = "No Split or suffixes "
            Else
                WhereAT = "DUQ, Cust Test22 "
                ' The suffix routine is used only when the name-customization mode is the
                ' location-suffix setting; any other mode falls through to gCOM.
                If FormSettings.cboItemNameCustomization.Text = ItemCustomizationLocationSuffixCon AndAlso
                        FormSettings.txtItemCustomizationSuffixes IsNot Nothing AndAlso
                        ItemCustomizationItemSuffixesAR IsNot Nothing Then
                    Dim DumVar99 As Integer = DoUploadQtySpecialSuffixes(pItemChangedPtr, nItemKey, ItemSuffixedNdxAR, sAR51, ItemSuffixedNdx,
                                    ItemSuffix, QtyAvR, qi,
                                    QtyOHDbl, QtyAvailStr, QtyAvailDbl,
                                    QtyOnSODbl, QtyOnPODbl, QTYOPendingDBL, QtyToUpdateStr,
                                    QtyOHStr, MyMsg, pOutReason)
                    ' The suffix routine returns -2 to skip the item, another non-zero value for
                    ' an early exit with -9999, and 0 when its quantities are final, which
                    ' bypasses the standard path.
                    If DumVar99 = -2 Then GoTo ErrorHandler1
                    If DumVar99 <> 0 Then GoTo ErrorHandler2
                    GoTo DidCust222
                End If
            End If
        End If

DoCust:   ' retrieves quantities based on item suffix
#End Region

gCOM:
        WhereAT = "DUQ, DoUpload Qtys Add 2222"
        ' When the store-quantity lookup fails and retB is not 2, processing still continues into
        ' DoUploadQtysAdd.
        If Not MSGetStoresQuantities(ItemInventoryRet, pOutReason) Then
            If retB = 2 Then GoTo ExitSub
        End If
        ' A False from DoUploadQtysAdd skips the item (-2) unless retB is 2, which leaves the
        ' result at -9999.
        If Not DoUploadQtysAdd(QtyOHDbl, QTYOPendingDBL, QtyOnPODbl, QtyOnSODbl, QtyAvailDbl, QtyOHStr, QtyToUpdateStr, QtyAvailStr, MyMsg, pItemChangedPtr, pPOSStoreNo, pOutReason) Then
            If retB = 2 Then GoTo ErrorHandler2
            GoTo ErrorHandler1
        End If

        GoTo DidCust222
DidCust222:
        iNdx = 0
        GoTo ExitSub

ErrorHandler1:
        iNdx = -2
        GoTo ExitSub

ErrorHandler2:
        GoTo ExitSub

ExitSub:
        ' The suffix index array is passed by reference, so the caller's copy is cleared on every
        ' exit.
        ItemSuffixedNdxAR = Nothing
        myReasons = "Do Upload Qty Exit " & iNdx & " " & pOutReason & TheItemName & "/" & nItemKey & " oh=" & QtyOHDbl & " Avail=" & QtyAvailDbl
        fnDebug(myReasons, 5, False, True, True, False, False, 100000, 10000000L)

        DoUploadQty = iNdx
        Exit Function

ErrorHandler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Upload Qty Err=" & Ern & " " & Erd & " " & WhereAT & vbNewLine & "doing " & TheItemName
        If MyTesting = True Then
            Stop
            If Ern = 70 Then
                retB = MsgBox("The file below is locked by another process. Please release the file then hit YES, no to terminate" & vbNewLine & TheFFN,
                              MsgBoxStyle.YesNoCancel)
                If retB = MsgBoxResult.Cancel Then
                    lblMsg.Text = "Canceled"
                End If
                If retB = MsgBoxResult.No Then
                    CloseEnd()
                End If
                Resume
            End If
            Resume
            If Ern = 438 Or Ern = -2147220725 Then Resume Next
            Resume
        Else
            If Ern = 70 Then
                retB = MsgBox("The file below is locked by another process. Please release the file then hit YES, no to terminate" & vbNewLine & TheFFN,
                              MsgBoxStyle.YesNoCancel)
                If retB = MsgBoxResult.Cancel Then
                    lblMsg.Text = "Canceled"
                End If
                If retB = MsgBoxResult.No Then
                    CloseEnd()
                End If
                Resume
            End If
            ' Outside testing, a file-lock (error 70) prompt retries the failing statement, and
            ' errors 438 and -2147220725 resume at the next statement; others go to the shared
            ' dialog.
            If Ern = 438 Or Ern = -2147220725 Then Resume Next
        End If
        pOutReason = Msg
        DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ",
                                   MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        If retB = MsgBoxResult.Cancel Then
            lblMsg.Text = "Canceled (UpCUF00313)"
        End If
        DoUploadQty = -9999

    End Function
    ''' <summary>
    ''' Adds the changed item's quantities to the passed totals, optionally replaces them with one
    ''' QBPOS site's figures, applies the PO, negative and override rules, and leaves the upload
    ''' figure in QtyToUpdateStr; it returns True only when control reaches DidDUQtysAdd.
    ''' </summary>
    Public Function DoUploadQtysAdd(ByRef QtyOHDbl As Double, ByRef QtyOPendingDbl As Double, ByRef QtyOnPODbl As Double, ByRef QtyOnSODbl As Double, ByRef QtyAvailDbl As Double, ByRef QtyOHStr As String, ByRef QtyToUpdateStr As String, ByRef QtyAvailStr As String, ByRef myMsg As String, ByRef pItemChangedPtr As Integer, ByVal pPOSStoreNo As Integer, Optional ByRef pOutReason As String = "") As Boolean
        On Error GoTo Err_Renamed
        Dim theStoreNum As Integer
        Dim myStoreOHQty As Double
        Dim myStoreOnSOQty As Double
        Dim myStoreOnPendingOrderQty As Double
        Dim myStoreOnPOQty As Double
        Dim TotalQtyToUpdate As Decimal
Top:
        retB = 0
        pOutReason = ""
        Dim pStoreName As String

        WhereAT = "DoUpAddQT"

        ' The current store's name is compared later with each site row's web store, so only the
        ' row mapped to this store is used.
        pStoreName = FormMain.cboStoreCurrent.Items(ThisStoreNdx)

        ' The values are added to what the caller passed in, so totals built before this call are
        ' kept.
        QtyOHDbl = QtyOHDbl + ItemChangedQtyOnHandAR(pItemChangedPtr)
        QtyOPendingDbl = QtyOPendingDbl + ItemChangedQtyOnPendingOrderAR(pItemChangedPtr)
        QtyOnPODbl = QtyOnPODbl + ItemChangedQtyOnPOAR(pItemChangedPtr)
        QtyOnSODbl = QtyOnSODbl + ItemChangedQtyOnSOAR(pItemChangedPtr)
        ' Available is on-hand minus sales-order minus pending-order quantity; for example 10 on
        ' hand, 3 on sales orders and 2 pending gives 5.
        QtyAvailDbl = QtyOHDbl - QtyOnSODbl - QtyOPendingDbl

        UsePriceStr = ItemChangedPriceStrAR(pItemChangedPtr)
        V = ItemInventoryRet
        TheSize = ItemChangedSizeAR(pItemChangedPtr)
        TheAttribute = ItemChangedAttrbAR(pItemChangedPtr)
        Dim jj As Integer

        'added 051220
        Dim DumMyDoLoop As Integer = FormQBPOSStoresToSites.grpPOSSStore.Count - 1
        Dim ssII As Integer
        ' Site mode needs the site mapping switched on, thisPV of 8 or more and a multi-store
        ' company, and it is further limited below to the ChannelAdvisors cart profile.
        Dim iSitesCriteriaOK As Boolean = FormQBPOSStoresToSites.chkPOSStoresToSiteActive.Checked AndAlso thisPV >= 8 AndAlso IsQBPOSMultiStore
        Dim ssStoreNm As String
        Dim ssWebStoreNo As String
        Dim ssItemSiteCode As String
        Dim ddd As Integer

        If CartProfile <> "ChannelAdvisors" Then
            iSitesCriteriaOK = False
        End If
        If pPOSStoreNo < 1 Then pPOSStoreNo = 1
        ' In site mode the loop runs once for row pPOSStoreNo - 1, so store number 3 reads row 2
        ' and a store number below 1 reads row 0; otherwise it runs once for row 0 without reading
        ' any site row.
        If iSitesCriteriaOK Then
            DumMyDoLoop = pPOSStoreNo - 1
            ssII = DumMyDoLoop
        Else
            ssII = 0
            DumMyDoLoop = 0
        End If
        theDistributionCenter = ""
        fnDebug("Do Upload Qtys Add b4 store loop start=" & ssII & " max=" & DumMyDoLoop & " pItemChangedPtr=" & pItemChangedPtr & " IsDoingMSSites=" & iSitesCriteriaOK,
                5, False, True, True, False, False, 100000, 10000000L)
        For ddd = ssII To DumMyDoLoop
            If iSitesCriteriaOK Then     ' sites only
                ssStoreNm = FormQBPOSStoresToSites.grpPOSSStore(ddd).Text
                ssWebStoreNo = FormQBPOSStoresToSites.cboStore(ddd).Text
                ssItemSiteCode = FormQBPOSStoresToSites.cboItemSite(ddd).Text
                theDistributionCenter = FormQBPOSStoresToSites.cboItemSite(ddd).Text
                Dim XXLocStoreNum As String = ""
                Dim XXLocItemSiteCode As String = ""
                fnDebug("Do Upload Qtys Add POS store looping QBPOS STore#=" & ddd & " start=" & ssII & " max=" & DumMyDoLoop & " POSStoreName=" & ssStoreNm & "/" & ssWebStoreNo & "/" & ssItemSiteCode & " DC=" & theDistributionCenter,
                        5, False, True, True, False, False, 100000, 10000000L)
                ' A row is used only when its caption is no longer the designer default
                ' "GroupBox1" and both its web store and item site are set, with the web store
                ' matching the current store.
                If ssStoreNm <> "GroupBox1" AndAlso ssWebStoreNo <> "" AndAlso ssWebStoreNo = pStoreName AndAlso ssItemSiteCode <> "" Then

                    Dim temp222 As String = ssStoreNm
                    jj = ssStoreNm.IndexOf(")")
                    If jj >= 0 Then
                        ' The caption is parsed as "(number) store - site"; for "(3) Main - WH1"
                        ' jj is 2, giving store number "3", store text "Main" and site code "WH1".
                        Dim theStoreNumString = Trim(Mid(ssStoreNm, 2, jj - 1))
                        theStoreNum = theStoreNumString
                        Dim j2 As Integer = ssStoreNm.IndexOf(" - ")
                        XXLocStoreNum = Trim(Mid(ssStoreNm, jj + 2, j2 - jj))
                        XXLocItemSiteCode = Trim(Mid(ssStoreNm, j2 + 4))
                    End If
                    ' Either way, a failed site lookup leaves the function at ErrorHandler2,
                    ' returning False.
                    If Not MSGetSitesAndQtyForItem(theStoreNum, XXLocItemSiteCode, XXLocStoreNum, ItemInventoryRet, myStoreOHQty, myStoreOnPOQty, myStoreOnSOQty, myStoreOnPendingOrderQty, -4, "", pOutReason) Then
                        If retB = 2 Then    ' should never happen. sites data from QBPOS & the displayed grid sites set on that site form=error
                            GoTo ErrorHandler2
                        End If
                        GoTo ErrorHandler2
                    End If
                    jj = jj
                    ' Site figures replace the accumulated totals instead of adding to them.
                    QtyOHDbl = myStoreOHQty
                    QtyOPendingDbl = myStoreOnPendingOrderQty
                    QtyOnPODbl = myStoreOnPOQty
                    QtyOnSODbl = myStoreOnSOQty
                    QtyAvailDbl = QtyOHDbl - QtyOnSODbl - QtyOPendingDbl
                Else
                    ' Marking the row as not a site row only changes the exit log, because the For
                    ' loop's end value was fixed when the loop began.
                    iSitesCriteriaOK = False
                    DumMyDoLoop = 0
                End If   ' is data set on Site form
            End If   ' sites only

            If chkAvaiPlusPOs.Checked Then QtyAvailDbl += QtyOnPODbl

            If IsNumeric(cboQtyIfNotPositive(ThisStoreNdx).Text) Then  ' t override anyNValue when qty not positive
                jj = jj
            ElseIf chkInventoryQtyNegIs0.Checked Then
                ' This floor applies before the upload figure is picked, so both on-hand and
                ' available can end at 0.
                If QtyOHDbl < 0 Then QtyOHDbl = 0
                If QtyAvailDbl < 0 Then QtyAvailDbl = 0
            End If


            If thisPV >= 8 AndAlso IsQBPOSMultiStore AndAlso CompanyRet.StoreList IsNot Nothing AndAlso CompanyRet.StoreList.Count > 1 Then
                jj = jj
            End If

            ' The doubles are turned into strings by implicit conversion, and these strings are
            ' what the caller receives.
            QtyOHStr = QtyOHDbl
            QtyAvailStr = QtyAvailDbl
            QtyToUpdateStr = QtyOHStr

            If optInventoryIsQtyAval.Checked = True Then
                QtyToUpdateStr = QtyAvailStr
            ElseIf optInventoryIsQtyOnHand.Checked = True Then
                QtyToUpdateStr = QtyOHStr
            End If
            ' The message records the excluded quantity and the figure before this step, for the
            ' debug log.
            myMsg = " Reducing by Excluded Qty=" & ItemChangedExclQtyDblAR(pItemChangedPtr) & " was " & QtyToUpdateStr
            Dim MyQtyToUpdateDbl As Double = 0
            If ItemChangedExclQtyDblAR(pItemChangedPtr) > 0 OrElse
                    Not FormSettingsBase.chkUploadDontAllowNeg.Checked Then
                If ItemChangedExclQtyDblAR(pItemChangedPtr) > 0 Then
                    MyQtyToUpdateDbl = QtyToUpdateStr
                    jj = jj
                ElseIf ItemChangedExclQtyDblAR(pItemChangedPtr) <= 0 Then
                    MyQtyToUpdateDbl = QtyToUpdateStr
                End If
            Else
                If ItemChangedExclQtyDblAR(pItemChangedPtr) <= 0 Then
                    MyQtyToUpdateDbl = QtyToUpdateStr
                Else
                    jj = jj
                End If
            End If
            myMsg = myMsg & " MyQtyToUpdateDbl=" & MyQtyToUpdateDbl
            fnDebug("Do Upload Qtys Add " & myMsg, 5, False, True, True, False, False, 100000, 10000000L)
            QtyToUpdateStr = MyQtyToUpdateDbl

            'MultiStore Tab added here 122118
            If StoreCriteriaStr <> "" AndAlso cboInventoryCriteriaFld(ThisStoreNdx).Text <> "" Then

                ' A lookup failure returns False through ErrorHandler1, so the item is skipped.
                If Not IsItemFlaggedForWebUpdateByEComm(pItemChangedPtr, QtyToUpdateStr, "~~~~", -3, pOutReason) Then
                    GoTo ErrorHandler1  ' it should always find the item
                End If
                ' Val gives 0 for text that does not start with a number, and that sends the item
                ' through the not-positive handling below.
                MyQtyToUpdateDbl = Val(QtyToUpdateStr)
            End If

            ' Zero also counts as not positive; for example -3 with override text "5" becomes 5,
            ' with "--none--" becomes 0, and with blank text becomes 0 only when
            ' chkInventoryQtyNegIs0 is checked, otherwise staying -3.
            If MyQtyToUpdateDbl <= 0 Then  'always make sure qtys are not negative
                myMsg = myMsg & " < 0 qty=" & MyQtyToUpdateDbl
                If cboQtyIfNotPositive(ThisStoreNdx).Text <> "" AndAlso
                        Not cboQtyIfNotPositive(ThisStoreNdx).Text.StartsWith("--") AndAlso
                        IsNumeric(cboQtyIfNotPositive(ThisStoreNdx).Text) Then  ' qty =non zero so override
                    MyQtyToUpdateDbl = Val(cboQtyIfNotPositive(ThisStoreNdx).Text)
                    myMsg = myMsg & " changing to override=" & cboQtyIfNotPositive(ThisStoreNdx).Text

                ElseIf cboQtyIfNotPositive(ThisStoreNdx).Text <> "" AndAlso
                        cboQtyIfNotPositive(ThisStoreNdx).Text.ToUpper <> "ZERO" Then '  no qty
                    myMsg = myMsg & " changing to ZERO "
                    MyQtyToUpdateDbl = 0

                ElseIf chkInventoryQtyNegIs0.Checked AndAlso
                        MyQtyToUpdateDbl < 0 Then  ' then neg to 0
                    MyQtyToUpdateDbl = 0
                End If
            End If

            QtyToUpdateStr = MyQtyToUpdateDbl
            TotalQtyToUpdate += MyQtyToUpdateDbl
        Next

        ' The shared item name is refreshed from the changed-item arrays so the exit log and later
        ' steps refer to this item.
        TheItemName = ItemChangedNameAR(pItemChangedPtr)
        Item = TheItemName

DidDUQtysAdd:
        ' Success falls through both handler labels into the shared exit log; the jumps to those
        ' labels skip this line, so the result stays False.
        DoUploadQtysAdd = True

ErrorHandler1:      'skip this item

ErrorHandler2:
        fnDebug("Do Upload Qtys Add Exit " & DoUploadQtysAdd & " " & pOutReason & " QtyToUpdateStr=" & QtyToUpdateStr & " oh=" & QtyOHDbl & "/" & QtyOHStr & " Avail=" & QtyAvailDbl & "/" & QtyAvailStr & " IsDoingMSSites" & iSitesCriteriaOK,
                5, False, True, True, False, False, 100000, 10000000L)
        ' Controls are re-enabled on every exit path, including after the error dialog.
        SetCtls(True)
        Exit Function
Err_Renamed:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Upload Qtys Add Err=" & Ern & " " & Erd & " " & WhereAT & vbNewLine & "doing " & TheItemName
        If MyTesting = True Then
            Stop
            If Ern = 70 Then
                retB = MsgBox("The file below is locked by another process. Please release the file then hit YES, no to terminate" & vbNewLine & TheFFN,
                              MsgBoxStyle.YesNoCancel)
                If retB = MsgBoxResult.Cancel Then
                    lblMsg.Text = "Canceled"
                End If
                If retB = MsgBoxResult.No Then
                    CloseEnd()
                End If
                Resume
            End If
            Resume
            If Ern = 438 Or Ern = -2147220725 Then Resume Next
            Resume
        Else
            If Ern = 70 Then
                retB = MsgBox("The file below is locked by another process. Please release the file then hit YES, no to terminate" & vbNewLine & TheFFN,
                              MsgBoxStyle.YesNoCancel)
                If retB = MsgBoxResult.Cancel Then
                    lblMsg.Text = "Canceled"
                End If
                If retB = MsgBoxResult.No Then
                    CloseEnd()
                End If
                Resume
            End If
            ' Errors 438 and -2147220725 are skipped silently outside testing; other errors show
            ' the dialog.
            If Ern = 438 Or Ern = -2147220725 Then Resume Next
        End If
        pOutReason = Msg
        DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ",
                                   MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        If retB = MsgBoxResult.Cancel Then
            lblMsg.Text = "Canceled (UpCUF00313)"
        End If
        ' After the dialog, control resumes at the exit log, so the function returns False and
        ' still re-enables the controls.
        Resume ErrorHandler2
    End Function

End Class
