Imports Interop.qbposfc4

Partial Module aaaBase

    ''' <summary>
    ''' The default of -3 (any negative index) keeps the current ThisStoreNdx, so the password box
    ''' of the last selected store is the one scrambled.
    ''' </summary>
    Public Sub DoTxtPW(Optional pStoreNdx As Short = -3)
        If pStoreNdx > -1 Then
            ThisStoreNdx = pStoreNdx
        End If
        PSWD = frmMain.txtPW(ThisStoreNdx).Text
        ' This length is never used, because the loop below reuses LenPswd as its 1-based
        ' character position.
        Dim LenPswd As Integer = Len(frmMain.txtPW(ThisStoreNdx).Text)
        Dim UTimer As Integer
        Dim STimer1 As Integer = DateAndTime.Timer
        ' Pauses for three times the number formed by the last two characters of Timer's text, so
        ' the two timestamps read before and after the pause usually differ.
        CommonM.Sleep(Right(DateAndTime.Timer, 2) * 3)
        Dim STimer2 As Integer = DateAndTime.Timer
        PSWD = frmMain.txtPW(ThisStoreNdx).Text
        ' Wraps the password in the last 4 digits of the first seconds-since-midnight count and
        ' the last 5 of the second, e.g. "AB" at 43210 and 43211 becomes "3210AB43211". Both are
        ' zero-filled, so DecodePSWD finds the password in a box filled before 02:46:40 too.
        frmMain.txtPW(ThisStoreNdx).Text = Right("000" & STimer1, 4) & frmMain.txtPW(ThisStoreNdx).Text & Right("0000" & STimer2, 5)

        Dim pswdInStoreTable As String = frmMain.txtPW(ThisStoreNdx).Text
        Dim UAsc As String
        Dim UChr As String
        Dim UAscChr As String
        ' Shifts each character up by its 1-based position: in "3210AB43211" the '3' (51) becomes
        ' '4' (52) and the '2' (50) becomes '4' (52). The box is rewritten after each step, so it
        ' holds the whole shifted string only once the loop ends.
        For LenPswd = 1 To Len(pswdInStoreTable)
            UAsc = Asc(Mid(pswdInStoreTable, LenPswd, 1))
            UAsc = UAsc + LenPswd
            UChr += Chr(UAsc)
            frmMain.txtPW(ThisStoreNdx).Text = UChr
        Next
    End Sub

    Public Sub DoPayForRenewal(Optional ByRef pOutReason As String = "")
        Dim ThisURL As String = ""
        ' A renewal level is chosen only when thisPV is positive; otherwise nothing is opened and
        ' the caller gets the reason text.
        If thisPV > 0 Then
            ' The level text from pvLevelsAR is placed in the query string with every "+" turned
            ' into "P".
            ThisURL = "https://www.LorveTor.example/ZenCart/index.php?main_page=product_info&cPath=77&products_id=270&opt=" & Replace(pvLevelsAR(thisPV), "+", "P")
            ' ShellExecute opens the address with the default handler; show command 1 shows the
            ' window normally, and the program's path is passed as the working directory.
            retB = CommonM.ShellExecute(0, Nothing, ThisURL, Nothing, OSCommon.AaaTeXEXEPath, 1)
        Else
            pOutReason = "Invalid PV " & thisPV
        End If
    End Sub

    ''' <summary>
    ''' Always returns True; the split result comes back only through the ByRef outputs, which keep
    ''' whatever the caller passed in when no rule applies.
    ''' </summary>
    Public Function MakeCustomerFirstLastName(ByRef pName As String, ByRef pOutFirstName As String, ByRef pOutLastName As String, Optional ByRef pOutReason As String = "") As Boolean
        Dim UBonD As Integer = 0
        Dim OrigCust As String = pName

        ' Splits on single spaces, so doubled spaces produce empty tokens. An empty name still
        ' gives one empty element, which makes UBonD 0 and sends the call to the fallback branch.
        sAR = Split(pName, " ")
        UBonD = sAR.Length - 1

        If OrigCust <> "" And UBonD > 0 Then
            ' When there is a comma, the last word is the first name and the rest is the last
            ' name: "C B, A" gives first "A" and last "C B,". Trim and the default space join keep
            ' the comma, removing only the space left where the blanked slot was.
            If OrigCust.Contains(",") Then
                pOutFirstName = sAR(UBonD)
                sAR(UBonD) = ""
                pOutLastName = Trim(Join(sAR))
            Else
                ' With no comma, the first word is the first name and everything after it is the
                ' last name: "A B C" gives first "A" and last "B C".
                pOutFirstName = sAR(0)
                sAR(0) = ""

                pOutLastName = Trim(Join(sAR))
            End If
        Else
            ' Fallback for an empty name or a single word. It runs only when both outputs arrived
            ' empty and useCustNm has text, and the store's name-format option decides how that
            ' text is placed.
            If pOutLastName = "" And pOutFirstName = "" Then
                If useCustNm <> "" Then
                    If FormStores.optCustNameOnly(ThisStoreNdx).Checked Then
                        UBonD = UBonD
                        pOutLastName = useCustNm
                    ElseIf FormStores.optCustLastAndFirst(ThisStoreNdx).Checked Then
                        ' With the last-and-first option, a single-word (or empty) name puts
                        ' useCustNm in the last name and clears the first name.
                        If UBonD = 0 Then
                            UBonD = UBonD
                            pOutLastName = useCustNm
                            pOutFirstName = ""
                        End If
                    End If
                End If
            End If
        End If
        Return True
    End Function
    Public Function CartDefaultsShow(Optional ByRef pOutReason As String = "") As Boolean
        Dim UBonD As Integer = 0
        ' TABPage is set before Logical_Form_Load runs, so the settings form opens on the
        ' cart-defaults tab.
        TABPage = FormCartDefaults._SSTab1_CartDefaults
        If FormCartDefaults.Logical_Form_Load(FormCartDefaults._SSTab1_CartDefaults, pOutReason) Then
            ' In testing mode the form is shown without blocking, or brought forward if it is
            ' already visible; otherwise ShowDialog blocks until the user closes it.
            If MyTesting Then
                If frmSettings.Visible Then
                    FormCartDefaults.BringToFront()
                Else
                    FormCartDefaults.Show()
                End If
            Else
                FormCartDefaults.ShowDialog()
            End If
            Return True
        Else
            ' On a failed load the function falls through without a Return and gives its default,
            ' False.
            pOutReason = "Logical Form Load failed " & pOutReason
        End If
    End Function

    Public Function ItemChangedFindSub(pDesc1 As String, Optional pSize As String = "", Optional pAttr As String = "", Optional ByRef pOutReason As String = "") As Integer
        Dim UBonD As Integer
        Dim ThisSub As Integer = -200

        ' Array.IndexOf finds the first row whose Desc1 matches exactly and case-sensitively; -1
        ' means no such row, and the function returns -200.
        UBonD = Array.IndexOf(ItemChangedDesc1AR, pDesc1)
        If UBonD > -1 Then
            ' Scans forward from that first Desc1 row and returns the first index at or after it
            ' whose Desc1, size and attribute all equal the inputs; -200 when the scan ends without one.
            For UBonD = UBonD To ItemChangedDesc1AR.Length - 1
                If ItemChangedDesc1AR(UBonD) = pDesc1 AndAlso ItemChangedSizeAR(UBonD) = pSize Then
                    If ItemChangedAttrbAR(UBonD) = pAttr Then
                        ThisSub = UBonD
                        Exit For
                    End If
                End If
            Next
        End If
        Return ThisSub
    End Function

    Public Function IsItTax(Optional ByRef pOutReason As String = "") As Boolean

        Dim UBonD As Integer = 0
        Dim Ubond2 As Integer = 0
        Dim Ubond3 As Integer = 0
        Dim Ubond4 As Integer = 0
        Dim Ubond5 As Integer = 0

        Dim Value As String = ""
        Dim OneTaxItem As String = ""
        Dim ItemName As String = ""
        Dim FieldName As String = ""
        Dim FieldNameValue As String = ""

        Dim ThisValue As String = ""

        Dim UBoundSplit As Integer
        Dim ThisChar As String = ""
        Dim OneValue As String = ""
        Dim OneOption As String = ""
        Dim tChar As Char = ""
        Dim tName As String = ""
        Dim fieldPair As String = ""
        Dim OneSalesType As String = ""
        Dim SalesTypeName As String = ""
        Dim ProductExt As String = ""
        Dim tCost As String = "0"
        Dim tqty As String = ""
        Dim StraightSizeAR() As String = {"S", "XS", "L", "XL", "M", "XM", "OSZ"}
        Dim UBoundSizeAR As Integer = StraightSizeAR.Length - 1
        Dim b() As Boolean
        Dim TaxItem() As String
        Dim UBoundTaxItem As Integer
        Dim ItemTypeVal As String
        Dim TestVal As String

        On Error GoTo Err_Renamed
        retB = 0
        pOutReason = ""
        ' Copies the ticked state of every entry in the store's option list. Indexes 19 to 21 are
        ' read below, so the list needs at least 22 entries or the error handler takes over.
        Dim o(frmStoresAdvanced.lstOptsStore(ThisStoreNdx).Items.Count - 1) As Boolean
        For UBonD = 0 To UBound(o)
            o(UBonD) = frmStoresAdvanced.lstOptsStore(ThisStoreNdx).GetItemChecked(UBonD)
        Next
        ' The tax patterns are separated by ";". An empty box still gives one empty pattern, but
        ' the TestVal <> "" guards mean an empty value never matches it.
        TaxItem = Split(frmStoresAdvanced.txtCartTaxItem(ThisStoreNdx).Text, ";")
        UBoundTaxItem = UBound(TaxItem)
        ItIsTax = False

        TestVal = UCase(Item)
        ' A settlement-file line is tax when its amount description reads "TAX"; this check runs
        ' only for sales-receipt types 1 and 3.
        If CartProfile = AmazonSettlement And ThisStoreVersion = "2" Then
            If UseSalesReceiptType = 1 Or UseSalesReceiptType = 3 Then
                'Need to base is on Settlement File.
                CommonHeadingsM.GetFldIfThere(TestVal, pgmFAmountDesc, True, 0, False, Nothing, True)
                If TestVal = "TAX" Then
                    ItIsTax = True
                End If
            End If
        End If

        If Not ItIsTax Then
            If CartProfile = InfusionSoft Then
                ' Exact match of the line's item type against this profile's tax-type constant.
                ItIsTax = (DBItemType = ItemTypeInfusionSoftTaxCon)
            End If
        End If

        If Not ItIsTax Then
            If o(19) = True Then
                TestVal = UCase(Item)
                If UBoundTaxItem > -1 And TestVal <> "" Then
                    For UBonD = 0 To UBoundTaxItem
                        ' "~" in a pattern stands for a space, and both sides are upper-cased
                        ' before VB Like runs (*, ?, #, [ ]). For example, "SALES~TAX*" matches
                        ' "SALES TAX CA".
                        ThisValue = UCase(Replace(TaxItem(UBonD), "~", " "))
                        If TestVal Like ThisValue Then
                            ItIsTax = True
                            Exit For
                        End If
                    Next
                End If
            End If
        End If

        ' The checks run in a fixed order (item name, then store description, then item type), and
        ' each runs only if the earlier ones failed, so the first hit decides.
        If Not ItIsTax Then
            If o(20) = True Then
                TestVal = UCase(DescFromStore)
                If UBoundTaxItem > -1 And TestVal <> "" Then
                    For UBonD = 0 To UBoundTaxItem
                        ThisValue = UCase(Replace(TaxItem(UBonD), "~", " "))
                        If TestVal Like ThisValue Then
                            ItIsTax = True
                            Exit For
                        End If
                    Next
                End If
            End If
        End If

        If Not ItIsTax Then
            If o(21) = True Then
                TestVal = UCase(DBItemType)
                If UBoundTaxItem > -1 And TestVal <> "" Then
                    For UBonD = 0 To UBoundTaxItem
                        ThisValue = UCase(Replace(TaxItem(UBonD), "~", " "))
                        If TestVal Like ThisValue Then
                            ItIsTax = True
                            Exit For
                        End If
                    Next
                End If
            End If
        End If

        If ItIsTax Then ItemLogicalType = ItemLogicalTypeTaxCon

