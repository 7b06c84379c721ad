''' <summary>
''' Module-level state; the parallel arrays below and the counters are shared by every tax function
''' here and by code outside this module.
''' </summary>
Module Taxes
    ''' <summary>
    ''' Category that IsTaxExcluded replaces with the non-tax item when the current marketplace is
    ''' on the exclusion list.
    ''' </summary>
    Public   useCustTaxCategory As String
    Public   UseTaxCategory As String
    Public   ItemCategory As String

    ''' <summary>
    ''' Number of rows loaded from the external tax table by GetTaxCodeTable, and the next free slot
    ''' while loading; 0 means no table, and both lookup functions test it before searching.
    ''' </summary>
    Public   TaxCodesTabNdx As Integer
    ''' <summary>
    ''' Index of the most recent FindTaxCodeTable result: a row index, -1 or -2. Each sales tax
    ''' function first sets its own starting value here; -333 is the value before any lookup has
    ''' run.
    ''' </summary>
    Public   ThisTaxCodesTabNdx As Integer = -333


    ''' <summary>
    ''' Parallel arrays: the same index in each one describes one table row, filled column by column
    ''' from the file in GetTaxCodeTable.
    ''' </summary>
    Public   TaxCodesTabKeyAR() As String
    Public   TaxCodesTabItemAR() As String
    Public   TaxCodesTabCodeAR() As String
    Public   TaxCodesTabRateStrAR() As String
    Public   TaxCodesShippingAR() As String
    Public   TaxCodesTabTaxInclBolAR() As Boolean
    Public   TaxAccntTabAR() As String
    Public   TaxCodesTabStoreNmAR() As String

    ''' <summary>
    ''' Zero-based column positions within one delimited table line. The line is padded out to
    ''' TaxCodeTabMaxEn, so every index up to the account column can be read.
    ''' </summary>
    Public   Const TaxCodeTabKeyEn As Integer = 0
    Public   Const TaxCodeTabTaxItemEn As Integer = 1
    Public   Const TaxCodeTabCodeEn As Integer = 2
    Public   Const TaxCodeTabRateEn As Integer = 3
    Public   Const TaxCodeTabShippingEn As Integer = 4
    Public   Const TaxCodesTabTaxInclEn As Integer = 5
    Public   Const TaxCodeTabStoreNmEn As Integer = 6
    Public   Const TaxCodeTabAccntEn As Integer = 7
    Public   Const TaxCodeTabMaxEn As Integer = 7

    '09/09/2020
    Public  Function  DoTransSalesTaxByNotUsed(ByRef pTransAdd as Object, ByRef pOutTaxItem As string, ByRef pOutTaxCode As String,ByRef  pTaxAmtNot0TF  As string,
                                          Optional ByRef pIfTaxAmtTaxIsOn As Boolean = vbFalse, Optional ByRef pWhere As String = "") As Boolean

        Dim DoTaxBy As Boolean
        Dim i As Integer = 0, ndx As Integer = 0
        Dim TaxCodeItemnLn As Integer = 0
        Dim tmpInt As Integer = 0

        Dim taxState As String = ""
        Dim poState As String = "" ' bill address
        Dim taxPostalCode As String = ""
        Dim taxCountry As String = ""
        Dim shipState As String = ""
        Dim shipPostCode As String = ""
        Dim shipCountry As String = ""
        Dim iniTaxx As String = ""
        Dim abcd As String = ""
        Dim ItemCategory As String = ""

        On Error GoTo DoErr

        Call FnDebug( "Do Trans Sales Tax By Entry " & pWhere & " " & pIfTaxAmtTaxIsOn)

        ' Both outputs are cleared first, so every early exit that doesn't set them returns them
        ' empty.
        pOutTaxItem = ""
        pOutTaxCode = ""

        If PaySalesTax < 0 Then DoTransSalesTaxByNotUsed = True : GoTo GetOut

        If 0 And QBCountry <> "US" And QBCountry <> "UK" Then DoTransSalesTaxByNotUsed = True : GoTo GetOut ' nothing to show. Tax Code not on invoice for all other countries

        ' Key used when the generic external-file option is selected, read from the mapped import
        ' field.
        Call GetFldIfThere(iniTaxx, pgmFTaxGenericLookupFld, True) ' this is Val of txt ie starts with 0001 etc

        Dim PostalCodeNo, StateNo, CountryNo, taxByZipFromSt As String


        PostalCodeNo = "" : CountryNo = "" : taxByZipFromSt = ""
  
        ' Option 0 returns True with both outputs still empty, so the caller's own values stand.
        If FormSettings.optTaxesNewCust(0).Checked Then DoTransSalesTaxByNotUsed = True : GoTo GetOut ' is all taxing done already

        If FormSettings.optTaxesNewCust(2).Checked Then  ' No Sales Tax Code
            pOutTaxCode = DefaultNonTaxableSalesTaxCode
            DoTransSalesTaxByNotUsed = True
            pOutTaxItem = FormSettings.cboTaxCategory.Text
            If pOutTaxCode = "" Then pOutTaxCode = DefaultNonTaxableSalesTaxCode
            GoTo GetOut
        End If

        ' Option 1 pairs the taxable default code with the non-tax item and ends here, skipping
        ' any address lookup.
        If FormSettings.optTaxesNewCust(1).Checked Then  ' No Tax  ' use the opposite non tax code below
            pOutTaxCode = DefaultTaxableSalesTaxCode '
            pOutTaxItem = frmSettings.cboNonTaxItem.Text
            If pOutTaxCode = "" Then pOutTaxCode = DefaultTaxableSalesTaxCode
            DoTransSalesTaxByNotUsed = True
            GoTo GetOut
        End If

        ' With no transaction object the result stays False and the outputs stay empty.
        If pTransAdd Is Nothing Then
            Call FnDebug("Do Trans Sales Tax by p Trans Add is nothing ")
            GoTo GetOut
        End If

  
        ' Only the State read is wrapped in Resume Next, so a failure there leaves taxState empty
        ' and carries on. Errors on PostalCode or Country still go to DoErr.
        If pTransAdd.BillAddress IsNot Nothing Then
            On Error Resume Next
            QBPOSGetVal(pTransAdd.BillAddress.State, taxState)
            On Error GoTo DoErr
            QBPOSGetVal(pTransAdd.BillAddress.PostalCode, taxPostalCode)
            QBPOSGetVal(pTransAdd.BillAddress.Country, taxCountry)
           
        End If

        If pTransAdd.ShipAddress IsNot Nothing Then
            On Error Resume Next
            QBPOSGetVal(pTransAdd.ShipAddress.State, shipState)
            On Error GoTo DoErr
            QBPOSGetVal(pTransAdd.ShipAddress.PostalCode, shipPostCode)
            QBPOSGetVal(pTransAdd.ShipAddress.Country, shipCountry)
          
        End If
        '12/08/2011
        If Not DoTaxBy Then
            Call GetFldIfThere(taxState, pgmFBSTATE, False)
            Call GetFldIfThere(taxPostalCode, pgmFBPOSTALCODE, False)
            Call GetFldIfThere(taxCountry, pgmFBCOUNTRY, False)
            Call GetFldIfThere(shipState, pgmFSSTATE, False)
            Call GetFldIfThere(shipPostCode, pgmFSPOSTALCODE, False)
            Call GetFldIfThere(shipCountry, pgmFSCOUNTRY, False)
        End If

        ' Option 3 prefers bill-to values and falls back to ship-to for each part on its own.
        ' Option 4 does the reverse.
        If FormSettings.optTaxesNewCust(3).Checked Then ' use bill
            taxByZipFromSt = taxState
            If taxByZipFromSt = "" Then taxByZipFromSt = shipState
            PostalCodeNo = taxPostalCode
            If PostalCodeNo = "" Then PostalCodeNo = shipPostCode
            CountryNo = taxCountry
            If CountryNo = "" Then CountryNo = shipCountry
        ElseIf FormSettings.optTaxesNewCust(4).Checked Then ' Ship
            taxByZipFromSt = shipState
            If taxByZipFromSt = "" Then taxByZipFromSt = taxState
            PostalCodeNo = shipPostCode
            If PostalCodeNo = "" Then PostalCodeNo = taxPostalCode
            CountryNo = shipCountry
            If CountryNo = "" Then CountryNo = taxCountry
        ElseIf FormSettings.optTaxesNewCust(5).Checked Then ' Tax Hybrid
            taxByZipFromSt = taxState & vbTab & shipState
            PostalCodeNo = taxPostalCode & vbTab & shipPostCode
            CountryNo = taxCountry & vbTab & shipCountry
        Else
            taxByZipFromSt = shipState
            PostalCodeNo = shipPostCode
            CountryNo = shipCountry
            If CountryNo = "" Then CountryNo = taxCountry
        End If

        Dim StateNoU, TaxPostalCodeNoU, TaxCountryNoU As String

        StateNoU = UCase(taxByZipFromSt)
        TaxPostalCodeNoU = UCase(PostalCodeNo)
        TaxCountryNoU = UCase(CountryNo)


        If TaxCountryNoU <> QBCountry Then ' not a good check
        End If
        ' Starting marker; it stays in place when the state-row list is used instead of the
        ' external table.
        ThisTaxCodesTabNdx = -11231
        Dim TaxKey As String
        ' The external table is used only when one of these three options is set and at least one
        ' row is loaded.
        If (FormSettings.optTaxUseStateCodeExternalFile.Checked Or
                FormSettings.optTaxUsePostalCodeExternalFile.Checked Or
                FormSettings.optTaxUseGenericExternalFile.Checked) And TaxCodesTabNdx > 0 Then
            ' Find select codes
            ItemCategory = ""
            ' The later checks override the earlier ones, so the key priority is generic, then
            ' county, then postal code, then state. For example, with the postal option "90210" is
            ' looked up instead of "CA".
            taxState = "" : taxByZipFromSt = ""
            TaxKey = StateNoU ' state
            If FormSettings.optTaxUsePostalCodeExternalFile.Checked Then TaxKey = TaxPostalCodeNoU ' Zip
            If FormSettings.optTaxUseCountyExternalFile.Checked Then TaxKey = TaxCountryNoU
            If FormSettings.optTaxUseGenericExternalFile.Checked Then TaxKey = iniTaxx
            DoTransSalesTaxByNotUsed = False
            ' FindTaxCodeTable returns -1 or -2 on a miss, so only ndx > -1 copies a code and
            ' item. A miss leaves both outputs empty.
            ndx = FindTaxCodeTable(TaxKey)
            ThisTaxCodesTabNdx = ndx

            If ndx > -1 Then


                pOutTaxCode = TaxCodesTabCodeAR(ndx)
                pOutTaxItem = TaxCodesTabItemAR(ndx)
            End If

            ' don't test country for multi tax tables

        Else
            ' Linear scan of the settings-form state rows. The outputs are reset on each pass, so
            ' they end empty unless an enabled, non-blank row matches the state
            ' case-insensitively.
            For ndx = 0 To FormSettings.cboItemTax.Count - 1
                pOutTaxItem = ""
                pOutTaxCode = ""
                If FormSettings.txtSalesTaxState(ndx).Enabled = vbTrue Then
                    If FormSettings.txtSalesTaxState(ndx).Text <> "" Then
                        If StateNoU = UCase(FormSettings.txtSalesTaxState(ndx).Text) Then
                            pOutTaxItem = FormSettings.cboItemTax(ndx).Text
                            pOutTaxCode = FormSettings.cboTaxCode(ndx).Text

                            ' A matching row with a blank code still yields the taxable default
                            ' code; the first match wins.
                            If pOutTaxCode = "" Then pOutTaxCode = DefaultTaxableSalesTaxCode
                            Exit For
                        End If
                    End If
                End If
            Next

        End If

        ' When nothing matched, a first character of T, Y or 1 (any case) in pTaxAmtNot0TF still
        ' assigns cboTaxCategory. The code stays empty. For example, "yes" counts, but "false" and
        ' "" do not.
        ItemCategory = UCase(Left(pTaxAmtNot0TF, 1))
        B = (ItemCategory = "T" Or ItemCategory = "Y" Or ItemCategory = "1")
        If pOutTaxCode = "" And pOutTaxItem = "" And B Then
            pOutTaxItem = FormSettings.cboTaxCategory.Text
        End If
GetOut:
        Call FnDebug("Do Trans Sales Tax By Exit " & DoTransSalesTaxByNotUsed & " Code=" & pOutTaxCode & " item=" & pOutTaxItem)
        Exit Function

' In testing mode execution stops and retries the failing statement. The listed error numbers skip
' to the next statement. Anything else shows the dialog and leaves through GetOut with the result
' unchanged.
DoErr:
        Ern  = Err.Number
        Erd  = Err.Description
        Msg = "Do Trans Sales Tax By Err=" & Ern & " " & Erd
        If MyTesting Then Stop : Resume
        If Ern = 438 Or Ern = -2147220725 Then Resume Next
        Call DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate",
                              MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume GetOut

    End Function
    ' 09/09/2020
    Public Function DoCustomerSalesTaxBy(ByRef pOutTaxCategory As string, ByRef pOutTaxCode As String, pTaxAmtNot0TF As String, Optional ByRef pOutReason As String = "") As Boolean

        Dim DoTaxBy As Boolean
        Dim i As Integer, ndx As Integer

        Dim theZipCode As String = "", theCountry As String = "", theState As String = ""
        Dim taxByZipFromSt As String = ""
        Dim taxByCountryFromSt As String = ""
        Dim ThePostalZip As String = ""
        Dim BillCountry As String = "", ShipCountry As String = ""
        Dim BillState As String = "", ShipState As String = ""
        Dim theTaxCodeNo As String = "", theCountryNo As String = "", taxByZipFromStNo As String = ""

        Dim theTaxCatNo As String = "", theTaxAmtNo, GenTaxTabKey As String

        On Error GoTo DoErr

        retB  = 0  ' default
        pOutReason = ""
        ' Default output. Paths that find nothing keep the taxable default code.
        pOutTaxCode = DefaultTaxableSalesTaxCode
  
        ' Snapshot of the option buttons. The array is sized Count, one larger than needed, so
        ' indexes 0 to Count-1 are filled.
        ReDim OptsTaxesAR(FormSettings.optTaxesNewCust.Count)
        For i = 0 To FormSettings.optTaxesNewCust.Count - 1
            OptsTaxesAR(i) = FormSettings.optTaxesNewCust(i).Checked
        Next

        theTaxAmtNo = ""
        Call GetFldIfThere(theTaxAmtNo, pgmFSalesTax, False, 0, B2)
        ' The header and line tax fields are summed by GetTaxAmt. The Double is stored back as
        ' text and read again with CDbl below.
        theTaxAmtNo = GetTaxAmt()

        ' Zero tax with option 6 returns the non-tax category and a reason, with the result left
        ' False. The code stays the taxable default.
        If CDbl(theTaxAmtNo) = 0 Then
            If FormSettings.optTaxesNewCust(6).Checked Then
                pOutTaxCategory = FormSettings.cboNonTaxItem.Text
                pOutReason = "No Tax and If Col "
                GoTo GetOut
            End If
        End If
        Call GetFldIfThere(GenTaxTabKey, pgmFTaxGenericLookupFld, True)

        ' pOutTaxCode already holds the taxable default from the start. The non-taxable default is
        ' used only when that default is empty.
        If FormSettings.optTaxesNewCust(2).Checked Then  ' No Sales Tax Code
            If pOutTaxCode = "" Then pOutTaxCode = DefaultNonTaxableSalesTaxCode
            pOutTaxCategory = FormSettings.cboNonTaxItem.Text
            DoCustomerSalesTaxBy = True
            GoTo GetOut
        End If

        ' Option 1 ends with the taxable category only when no external table option is chosen;
        ' otherwise processing continues.
        If OptsTaxesAR(1) Then  '  No tax
            If FormSettings.optTaxUseNone.Checked Then
                pOutTaxCode = DefaultTaxableSalesTaxCode
                pOutTaxCategory = FormSettings.cboTaxCategory.Text
                If pOutTaxCode = "" Then pOutTaxCode = DefaultTaxableSalesTaxCode
                DoCustomerSalesTaxBy = True
                GoTo GetOut
            End If
        End If

        ' Option 6 does not exit, so the address lookup below can still replace these values. For
        ' example, a flag of "False" with tax 0 gives the non-taxable pair, while a flag of "true"
        ' or tax 1.25 gives the taxable pair.
        If OptsTaxesAR(6) Then  ' All others If Col used ' support Amounts only for both yes and no
            If LCase(Left(pTaxAmtNot0TF, 1)) = "t" OrElse CDbl(theTaxAmtNo) <> 0 Then
                pOutTaxCode = DefaultTaxableSalesTaxCode
                pOutTaxCategory = FormSettings.cboTaxCategory.Text
            Else
                pOutTaxCode = DefaultNonTaxableSalesTaxCode
                pOutTaxCategory = FormSettings.cboNonTaxItem.Text
            End If
        End If

        If CustomerAdd.BillAddress IsNot Nothing Then ' Force Tax by either ship or bill to address
            QBPOSGetVal(CustomerAdd.BillAddress.State, theState)
             
            QBPOSGetVal(CustomerAdd.BillAddress.PostalCode, ThePostalZip)

        End If
        ShipCountry = ""
        ShipState = ""
        ' WhereAT marks this section so that DoErr can resume past a particular error raised while
        ' reading the ship list.
        If CustomerAdd.ShipAddressList IsNot Nothing Then ' Force Tax by either ship or bill to address
            WhereAT = "DCSTB, ShipList"

            If CustomerAdd.ShipAddressList.Count > 0 Then QBPOSGetVal(CustomerAdd.ShipAddressList.GetAt(0).State, ShipState)
            ' ShipCountry receives the postal code of the first ship address, not a country. From
            ' here on it holds a postal code or a lookup key.
            If CustomerAdd.ShipAddressList.Count > 0 Then QBPOSGetVal(CustomerAdd.ShipAddressList.GetAt(0).PostalCode, ShipCountry)

            WhereAT = "DCSTB, ShipList AFTER "
        End If

        ' Mapped import fields fill ship state and postal code only when the customer record gave
        ' none.
        If ShipState = "" Then Call GetFldIfThere(ShipState, pgmFSSTATE, False)
        If ShipCountry = "" Then Call GetFldIfThere(ShipCountry, pgmFSPOSTALCODE, False)

        ' Only options 3 and 4 fill the state and postal code. With neither one, both stay empty,
        ' so the table lookup returns -1 and no state row can match.
        If OptsTaxesAR(3) Then ' use bill
            taxByZipFromSt = theState
            If taxByZipFromSt = "" Then taxByZipFromSt = ShipState
            theZipCode = ThePostalZip
            If theZipCode = "" Then theZipCode = ShipCountry
        ElseIf OptsTaxesAR(4) Then ' Ship
            taxByZipFromSt = ShipState
            If taxByZipFromSt = "" Then taxByZipFromSt = theState
            theZipCode = ShipCountry
            If theZipCode = "" Then theZipCode = ThePostalZip
        End If
        '
        If FormSettings.optTaxUsePostalCodeExternalFile.Checked Then
            ShipCountry = UCase(theZipCode)
        Else
            If FormSettings.optTaxUseStateCodeExternalFile.Checked Then
                ShipCountry = GenTaxTabKey
            Else
                ShipCountry = taxByZipFromStNo
            End If
        End If

        taxByZipFromSt = UCase(taxByZipFromSt)
        theZipCode = UCase(theZipCode)
        B2 = False
        ' The flag is True when its first character is T, Y or 1 in any case, as in the
        ' transaction version; an empty flag leaves B2 False.
        If pTaxAmtNot0TF <> "" Then B2 = (InStr("TY1", UCase(Left(pTaxAmtNot0TF, 1))) > 0)
        ' Same gate as the transaction version: one of the three file options, plus a loaded
        ' table.
        If (FormSettings.optTaxUseStateCodeExternalFile.Checked=vbTrue OR
                FormSettings.optTaxUsePostalCodeExternalFile.Checked=vbTrue OR
                FormSettings.optTaxUseGenericExternalFile.Checked=vbTrue) And TaxCodesTabNdx > 0 Then  ' This should now work  'this test is too simple
            theState = ""

            ShipState = "" : ShipCountry = ""
            ' The key starts as the state, then the postal code replaces it if the postal option
            ' is set, then the generic lookup field replaces it if the generic option is set.
            ShipCountry = taxByZipFromSt
            If FormSettings.optTaxUsePostalCodeExternalFile.Checked Then
                ShipCountry = theZipCode
            End If

            If FormSettings.optTaxUseGenericExternalFile.Checked Then
                ShipCountry = GenTaxTabKey
            End If
          
            ThisTaxCodesTabNdx = FindTaxCodeTable(ShipCountry)

            ndx = ThisTaxCodesTabNdx
            ' A miss (-1 or -2) keeps whatever earlier steps set, such as the option 6 choice or
            ' the taxable default.
            If ndx > -1 Then
                pOutTaxCode = TaxCodesTabCodeAR(ndx)
                pOutTaxCategory = TaxCodesTabItemAR(ndx)
            End If

        Else  ' need to put in country not matched
            ' Unlike the transaction version, outputs are not reset inside this loop, so values
            ' from earlier steps survive when no state row matches.
            For i = 0 To FormSettings.cboItemTax.Count - 1

                If FormSettings.txtSalesTaxState(i).Enabled = vbTrue Then
                    If FormSettings.txtSalesTaxState(i).Text <> "" Then
                        If taxByZipFromSt = UCase(FormSettings.txtSalesTaxState(i).Text) Then
                            pOutTaxCategory = FormSettings.cboItemTax(i).Text
                            pOutTaxCode = FormSettings.cboTaxCode(i).Text
                            If pOutTaxCode = "" Then pOutTaxCode = DefaultTaxableSalesTaxCode
                            Exit For
                        End If
                    End If
                End If
            Next

        End If

        DoCustomerSalesTaxBy = True

GetOut:
        Call FnDebug("Do Customer Sales Tax By Exit " & DoCustomerSalesTaxBy & " " & pOutReason _
                        & " Tax Cat=" & pOutTaxCategory & " Tax code=" & pOutTaxCode _
                        & "pTaxAmtNot0TF=" & pTaxAmtNot0TF & " TaxAmt=" & theTaxAmtNo)
        Exit Function

' The listed error numbers are logged and resumed. The ship-list error number is resumed in every
' mode, including testing. Anything else shows the dialog and exits through GetOut with the result
' left False.
DoErr:
        Ern  = Err.Number
        Erd  = Err.Description
        pOutReason = "Do Customer Sales Tax By Err=" & Ern & " " & Erd
        If Ern = 438 OrElse Ern = -2147220725 Then
            Call FnDebug(pOutReason, 5, False, True, True, False)
            resume next
        End If
        If WhereAT = "DCSTB, ShipList" Then If Ern = -2147220733 Then Resume Next
        If MyTesting Then
            If ern = -2147220733 Then Resume Next
            Stop : Resume
        End If
        If Ern = -2147220733 Then Resume Next
        If Ern = 438 OrElse Ern = -2147220725 Then Resume Next

        Call DoErrorsNoReturn(pOutReason, "INFO" & vbTab & vbTab & vbTab & vbTab & pOutReason, "Click YES to continue, NO to terminate",
                              MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

        Resume GetOut

    End Function

    ''' <summary>
    ''' Returns the first loaded row whose key, used as a Like pattern, matches the upper-cased,
    ''' trimmed key. For example, "90210" matches a table key of "902*" or "9021#". Returns -1 when
    ''' no table is loaded or the key is blank, and -2 when no row matches.
    ''' </summary>
    Public Function FindTaxCodeTable(pKey As String) As Integer

        Dim i, z As Integer
        Dim key As String
        Dim s As String

        FindTaxCodeTable = -1
        key = UCase(Trim(pKey)) ' the given key to be look for
        ' The key is trimmed, but table keys are only upper-cased, so a table key with trailing
        ' spaces matches only keys ending the same way.
        If TaxCodesTabNdx < 1 Or key = "" Then Exit Function

        For z = 0 To TaxCodesTabNdx - 1
            s = UCase(TaxCodesTabKeyAR(z))
            ' Blank table rows are skipped, since an empty pattern would only match an empty key.
            If s = "" Then Continue For
            If key Like s Then
                FindTaxCodeTable = z
                Exit Function
            End If
        Next
        FindTaxCodeTable = -2
        Exit Function

        Ern  = Err.Number
        Erd  = Err.Description
        Msg = "Find Tax Code Table Err=" & Ern & " " & Ern
        If MyTesting Then Stop : Resume
        If Ern = 438 Or Ern = -2147220725 Then Resume Next
        Call DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate",
                              MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

    End Function

    ''' <summary>
    ''' Loads the external tax table named on the settings form into the parallel arrays and sets
    ''' TaxCodesTabNdx to the row count. A blank file name returns True with no rows. A missing file
    ''' or a name without an extension warns and returns False with the count left at 0.
    ''' </summary>
    Public Function GetTaxCodeTable() As Boolean

        Dim i As Integer
        Dim s, szColDelim As String
        Dim tmpStr As String = vbTab

        On Error GoTo DoErr

        TaxCodesTabNdx = 0
        Call FnDebug("Get Tax Code Table Entered ")
        ' Initial capacity of 201 slots (0 to 200); the arrays grow by 100 when full.
        i = 200 ' Array Max Start
        ReDim TaxCodesTabKeyAR(i), TaxCodesTabItemAR(i), TaxCodesTabCodeAR(i), TaxCodesTabRateStrAR(i), _
            TaxCodesShippingAR(i), TaxCodesTabTaxInclBolAR(i), TaxCodesTabStoreNmAR(i), _
            TaxAccntTabAR(i)

        TheFFN = Trim(FormSettings.txtTaxUsePostalCodeFFn.Text)
        s = Trim(FormSettings.txtTaxUsePostalCodeFFn.Text)
        If s = "" Then
            Call FnDebug("Get Tax Code Table - no table")
            GetTaxCodeTable = True
            Exit Function
        End If

        ' A bare file name with no backslash is taken as relative to ProdPath.
        If InStr(s, "\") = 0 And s <> "" Then s = ProdPath & s

        TheFFN = s

        If Not My.Computer.FileSystem.FileExists(TheFFN) Then
            Msg = "Tax Code Table not found " & TheFFN
            Call DoErrorsNoReturn(Msg, "WARNING", "Click YES to continue, NO to terminate",
                                  MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            Exit Function
        End If

        ' The extension decides the delimiter: ".csv" in any case means comma, anything else means
        ' tab. A path with no dot gives only one piece and is rejected.
        sAR = Split(TheFFN, ".")
        sarCnt = UBound(sAR)
        If sarCnt < 1 Then
            Msg = "Tax Code Table is invalid " & TheFFN
            Call DoErrorsNoReturn(Msg, "WARNING", "Click YES to continue, NO to terminate",
                                  MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            Exit Function
        End If

        s = UCase(sAR(sarCnt))
        If s = "CSV" Then tmpStr = ","

        ' Any stream left open in GenTextStr is closed before it is reused.
        If GenTextStr IsNot Nothing Then GenTextStr.Close()

        GenTextStr = SysFileObj.GetFile(TheFFN).OpenAsTextStream(Scripting.IOMode.ForReading, Scripting.Tristate.TristateFalse)

        Do While GenTextStr.AtEndOfStream = False
            s = GenTextStr.ReadLine

            sAR = Split(s, tmpStr)
            sarCnt = UBound(sAR)
            ' Lines starting with ";" are comments, and lines of four characters or fewer are
            ' ignored, so neither uses a row.
            If Left(s, 1) <> ";" And Len(s) > 4 Then
                For i = 0 To sarCnt
                    sAR(i) = Trim(sAR(i))
                Next

                ' Short lines are padded so that the key and item columns can always be read.
                ' sarCnt keeps the original count, so the columns a line didn't supply are left
                ' unassigned for that row.
                If sarCnt < TaxCodeTabMaxEn Then ReDim Preserve sAR(TaxCodeTabMaxEn) ' expand on end to fill in last parms


                ' Growth step: when the row count reaches 201, the slots past 200 are needed, so
                ' all arrays are resized to 301 and their contents kept.
                If TaxCodesTabNdx > UBound(TaxCodesTabKeyAR) Then
                    i = TaxCodesTabNdx + 100
                    ReDim Preserve TaxCodesTabKeyAR(i), TaxCodesTabItemAR(i), TaxCodesTabCodeAR(i), _
                        TaxCodesTabRateStrAR(i), TaxCodesShippingAR(i), TaxCodesTabTaxInclBolAR(i), _
                        TaxCodesTabStoreNmAR(i), TaxAccntTabAR(i)
                End If

                TaxCodesTabKeyAR(TaxCodesTabNdx) = sAR(TaxCodeTabKeyEn)
                TaxCodesTabItemAR(TaxCodesTabNdx) = sAR(TaxCodeTabTaxItemEn)
                If sarCnt >= TaxCodeTabCodeEn Then TaxCodesTabCodeAR(TaxCodesTabNdx) = sAR(TaxCodeTabCodeEn)
                If sarCnt >= TaxCodeTabRateEn Then TaxCodesTabRateStrAR(TaxCodesTabNdx) = sAR(TaxCodeTabRateEn)
                If sarCnt >= TaxCodeTabShippingEn Then TaxCodesShippingAR(TaxCodesTabNdx) = sAR(TaxCodeTabShippingEn)
                If sarCnt >= TaxCodesTabTaxInclEn Then
                    ' The tax-included column is True when it starts with T, Y or 1 in any case,
                    ' e.g. "yes" or "1". Otherwise it is False.
                    s = UCase(Left(sAR(TaxCodesTabTaxInclEn), 1))
                    TaxCodesTabTaxInclBolAR(TaxCodesTabNdx) = (s = "T" Or s = "Y" Or s = "1")
                End If

                If sarCnt >= TaxCodeTabStoreNmEn Then TaxCodesTabStoreNmAR(TaxCodesTabNdx) = sAR(TaxCodeTabStoreNmEn)
                If sarCnt >= TaxCodeTabAccntEn Then TaxAccntTabAR(TaxCodesTabNdx) = sAR(TaxCodeTabAccntEn)
                TaxCodesTabNdx += 1
            End If
        Loop

        GenTextStr.Close()
        GenTextStr = Nothing

        i = TaxCodesTabNdx

        ' Only the key, item, code and rate arrays are trimmed to row count plus one. The other
        ' arrays keep their larger capacity.
        ReDim Preserve TaxCodesTabKeyAR(i), TaxCodesTabItemAR(i), TaxCodesTabCodeAR(i), TaxCodesTabRateStrAR(i)
        ReDim Preserve TaxCodesTabRateStrAR(TaxCodesTabNdx)
        FormSettings.lblMsg.Text = "Tax Table loaded with " & Format(i, "#,###,##0") & " Entries"

        GetTaxCodeTable = True

        Exit Function

DoErr:
        Ern  = Err.Number
        Erd  = Err.Description
        Msg = "Get Tax Code Table Err=" & Ern & " " & Ern
        If MyTesting Then Stop : Resume
        If Ern = 70 Then
            Msg = "The tax code table is locked by another process. Please free this file then click on Yes, No to t, Cancel" & vbCrLf & TheFFN & vbCrLf & vbCrLf & Msg
            Call DoErrorsNoReturn(Msg, "CRITICAL", "Clist Yes to Return, No to Terminate",
                                  MsgBoxStyle.YesNo, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, False, Nothing)
            If retB = MsgBoxResult.Yes Then
                Resume
            End If

        Else
            If Ern = 438 Or Ern = -2147220725 Then Resume Next
            Call DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate",
                                  MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        End If

        Exit Function
   
    End Function

    ''' <summary>
    ''' Sums the imported tax amounts. Header fields pgmFSalesTax to pgmFSalesTax3 are added when
    ''' pDoNormal is set. When pDoLine is set, three line tax fields are also added, either as given
    ''' or multiplied by quantity. An Amazon settlement rule can then replace the whole total.
    ''' </summary>
    Public Function GetTaxAmt(Optional ByVal pDoNormal As Boolean = True, Optional ByVal pDoLine As Boolean = True) As Double

        Dim i As Integer = 0, theTaxAmt As String = "", TaxTotAmt As Double = 0, TaxEachLine As Boolean

        If pDoNormal Then
            For i = pgmFSalesTax To pgmFSalesTax3
                Call GetFldIfThere(theTaxAmt, i, False)
                If theTaxAmt <> "" Then TaxTotAmt = TaxTotAmt + CommonM.FixVal(theTaxAmt, False, True)
            Next
        End If


        ' This call reads the per-each flag into TaxEachLine; it decides which set of three line
        ' fields is summed.
        Call GetFldIfThere(theTaxAmt, pgmfLineEachTax, False, 0, TaxEachLine)
        If pDoLine Then
            If TaxEachLine = vbFalse Then
                ' Without the flag, the three line tax fields are taken as line totals and added
                ' as they are.
                For i = pgmfLineTax To pgmfLineTax + 3 - 1
                    Call GetFldIfThere(theTaxAmt, i, False)
                    If theTaxAmt <> "" Then TaxTotAmt = TaxTotAmt + FixVal(theTaxAmt, False, True)
                Next
            Else
                ' With the flag, each amount is per unit and is multiplied by the line quantity,
                ' which is 1 when blank. For example, quantity 3 with per-unit taxes of 0.50 and
                ' 0.25 adds (0.50 + 0.25) × 3 = 2.25.
                Call GetFldIfThere(theTaxAmt, pgmFLineQty, False)
                If theTaxAmt = "" Then theTaxAmt = "1"
                D = Val(theTaxAmt)

                For i = pgmfLineEachTax To pgmfLineEachTax + 3 - 1
                    Call GetFldIfThere(theTaxAmt, i, False)
                    If theTaxAmt <> "" Then TaxTotAmt = TaxTotAmt + CommonM.FixVal(theTaxAmt, False, True) * D
                Next
            End If
        End If

        ' For the Amazon settlement profile with store version "2" and receipt type 1 or 3, the
        ' total is replaced rather than added to. A row described as "TAX" uses its line amount;
        ' any other row uses dTotalTaxSetIn4Line.
        If CartProfile = "AmazonSettlement" And ThisStoreVersion = "2" Then
            If UseSalesReceiptType = 3 _
                    Or UseSalesReceiptType = 1 Then
                Call GetFldIfThere(theTaxAmt, pgmFAmountDesc, True)
                If theTaxAmt = "TAX" Then
                    Call GetFldIfThere(theTaxAmt, pgmFLineAmt, False)
                    TaxTotAmt = CDbl(Val(theTaxAmt))
                Else
                    TaxTotAmt = dTotalTaxSetIn4Line
                End If
            End If
        End If
        GetTaxAmt = TaxTotAmt

    End Function

    ''' <summary>
    ''' Returns True when the current marketplace matches an entry in the exclusion list. In that
    ''' case it also zeroes dTotalTaxSetIn4Line and switches useCustTaxCategory to the non-tax item.
    ''' It applies only to the ChannelAdvisors profile, with a marketplace set, the checkbox on and
    ''' a non-blank list.
    ''' </summary>
    Public Function IsTaxExcluded( Optional ByRef pOutReason As String = ""  ) As Boolean

        Dim i As Integer
        Dim TheCurTime As String = "", theCurMsg As String = "", tmpMarketPlace As String = ""

        Dim sARS As String = ""
        Dim sTmpS As String = ""
        Dim sARb As String()

        On Error GoTo DoErr

        If CartProfile = "ChannelAdvisors" _
                And TheMarketPlace <> "" _
                And FormCartDefaults.chkCAMarketPlaceIgnoreTaxFor.Checked _
                And Trim(FormCartDefaults.txtCAMarketPlaceIgnoreTax.Text) <> "" Then

            tmpMarketPlace = UCase(Trim(FormCartDefaults.txtCAMarketPlaceIgnoreTax.Text))

            ' The separator is ";" unless the list contains a comma, and then only commas split.
            ' For example, "EBAY*;WALMART" gives two entries, but "EBAY*;WALMART,AMAZON" gives
            ' "EBAY*;WALMART" and "AMAZON".
            sARS = ";"
            If tmpMarketPlace.Contains( ",") Then sARS = "," ' allow one or the other

            ' Entries are not trimmed after splitting, so a space after a separator becomes part
            ' of that pattern.
            sARb = Split(tmpMarketPlace, sARS)
            theCurMsg = UCase(TheMarketPlace)
            For i = 0 To sARb.Length - 1 ' go thru the exclusions
                If sARb(i) <> "" Then

                    If theCurMsg <> "" Then
                        ' Each entry is a Like pattern against the upper-cased marketplace, so
                        ' "EBAY*" matches "EBAY MOTORS". The first match stops the scan.
                        If theCurMsg Like sARb(i) Then
                            Call FnDebug("Do Taxes CA Marketplace change " & dTotalTaxSetIn4Line _
                                         & " TO 0 " & useCustTaxCategory _
                                         & " to " & FormSettings.cboNonTaxItem.Text & " for " _
                                         & TheMarketPlace)
                            dTotalTaxSetIn4Line  = 0 ' zero out the tax amount
                            useCustTaxCategory = FormSettings.cboNonTaxItem.Text ' Tax Categroy Type
                            IsTaxExcluded  = True

                            Exit For
                        End If
                    End If
                End If
            Next
        End If
        GoTo GetOut
DoErr:
        ' The listed error numbers resume at the next statement. Other errors show a Yes/No/Cancel
        ' dialog; Cancel also posts an abort message on the main form before leaving through
        ' GetOut.
        Ern  = Err.Number
        Erd  = Err.Description
        pOutReason = "Customer Add Sub Com Hdr err=" & Ern & " " + Erd & " " & WhereAT
        If Ern = 438 Or Ern = -2147220725 Then
            Call FnDebug(Msg & " resume next")
            Resume Next
        End If
        If MyTesting Then Stop : Resume
        pOutReason = "Unable to complete Customer Add  " & vbCrLf & pOutReason

        Call DoErrorsNoReturnStd(pOutReason, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", _
                          MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        If retB = vbCancel Then
            frmMain.lblMsg.Text = "Operation aborted (CAAA38)"
        End If
        Resume GetOut

' Every path ends here, so the result, reason, marketplace and exclusion list are always logged.
GetOut:
        Call FnDebug("Is Tax Excluded Exit " & IsTaxExcluded & " " & pOutReason & " Market=" & TheMarketPlace _
                     & " excls=" & FormCartDefaults.txtCAMarketPlaceIgnoreTax.Text)

    End Function

End Module
