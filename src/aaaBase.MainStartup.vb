Imports Interop.qbposfc4
Imports Microsoft.VisualBasic.Compatibility
Partial Module aaaBase
    ''' <summary>
    ''' Declared with upper bound 20, so each of these arrays holds 21 entries (indices 0 to 20)
    ''' until something resizes it.
    ''' </summary>
    Public LineDiscountAmtStrAR(20) As String, LineDiscountCodeAR(20) As String
    Public sDiscountAmtAR(20) As String, sDiscountCodeAR(20) As String
    ''' <summary>
    ''' Built once when the module loads, from the assembly version plus a space and whatever BETA
    ''' holds at that moment. Main later splits this string on "." to build AppVerFormat4.
    ''' </summary>
    Public AppVer As String = My.Application.Info.Version.ToString & " " & BETA
    Public AppVerFormat4 As String = ""
    Public AppVerNewAvail As String = ""
    Public ItemOverageListID As String = "", ItemShortageListID As String = ""
    Public ItemOverageDesc As String = "", ItemShortageDesc As String = ""
    Public theDistributionCenter As String = ""
    Public DoingCALink As Boolean = False
    Public QtyStr As String = "", QtyDbl As Double = 0
    Public FirstTimePerStoreSyncBol As Boolean = True
    Public AuthFFn As String = "", MaxNoOfStores As Short = 8

    Public CartFileNamesAR(10) As String
    Public UpLoadSelectPtr As Short = -3
    Public UpLoadUpdatePtr As Short = -3
    Public UploadSelectCnt As Short = -3
    Public UploadUpdateCnt As Short = -3
    Public CacheTransRptLoadedBol As Boolean = False
    Public TotalTransTenderAmt As Double = 0#
    ''' <summary>
    ''' Computed once when the module loads, from the offset in effect at that moment.
    ''' </summary>
    Public TimeDiffGMTInMins As Integer = TimeZone.CurrentTimeZone.GetUtcOffset(Now).TotalMinutes
    ''' <summary>
    ''' Whole hours are scaled by 100 and the leftover minutes added, so the hours land before the literal colon. For example, an
    ''' offset of +120 minutes gives 200 and then "2:00", and Main prefixes "+" to that result.
    ''' </summary>
    Public TimeZoneSuffix As String = Format(((TimeDiffGMTInMins \ 60) * 100 + (TimeDiffGMTInMins Mod 60)), "0:00")
    Public NewNumStr As String = "", NewNumLng As Integer = 0
    Public sCost As String = ""
    Public UseCustomerTerms As String = ""
    Public ItemDiscountRet As IItemInventoryRet = Nothing, ItemLineDiscountRet As IItemInventoryRet = Nothing
    Public DBNameDocNumWithPrefix As String = "", DBNameOrderNoWithPrefix As String = ""
    Public DBNameOrderTableAlias As String = "", DBNameQBImportedFlag As String = ""
    Public DBNameOrderNo As String = "", DBNameOrderID As String = "", DBNameOrderDate As String = ""
    Public DBNameOrderIDNm As String = "", DBTabNameOrders As String = "", DBTabNameOrderDate As String = ""
    ''' <summary>
    ''' Replaces the literal token %dbprefix% in the file-error script. No other substitution is
    ''' applied to that script.
    ''' </summary>
    Public DBNameDocNum As String = "", DBNameOrderDateWithPrefix As String = "", DBNamePrefix As String = ""
    Public DBNameDateWithConvt As String = ""
    Public DBNameOrderIDWithPrefix As String = ""
    Public MaxCarts As Short = 0, MaxStores As Short = 5, MaxCompanies As Short = 0
    Public DiscountUseItemAmtStrAR(20) As String, ThisTxnID As String = ""
    Public ThisCustomerTaxCategory As String = ""
    Public WriteOffListID As String = "", PaymentListID As String = "", ShipMethodMaxLen As Short = 50
    Public ClientMarketPlaceOrderId As String = ""
    Public ThisQBPOSStoreNo As String = "", ThisInterfaceNdx As Short = -33, ThisStoreName As String = ""
    Public UseSalesReceiptType As ENSalesReceiptType = CType(0, ENSalesReceiptType)
    Public UseTenderType As ENTenderType = CType(3, ENTenderType)
    Public TabGenEn As Short = 0, TabAccntEN As Short = 1, TabAddtlEn As Short = 2, TabAdvEn As Short = 3, TabWebEn As Short = 4
    Public TabWebOrigEn As Short = TabWebEn, TabWeb2OrigEn As Short = TabWebOrigEn + 1, TabWeb3OrigEn As Short = TabWeb2OrigEn + 1, TabWeb4OrigEn As Short = TabWeb3OrigEn + 1
    Public TabWeb5OrigEn As Short = TabWeb4OrigEn + 1, TabWebLastOrigEn As Short = TabWeb5OrigEn
    Public TabWeb2En As Short = 5, TabWeb3En As Short = 6, TabWeb4En As Short = 7, TabWeb5En As Short = 8
    Public TabWeb6En As Short = 9, TabWebLastEn As Short = TabWebEn + 19
    Public TabMaxEn As Short = 25
    Public TheSQLString As String = "", SQLString As String = ""
    Public TheSQLSelectOrdersAR() As String = Nothing
    Public FormatAmt As String = "0.00", FormatPrice As String = "0.00", FormatQty As String = "#0.0#"
    ''' <summary>
    ''' Set at the end of MakeCustNm from the final first and last names, after any shipping
    ''' fallback.
    ''' </summary>
    Public useCustFirstNm As String = "", useCustLastNm As String = ""
    Public lstOptCartDefAmzGetFBAWithOrdersEn As Short = 0
    Public ItemCustomizationItemSuffixesAR() As String = Nothing, ItemCustomizationSplitValue As String = ""
    Public ItemCustomizationLocationSuffixCon As String = "Location Suffix"
    Public RemoveAR(10) As String

    Public dOrigTotalTax As Double = 0.00
    Public dTotalTaxSetIn4Line As Double = 0.00
    Public CartBase As String = ""

    Public dTotalDiscount As Double = 0.00

    Public ItemSyncSKUsNdx As Short = 0
    Public StoreCreditDbl As Double = 0.00
    ''' <summary>
    ''' Always returns False. Its only work is writing an entry line and an exit line to the debug
    ''' log, and it never reads or changes its arguments.
    ''' </summary>
    Public Function DummyFunction(ByRef pIn As Object, ByRef pOut As Object) As Boolean
        Dim Retval As Object = False
        DummyFunction = Retval
        fnDebug("Dummy Function Entered ", 5, False, True, True, False, False, 100000, 10000000)
        fnDebug("Dummy Function Exit ", 5, False, True, True, False, False, 100000, 10000000)
        DummyFunction = Retval
        Exit Function
' Error target that keeps the error number and text. In test mode it breaks into the debugger, and
' Resume retries the failing statement; otherwise the message goes to CloseWmsg.
crash:
        Ern = Err.Number
        Erd = Err.Description
        Msg = " Err=" & Ern & " " & Erd
        If MyTesting Then
            Debugger.Break()
            Resume
        End If
        ErrorLogHandling.CloseWmsg(Msg)
    End Function
    Public Sub Main()
        Dim SitesUB As Short = 0, CustomersUB As Short = 0, CTR As Short = 0, ctr2 As Short = 0, ctr3 As Short = 0
        ' Negative offsets already carry a minus sign from formatting, so only positive offsets
        ' need an explicit "+". A zero offset gets no sign.
        If TimeDiffGMTInMins > 0 Then
            TimeZoneSuffix = "+" & TimeZoneSuffix
        End If
        ReDim ErrorLogHandling.ErrLogFlds(16)
        ReDim StoreUserVerifiedAR(5)
        sAR = Split(AppVer, ".") : sarCnt = UBound(sAR)
        Dim ThisTempVer As String = ""
        For ctr = 0 To sarCnt
            ThisTempVer = ThisTempVer & Format(Val(sAR(ctr)), "0000") & "."
        Next
        If Right(ThisTempVer, 1) = "." Then ThisTempVer = Left(ThisTempVer, Len(ThisTempVer) - 1)
        AppVerFormat4 = ThisTempVer
        ' A non-zero minor revision marks the build as beta. AppVer was already built at load, so
        ' only strings built after this point, such as ThisVer, pick up the new BETA value.
        If My.Application.Info.Version.MinorRevision <> 0 Then
            BETA = "Beta"
        End If
        ReDim FileToImportPerStoreAR(20)
        ' Formats a fixed sample time first with lowercase hh (12-hour, giving "02") and then with
        ' uppercase HH (24-hour, giving "14"). The results only land in TmpStr, which is
        ' reassigned later.
        Dim thisFormat As String = "yyyy/mm/dd hh:mm", testdt As Date = "2011-01-02 14:20:31"
        Dim TmpStr As String = Format$(testdt, thisFormat)
        ctr = ctr
        thisFormat = "yyyy/mm/dd HH:mm" : testdt = "2011-01-02 14:20:31" : TmpStr = Format$(testdt, thisFormat)
        ctr = ctr
        ReDim CAdtpTargetFrom(5)
        SysFileObj = CreateObject("Scripting.FileSystemObject")
        CTR = 9
        ' The array is sized to ten slots and filled with three characters. ctr is then stepped
        ' back so that ReDim Preserve trims it to upper bound 2, keeping exactly the filled
        ' entries.
        ReDim DBReplaceCharsAR(CTR)
        ctr = 0 : DBReplaceCharsAR(ctr) = Chr(239) : ctr += 1 : DBReplaceCharsAR(ctr) = Chr(191) : ctr += 1 : DBReplaceCharsAR(ctr) = Chr(187) : ctr += 1
        ctr -= 1 : ReDim Preserve DBReplaceCharsAR(ctr)
        If cAppName = "" Then cAppName = "VelmeLor"
        CTR = 30
        ' Sized to 31 slots, and one collection is cleared per open form. All three arrays are
        ' then trimmed to an upper bound equal to the number of open forms, so with no form open
        ' they keep a single slot.
        ReDim CtlCollectionAR(CTR), FormsAR(CTR), FormsNdxAR(CTR)
        ctr = 0
        For Each FRM In My.Application.OpenForms
            CollectionClear(CtlCollectionAR(ctr))
            ctr += 1
        Next
        ReDim Preserve CtlCollectionAR(ctr), FormsAR(ctr), FormsNdxAR(ctr)
        ' Only keys 0 to 3, 8 and 9 are switched on. Indices 4 to 7 and 10 to 12 keep the default
        ' False.
        ReDim CustomerKeysBolAR(12)
        CustomerKeysBolAR(0) = True
        CustomerKeysBolAR(1) = True
        CustomerKeysBolAR(2) = True
        CustomerKeysBolAR(3) = True
        CustomerKeysBolAR(8) = True
        CustomerKeysBolAR(9) = True

        ' ThisVerNo joins the padded parts with no separator, so version 1.2.3.x yields
        ' "000100020003" followed by the formatted last part.
        ThisVer = My.Application.Info.Version.ToString & " " & BETA
        sAR = Split(ThisVer, ".")
        ctr2 = UBound(sAR)
        TmpStr = ""
        If ctr2 > -1 Then
            For ctr = 0 To ctr2
                TmpStr = TmpStr & VB6.Format(sAR(ctr), "0000")
            Next
        End If
        ThisVerNo = TmpStr
        ReDim TheCountsAR(50), TheAmtsAR(5)
        ReDim SalesTaxItemsAR(0)
        Dim TCAr() As Object
        ReDim TCAr(0)
        SalesTaxNdx = 0
        ReDim OrderSyncXMLHTTPobjAR(0), ItemSyncXMLHTTPobjAR(0), OrderSyncRequestsAR(0)
        ItemSyncNdx = 0
        OrderIDSyncNdx = 0
        ' An index of 0 gives upper bound 100, so the three order-sync arrays start with 101 slots
        ' each. They stay parallel by sharing OrderIDSyncNdx.
        ReDim OrderIDSyncAR(OrderIDSyncNdx + 100), OrderIDSyncTxnIDAR(OrderIDSyncNdx + 100)
        ReDim OrderIDSyncEditSequenceAR(OrderIDSyncNdx + 100)

        CurrDateYYYYMMYY = GetDateTimeDBFormat(Today, Date.MinValue, " ")
        ' A command line starting with ";" is not copied, and MyCommand keeps its previous value.
        If Left(Command, 1) <> ";" Then
            MyCommand = Command()
        End If
        CommonHousekeeper("")
        SQLHouseKeeper()
        Country = "US"

        ReDim ForeignCurrencySymbolsAR(3)
        ' Sized to four slots, but only two symbols are set; the remaining slots stay Nothing.
        ctr = 0 : ForeignCurrencySymbolsAR(ctr) = "£" : ctr += 1 : ForeignCurrencySymbolsAR(ctr) = "EUR" : ctr += 1
        fnDebug("Main - Starting Up ", 5, False, True, True, False, False, 100000, 10000000)
        fnDebug("RegisteredOwner=" & RegisteredOwner, 5, False, True, True, False, False, 100000, 10000000)
        fnDebug("RegisteredOrg=" & RegisteredOrg, 5, False, True, True, False, False, 100000, 10000000)
        fnDebug("OSProductName=" & OSProductName, 5, False, True, True, False, False, 100000, 10000000)
        fnDebug("OSCurrentVersion=" & OSCurrentVersion, 5, False, True, True, False, False, 100000, 10000000)
        ReDim sOrderStatusAsAR(3, 4)

        ' Uses the same fill-and-trim pattern. One placeholder customer at level 7 is stored, and
        ' every parallel array is trimmed to upper bound 0, so each keeps exactly one entry.
        ReDim MyCustAR(60), MyCustLevelAR(60), MyCountryAR(60), MyCustOptions(60), MyQBOEAR(60)
        ctr = 0 : MyCustAR(ctr) = "Dummy Last" : MyCustLevelAR(ctr) = 7
        ctr += 1
        ctr -= 1 : ReDim Preserve MyCustAR(ctr)
        ReDim Preserve MyCustLevelAR(ctr), MyCountryAR(ctr), MyCustOptions(ctr), MyQBOEAR(ctr)
        ThisCartNdx = -1
        CartFileSuffix = "csv" : CartFilePrefix = ""
        ' Eight characters are stored, and rmNdx ends at 8, the count of used slots in the 11-slot
        ' RemoveAR.
        ctr = 0 : RemoveAR(ctr) = " " : ctr += 1 : RemoveAR(ctr) = "-" : ctr += 1 : RemoveAR(ctr) = "." : ctr += 1 : RemoveAR(ctr) = "(" : ctr += 1 : RemoveAR(ctr) = ")" : ctr += 1
        RemoveAR(ctr) = "'" : ctr += 1 : RemoveAR(ctr) = ":" : ctr += 1 : RemoveAR(ctr) = "_" : ctr += 1 : rmNdx = ctr
        ' Level names sit at fixed indices with gaps between them. Index 9 uses the Diamond
        ' constant, and index 10 a variant with a trailing question mark.
        pvLevelsAR(1) = " "
        pvLevelsAR(3) = "Standard"
        pvLevelsAR(5) = "Silver"
        pvLevelsAR(7) = "Gold"
        pvLevelsAR(8) = "Platinum"
        pvLevelsAR(9) = Diamond
        pvLevelsAR(10) = "Diamond ?"

        ' Outside test mode, thisPV is forced to -4 before the customer bounds check.
        If MyTesting = False Then
            thisPV = -4
        End If
        CheckCustomerBounds(True, 500, 100, -99, False)
        ReDim CustomFldNames4ItemsCboAR(5), CustomFldValues4ItemsCboAR(5), CustomFldNames4CustomersCboAR(15), CustomFldValues4CustomersCboAR(15)
        If SysFileObj Is Nothing Then
            SysFileObj = CreateObject("Scripting.FileSystemObject")
        End If
        fnDebug("Main Showing Forms cust ar " & UBound(MyCustAR), 5, False, True, True, False, False, 100000, 10000000)
        Pth = DataPath
        HouseKeeper()
        ' A failed product set-up ends the program through CloseWmsg with a fixed message.
        If Not ProductHouseKeeper() Then
            ErrorLogHandling.CloseWmsg("Product failed to initialize properly")
        End If
        ' Stores two exit markers, filling both slots of an array with upper bound 1.
        ReDim StdWebExitStrAR(1) : ctr = 0 : StdWebExitStrAR(ctr) = "[TEP STOP]" : ctr += 1 : StdWebExitStrAR(ctr) = "Done!" : ctr += 1
        If MyTesting Then

        End If
        ' Replaces the "US" default set earlier with whatever DoCountries returns.
        Country = DoCountries()
        fnDebug("main - windows country=" & Country, 5, False, True, True, False, False, 100000, 10000000)
        ' This workstation's IP#: the first IPv4 address of an interface that is up and is not the
        ' loopback.
        ThisWorkStationsIPNo = (From NI In Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces() Where NI.OperationalStatus = Net.NetworkInformation.OperationalStatus.Up AndAlso NI.NetworkInterfaceType <> Net.NetworkInformation.NetworkInterfaceType.Loopback
                                From UA In NI.GetIPProperties().UnicastAddresses Where UA.Address.AddressFamily = Net.Sockets.AddressFamily.InterNetwork Select IP = UA.Address.ToString()).FirstOrDefault() & ""
        If MyTesting Then

        End If
        ' Run blocks until the main window closes (hiding it to the tray does not end it, as a
        ' dialog would end), and is skipped when AppFrameWorkOn is set. Everything after it runs
        ' as shutdown work.
        RemoveHandler Application.Idle, AddressOf ModalWatch
        AddHandler Application.Idle, AddressOf ModalWatch
        If Not AppFrameWorkOn Then Application.Run(frmMain)
        Dim MCMsg As String
        ' The result of MCHouseKeeper and its message are not acted on.
        If MCHouseKeeper(False, MCMsg) = False Then ctr = ctr
        ' From here on, errors are skipped so the exit log line cannot stop shutdown.
        On Error Resume Next
        fnDebug("Main Showing Exit ", 5, False, True, True, False, False, 100000, 10000000)
        Exit Sub
crash:
        ' Reports the module name, error number and description in a critical message box, then
        ' ends the program through CloseEnd.
        retB = MyMsgBox(ModName & " crashed " & Err.Number & "=" & Err.Description, MsgBoxStyle.Critical, "VelmeLor", Nothing, Nothing, Nothing)
        CloseEnd()
    End Sub

    ''' <summary>
    ''' The forms end their dialogs by hiding themselves (Return, Close). Mono then ends ShowDialog
    ''' too, but it gives back the forms that ShowDialog disabled (the main window among them) only
    ''' when a dialog closes, in its list disabled_by_showdialog; so each form seen shown modally
    ''' gives them back as it hides. Mono also makes each showing a new window, in which a tab that
    ''' was selected while the form was hidden shows under the page shown before: on showing, only
    ''' the selected pages are shown. Where that list does not exist nothing is done.
    ''' </summary>
    Private ReadOnly DisabledByShowDialog As Reflection.FieldInfo = GetType(Form).GetField("disabled_by_showdialog", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
    Private ReadOnly ModalSeen As New List(Of Form)
    Private Sub ModalWatch(sender As Object, e As EventArgs)
        If DisabledByShowDialog Is Nothing Then Exit Sub
        For Each f As Form In Application.OpenForms
            If f.Modal AndAlso Not ModalSeen.Contains(f) Then
                ModalSeen.Add(f)
                AddHandler f.VisibleChanged, AddressOf ModalVisibleChanged
            End If
        Next
    End Sub
    Private Sub ModalVisibleChanged(sender As Object, e As EventArgs)
        Dim Disabled As ArrayList = DisabledByShowDialog.GetValue(sender)
        If CType(sender, Form).Visible Then
            SelectedPagesOnly(sender)
            Exit Sub
        End If
        For Each f As Form In Disabled
            f.Enabled = True
        Next
        Disabled.Clear()
    End Sub
    Private Sub SelectedPagesOnly(ByVal pCtl As Control)
        For Each Ctl As Control In pCtl.Controls
            If TypeOf Ctl Is TabControl Then
                For Each Page As TabPage In CType(Ctl, TabControl).TabPages
                    ' TabPage's own Visible does nothing; the page is hidden as a control.
                    DirectCast(Page, Control).Visible = Page Is CType(Ctl, TabControl).SelectedTab
                Next
            End If
            SelectedPagesOnly(Ctl)
        Next
    End Sub

End Module