Exit0:
        fnDebug("Is It Tax Exit " & ItIsTax & " " & pOutReason & " Item=" & Item & " Name=" & TheName, 5, False, True, True, False, False, 100000, 10000000)

        Return ItIsTax

' In testing mode execution stops in the debugger and Resume retries the failing line. Otherwise
' the reason is recorded, the error dialog is shown and execution resumes at Exit0, returning the
' flag as it stood.
Err_Renamed:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Is It Tax Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        pOutReason = Msg
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", vbYesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume Exit0


    End Function


    Public Function IsItShipping(Optional ByRef pOutReason As String = "") As Boolean

        Dim UBonD As Integer = 0
        Dim Ubond2 As Integer = 0
        Dim Ubond3 As Integer = 0
        Dim Ubond4 As Integer = 0
        Dim Ubond5 As Integer = 0

        Dim Value As String = ""
        Dim OneShipItem As String = ""
        Dim ItemName As String = ""
        Dim FieldName As String = ""
        Dim FieldNameValue As String = ""

        Dim ThisValue As String = ""

        Dim UBoundSplit As Integer
        Dim ThisChar As String = ""
        Dim OneValue As String = ""
        Dim OneOption As String = ""
        Dim tChar As Char = ""
        Dim tName As String = ""
        Dim fieldPair As String = ""
        Dim OneSalesType As String = ""
        Dim SalesTypeName As String = ""
        Dim ProductExt As String = ""
        Dim tCost As String = "0"
        Dim tqty As String = ""
        Dim StraightSizeAR() As String = {"S", "XS", "L", "XL", "M", "XM", "OSZ"}
        Dim UBoundSizeAR As Integer = StraightSizeAR.Length - 1
        Dim b() As Boolean
        Dim ShipItem() As String
        Dim UBoundShipItem As Integer
        Dim ItemTypeVal As String
        Dim TestVal As String
        On Error GoTo Err_Renamed
        pOutReason = ""
        ' Uses option indexes 22 to 24 of the same per-store list, so the list needs at least 25
        ' entries.
        Dim o(frmStoresAdvanced.lstOptsStore(ThisStoreNdx).Items.Count - 1) As Boolean
        For UBonD = 0 To UBound(o)
            o(UBonD) = frmStoresAdvanced.lstOptsStore(ThisStoreNdx).GetItemChecked(UBonD)
        Next
        ShipItem = Split(frmStoresAdvanced.txtCartShippingItem(ThisStoreNdx).Text, ";")
        UBoundShipItem = UBound(ShipItem)
        ItIsShipping = False


        ' Unlike the tax check, this runs for every sales-receipt type. A "SHIPPING" description
        ' jumps straight to Exit0 and skips the pattern checks.
        If CartProfile = AmazonSettlement And ThisStoreVersion = "2" Then
            'Need to base is on Settlement File.
            CommonHeadingsM.GetFldIfThere(ThisValue, pgmFAmountDesc, True, 0, B2, Nothing, True)
            If ThisValue <> "" Then
                If ThisValue = "SHIPPING" Then
                    ItIsShipping = True
                    pOutReason = "Amazon Settlement Amount Desc=" & ThisValue
                    GoTo Exit0
                End If
            End If
        End If

        TestVal = UCase(Item)
        If Not ItIsShipping Then
            If CartProfile = InfusionSoft Then
                ItIsShipping = (DBItemType = ItemTypeInfusionSoftShippingCon)
            End If
        End If

        If Not ItIsShipping Then
            ' Same pattern matching as IsItTax, but against the shipping list and options 22 to
            ' 24.
            If o(22) = True Then
                If UBoundShipItem > -1 And TestVal <> "" Then
                    For UBonD = 0 To UBoundShipItem
                        ThisValue = UCase(Replace(ShipItem(UBonD), "~", " "))
                        If TestVal Like ThisValue Then
                            ItIsShipping = True
                            Exit For
                        End If
                    Next
                End If
            End If
        End If

        If Not ItIsShipping Then
            If o(23) = True Then
                TestVal = UCase(DescFromStore)
                If UBoundShipItem > -1 And TestVal <> "" Then
                    For UBonD = 0 To UBoundShipItem
                        ThisValue = UCase(Replace(ShipItem(UBonD), "~", " "))
                        If TestVal Like ThisValue Then
                            ItIsShipping = True
                            Exit For
                        End If
                    Next
                End If
            End If
        End If

        If Not ItIsShipping Then
            If o(24) = True Then
                TestVal = UCase(DBItemType)
                If UBoundShipItem > -1 And TestVal <> "" Then
                    For UBonD = 0 To UBoundShipItem
                        ThisValue = UCase(Replace(ShipItem(UBonD), "~", " "))
                        If TestVal Like ThisValue Then
                            ItIsShipping = True
                            Exit For
                        End If
                    Next
                End If
            End If
        End If

