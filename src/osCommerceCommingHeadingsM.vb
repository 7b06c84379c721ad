Option Explicit On
''' <summary>
''' Holds the order-total class names and field indexes that the housekeeper below fills in, for use
''' by other code once it has run.
''' </summary>
Module osCommerceCommingHeadingsM
  Public osCOTTotalclass As Object
  Public osCOTTaxClass As String
  Public osCOTSubTotalclass As String
  Public osCOTShippingClass As String
  Public osCOTCouponClass As String

  Public osCOTOtherClass1AR() As String
  Public osCOTOtherClass2AR() As String
  Public pgmFOTLast As Object, pgmFOTClass As Object, pgmFOTValue As Object, pgmFOTOrdersID As Object, pgmFOTID As Object, pgmFOTTitle As Object, pgmFOTText As Object, pgmFOTNoOf As Object, pgmFOTSortOrder As Object

  Public Function osCommerceMappingHouseKeeper() As Boolean
    ' Because DidOne is Static, the setup runs once per program run, and every later call returns
    ' True without reloading anything.
    Static DidOne As Boolean
    Dim Ndx, LastNdx, TheseFlds
    Dim StatusFileOpen As Boolean
    On Error GoTo ErrorHandler
    If DidOne Then Return True
    DidOne = True
    ItemsPerRow = 999
    osCOTTotalclass = "ot_total"
    osCOTTaxClass = "ot_tax"
    osCOTShippingClass = "ot_shipping"
    osCOTSubTotalclass = "ot_subtotal"
    osCOTCouponClass = "ot_coupon"

    ' Extra order-total classes come in as comma-separated text for the current store. Each entry
    ' is trimmed and, unless it already starts with "ot_" (in any case), "?" or "*", gets "ot_"
    ' put in front of it. For example, " loworderfee, ?x" becomes "ot_loworderfee" and "?x".
    osCOTOtherClass1AR = Split(frmStoresAdvanced.txtStoreOTClassExtra1(ThisStoreNdx).Text, ",")
    For Ndx = 0 To UBound(osCOTOtherClass1AR)
      osCOTOtherClass1AR(Ndx) = Trim(osCOTOtherClass1AR(Ndx))
      If LCase(Left(osCOTOtherClass1AR(Ndx), 3)) <> "ot_" And Left(osCOTOtherClass1AR(Ndx), 1) <> "?" And Left(osCOTOtherClass1AR(Ndx), 1) <> "*" Then
        osCOTOtherClass1AR(Ndx) = "ot_" & osCOTOtherClass1AR(Ndx)
      End If
    Next

    osCOTOtherClass2AR = Split(frmStoresAdvanced.txtStoreOTClassExtra2(ThisStoreNdx).Text, ",")
    For Ndx = 0 To UBound(osCOTOtherClass2AR)
      osCOTOtherClass2AR(Ndx) = Trim(osCOTOtherClass2AR(Ndx))
      If LCase(Left(osCOTOtherClass2AR(Ndx), 3)) <> "ot_" And Left(osCOTOtherClass2AR(Ndx), 1) <> "?" And Left(osCOTOtherClass2AR(Ndx), 1) <> "*" Then
        osCOTOtherClass2AR(Ndx) = "ot_" & osCOTOtherClass2AR(Ndx)
      End If
    Next
    ' Appends the order-total field names after the existing PgmNamesFmax entries and saves each
    ' slot's index in its pgmFOT variable. Both maximums are then moved past the new entries, so
    ' running this twice would append them again.
    ReDim Preserve PgmNamesAR(PgmNamesFmax + 10)
    Ndx = PgmNamesFmax
    LastNdx = Ndx
    PgmNamesAR(Ndx) = "OTID" : pgmFOTID = Ndx : Ndx += 1
    PgmNamesAR(Ndx) = "OTTitle" : pgmFOTTitle = Ndx : Ndx += 1
    PgmNamesAR(Ndx) = "OTText" : pgmFOTText = Ndx : Ndx += 1
    PgmNamesAR(Ndx) = "OTValue" : pgmFOTValue = Ndx : Ndx += 1
    PgmNamesAR(Ndx) = "OTClass" : pgmFOTClass = Ndx : Ndx += 1
    PgmNamesAR(Ndx) = "OTSortorder" : pgmFOTSortOrder = Ndx : Ndx += 1
    PgmNamesAR(Ndx) = "\\noof\\" : pgmFOTNoOf = Ndx : Ndx += 1
    PgmNamesAR(Ndx) = "OTSortorder" : pgmFOTLast = Ndx : Ndx += 1
    PgmNamesFmax = Ndx
    PgmNamesNMax = Ndx
    ' Grows TheNdxAR to the new field count plus 3. Every slot from the old upper bound onward is
    ' set to -1020.
    LastNdx = UBound(TheNdxAR)
    ReDim Preserve TheNdxAR(Ndx + 3)
    Dim FillNdx
    For FillNdx = LastNdx To UBound(TheNdxAR)
      TheNdxAR(FillNdx) = -1020
    Next
    ' A mapping keyword overrides a class when it equals the class's current name plus "_class",
    ' compared case-insensitively. For example, "ot_tax_class=vat" sets the tax class to "vat".
    ' Each keyword changes at most one class.
    For Ndx = 0 To MapKeyMax - 1
      If LCase(MapKeyWordAR(Ndx)) = LCase(osCOTTotalclass & "_class") Then
        osCOTTotalclass = LCase(MapKeyValAR(Ndx))
      ElseIf LCase(MapKeyWordAR(Ndx)) = LCase(osCOTSubTotalclass & "_class") Then
        osCOTSubTotalclass = LCase(MapKeyValAR(Ndx))
      ElseIf LCase(MapKeyWordAR(Ndx)) = LCase(osCOTShippingClass & "_class") Then
        osCOTShippingClass = LCase(MapKeyValAR(Ndx))
      ElseIf LCase(MapKeyWordAR(Ndx)) = LCase(osCOTCouponClass & "_class") Then
        osCOTCouponClass = LCase(MapKeyValAR(Ndx))
      ElseIf LCase(MapKeyWordAR(Ndx)) = LCase(osCOTTaxClass & "_class") Then
        osCOTTaxClass = LCase(MapKeyValAR(Ndx))
      End If
    Next
    ' Status rows are appended starting at the current OSndx. If the file is missing, the arrays
    ' are still resized but no rows are added.
    Dim FileNameSs As Object = ProdPath & "osCommerceOrders_Status.csv"
    ReDim OrderStatusAR(OSndx + 9)
    ReDim OrderStatusCodeAR(OSndx + 9)
    If My.Computer.FileSystem.FileExists(FileNameSs) Then
      FileOpen(1, FileNameSs, OpenMode.Input)
      StatusFileOpen = True
      While Not EOF(1)
        FileNameSs = LineInput(1)
        ' Quotes are stripped before splitting on commas. Field 0 is the code and field 2 is the
        ' name, so a line with fewer than three fields raises an error that goes to ErrorHandler.
        FileNameSs = Replace(FileNameSs, """", "")
        TheseFlds = Split(FileNameSs, ",")
        iFlds = UBound(TheseFlds)
        If OSndx >= UBound(OrderStatusAR) Then ReDim Preserve OrderStatusAR(OSndx + 2)
        ReDim Preserve OrderStatusCodeAR(OSndx + 2)
        OrderStatusCodeAR(OSndx) = Trim(TheseFlds(0))
        OrderStatusAR(OSndx) = Trim(TheseFlds(2))
        OSndx += 1
      End While
      FileClose(1)
      StatusFileOpen = False
    End If

    Return True
' In testing mode this stops and retries the failing line. Otherwise it reports the error, and if
' control returns the function gives False, while later calls still return True because DidOne is
' already set.
ErrorHandler:
    Ern = Err.Number
    Erd = Err.Description
    Msg = "os Commerce Mapping House Keeper err=" & Ern & " " & Erd
    If MyTesting Then
      Stop : Resume
    End If
    If StatusFileOpen Then
      FileClose(1)
      StatusFileOpen = False
    End If
    DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
  End Function

End Module
