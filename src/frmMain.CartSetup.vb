Option Strict Off
Option Explicit On

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Cart Set up Info"
    ''' <summary>
    ''' Configures the download, upload and credential controls for the store at ThisStoreNdx
    ''' from the text chosen in its cboCart entry. It returns True only if the whole With block
    ''' finishes. It returns False if the caption shows the trial as expired, if the store index
    ''' is out of range, or if an exception is caught, and in that last case pOutReason carries
    ''' the error text. When pDoDefaults is True, frmSpecial.chks(1) is also checked.
    ''' </summary>
    Public Function CartSetup(Optional ByRef pCart As String = "", Optional ByRef pDoDefaults As Boolean = False, Optional ByRef pOutReason As String = "") As Boolean
        retB = False
        ' Cleared first so that a caller reusing the same variable never sees text from an
        ' earlier failure after a successful run.
        pOutReason = ""
        Try

            ' InStr returns the 1-based position of the text, or 0 if it is absent. Any match
            ' jumps straight to ExitP, so no control is touched and the result stays at its
            ' default of False.
            If InStr(Me.Text, "Trial Expired") > 0 Then
                GoTo ExitP
            End If
            Dim loc1 As Short
            ' Reset on every call, so only the two branches below that assign a download type
            ' leave it non-empty. Every other profile leaves it as an empty string.
            CartDownloadType = ""
            Dim pat As String
            Dim pat3 As String
            pat = Me.txtPattern.Text
            pat3 = Strings.Left(pat, 3)

            ' Disabled up front because most branches never mention this button. Only the
            ' branch for the AceFlex{ODBC} text and the CustomCart testing condition turn it
            ' back on.
            Me.cmdDownloadItems.Enabled = False
            ' cboCart is a control array indexed by store. An index equal to or beyond its
            ' count would make every later cboCart(ThisStoreNdx) lookup throw, so the method
            ' leaves early and returns False.
            If Not (ThisStoreNdx < Me.cboCart.Count) Then
                GoTo ExitP
            End If
            ' The default caption is restored on each call, because some branches below
            ' replace it with different credential wording. Without this reset, switching to
            ' another cart would keep the old wording. The runs of spaces are part of the
            ' caption text and set where each word sits above its box.
            Me.lblStoreIDPWAuth(ThisStoreNdx).Text = "Cart ID/User ID                                                    Password  /  Authorization Code"
            ' Members written with a leading dot resolve to frmWebDownLoad. Those written as
            ' FormWebDownload, FormStores or FormMain go through their own names and are not
            ' covered by this With.
            With frmWebDownLoad
                ' CartProfile has not been recomputed yet at this point, so the base profile
                ' name is taken here from the cart now selected.
                If Trim(Me.cboCart(ThisStoreNdx).Text.Split("{"c)(0)) = "Hikashop" Then
                    If Me.txtPattern.Text = "*.*" Then
                        chkReplaceShipMethod.Checked = True
                    End If
                End If

                ' Hidden for every cart at the start. Later lines in this method only ever
                ' hide this option again and never show it.
                .optDownloadItemsOnly(ThisStoreNdx).Visible = False
                CartProfile = Me.cboCart(ThisStoreNdx).Text
                ' Strips the brace-tagged access type to get the base profile name. For
                ' example, "Abc{API}" has its brace at position 4, so Left(…, 3) gives "Abc",
                ' while a text with no brace is kept whole.
                loc1 = InStr(CartProfile, "{")
                If loc1 > 0 Then
                    CartProfile = Trim(Strings.Left(CartProfile, loc1 - 1))
                End If
                ' Keeps the current-store combo pointing at the store being configured. The
                ' count check and the non-negative check stop SelectedIndex from being set to
                ' a position the combo does not have.
                If ThisStoreNdx <> Me.cboStoreCurrent.SelectedIndex Then
                    If Me.cboStoreCurrent.Items.Count > ThisStoreNdx Then
                        If ThisStoreNdx > -1 Then
                            Me.cboStoreCurrent.SelectedIndex = ThisStoreNdx
                        End If
                    End If
                End If
                Dim DoIt As Boolean
                DoIt = False
                ' Folds this profile into the osCommerce profile, so every later test on
                ' CartProfile treats both alike. Tests on the full cboCart text still see the
                ' original name.
                If CartProfile = "ZenCart" Then
                    CartProfile = "osCommerce"
                End If
                pat = Me.cboCart(ThisStoreNdx).Text
                ' This is the first of two If/ElseIf chains. Each chain runs only its first
                ' matching branch, so the order of the conditions decides which branch a cart
                ' gets. Some conditions compare the full combo text and others compare the
                ' stripped CartProfile, so one cart can match in both chains.
                If FormStores.cboCart(ThisStoreNdx).Text = "Amazon{API}" OrElse FormStores.cboCart(ThisStoreNdx).Text = "AmazonFBA{API}" Then
                    ' For these API-based entries, the order-number and order-ID range options
                    ' and their text boxes are all hidden. That leaves only the options this
                    ' branch does not hide for choosing which orders to fetch.
                    .optIDRange(ThisStoreNdx).Visible = False
                    .optLastID(ThisStoreNdx).Visible = False
                    .optIDRange(ThisStoreNdx).Visible = False
                    .optOrderRange(ThisStoreNdx).Visible = False
                    .txtLastOrder(ThisStoreNdx).Visible = False
                    .txtLastOrderID(ThisStoreNdx).Visible = False
                    .txtFromOrderID(ThisStoreNdx).Visible = False
                    .txtToOrderID(ThisStoreNdx).Visible = False
                    .txtFromOrder(ThisStoreNdx).Visible = False
                    .txtToOrder(ThisStoreNdx).Visible = False
                    ' Blocks guarded by optCustNotSetUp apply their defaults only while that
                    ' option is still checked. A store whose customer-naming option has
                    ' already been chosen keeps its existing settings.
                    If Me.optCustNotSetUp(ThisStoreNdx).Checked Then
                        ' SetItemChecked works by position in the CheckedListBox and throws
                        ' ArgumentOutOfRangeException if lstOptsStore holds fewer items. Every
                        ' index used in this method (2, 9, 13, 16 and 31) must therefore exist
                        ' in that list.
                        frmStoresAdvanced.lstOptsStore(ThisStoreNdx).SetItemChecked(9, True) 'This is down below as a Ignore Additional Product Data for Parent Item
                        FormStoreControls.chkDynaTrnsCMifNegMakePos(ThisStoreNdx).Checked = False
                        frmStoresAdvanced.lstOptsStore(ThisStoreNdx).SetItemChecked(13, True)
                        FormStores.optCustLastAndFirst(ThisStoreNdx).Checked = True
                    End If
                    ' The credential boxes are relabelled for this branch, and the ID, path
                    ' and URL boxes are then locked. Only the password and authorization boxes
                    ' stay editable.
                    lblStoreIDPWAuth(ThisStoreNdx).Text = "                                                          Password/MarketplaceID     Auth Code/MerchantId"
                    Me.txtCartID(ThisStoreNdx).Enabled = False
                    Me.txtCartPath(ThisStoreNdx).Enabled = False
                    txtBaseURL(ThisStoreNdx).Enabled = False
                    txtCartPath(ThisStoreNdx).Enabled = False

                    .optLastOrder(ThisStoreNdx).Visible = False
                    .optDownloadItemsOnly(ThisStoreNdx).Visible = False
                    .chkValidateOrderNoRange(ThisStoreNdx).Visible = False
                ElseIf CartProfile = "EBay" Then

                    ' Hides the same order-range and order-ID controls as the previous branch,
                    ' but leaves the credential boxes and the caption as they were.
                    .optIDRange(ThisStoreNdx).Visible = False
                    .optLastID(ThisStoreNdx).Visible = False
                    .optIDRange(ThisStoreNdx).Visible = False
                    .optOrderRange(ThisStoreNdx).Visible = False
                    .txtLastOrder(ThisStoreNdx).Visible = False
                    .txtLastOrderID(ThisStoreNdx).Visible = False
                    .txtFromOrderID(ThisStoreNdx).Visible = False
                    .txtToOrderID(ThisStoreNdx).Visible = False
                    .txtFromOrder(ThisStoreNdx).Visible = False
                    .txtToOrder(ThisStoreNdx).Visible = False
                    If FormStores.optCustNotSetUp(ThisStoreNdx).Checked Then
                        frmStoresAdvanced.lstOptsStore(ThisStoreNdx).SetItemChecked(9, True) 'This is down below as a Ignore Additional Product Data for Parent Item
                        FormStoreControls.chkDynaTrnsCMifNegMakePos(ThisStoreNdx).Checked = False
                    End If
                ElseIf cboCart(ThisStoreNdx).Text = "Yahoo" OrElse cboCart(ThisStoreNdx).Text = "Amazon" OrElse cboCart(ThisStoreNdx).Text = "AmazonSettlement" OrElse cboCart(ThisStoreNdx).Text = "PayPal" Then
                    If Me.optCustNotSetUp(ThisStoreNdx).Checked Then
                        If Me.cboCart(ThisStoreNdx).Text = "Amazon" Then
                            frmStoresAdvanced.lstOptsStore(ThisStoreNdx).SetItemChecked(2, True) 'Always Force a Taxtable item in
                        End If
                    End If
                    txtBaseURL(ThisStoreNdx).Text = cboCart(ThisStoreNdx).Text
                    txtBaseURL(ThisStoreNdx).Enabled = False
                    Me.txtCartPath(ThisStoreNdx).Enabled = False
                    txtCartID(ThisStoreNdx).Enabled = False
                    Me.txtPW(ThisStoreNdx).Enabled = False
                    Me.txtAuthCode(ThisStoreNdx).Enabled = False
                    frmStoresAdvanced.txtCartTaxItem(ThisStoreNdx).Enabled = True
                    frmStoresAdvanced.txtCartShippingItem(ThisStoreNdx).Enabled = True
                    FormSettings.fraWebControl.Visible = False
                    ' Called only for this group of entries, right after the web-control frame
                    ' in the settings form is hidden.
                    ShowFiles()
                ElseIf FormStores.cboCart(ThisStoreNdx).Text = "BigCommerce{API}" Then
                    ' Fills the transaction SQL files and a placeholder base URL for a new
                    ' store. The second chain's BigCommerce{API} branch runs later in the same
                    ' call and writes a different base URL over this one.
                    If Me.optCustNotSetUp(ThisStoreNdx).Checked Then
                        frmStoresAdvanced.lstOptsStore(ThisStoreNdx).SetItemChecked(9, True)
                        .chkSQLTransOK(ThisStoreNdx).Checked = True
                        .txtTrnsOKSQLStringFFN(ThisStoreNdx).Text = "Dummy.cmd"
                        .txtResetSQLFile(ThisStoreNdx).Text = "Dummy.cmd"
                        FormStores.txtBaseURL(ThisStoreNdx).Text = "https://www.[YourLinkFromLegacyAPIScreen].com/api/v2"
                    End If

                ElseIf CartProfile = "WooCommerce" Then
                    ' Clears and hides the GMT option for this profile. The constant base URL
                    ' is used only when the box is empty, so an address the user typed is
                    ' kept.
                    FormWebDownload.chkLastDateIsGMT(ThisStoreNdx).Checked = False
                    FormWebDownload.chkLastDateIsGMT(ThisStoreNdx).Visible = False
                    If FormStores.txtBaseURL(ThisStoreNdx).Text = "" Then
                        FormStores.txtBaseURL(ThisStoreNdx).Text = awsWooCommerceAPI.WooCommerceAPIBaseURLCon
                    End If
                    If FormStores.optCustNotSetUp(ThisStoreNdx).Checked Then
                        ' The pattern is replaced outright here, not only when it is "*.*". A
                        ' new store therefore always starts with this download-file pattern
                        ' and a 1000-record limit.
                        FormMain.txtPattern.Text = "LorveTorDownload*.tdt"
                        FormWebDownload.txtLimitRecords(ThisStoreNdx).Text = "1000"
                        FormWebDownload.txtTrnsOKSQLStringFFN(ThisStoreNdx).Text = "Dummy.cmd"
                        FormWebDownload.txtResetSQLFile(ThisStoreNdx).Text = "Dummy.cmd"
                        FormWebDownload.chkSQLTransOK(ThisStoreNdx).Checked = True
                        FormWebUpload.chkUploadAddItemsActive.Checked = False
                        FormWebUpload.chkUpdateAutoActiveItems(ThisStoreNdx).Checked = True
                        FormWebUpload.chkUpdateQtyOnly(ThisStoreNdx).Checked = True

                        ' Fills comma-separated order-status lists, ignore codes on the stores
                        ' form and accept codes on the company form, so a new store starts
                        ' with default filters.
                        FormStores.txtOrderStatusCodesIgnore(ThisStoreNdx).Text = "on-hold,pending,failed"
                        FormQBCompany.txtOrderStatusCodesAccept(ThisStoreNdx).Text = "processing"

                        FormStores.optCustLastAndFirst(ThisStoreNdx).Checked = True
                    End If

                ElseIf FormStores.cboCart(ThisStoreNdx).Text = "ProductCart{API}" Then
                    ' Renames the four order-selection options for this profile and fills a
                    ' placeholder gateway URL only when the base URL box is empty.
                    FormWebDownload.chkLastDateIsGMT(ThisStoreNdx).Checked = False
                    FormWebDownload.chkLastDateIsGMT(ThisStoreNdx).Visible = False
                    FormWebDownload.optOrderRange(ThisStoreNdx).Text = "Order#"
                    FormWebDownload.optIDRange(ThisStoreNdx).Text = "Internal Order Id"
                    FormWebDownload.optLastID(ThisStoreNdx).Text = "Internal Order Id"
                    FormWebDownload.optLastOrder(ThisStoreNdx).Text = "Order #"
                    If FormStores.txtBaseURL(ThisStoreNdx).Text = "" Then
                        FormStores.txtBaseURL(ThisStoreNdx).Text = "https://[YourStoreURL].com/store/includes/apps/pcQuickBooks/gateway.asp"
                    End If
                    If FormStores.optCustNotSetUp(ThisStoreNdx).Checked Then
                        FormMain.txtPattern.Text = "LorveTorDownload*.tdt"
                        FormWebDownload.txtLimitRecords(ThisStoreNdx).Text = "1000"
                        FormWebDownload.txtTrnsOKSQLStringFFN(ThisStoreNdx).Text = "Dummy.cmd"
                        FormWebDownload.txtResetSQLFile(ThisStoreNdx).Text = "Dummy.cmd"
                        FormWebDownload.chkSQLTransOK(ThisStoreNdx).Checked = True
                        FormWebUpload.chkUploadAddItemsActive.Checked = False
                        FormWebUpload.chkUpdateAutoActiveItems(ThisStoreNdx).Checked = True
                        FormWebUpload.chkUpdateQtyOnly(ThisStoreNdx).Checked = True '#2187

                        ' Unlike the previous branch, only an accept list is written here, in
                        ' name=value form, and the ignore list is left alone.
                        FormQBCompany.txtOrderStatusCodesAccept(ThisStoreNdx).Text = "Payment=Paid,Refunded"
                        FormStores.optCustLastAndFirst(ThisStoreNdx).Checked = True
                    End If
                ElseIf FormStores.cboCart(ThisStoreNdx).Text = "Shopify{File}" Then
                    ' A new file-based store gets single-name customers, a CSV pattern and a
                    ' 250-record limit. Because the pattern is no longer "*.*", the later
                    ' pattern fallbacks leave it unchanged.
                    If FormStores.optCustNotSetUp(ThisStoreNdx).Checked Then
                        FormStores.optCust1Name(ThisStoreNdx).Checked = True
                        FormMain.txtPattern.Text = "*.csv"

                        FormWebDownload.txtLimitRecords(ThisStoreNdx).Text = "250"
                    End If
                ElseIf FormStores.cboCart(ThisStoreNdx).Text = "Shopify{API}" Then
                    ' The caption is changed for every store of this type. The defaults below
                    ' apply only to stores not yet set up.
                    .optLastOrder(ThisStoreNdx).Text = "Since Last Order ID "
                    If FormStores.optCustNotSetUp(ThisStoreNdx).Checked Then
                        FormStoresAdvanced.lstOptsStore(ThisStoreNdx).SetItemChecked(16, True) 'This is against ModelNumber Instead of syscparttbl.partno
                        If FormMain.txtPattern.Text = "*.*" Then
                            FormMain.txtPattern.Text = "LorveTorDownloadShopify*.tdt"
                        End If
                        ' Val returns 0 for an empty or non-numeric box, so anything below 1
                        ' is replaced. For example, "" or "abc" becomes "250", while "-1" also
                        ' becomes "250" because -1 < 1.
                        If Val(.txtLimitRecords(ThisStoreNdx).Text) < 1 Then
                            .txtLimitRecords(ThisStoreNdx).Text = "250"
                        End If
                        If FormStores.optCustNotSetUp(ThisStoreNdx).Checked Then

                            FormStores.optCustLastAndFirst(ThisStoreNdx).Checked = True
                            FormWebDownload.txtTrnsOKSQLStringFFN(ThisStoreNdx).Text = "Dummy.cmd"
                            FormWebDownload.txtResetSQLFile(ThisStoreNdx).Text = "Dummy.cmd"
                            FormWebDownload.chkSQLTransOK(ThisStoreNdx).Checked = True
                        End If
                        ' The order-number and ID range options are disabled here, together
                        ' with a default accept list. That list is written as comma-separated
                        ' field=value pairs.
                        .optOrderRange(ThisStoreNdx).Enabled = False
                        .optIDRange(ThisStoreNdx).Enabled = False
                        FormStores.txtOrderStatusCodesAccept(ThisStoreNdx).Text = "status=open,financial_status=paid,fulfillment_status=shipped"

                    End If
                    ' Outside the not-set-up block, so an empty base URL gets the placeholder
                    ' address even for a store that is already configured.
                    If FormStores.txtBaseURL(ThisStoreNdx).Text = "" Then
                        FormStores.txtBaseURL(ThisStoreNdx).Text =
                        "www.[yourstorename].MyShopify.com"
                    End If
                ElseIf FormStores.cboCart(ThisStoreNdx).Text = "SureDone{API}" Then
                    ' All four option captions are rewritten on every call for this profile,
                    ' whatever state the store is in.
                    FormWebDownload.optLastOrder(ThisStoreNdx).Text = "Since Last Order"
                    FormWebDownload.optLastID(ThisStoreNdx).Text = "Since Last oid"
                    FormWebDownload.optIDRange(ThisStoreNdx).Text = "OID Range"
                    FormWebDownload.optOrderRange(ThisStoreNdx).Text = "Order Range"
                    If FormStores.optCustNotSetUp(ThisStoreNdx).Checked Then
                        FormStores.txtBaseURL(ThisStoreNdx).Text = "https://api.suredone.com/v1/orders"
                        FormMain.txtPattern.Text = "LorveTorDownload*.tdt"
                        FormWebDownload.txtLimitRecords(ThisStoreNdx).Text = "50"

                        ' For a new store, the fixed API URL, pattern and a 50-record limit
                        ' are set. Of the range options, only the ID range is left enabled,
                        ' and the date range is disabled too.
                        FormStoresAdvanced.lstOptsStore(ThisStoreNdx).SetItemChecked(9, True) 'This is down below as a Ignore Additional Product Data for Parent Item  -- '#2400a
                        .txtTrnsOKSQLStringFFN(ThisStoreNdx).Text = "Dummy.cmd"
                        .txtResetSQLFile(ThisStoreNdx).Text = "Dummy.cmd"
                        .chkSQLTransOK(ThisStoreNdx).Checked = True
                        .optOrderRange(ThisStoreNdx).Enabled = False
                        .optLastOrder(ThisStoreNdx).Enabled = False
                        .optIDRange(ThisStoreNdx).Enabled = True
                        .optOrderRange(ThisStoreNdx).Enabled = False
                        FormWebUpload.chkUploadAddItemsActive.Checked = False
                        FormWebUpload.chkUpdateAutoActiveItems(ThisStoreNdx).Checked = True
                        FormWebUpload.chkUpdateQtyOnly(ThisStoreNdx).Checked = True '#2187
                        FormWebDownload.optOrderRange(ThisStoreNdx).Enabled = False
                        FormWebDownload.optDateRange(ThisStoreNdx).Enabled = False
                    End If
                ElseIf CartProfile = "Magento" Then
                    ' The transaction SQL files are set to the placeholder command file, and
                    ' the pattern is replaced only if it is still the "*.*" wildcard.
                    If FormStores.optCustNotSetUp(ThisStoreNdx).Checked Then
                        FormWebDownload.txtTrnsOKSQLStringFFN(ThisStoreNdx).Text = "Dummy.cmd"
                        FormWebDownload.txtResetSQLFile(ThisStoreNdx).Text = "Dummy.cmd"
                        FormWebDownload.chkSQLTransOK(ThisStoreNdx).Checked = True
                        If FormMain.txtPattern.Text = "*.*" Then
                            FormMain.txtPattern.Text = "LorveTorDownload**.tdt"
                        End If
                        FormStoresAdvanced.lstOptsStore(ThisStoreNdx).SetItemChecked(9, True)
                        ' Two status rules are set up, each pairing an action in a
                        ' cboStatusAsType box with a wildcard status pattern in the matching
                        ' txtOrderStatusCodesAs box. Statuses like "*Cancel*" are ignored and
                        ' those like "*Simple*" are skipped.
                        FormStoreControls.cboStatusAsType1(ThisStoreNdx).Text = "--IGNORE--"
                        FormStoreControls.txtOrderStatusCodesAs1(ThisStoreNdx).Text = "*Cancel*"
                        FormStoreControls.cboStatusAsType2(ThisStoreNdx).Text = "--SkipRecord--"
                        FormStoreControls.txtOrderStatusCodesAs2(ThisStoreNdx).Text = "*Simple*"
                    End If

                Else
                    ' Any cart not named in this chain gets every credential box, the
                    ' order-status frame and the web-control frame enabled again. Because
                    ' these controls keep their state between calls, this undoes locks left by
                    ' an earlier call for a different cart.
                    txtBaseURL(ThisStoreNdx).Enabled = True
                    Me.txtCartPath(ThisStoreNdx).Enabled = True
                    Me.fraOrderStatus(ThisStoreNdx).Visible = True
                    txtCartID(ThisStoreNdx).Enabled = True
                    Me.txtPW(ThisStoreNdx).Enabled = True
                    Me.txtAuthCode(ThisStoreNdx).Enabled = True
                    frmStoresAdvanced.txtCartTaxItem(ThisStoreNdx).Enabled = True
                    frmStoresAdvanced.txtCartShippingItem(ThisStoreNdx).Enabled = True
                    FormSettings.fraWebControl.Visible = True
                End If
                DoTabCaptions(-3)
                ' Runs after the first chain whatever cart is selected. The inner check only
                ' sets the same box again.
                If pDoDefaults Then
                    frmSpecial.chks(1).Checked = True
                    If Me.cboCart(ThisStoreNdx).Text = "BrightStores" Then
                        frmSpecial.chks(1).Checked = True
                    End If
                End If
                ' A baseline is set before the suffix checks: the merge button is hidden, the
                ' download button is disabled, and the order-filter frame of every store, not
                ' just this one, is enabled. Later branches turn on only what their cart
                ' needs.
                cmdMergeDownloadedFiles.Visible = False
                Me.cmdDownload.Enabled = False
                For Each fraCtl In frmWebDownLoad.fraOrderFilter
                    fraCtl.Enabled = True
                Next
                ' The suffix test compares the last six characters of the combo text. For
                ' example, "Abc{File}" ends in "{File}", so it takes this branch, which
                ' disables both download buttons and enables the file list instead.
                If Strings.Right(Me.cboCart(ThisStoreNdx).Text, Len("{File}")) = "{File}" Then
                    Me.cmdDownloadItems.Enabled = False
                    Me.cmdDownload.Enabled = False
                    Me.filXLS.Enabled = True
                    frmStoresAdvanced.lstOptsStore(ThisStoreNdx).SetItemChecked(9, True)
                ElseIf Strings.Right(Me.cboCart(ThisStoreNdx).Text, Len("{File}")) = "{File2Merge}" Then
                    ''You may not want to merge Orders and Items at the same time like you may do with Yahoo
                    ''You have to do it on a Item by Item basis anyway.
                    Me.cmdDownloadItems.Enabled = False
                ElseIf Strings.Right(Me.cboCart(ThisStoreNdx).Text, Len("{Download}")) = "{Download}" Then
                    ' For script downloads, the button is made visible as well as enabled,
                    ' with its caption set, because other branches may have left it hidden.
                    Me.cmdDownload.Visible = True
                    Me.cmdDownload.Enabled = True
                    Me.cmdDownload.Text = "Download Orders via Script (Select)"
                ElseIf Strings.Right(Me.cboCart(ThisStoreNdx).Text, Len("{ODBC}")) = "{ODBC}" Then
                    Me.cmdDownload.Enabled = True
                    Me.cmdDownload.Text = "Download Orders via ODBC (Select)"
                    ' A default query reference is built from the stripped profile name when
                    ' the path box is empty. For example, "Abc{ODBC}" gives CartProfile "Abc"
                    ' and a path of "FILE:Abc.SQL".
                    If txtCartPath(ThisStoreNdx).Text = "" Then
                        Me.txtCartPath(ThisStoreNdx).Text = "FILE:" & CartProfile & ".SQL"
                    End If
                ElseIf Strings.Right(Me.cboCart(ThisStoreNdx).Text, Len("{XML}")) = "{XML}" Then
                    ' Web-service entries enable both the single and the all-stores download
                    ' buttons.
                    Me.cmdDownload.Enabled = True
                    Me.cmdDownload.Text = "Download Orders via Web Services (and Select)"
                    Me.cmdDownloadItems.Enabled = False
                    Me.cmdDownload.Enabled = True
                    Me.cmdAllDownloads.Enabled = True
                Else
                    Me.cmdDownload.Enabled = False
                End If

                ' This is a second, separate suffix check. It runs after the one above, so for
                ' {Email} it reverses the blanket enabling of this store's order filters. For
                ' {ODBC} it sets the shared HdrRow to 1.
                If Strings.Right(Me.cboCart(ThisStoreNdx).Text, Len("{Email}")) = "{Email}" Then
                    Me.cmdDownload.Enabled = True
                    Me.cmdDownload.Text = "Read Email Orders (Select)"
                    .fraOrderFilter(ThisStoreNdx).Enabled = False
                    .fraPVDownloadFilters.Enabled = False

                ElseIf Strings.Right(Me.cboCart(ThisStoreNdx).Text, Len("{ODBC}")) = "{ODBC}" Then
                    Me.cmdDownload.Enabled = True
                    Me.cmdDownload.Text = "Download Orders via ODBC (Select)"
                    .fraOrderFilter(ThisStoreNdx).Enabled = True
                    .fraPVDownloadFilters.Enabled = True
                    HdrRow = 1

                End If
                ' This second chain also compares full combo texts first and stripped profile
                ' names later. The first match sets pattern defaults, download buttons and
                ' captions.
                If Me.cboCart(ThisStoreNdx).Text = "Yahoo" Then
                    Me.cmdMergeDownloadedFiles.Visible = True
                    Me.cmdMergeDownloadedFiles.Enabled = True
                    ' In this chain, a pattern is replaced only when it is "*.*" or empty, so
                    ' a custom pattern the user typed survives. In this branch, though, the
                    ' pattern is always set to "*.tar" at the end.
                    If Me.txtPattern.Text = "*.*" OrElse Len(Me.txtPattern.Text) = 0 Then
                        Me.txtPattern.Text = "*.tar"
                    End If
                    Me.cmdDownload.Enabled = False
                    Me.cmdDownload.Text = "Manual Download (Select)"
                    ' The auto-merge option is shown and enabled only here. The next
                    ' file-based branch hides and disables it again.
                    frmSpecial.chkAutoMerge.Visible = True
                    frmSpecial.chkAutoMerge.Enabled = True
                    Me.txtPattern.Text = "*.tar"
                ElseIf Me.cboCart(ThisStoreNdx).Text = "BrightStores" Then
                    ' For this cart, the store's order filters and the PV download filters are
                    ' turned off, and the frmSpecial box is forced on.
                    .fraOrderFilter(ThisStoreNdx).Enabled = False
                    .fraPVDownloadFilters.Enabled = False
                    frmSpecial.chks(1).Checked = True
                ElseIf Me.cboCart(ThisStoreNdx).Text = "Amazon" OrElse Me.cboCart(ThisStoreNdx).Text = "AmazonSettlement" Then

                    Me.cmdMergeDownloadedFiles.Visible = False
                    If Me.txtPattern.Text = "*.*" OrElse Len(Me.txtPattern.Text) = 0 Then
                        Me.txtPattern.Text = "*.txt"
                    End If
                    Me.cmdDownload.Enabled = False
                    Me.cmdDownload.Text = "Manual Download (Select)"
                    frmSpecial.chkAutoMerge.Visible = False
                    frmSpecial.chkAutoMerge.Enabled = False

                ElseIf Me.cboCart(ThisStoreNdx).Text = "AuthorizeNet{Email}" Then
                    .fraOrderFilter(ThisStoreNdx).Enabled = False
                    .fraPVDownloadFilters.Enabled = False

                ElseIf Me.cboCart(ThisStoreNdx).Text = "ZenCart" Then
                    ' This comparison uses the full combo text, which still holds the original
                    ' name, even though CartProfile was folded into the osCommerce profile
                    ' earlier.
                    CartProfile = "osCommerce"
                    If Me.txtPattern.Text = "*.*" OrElse Len(Me.txtPattern.Text) = 0 Then
                        Me.txtPattern.Text = "LorveTorOrders*.txt"
                    End If
                    Me.cmdDownload.Enabled = True
                    ' Compares only the last character with "}". The text matched by this
                    ' branch ends in a letter, so the caption is always set to the plain
                    ' download wording.
                    If Strings.Right(Me.cboCart(ThisStoreNdx).Text, 1) <> Strings.Right("{ODBC}", 1) Then
                        Me.cmdDownload.Text = "Download Orders (Select)"
                    End If
                ElseIf Me.cboCart(ThisStoreNdx).Text = "osCommerce" Then
                    If Me.txtPattern.Text = "*.*" OrElse Len(Me.txtPattern.Text) = 0 Then
                        Me.txtPattern.Text = "LorveTorOrders*.txt"
                    End If
                    Me.cmdDownload.Enabled = True
                ElseIf Me.cboCart(ThisStoreNdx).Text = "Diamond" Then
                    If Me.txtPattern.Text = "*.*" OrElse Len(Me.txtPattern.Text) = 0 Then
                        Me.txtPattern.Text = "Orders*.txt"
                    End If
                    ' The base URL is overwritten on every call for this cart, whether or not
                    ' the box already held an address.
                    Me.txtBaseURL(ThisStoreNdx).Text = "http://www.ecommercehaven.com/index.cfm?fuseaction=shopping.quickbooks"
                    Me.cmdDownload.Enabled = True
                ElseIf Me.cboCart(ThisStoreNdx).Text = "UberCart" OrElse Me.cboCart(ThisStoreNdx).Text = "UberCart{ODBC}" Then
                    If Me.txtPattern.Text = "*.*" OrElse Len(Me.txtPattern.Text) = 0 Then
                        Me.txtPattern.Text = "LorveTorDownload*.txt"
                    End If
                    Me.cmdDownload.Enabled = True

                ElseIf Me.cboCart(ThisStoreNdx).Text = "AceFlex{ODBC}" Then
                    ' One of only two places that turn the item-download button back on after
                    ' it was disabled at the start.
                    Me.cmdDownloadItems.Enabled = True
                    Me.cmdDownloadItems.Visible = True
                    If Me.txtPattern.Text = "*.*" OrElse Len(Me.txtPattern.Text) = 0 Then
                        Me.txtPattern.Text = "LorveTorDownloadAceFlex*.txt"
                    End If
                    Me.cmdDownload.Enabled = True
                ElseIf Me.cboCart(ThisStoreNdx).Text = "PayPal" Then
                    If Me.txtPattern.Text = "*.*" OrElse Len(Me.txtPattern.Text) = 0 Then
                        Me.txtPattern.Text = "Download*.txt"
                    End If
                    ' A new store is given the name-only customer option. CartProfile is then
                    ' set to the same value the brace-stripping produced for this exact text.
                    If Me.optCustNotSetUp(ThisStoreNdx).Checked Then
                        Me.optCustNameOnly(ThisStoreNdx).Checked = True
                    End If

                    Me.cmdDownload.Enabled = False
                    Me.cmdDownload.Text = "Manual Download (Select)"
                    CartProfile = "PayPal"
                ElseIf Me.cboCart(ThisStoreNdx).Text = "EIS{ODBC}" Then
                    If Me.txtPattern.Text = "*.*" OrElse Len(Me.txtPattern.Text) = 0 Then
                        Me.txtPattern.Text = "Orders*.txt"
                    End If
                    Me.cmdDownload.Enabled = True
                    ' The merge button is reused here with a parse caption, and both filter
                    ' frames are enabled again.
                    Me.cmdMergeDownloadedFiles.Visible = True
                    Me.cmdMergeDownloadedFiles.Enabled = True
                    Me.cmdMergeDownloadedFiles.Text = "Parse Downloaded file"
                    .fraOrderFilter(ThisStoreNdx).Enabled = True
                    .fraPVDownloadFilters.Enabled = True
                ElseIf Strings.Left(Me.cboCart(ThisStoreNdx).Text, Len("CustomCart")) = "CustomCart" Then
                    If Me.txtPattern.Text = "*.*" OrElse Len(Me.txtPattern.Text) = 0 Then
                        Me.txtPattern.Text = "LorveTor*.txt"
                    End If
                    Me.cmdDownloadItems.Enabled = False
                    If Strings.Right(Me.cboCart(ThisStoreNdx).Text, Len("{Download}")) = "{Download}" Then
                        Me.cmdDownload.Visible = True
                        Me.cmdDownload.Enabled = True
                    ElseIf Strings.Right(Me.cboCart(ThisStoreNdx).Text, Len("{ODBC}")) = "{ODBC}" Then
                        Me.cmdDownload.Enabled = True
                        Me.cmdDownload.Text = "Download Orders via ODBC (Select)"

                    ElseIf Me.cboCart(ThisStoreNdx).Text <> "" AndAlso Me.cboCart(ThisStoreNdx).Text.EndsWith("{File}") Then
                        Me.cmdDownload.Enabled = False
                        If Me.optCustNotSetUp(ThisStoreNdx).Checked Then
                            Me.txtPattern.Text = "*.txt"
                        End If
                    Else

                        Me.cmdDownload.Enabled = False
                    End If


                    ' UCase on both sides makes the company-name test ignore case. The
                    ' item-download button is enabled when that name contains the fixed text
                    ' or when MyTesting is set.
                    If InStr(UCase(QBCompanyName), UCase("Sample Outfitters")) > 0 OrElse
                        MyTesting Then
                        Me.cmdDownloadItems.Enabled = True

                    End If
                ElseIf CartProfile = "ASPDotNetStoreFront" Then
                    If Me.txtPattern.Text = "*.*" OrElse Len(Me.txtPattern.Text) = 0 Then
                        Me.txtPattern.Text = "LorveTor*.txt"
                    End If
                    Me.cmdDownloadItems.Enabled = False
                    If Strings.Right(cboCart(ThisStoreNdx).Text, Len("{Download}")) = "{Download}" Then
                        Me.cmdDownload.Visible = True
                        Me.cmdDownload.Enabled = True
                    ElseIf Strings.Right(Me.cboCart(ThisStoreNdx).Text, Len("{ODBC}")) = "{ODBC}" Then
                        Me.cmdDownload.Enabled = True
                        Me.cmdDownload.Text = "Download Orders via ODBC (Select)"
                    Else
                        Me.cmdDownload.Enabled = False
                    End If
                    If Me.optCustNotSetUp(ThisStoreNdx).Checked Then

                        ' A new store gets the last/first-name-plus-phone customer option. The
                        ' same default is used by the next few profiles.
                        Me.optCustLFNamePhone(ThisStoreNdx).Checked = True
                    End If
                ElseIf CartProfile = "CartKeeper" Then
                    If Me.txtPattern.Text = "*.*" OrElse Len(Me.txtPattern.Text) = 0 Then
                        Me.txtPattern.Text = "LorveTor*.txt"
                    End If
                    Me.cmdDownloadItems.Enabled = False
                    Me.cmdDownload.Visible = True
                    Me.cmdDownload.Enabled = True
                    If Strings.Right(cboCart(ThisStoreNdx).Text, Len("{Download}")) = "{Download}" Then
                        Me.cmdDownload.Visible = True
                        Me.cmdDownload.Enabled = True
                    ElseIf Strings.Right(Me.cboCart(ThisStoreNdx).Text, Len("{ODBC}")) = "{ODBC}" Then
                        Me.cmdDownload.Enabled = True
                        Me.cmdDownload.Text = "Download Orders via ODBC (Select)"
                    End If

                    If Me.optCustNotSetUp(ThisStoreNdx).Checked Then
                        Me.optCustLFNamePhone(ThisStoreNdx).Checked = True
                    End If
                ElseIf CartProfile = "PDGCART" Then
                    Me.cmdDownloadItems.Enabled = False
                    Me.cmdDownload.Enabled = True
                    If Me.txtPattern.Text = "*.*" OrElse Len(Me.txtPattern.Text) = 0 Then
                        Me.txtPattern.Text = "LorveTor*.csv"
                    End If
                    If Me.optCustNotSetUp(ThisStoreNdx).Checked Then
                        Me.optCustLFNamePhone(ThisStoreNdx).Checked = True
                    End If
                ElseIf CartProfile = "ProductCart" Then
                    Me.cmdDownloadItems.Enabled = False
                    Me.cmdDownload.Enabled = True
                    If Me.optCustNotSetUp(ThisStoreNdx).Checked Then
                        Me.optCustLFNamePhone(ThisStoreNdx).Checked = True
                    End If
                ElseIf CartProfile = "ProStores" Then
                    Me.cmdDownload.Enabled = True
                    Me.cmdDownloadItems.Enabled = False
                    ' This is the only branch in this method that shows the upload button.
                    Me.cmdUpload.Visible = True
                    If Me.txtPattern.Text = "*.*" Then
                        Me.txtPattern.Text = "LorveTorDownload*.tdt"
                    End If
                    ' Val below 1 covers an empty, zero, negative or non-numeric limit, and
                    ' each of those becomes 50.
                    If Val(frmWebDownLoad.txtLimitRecords(ThisStoreNdx).Text) < 1 Then
                        frmWebDownLoad.txtLimitRecords(ThisStoreNdx).Text = "50"
                    End If
                ElseIf CartProfile = "CS-Cart" Then
                    ' One of the two branches that set a download type; the other uses "XS".
                    CartDownloadType = "O"
                    Me.cmdDownloadItems.Enabled = False
                    Me.cmdDownload.Enabled = True
                    If Me.optCustNotSetUp(ThisStoreNdx).Checked Then

                        Me.optCustLFNamePhone(ThisStoreNdx).Checked = True
                    End If
                    If Me.txtPattern.Text = "*.*" OrElse Len(Me.txtPattern.Text) = 0 Then
                        Me.txtPattern.Text = "LorveTorDownload*.txt"
                    End If
                ElseIf FormStores.cboCart(ThisStoreNdx).Text = "BigCommerce{API}" Then
                    Me.cmdDownload.Enabled = True
                    Me.cmdAllDownloads.Enabled = True
                    If Me.optCustNotSetUp(ThisStoreNdx).Checked Then
                        frmStoresAdvanced.lstOptsStore(ThisStoreNdx).SetItemChecked(9, True)
                        FormWebDownload.chkSQLTransOK(ThisStoreNdx).Checked = True
                        FormWebDownload.txtTrnsOKSQLStringFFN(ThisStoreNdx).Text = "Dummy.cmd"
                        FormWebDownload.txtResetSQLFile(ThisStoreNdx).Text = "Dummy.cmd"
                        FormStores.txtBaseURL(ThisStoreNdx).Text = "https://www.samplestore.example/api/v2"
                    End If
                ElseIf CartProfile = "ChannelAdvisors" Then
                    CartDownloadType = "XS"
                    Me.cmdDownloadItems.Enabled = False
                    Me.cmdDownload.Enabled = True
                    Me.cmdDownload.Text = "Download Orders via Web Services (and Select)"
                    If Me.optCustNotSetUp(ThisStoreNdx).Checked Then

                        Me.optCustLFNamePhone(ThisStoreNdx).Checked = True
                    End If
                    If Me.txtPattern.Text = "*.*" OrElse Len(Me.txtPattern.Text) = 0 Then
                        Me.txtPattern.Text = "LorveTor*.tdt"
                    End If
                    ' Status defaults are written only when the accept list is empty and the
                    ' store is new. The ignore and pending lists are cleared so that only
                    ' shipped orders are accepted.
                    If Me.txtOrderStatusCodesAccept(ThisStoreNdx).Text = "" Then
                        If Me.optCustNotSetUp(ThisStoreNdx).Checked Then
                            FormStores.txtOrderStatusCodesIgnore(ThisStoreNdx).Text = ""
                            FormStores.txtOrderStatusCodesPending(ThisStoreNdx).Text = ""
                            FormStores.txtOrderStatusCodesAccept(ThisStoreNdx).Text = "Shipped=Shipped"
                            Me.chkUseShipAddrIfNoBill(ThisStoreNdx).Checked = True
                            Me.chkUseShipIfNoBill(ThisStoreNdx).Checked = True
                        End If
                    End If
                    ' A tax item that is empty or exactly "Tax" is replaced with the wildcard
                    ' form. Any other tax item name the user entered is kept.
                    If frmStoresAdvanced.txtCartTaxItem(ThisStoreNdx).Text = "" OrElse
                    frmStoresAdvanced.txtCartTaxItem(ThisStoreNdx).Text = "Tax" Then
                        frmStoresAdvanced.txtCartTaxItem(ThisStoreNdx).Text = "SalesTax*"
                    End If
                    lblStoreIDPWAuth(ThisStoreNdx).Text = "                                                               Password/ProfileId    Auth Code/AccountId"
                    txtCartID(ThisStoreNdx).Enabled = False
                    txtCartPath(ThisStoreNdx).Enabled = False
                    txtBaseURL(ThisStoreNdx).Enabled = False
                    txtCartPath(ThisStoreNdx).Enabled = False
                    .optLastOrder(ThisStoreNdx).Visible = False
                    .optDownloadItemsOnly(ThisStoreNdx).Visible = False
                    .chkValidateOrderNoRange(ThisStoreNdx).Visible = False
                ElseIf FormStores.cboCart(ThisStoreNdx).Text = "Volusion{API}" Then
                    Me.cmdMergeDownloadedFiles.Visible = False
                    Me.cmdDownload.Visible = True
                    Me.cmdDownload.Enabled = True
                    Me.cmdDownload.Text = "Download Via Volusion API (Select)"
                    ' The URL and the query path are filled together, and only when the base
                    ' URL is empty, so a path the user edited is not overwritten. The %…%
                    ' tokens are left in the text as written.
                    If FormStores.txtBaseURL(ThisStoreNdx).Text = "" Then
                        FormStores.txtBaseURL(ThisStoreNdx).Text = "http://www.%co%.com/net/WebService.aspx"
                        FormStores.txtCartPath(ThisStoreNdx).Text = "?Login=%user%&EncryptedPassword=%pswd%&API_Name=Generic\Orders&SELECT_Columns=*,o.OrderID"
                    End If
                    If Me.txtPattern.Text = "*.*" Then
                        Me.txtPattern.Text = "LorveTor*.tdt"
                        frmStoresAdvanced.lstOptsStore(ThisStoreNdx).SetItemChecked(9, True)
                    End If
                    ' This check tests only for Val = 0, unlike the < 1 tests elsewhere. Empty
                    ' or non-numeric text becomes "100", while a negative value such as "-5"
                    ' is kept.
                    If Val(frmWebDownLoad.txtLimitRecords(ThisStoreNdx).Text) = 0 Then
                        frmWebDownLoad.txtLimitRecords(ThisStoreNdx).Text = "100"
                    End If
                    ' Control.Visible reads back False while the form itself is hidden. In
                    ' that case cmdGo is shown even though cmdDownload was just made visible.
                    cmdGo.Visible = Not cmdDownload.Visible
                    Me.cmdUpload.Visible = False
                    If ThisStoreNdx > -1 Then
                        frmWebDownLoad.optDateRange(ThisStoreNdx).Visible = False
                        frmWebDownLoad.optLastOrderDate(ThisStoreNdx).Visible = False
                        frmWebDownLoad.dtpFrom(ThisStoreNdx).Visible = False
                        frmWebDownLoad.dtpTo(ThisStoreNdx).Visible = False
                        frmWebDownLoad.dtpFromLast(ThisStoreNdx).Visible = False
                        frmWebDownLoad.dtpFromLastTime(ThisStoreNdx).Visible = False

                    End If
                ElseIf Me.cboCart(ThisStoreNdx).Text = "PayPal{XML}" Then ''#1804
                ElseIf CartProfile = "VirtueMart" Then
                    If Me.optCustNotSetUp(ThisStoreNdx).Checked Then

                        Me.optCustLastAndFirst(ThisStoreNdx).Checked = True
                    End If

                ElseIf CartProfile = "HomeStead" Then
                    If Me.optCustNotSetUp(ThisStoreNdx).Checked Then
                        Me.optCustLastAndFirst(ThisStoreNdx).Checked = True
                        frmStoresAdvanced.lstOptsStore(ThisStoreNdx).SetItemChecked(9, True)
                        ' MainComplete is saved before the checkbox and file name change and
                        ' put back afterwards. Any change made to it while these two controls
                        ' are set is undone.
                        Dim Keep As Boolean = MainComplete
                        frmWebDownLoad.chkSQLTransOK(ThisStoreNdx).Checked = True
                        frmWebDownLoad.txtTrnsOKSQLStringFFN(ThisStoreNdx).Text = "Dummy.SQL"
                        MainComplete = Keep
                    End If
                    If Me.txtPattern.Text = "*.*" OrElse Len(Me.txtPattern.Text) = 0 Then
                        Me.txtPattern.Text = "*.csv"
                    End If
                ElseIf FormStores.cboCart(ThisStoreNdx).Text = "Adobe{API}" OrElse
                    FormStores.cboCart(ThisStoreNdx).Text = "Adobe" OrElse
                    FormStores.cboCart(ThisStoreNdx).Text = "weltaVio{API}" OrElse
                    FormStores.cboCart(ThisStoreNdx).Text = "weltaVio" OrElse
                    FormStores.cboCart(ThisStoreNdx).Text = "BusinessCatalyst{API}" OrElse
                    FormStores.cboCart(ThisStoreNdx).Text = "BusinessCatalyst" Then
                    ' All six entries in this condition share the same web-service setup.
                    ' After both chains finish, two of the names are mapped onto a third at
                    ' the end of the method.
                    Me.cmdDownload.Enabled = True
                    If FormStores.optCustNotSetUp(ThisStoreNdx).Checked Then
                        frmStoresAdvanced.lstOptsStore(ThisStoreNdx).SetItemChecked(9, True)
                        .chkSQLTransOK(ThisStoreNdx).Checked = True
                        .txtTrnsOKSQLStringFFN(ThisStoreNdx).Text = "Dummy.cmd"
                        .txtResetSQLFile(ThisStoreNdx).Text = "Dummy.cmd"
                        .optDateRange(ThisStoreNdx).Enabled = False
                        .optLastOrderDate(ThisStoreNdx).Enabled = False
                        .optLastOrder(ThisStoreNdx).Enabled = False
                        .optLastID(ThisStoreNdx).Enabled = False
                        .txtLimitRecords(ThisStoreNdx).Text = "100"
                        FormStores.txtBaseURL(ThisStoreNdx).Text = "https://[yourdomain].worldsecuresystems.com/CatalystWebService/CatalystCRMWebservice.asmx"
                    End If
                    ' Outside the not-set-up block, so an empty base URL gets the placeholder
                    ' address even for a store that is already configured.
                    If FormStores.txtBaseURL(ThisStoreNdx).Text = "" Then
                        FormStores.txtBaseURL(ThisStoreNdx).Text = "https://[yourdomain].worldsecuresystems.com/CatalystWebService/CatalystCRMWebservice.asmx"
                    End If
                Else
                    ' This is the generic fallback for every profile not named above. The
                    ' suffix decides the button setup, and unlike the first suffix check,
                    ' {API} is treated the same as {XML}.
                    If Me.txtPattern.Text = "*.*" OrElse Len(Me.txtPattern.Text) = 0 Then
                        Me.txtPattern.Text = "LorveTor*.txt"
                    End If
                    If Strings.Right(Me.cboCart(ThisStoreNdx).Text, Len("{File}")) = "{File}" Then
                        Me.cmdDownloadItems.Enabled = False
                    ElseIf Strings.Right(Me.cboCart(ThisStoreNdx).Text, Len("{File}")) = "{File2Merge}" Then
                        ''You may not want to merge Orders and Items at the same time like you may do with Yahoo
                        ''You have to do it on a Item by Item basis anyway.
                        Me.cmdDownloadItems.Enabled = False

                    ElseIf Strings.Right(Me.cboCart(ThisStoreNdx).Text, Len("{Download}")) = "{Download}" Then
                        Me.cmdDownload.Visible = True
                        Me.cmdDownload.Enabled = True
                    ElseIf Strings.Right(Me.cboCart(ThisStoreNdx).Text, Len("{ODBC}")) = "{ODBC}" Then
                        Me.cmdDownload.Enabled = True
                        Me.cmdDownload.Text = "Download Orders via ODBC (Select)"
                    ElseIf Strings.Right(Me.cboCart(ThisStoreNdx).Text, Len("{XML}")) = "{XML}" OrElse Strings.Right(Me.cboCart(ThisStoreNdx).Text, Len("{API}")) = "{API}" Then
                        Me.cmdDownload.Enabled = True
                        Me.cmdDownload.Text = "Download Orders via Web Services (and Select)"

                    Else
                        Me.cmdDownload.Enabled = False
                    End If
                End If

                ' This compares the stripped profile, so tagged entries such as "Amazon{API}"
                ' also get option 9. Only AmazonSettlement also gets option 31.
                If CartProfile = "PayPal" OrElse
                   CartProfile = "Yahoo" OrElse
                   CartProfile = "Amazon" OrElse
                   CartProfile = "AmazonSettlement" Then
                    FormStoresAdvanced.lstOptsStore(ThisStoreNdx).SetItemChecked(9, True)
                    If CartProfile = "AmazonSettlement" Then
                        FormStoresAdvanced.lstOptsStore(ThisStoreNdx).SetItemChecked(31, True)
                    End If
                End If
                ' The final pattern fallback. After this line the pattern is never empty or
                ' "*.*".
                If Me.txtPattern.Text = "*.*" OrElse Len(Me.txtPattern.Text) = 0 Then
                    Me.txtPattern.Text = "Orders*.txt"
                End If
                ' The menu item copies the button's state. It must stay after every branch so
                ' it reflects the button's final enabled state for this cart.
                Me.mnuDownload.Enabled = Me.cmdDownload.Enabled

                If Me.txtPattern.Text = "*.*" OrElse Len(Me.txtPattern.Text) = 0 Then
                    Me.txtPattern.Text = "LorveTor*.txt"

                End If

                ' Runs after all comparisons so the chains above still see the original name.
                ' Anything reading CartProfile after this call sees "weltaVio" for these two
                ' profiles.
                If CartProfile = "Adobe" OrElse
                   CartProfile = "BusinessCatalyst" Then
                    CartProfile = "weltaVio"
                End If
            End With 'frmWebDownLoad
            ' Reached only when no exception was thrown. Every early exit and every caught
            ' error leaves the result False.
            CartSetup = True
        Catch ex As Exception
            ' VB sets the Err object inside a Catch block, so Err.Number is read alongside the
            ' exception. Both are kept in the shared Ern and Erd fields.
            Ern = Err.Number
            Erd = ex.Message
            pOutReason = "Cart Setup Err=" & Err.Number & " " & ex.Message
            ' The inner exception's message is appended when there is one, because a wrapping
            ' exception's own message may not show the underlying cause.
            If ex.InnerException IsNot Nothing Then
                pOutReason &= " " & ex.InnerException.Message
            End If
            Dim ss As String = (Strings.Right(ex.StackTrace, 20)) 'For Debugging
            ' While MyTesting is set, execution stops in an attached debugger before the error
            ' is reported.
            If MyTesting Then
                Diagnostics.Debugger.Break()
            End If
            ' Reports the error through the shared error routine, with a Yes/No prompt to
            ' continue or terminate. The function itself still returns False with the reason
            ' in pOutReason.
            DoErrorsNoReturn(pOutReason, "ERROR" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & pOutReason,
                             "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

        End Try
' Both early GoTo exits, normal completion and the Catch path all pass through here. Every call is
' therefore logged with its result, its reason and the store index.
ExitP:
        fnDebug("Cart Setup Exit " & CartSetup & " " & pOutReason & " Storendx=" & ThisStoreNdx, 5, False, True, True, False, False, 100000, 10000000L)
        Return CartSetup
    End Function
#End Region 'Web Cart Set up Info
End Class
