Imports System.IO
Imports System.Math
Imports System.Runtime.InteropServices.Marshal
Imports System.Web
Imports Newtonsoft.Json

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form


#Region "Interface Map File Process"


    ''' <summary>
    ''' Resolves a map file name, hands it to MappingHouseKeeper, then walks the parallel
    ''' MapKeyWordAR/MapKeyValAR arrays to set the header row, column and option globals. The result
    ''' stays False unless MappingHouseKeeper accepts the file, in which case pOutReason is whatever
    ''' that call left in it.
    ''' </summary>
    Function DoMapHouse(Optional ByVal pMapName As String = "", Optional ByRef pOutReason As String = "") As Boolean

        Dim MapNameSQL As String
        Dim MapName As String = ""
        Dim MapI, TotalMapsI, xIdx, ChangeIdx As Short
        Dim lookingToChange As String = ""

        On Error GoTo ProcessErr

        ' With no name passed, GetMapName supplies it; a passed name from the save-as process is
        ' used as given.
        If pMapName = "" Then
            MapNameSQL = ""
            If GetMapName(MapName, MapNameSQL) = False Then              ' get qty adj name and other "shop" settings
                MapI = MapI
            End If
        Else
            useMapName = pMapName           'from save as new html process
        End If

        fnDebug("DMH Name=" & useMapName, 5, False, True, True, False, False, 100000, 10000000L)

        If Len(useMapName) = 0 Then
            useMapName = MapPath & cboCart(ThisStoreNdx).Text & ".map"
        End If

        ' Example: "Shop" has no backslash, so it becomes MapPath & "Shop", and having no dot it
        ' then gets ".MAP". A name with any dot anywhere in it is treated as already having an
        ' extension.
        sAR = Split(useMapName, "\")
        sarCnt = UBound(sAR)
        If sarCnt = 0 Then  'this is a relative reference with no path
            useMapName = MapPath & useMapName
        End If

        sAR = Split(useMapName, ".")
        sarCnt = UBound(sAR)
        If sarCnt = 0 Then  'no file extension
            useMapName = useMapName & ".MAP"
        End If

        lookingToChange = useMapName

        ' For store index 20 the keeper gets the caller's raw name, not the path-completed one.
        If ThisStoreNdx = 20 Then lookingToChange = pMapName     'we only have one but the user is going to name it

        ' The second argument is True for every profile except osCommerce, which gets its own
        ' housekeeping pass afterwards.
        If MappingHouseKeeper(lookingToChange, CartProfile <> "osCommerce", pOutReason) Then

            If CartProfile = "osCommerce" Then
                osCommerceMappingHouseKeeper()
            End If

            ' Reset before the scan so nothing from a previously loaded map survives; iDocNum = -9
            ' means no DocNumFld key was found.
            sOrdersIDCon = ""            'to find if the OrdersID column is in the next orders row
            sOrderDateCon = ""            'to find if the OrderDate column is in the next orders row
            iDocNum = -9
            PhoneSplitChar = ""
            HdrRowStr = ""
            HdrRow = 0
            ChangeIdx = 0
            TotalMapsI = MapKeyMax - 1

            For ChangeIdx = 0 To TotalMapsI
                ' Strips one leading and one trailing double quote and writes the result back, so
                ' later readers of MapKeyValAR see the bare value, e.g. "12" in quotes becomes 12.
                If Strings.Left(MapKeyValAR(ChangeIdx), 1) = """" Then MapKeyValAR(ChangeIdx) = Mid(MapKeyValAR(ChangeIdx), 2)
                If Strings.Right(MapKeyValAR(ChangeIdx), 1) = """" Then MapKeyValAR(ChangeIdx) = Strings.Left(MapKeyValAR(ChangeIdx), Len(MapKeyValAR(ChangeIdx)) - 1)

                ' Only HDRROW/STARTROW are upper-cased before comparing; every other branch
                ' matches only if the stored keyword is already upper case.
                If UCase(MapKeyWordAR(ChangeIdx)) = "HDRROW" _
                        OrElse UCase(MapKeyWordAR(ChangeIdx)) = "STARTROW" Then   ' ------------
                    ' Example: "3" gives HdrRow 3 and HdrRowStr "3". "Order ID,2" gives HdrRow -1,
                    ' HdrRowId "ORDER ID" and HdrRowIDCol 2. A non-numeric value without a comma
                    ' has no sAR(1), so the index error goes to ProcessErr.
                    If IsNumeric(MapKeyValAR(ChangeIdx)) Then  'this is the case where the map file indicates just the row. It is not a range
                        HdrRowStr = MapKeyValAR(ChangeIdx)
                        HdrRow = Val(MapKeyValAR(ChangeIdx))
                    Else                                        'we are referencing a unique cell value in order to find a row
                        HdrRow = -1                             'we are looking for the row. The row can be different
                        sAR = Split(MapKeyValAR(ChangeIdx), ",")
                        xIdx = UBound(sAR)
                        HdrRowId = UCase(sAR(0))
                        HdrRowIDCol = Val(sAR(1))
                        If Strings.Left(HdrRowId, 1) = """" Then HdrRowId = Mid(HdrRowId, 2)
                        If Strings.Right(HdrRowId, 1) = """" Then HdrRowId = Strings.Left(HdrRowId, Len(HdrRowId) - 1)

                        'look for the row, from here maybe it does not need to be the HdrRow necessarily
                    End If

                ElseIf MapKeyWordAR(ChangeIdx) = UCase("OrdersID") Then
                    sOrdersIDCon = MapKeyValAR(ChangeIdx)

                ElseIf MapKeyWordAR(ChangeIdx) = UCase("DocNumFld") Then
                    ' Val returns 0 for a non-numeric value.
                    iDocNum = Val(MapKeyValAR(ChangeIdx))

                ElseIf MapKeyWordAR(ChangeIdx) = UCase("OrderDate") Then
                    sOrderDateCon = MapKeyValAR(ChangeIdx)

                ElseIf MapKeyWordAR(ChangeIdx) = ("TEMPLATE") Then
                    Template = MapKeyValAR(ChangeIdx)

                ElseIf MapKeyWordAR(ChangeIdx) = ("COPYPREV") Then
                    CopyPrev = MapKeyValAR(ChangeIdx)

                ElseIf MapKeyWordAR(ChangeIdx) = ("TOTALHASITEM") Then
                    TotalHasItem = MapKeyValAR(ChangeIdx)

                ElseIf MapKeyWordAR(ChangeIdx) = ("ITEMSPERROW") Then
                    ItemsPerRow = FixVal(MapKeyValAR(ChangeIdx), False, True)


                ElseIf MapKeyWordAR(ChangeIdx) = UCase("CartProfile") Then
                    ' A CartProfile key overrides the profile, but only after the osCommerce
                    ' choice above was made, so it affects later code such as the warning text.
                    CartProfile = MapKeyValAR(ChangeIdx)

                ElseIf MapKeyWordAR(ChangeIdx) = UCase("PhoneSplitChar") Then
                    PhoneSplitChar = MapKeyValAR(ChangeIdx)


                ElseIf MapKeyWordAR(ChangeIdx) = UCase("SQLCols") Then
                    ' Example: "10,20,5" sizes DBOptsMaxFieldsAR to three entries holding 10, 20
                    ' and 5; MapI is reused as the counter.
                    sAR = Split(MapKeyValAR(ChangeIdx), ",")
                    ReDim DBOptsMaxFieldsAR(UBound(sAR))
                    For MapI = 0 To UBound(sAR)
                        DBOptsMaxFieldsAR(MapI) = Val(sAR(MapI))
                    Next

                End If
            Next

            ' An empty HdrRowStr means either no row key or a cell-search key. HdrRow = -1 from a
            ' search is left alone, and only 0 is forced to 1. The ThisStoreNdx < 0 test also
            ' keeps cboCart from being indexed out of range.
            If HdrRowStr = "" Then  'we know the row but not which was the header row chosen  Store--<HdrRow>-<Map Name>
                If HdrRow = 0 Then
                    If ThisStoreNdx < 0 OrElse ThisStoreNdx = 20 Then
                        HdrRow = 1  'set it to the first row and let the map set it
                    Else
                        If Strings.Right(cboCart(ThisStoreNdx).Text, Len("{ODBC}")) = "{ODBC}" Then
                            HdrRow = 1
                        Else
                            Msg = CartProfile & " map file does not have a valid HdrRow/StartRow="
                            fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000L)
                            HdrRow = 1  'set it to the first row
                        End If
                    End If
                End If

            Else    '08/07/09 HdrRowStr contains the ROW information or it is embedded in our filename
            End If

            If GetOthMapNm(PgmNamesAR(pgmFStoreVersion), PgmMapNmAR, othMapNmAR, MapI, ThisStoreVersion, False) = False Then
                MapI = MapI
            End If

            DoMapHouse = True

        End If

        fnDebug("DO Map House exit " & DoMapHouse & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000L)

        Exit Function