Exit0:
        ' A shipping line has its Item replaced by ShipMethod. A later IsItTax or IsItDiscount
        ' call on the same line therefore tests the shipping method's name, not the original item.
        If ItIsShipping Then
            ItemLogicalType = ItemLogicalTypeShippingCon
            Item = ShipMethod 'sets the item to ShipMethod (has to be a QB shipping method)
        End If

        fnDebug("Is It Shipping Exit " & ItIsShipping & " " & pOutReason, 7, False, True, True, False, False, 100000, 10000000)

        Return ItIsShipping
' After the error dialog this handler does not resume to Exit0. The function ends with its default
' False, so no Item swap or exit log happens.
Err_Renamed:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Is It Shipping Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", vbYesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)


    End Function

    Public Function IsItDiscount(Optional ByRef pOutReason As String = "") As Boolean

        Dim UBonD As Integer = 0
        Dim Ubond2 As Integer = 0
        Dim Ubond3 As Integer = 0
        Dim Ubond4 As Integer = 0
        Dim Ubond5 As Integer = 0

        Dim Value As String = ""
        Dim OneDiscountItem As String = ""
        Dim ItemName As String = ""
        Dim FieldName As String = ""
        Dim FieldNameValue As String = ""

        Dim ThisValue As String = ""

        Dim UBoundSplit As Integer
        Dim ThisChar As String = ""
        Dim OneValue As String = ""
        Dim OneOption As String = ""
        Dim tChar As Char = ""
        Dim tName As String = ""
        Dim fieldPair As String = ""
        Dim OneSalesType As String = ""
        Dim SalesTypeName As String = ""
        Dim ProductExt As String = ""
        Dim tCost As String = "0"
        Dim tqty As String = ""
        Dim StraightSizeAR() As String = {"S", "XS", "L", "XL", "M", "XM", "OSZ"}
        Dim UBoundSizeAR As Integer = StraightSizeAR.Length - 1
        Dim b() As Boolean
        Dim DiscountItem() As String
        Dim UBoundDiscountItem As Integer
        Dim ItemTypeVal As String
        Dim TestVal As String = ""
        Dim TestVals As String = ""
        Dim RetVal As String = ""
        Dim RetVals As String = ""

        On Error GoTo Err_Renamed
        pOutReason = ""
        ' Uses option indexes 25 to 27, so the per-store list needs at least 28 entries.
        Dim o(frmStoresAdvanced.lstOptsStore(ThisStoreNdx).Items.Count - 1) As Boolean
        For UBonD = 0 To UBound(o)
            o(UBonD) = frmStoresAdvanced.lstOptsStore(ThisStoreNdx).GetItemChecked(UBonD)
        Next
        DiscountItem = Split(frmStoresAdvanced.txtCartDiscountItem(ThisStoreNdx).Text, ";")
        UBoundDiscountItem = UBound(DiscountItem)
        ItIsDiscount = False

        ' Settlement checks run only for sales-receipt type 1, and both comparisons are exact and
        ' case-sensitive.
        If CartProfile = AmazonSettlement Then
            If UseSalesReceiptType = 1 Then
                CommonHeadingsM.GetFldIfThere(TestVal, pgmFAmountType, False, 0, False, Nothing, True)
                If TestVal = "Promotion" Then
                    ItIsDiscount = True
                End If

                CommonHeadingsM.GetFldIfThere(TestVal, pgmFAmountDesc, False, 0, False, Nothing, True)
                ' A shipping chargeback is turned into a discount line on the item chosen in the
                ' main form's discount box, but only when that box has text. Item and
                ' ThisItemListID are both overwritten.
                If TestVal = "ShippingChargeback" Then
                    'SO we need to use the Item from the selector label in corner.
                    If Not FormMain.cboDiscountItem.Text = "" Then
                        Item = FormMain.cboDiscountItem.Text
                        ThisItemListID = TheItemDiscountListID
                        ItIsDiscount = True
                        pOutReason = "Amazon Settlement Shipping Chargeback Desc=" & TestVal & " Using Item=" & Item & "/" & ThisItemListID
                    End If
                End If
            End If
        End If

        If CartProfile = InfusionSoft Then
            ' This assignment replaces any earlier result instead of adding to it, so for this
            ' profile the item type alone sets the flag before the pattern checks.
            ItIsDiscount = (DBItemType = ItemTypeInfusionSoftDiscountCon)
        End If

        If Not ItIsDiscount Then
            TestVal = UCase(Item)
            ' RetVals and TestVals collect the tested values and the patterns tried, only for the
            ' exit log line below.
            RetVals = RetVals & TestVal & " ID "
            If o(25) = True Then
                If UBoundDiscountItem > -1 And TestVal <> "" Then
                    For UBonD = 0 To UBoundDiscountItem
                        ThisValue = UCase(Replace(DiscountItem(UBonD), "~", " "))
                        TestVals = TestVals & ThisValue & " ID" & UBonD & " "
                        If TestVal Like ThisValue Then
                            ItIsDiscount = True
                            Exit For
                        End If
                    Next
                End If
            End If
        End If
        TestVals = TestVals & " IDs done "
        If Not ItIsDiscount Then
            If o(26) = True Then
                TestVal = UCase(DescFromStore)
                RetVals = RetVals & TestVal & " Desc "
                If UBoundDiscountItem > -1 And TestVal <> "" Then
                    For UBonD = 0 To UBoundDiscountItem
                        ThisValue = UCase(Replace(DiscountItem(UBonD), "~", " "))
                        TestVals = TestVals & ThisValue & " Desc" & UBonD & " "
                        If TestVal Like ThisValue Then
                            ItIsDiscount = True
                            Exit For
                        End If
                    Next
                End If
            End If
        End If
        TestVals = TestVals & " Descs done "
        If Not ItIsDiscount Then
            If o(27) = True Then
                TestVal = UCase(DBItemType)
                RetVals = RetVals & TestVal & " type "
                If UBoundDiscountItem > -1 And TestVal <> "" Then
                    For UBonD = 0 To UBoundDiscountItem
                        ThisValue = UCase(Replace(DiscountItem(UBonD), "~", " "))
                        If TestVal Like ThisValue Then
                            ItIsDiscount = True
                            Exit For
                        End If
                    Next
                End If
            End If
        End If
        TestVals = TestVals & " Types done "

        ' Assigning the function name and returning it give the same value; ItemLogicalType
        ' changes only on a match.
        IsItDiscount = ItIsDiscount
        If ItIsDiscount Then
            ItemLogicalType = ItemLogicalTypeDiscCon
        End If

        fnDebug("Is It Discount Exit " & IsItDiscount & " " & pOutReason & " vals=" & RetVals & " opts=" & TestVals & " Item=" & Item & " Order=" & OrderIDStr, 5, False, True, True, False, False, 100000, 10000000)

        Return IsItDiscount
' As in IsItShipping, the handler does not resume to an exit label, so after the error dialog the
' function returns False.
Err_Renamed:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Is It Discount Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", vbYesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)


    End Function

End Module
