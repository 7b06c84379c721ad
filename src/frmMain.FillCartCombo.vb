Imports System.IO
Imports Newtonsoft.Json
Imports System.Net.Http
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Runtime.InteropServices
Imports WooCommerceNET

Partial Friend Class frmMain
    Inherits Form

    ''-- 11/17/2023

    ''' <summary>
    ''' Fills every store's cart picker with the same fixed list of carts and marketplaces, with a
    ''' blank entry at position 0. As it fills, it stores each cart's position in a matching cc*
    ''' variable, which other code can use to recognise a selection by index. It then picks
    ''' DefaultCart in the current store's picker and resizes the KWS* import-tracking arrays so
    ''' that every cart position has a slot. When thisPV is 1, only the first picker is reduced to a
    ''' single disabled blank entry, and the arrays are left as they were. Returns True on success;
    ''' on an error it returns False and pOutReason holds the message.
    ''' </summary>
    Function FillCBOCart(Optional ByRef pOutReason As String = "") As Boolean
        '' 1/10/2022 this removes the items from cboCart for previous store 
        Dim X As Short
        Dim Y As Short
        Dim M As Short
        Dim Z As Short

        On Error GoTo Err_
        ' The reason is cleared up front so that after a successful call it is always empty; only
        ' the error handler fills it.
        pOutReason = ""
        ' This branch jumps straight to L0, so it skips the cart list, the default selection and
        ' the ReDim block below.
        If thisPV = 1 Then
            cboCart(0).Items.Clear()
            cboCart(0).Items.Add("")

            cboCart(0).Enabled = False
            cboCart(0).SelectedIndex = 0
            fnDebug(("Fill CBO Cart Light or Limited " & thisPV & " Limited=") & "")
            FillCBOCart = True
            GoTo L0
        End If
        ''-- default back to store 1 a/or current store
        ' 10/28/2016

        cboCart(ThisStoreNdx).Items.Clear()

        ' Each picker is cleared and refilled in the same order, so every cc* variable is simply
        ' rewritten with the same value on each pass. The variables only describe positions that
        ' all pickers share, because the order is identical.
        For Each CBO In cboCart
            CBO.Items.Clear()
            CBO.Items.Add("")

            CBO.Items.Add("3DCart{API}")
            ' The position is read as Count - 1 right after each Add. With the blank at 0,
            ' 3DCart{API} gets 1, AceFlex{ODBC} 2, Adobe 3 and Amazon 4. Inserting or moving an
            ' entry shifts every cc* value that comes after it.
            cc3DCartAPI = CBO.Items.Count - 1
            CBO.Items.Add("AceFlex{ODBC}")
            ccAceFlexODBC = CBO.Items.Count - 1
            ' Some entries, such as this one, have no cc* variable, so code can only tell them
            ' apart by their text.
            CBO.Items.Add("Adobe")

            CBO.Items.Add("Amazon")
            ccAmazon = CBO.Items.Count - 1
            CBO.Items.Add("Amazon{API}")

            CBO.Items.Add("AmazonFBA") ' 9/12/20
            CBO.Items.Add("AmazonFBA{API}") ' 9/12/20
            CBO.Items.Add("AmazonSettlement")
            ccAmazonSettlement = CBO.Items.Count - 1

            CBO.Items.Add("AmazonSettlement{API}")
            ' The list is not strictly alphabetical: Americart comes before Actinic, and
            ' ChannelAdvisors before CartKeeper{ODBC}. Positions follow the order of these Add
            ' calls, not the sort order of the names.
            CBO.Items.Add("Americart")
            ccAmericart = CBO.Items.Count - 1
            CBO.Items.Add("Actinic{ODBC}")
            ccActinicODBC = CBO.Items.Count - 1
            CBO.Items.Add("ASPDotNetStoreFront{ODBC}")
            ccASPDotNetStoreFrontODBC = CBO.Items.Count - 1
            CBO.Items.Add("AuthorizeNet{Email}")
            ccAuthorizeNetEmail = CBO.Items.Count - 1
            CBO.Items.Add("BigCommerce{API}")
            CBO.Items.Add("BrightStores")
            ccBrightStores = CBO.Items.Count - 1
            CBO.Items.Add("BusinessCatalyst")
            CBO.Items.Add("Cart32{ODBC}")
            ccCart32ODBC = CBO.Items.Count - 1
            CBO.Items.Add("CartKeeper")
            ccCartKeeper = CBO.Items.Count - 1
            CBO.Items.Add("ChannelAdvisors")
            ccChannelAdvisors = CBO.Items.Count - 1
            CBO.Items.Add("CartKeeper{ODBC}")
            ccCartKeeperODBC = CBO.Items.Count - 1
            CBO.Items.Add("CoreXpand{File}")
            ccCoreXpandFile = CBO.Items.Count - 1
            CBO.Items.Add("CS-Cart{Download}") ' 2/11/21
            ccCSCartDownload = CBO.Items.Count - 1
            CBO.Items.Add("CS-Cart{ODBC}")
            ccCSCartODBC = CBO.Items.Count - 1
            CBO.Items.Add("CubeCart{Download}")
            ccCubeCart = CBO.Items.Count - 1
            CBO.Items.Add("CubeCart{ODBC}")
            ccCubeCartODBC = CBO.Items.Count - 1
            CBO.Items.Add("CustomCart{Download}") ' 8/12/2022
            ccCustomCartDownload = CBO.Items.Count - 1
            CBO.Items.Add("CustomCart{File2Merge}") ' 6/28/2021
            ccCustomCartFile2Merge = CBO.Items.Count - 1
            CBO.Items.Add("CustomCart{File}") ' 6/28/2021
            ccCustomCartFile = CBO.Items.Count - 1
            CBO.Items.Add("CustomCart{ODBC}") ' 4/9/2015
            ccCustomCartODBC = CBO.Items.Count - 1
            CBO.Items.Add("Diamond")
            ccDiamond = CBO.Items.Count - 1
            CBO.Items.Add("EBay{API}")
            CBO.Items.Add("ECommerceTemplates{Download}")
            ccECommerceTemplatesDownload = CBO.Items.Count - 1
            CBO.Items.Add("ECommerceTemplates{ODBC}")
            ccECommerceTemplatesODBC = CBO.Items.Count - 1
            CBO.Items.Add("EIS{ODBC}")
            ccEIS = CBO.Items.Count - 1
            CBO.Items.Add("weltaVio")
            CBO.Items.Add("File {FTP}") ' 9/13/18
            ccFileFTP = CBO.Items.Count - 1
            CBO.Items.Add("Hikashop{ODBC}") ' 4/5/2023
            CBO.Items.Add("HomeStead{File}") ' 3/10/2021
            CBO.Items.Add("Interchange{Download}")
            ccInterchange = CBO.Items.Count - 1
            CBO.Items.Add("Interspire{ODBC}")
            CBO.Items.Add("Kyozou{File}")
            ccKyozouFile = CBO.Items.Count - 1
            CBO.Items.Add("Magento{API}") ' 7/5/18
            CBO.Items.Add("Miva5{ODBC}") ' 3/10/2021
            ccMiva5ODBC = CBO.Items.Count - 1
            CBO.Items.Add("nsCommerce{API}")
            ccNSCommerceAPI = CBO.Items.Count - 1
            CBO.Items.Add("nsCommerce{File}")
            ccNSCommerceFile = CBO.Items.Count - 1
            CBO.Items.Add("osCommerce{ODBC}")
            ccosCommerceODBC = CBO.Items.Count - 1
            CBO.Items.Add("osCommerce")
            ccosCommerce = CBO.Items.Count - 1
            CBO.Items.Add("PayPal")
            ccPayPal = CBO.Items.Count - 1
            CBO.Items.Add("PayPal{XML}") ' 12/12/2021
            ccPayPalXML = CBO.Items.Count - 1
            CBO.Items.Add("PDGCART")
            ccPDGCart = CBO.Items.Count - 1
            CBO.Items.Add("PDGCommerce{ODBC}")
            ccPDGCommerceODBC = CBO.Items.Count - 1
            CBO.Items.Add("ProductCart{ODBC}")
            ccProductCartODBC = CBO.Items.Count - 1
            CBO.Items.Add("ProductCart{API}")
            CBO.Items.Add("ProStores")
            ccProStores = CBO.Items.Count - 1
            CBO.Items.Add("Shopify{API}") ' 6/9/2022
            CBO.Items.Add("Shopify{File}") ' 6/9/2022
            CBO.Items.Add("SureDone{API}")
            CBO.Items.Add("StoreFront{ODBC}")
            ccStoreFrontODBC = CBO.Items.Count - 1
            CBO.Items.Add("Transaction Manager")
            ccTransactionAmerica = CBO.Items.Count - 1
            CBO.Items.Add("UberCart{ODBC}") ' 9/27/2019
            ccUberCartODBC = CBO.Items.Count - 1
            CBO.Items.Add("VirtueMart")
            ccVirtueMart = CBO.Items.Count - 1
            CBO.Items.Add("VirtueMart{ODBC}") ' 9/24/18
            ccVirtualMartODBC = CBO.Items.Count - 1


            CBO.Items.Add("Volusion{API}")
            ccVolisionAPI = CBO.Items.Count - 1 ' 7/19/18
            CBO.Items.Add("Volusion{File}")
            ccVolusionFile = CBO.Items.Count - 1 ' 7/5/18
            CBO.Items.Add("VPASP{ODBC}")
            ccVPASPODBC = CBO.Items.Count - 1 ' 12/6/2018
            CBO.Items.Add("WooCommerce{API}") ' 10/8/2019
            CBO.Items.Add("Yahoo")
            ccYahoo = CBO.Items.Count - 1
            CBO.Items.Add("ZenCart")
            ccZenCart = CBO.Items.Count - 1
            CBO.Items.Add("ZenCart{ODBC}") ' 5/5/2017
            ccZenCartODBC = CBO.Items.Count - 1
            ' The total count, blank included, equals ZenCart{ODBC}'s position plus one, so it
            ' stays one past the last valid cart index.
            ccAllCarts = CBO.Items.Count ' 2/8/17
        Next CBO

        ''-- default back to store 1 a/or current store
        ' 10/28/2016
        If cboCart(ThisStoreNdx).Items.Count > 0 Then cboCart(ThisStoreNdx).SelectedIndex = 0

        For X = 0 To cboCart(ThisStoreNdx).Items.Count - 1
            ' The match ignores case, so a DefaultCart of "shopify{api}" still selects
            ' "Shopify{API}". Only the current store's picker gets this default.
            If UCase(cboCart(ThisStoreNdx).Items(X).ToString) = UCase(DefaultCart) Then
                cboCart(ThisStoreNdx).SelectedIndex = X
                Exit For
            End If
        Next X
        ' Every picker holds the same list, so the first picker's count holds for all of them.
        M = cboCart(0).Items.Count

        ' VB arrays run from 0 to the ReDim bound, so each array gets M + 1 slots and any cart
        ' position from 0 to M - 1 can be used as an index. Because Preserve is not used, every
        ' call discards any earlier tracking values.
        ReDim KWSFromDateAR(M)
        ReDim KWSToDateAR(M)
        ReDim KWSFromTimeAR(M)
        ReDim KWSToTimeAR(M)

        ReDim KWSLastDateAR(M)
        ReDim KWSLastTimeAR(M)

        ReDim KWSFromOrderAR(M)
        ReDim KWSToOrderAR(M)

        ReDim KWSLastOrderAR(M)
        ReDim KWSFromOrderIDAR(M)
        ReDim KWSToOrderIDAR(M)

        ReDim KWSLastOrderIDAR(M)
        ReDim KWSCartCRLFar(M)
        ReDim KWSCartFTypeAR(M)

        ReDim KWSLastImporterOrderAR(M) ' 1/5/2020
        ReDim KWSLastImporterOrderIDAR(M)
        FillCBOCart = True
L0:
        ' Both the success path and the error path end here, so every call logs its result and any
        ' reason.
        fnDebug(("Fill CBO Cart Exit " & FillCBOCart) & " " & pOutReason, , , True, True)
        Exit Function

Err_:
        Ern = Err.Number : Erd = Err.Description : Msg = "Fill CBO Cart Err=" & Ern & " " & Erd
        ' In testing mode the handler halts in the debugger, and Resume then re-runs the failing
        ' statement.
        If MyTesting Then Stop : Resume
        Msg = "Error occurred trying to get populates cbo carts " & vbNewLine & Msg
        pOutReason = Msg
        DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & vbTab & Msg)
        ' The handler never sets the return value, so it stays at its default of False, and the
        ' caller sees the failure through both that result and pOutReason.
        Resume L0

    End Function

End Class