' Under MyTesting, Stop breaks into the debugger and Resume retries the failing statement.
' Otherwise the error is reported through DoErrorsNoReturn, and the function returns whatever
' DoMapHouse held when the error hit.
ProcessErr:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Map House Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

        Exit Function

    End Function


    ''' <summary>
    ''' When CopyPrev is on, a blank cell in the next row is filled from the same index of Flds,
    ''' provided the matching pFlds cell is not empty.
    ''' </summary>
    Sub CopyPrevRow(ByRef pFlds As Object, ByRef pOutNxtFlds As Object)
        Dim iFldI As Short
        Dim NxtTxt As String

        If CopyPrev = False Then Exit Sub

        ' Join uses a space delimiter, so a row like {"", " ", ""} trims to "" and counts as
        ' blank; blank rows are left untouched rather than filled.
        NxtTxt = Trim(Join(pOutNxtFlds))

        If Len(NxtTxt) > 0 Then
            ' The bound comes from Flds, so pOutNxtFlds and pFlds must have at least as many
            ' elements.
            For iFldI = 0 To UBound(Flds)   'overlay with next columns where they exist
                If Len(pOutNxtFlds(iFldI)) = 0 AndAlso Len(pFlds(iFldI)) > 0 Then pOutNxtFlds(iFldI) = Flds(iFldI)
            Next

            ' When the next row carries its own amount, the customer name is taken from Flds and
            ' the item, price, quantity, amount and description cells the copy just filled are
            ' blanked again, so the previous line's item is not repeated. InvItem2/3 may map to -1
            ' and are skipped then; the other indexes are used unchecked.
            If CartProfile = "Transaction Manager" Then
                If Len(pOutNxtFlds(TheNdxAR(pgmFAmt))) > 0 Then      'this row as an amount
                    pOutNxtFlds(TheNdxAR(pgmFName)) = Flds(TheNdxAR(pgmFName))
                    pOutNxtFlds(TheNdxAR(pgmFInvItem)) = ""
                    If TheNdxAR(pgmFInvItem2) > -1 Then pOutNxtFlds(TheNdxAR(pgmFInvItem2)) = ""
                    If TheNdxAR(pgmFInvItem3) > -1 Then pOutNxtFlds(TheNdxAR(pgmFInvItem3)) = ""
                    pOutNxtFlds(TheNdxAR(pgmFLinePrice)) = ""
                    pOutNxtFlds(TheNdxAR(pgmFAddToEachPrice1)) = ""
                    pOutNxtFlds(TheNdxAR(pgmFAddToEachPrice2)) = ""
                    pOutNxtFlds(TheNdxAR(pgmFAddToEachPrice3)) = ""
                    pOutNxtFlds(TheNdxAR(pgmFAddToExtPrice1)) = ""
                    pOutNxtFlds(TheNdxAR(pgmFAddToExtPrice2)) = ""
                    pOutNxtFlds(TheNdxAR(pgmFAddToExtPrice3)) = ""
                    pOutNxtFlds(TheNdxAR(pgmFLineQty)) = ""
                    pOutNxtFlds(TheNdxAR(pgmFLineAmt)) = ""
                    pOutNxtFlds(TheNdxAR(pgmFDesc)) = ""
                End If
            End If
        Else    'the next row is empty or has no outfields filled in which means the whole row is blank.
        End If

    End Sub





#End Region

End Class
