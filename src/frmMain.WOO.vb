Imports System.Linq

Partial Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds Desc from columns pgmFDesc through pgmFDesc19, then Desc2 from columns pgmFDesc2
    ''' through pgmFDesc29, in the same way, and returns Desc. Desc2 stays in its shared variable.
    ''' pOffSet is passed unchanged to GetIfThere and PutFldIfThere.
    ''' </summary>
    Public Function GetDesc(Optional ByRef pOffSet As Short = 0) As String
        Const RoutineName As String = "GetDesc"
        Dim Tmps As String
        Dim QueriedItemRet As Interop.qbposfc4.IItemInventoryRet
        Dim i, L As Short
        Dim FullDesc As String = ""
        Dim Line As String = ""
        Dim DescTemp As String = ""
10:     On Error GoTo Err_Renamed
20:     retB = 0
22:     Desc = ""        'need to erase this for usequerysub
23:     Desc2 = ""

30:     Desc = ""


        Dim Tmp As String


        For i = pgmFDesc To pgmFDesc19
            ' Reads column i into FullDesc for the row that pOffSet selects.
            GetIfThere(FullDesc, TheNdxAR, i, Flds, False, pOffSet, True, False, True)
            If Not Strings.Left(frmSpecial.txtDescCrLf.Text, 1) = "<" Then
                If Len(frmSpecial.txtDescCrLf.Text) > 0 Then
                    FullDesc = Replace(FullDesc, frmSpecial.txtDescCrLf.Text, vbCrLf)
                End If
            End If
            If Len("~crlf~") > 0 Then
                If FullDesc <> "" Then
                    ' The marker position is taken before RemoveTags runs, so the ~crlf~
                    ' replacement below depends on whether the marker was in the raw column text.
                    L = InStr(FullDesc, "~crlf~")
                    FullDesc = RemoveTags(FullDesc, True, True, Nothing, True, True, True)
                    If L > 0 Then
                        FullDesc = Replace(FullDesc, "~crlf~", vbCrLf)
                    End If
                End If
            End If
            ' Each cleaned column is appended in column order, and no separator is added here. For
            ' example, "Red " and "Shirt" give "Red Shirt".
            Desc += DoReplace(FullDesc)
        Next

        ' DescFromStore gets the first description column alone, apart from the joined Desc.
        GetIfThere(DescFromStore, TheNdxAR, pgmFDesc, Flds, False, pOffSet, True, False, True)
        Tmp = Desc
        ' DescOrig keeps the joined text before any override. The second half of the method
        ' overwrites it with Desc2.
        DescOrig = Desc
        Dim Flag As Object = Nothing
        If chkUseItemDescInInput.Checked Then
            'all set
        Else
            If chkUseItemDescInQB.Checked Then

                'why are we doing this? u just set it to blank
                'descriptionfromstore was probably blank..
40:             Desc = ""
                ' Every description column is blanked so the imported text does not remain beside
                ' the text from the item.
                PutFldIfThere("", pgmFDesc, pOffSet)
                For i = pgmFDesc To pgmFDesc19
                    PutFldIfThere("", i, pOffSet)
                Next

                If ThisItemNdx <> 0 Then 'desc is now doing related logic but didn't have item getting logic, added like the getstkdeschere
                    'need to look somewhere .. itemxfnar
                    For i = 0 To ItemXndx - 1
                        ' This is a case-insensitive match of Item against ItemXFNAR. On a match,
                        ' i stays at that index. With no match, i ends at ItemXndx.
                        If UCase(Item) = UCase(ItemXFNAR(i)) Then
                            Exit For
                        End If
                    Next
                End If
                If ThisItemNdx <> 0 AndAlso i < ItemXndx Then
                    ' The index i from the search above picks the stored first description, which
                    ' is then written back into the first column.
                    Desc = ItemXDesc1AR(i)
                    PutFldIfThere(Desc, pgmFDesc, pOffSet)
                End If

                'get the item and query item
100:            If Desc = "" Then 'we need to query for the first desc from the item query
110:                If Item = "" Then
120:                    Msg = "Get Desc - Item is blank "
130:                    DoErrorsNoReturnStd(Msg, "ERROR", $"Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
140:                    If retB = vbCancel Then
150:                        lblMsg.Text = $"Operation Canceled (GD05653)"
160:                    End If
165:                    Return GetDesc        'error
                    End If
166:                Dim ID As String = ""
167:                Dim DescOfItem As String = ""
170:                If QBPOSItemQuerySub(-9999, "", "", "", "", "", "", "", "", "",
"", "", "", "", False, True, 100, Nothing, Flag, 0, "", Nothing, False, False, -9999,
True, Item, 0, 2, DescOfItem, ID, -4, "", "", "0", "", "", "", "", "", "",
"", "", False, Nothing, "") Then
                        ' Nothing is passed as the return object in this query, so Desc1 is read
                        ' from the shared ItemInventoryRet that the query leaves.
                        QBPOSGetVal(ItemInventoryRet.Desc1, Desc, False, False)
                    End If

                End If
            End If
        End If
        If chkPutItemInFrontOfDesc.Checked Then
            ' Example: Item "A100" with Desc "Blue Mug" gives "A100 Blue Mug". An empty Desc gives
            ' "A100 ".
            Desc = Item & " " & Desc
        End If
        Desc2 = ""
        For i = pgmFDesc2 To pgmFDesc29
            GetIfThere(FullDesc, TheNdxAR, i, Flds, False, pOffSet, True, False, True)
            ' Unlike the first description, this text gets no ~crlf~ line-break conversion.
            FullDesc = RemoveTags(FullDesc, True, True, Nothing, True, True, True)
            Desc2 += DoReplace(FullDesc)
        Next

        Tmp = Desc2


        DescOrig = Desc2
        Flag = Nothing
        If chkUseItemDescInInput.Checked Then
            'all set
        Else
            If chkUseItemDescInQB.Checked Then
                'why are we doing this? u just set it to blank
                'descriptionfromstore was probably blank..
                Desc2 = ""
                PutFldIfThere("", pgmFDesc2, pOffSet)
                For i = pgmFDesc2 To pgmFDesc29
                    PutFldIfThere("", i, pOffSet)
                Next
                If ThisItemNdx <> 0 Then 'desc is now doing related logic but didn't have item getting logic, added like the getstkdeschere
                    'need to look somewhere .. itemxfnar
                    For i = 0 To ItemXndx - 1
                        If UCase(Item) = UCase(ItemXFNAR(i)) Then
                            Exit For
                        End If
                    Next
                End If
                If ThisItemNdx <> 0 AndAlso i < ItemXndx Then
                    ' This mirrors the first description, but takes the second stored description
                    ' from ItemXDesc2AR at index i.
                    Desc2 = ItemXDesc2AR(i)
                    PutFldIfThere(Desc2, pgmFDesc2, pOffSet)
                End If

                If Desc2 = "" Then 'we need to query for the first desc from the item query
                    ' With no item code there is nothing to look up. The user sees a Yes/No/Cancel
                    ' dialog, and a Cancel answer is reported in lblMsg before the early return.
                    If Item = "" Then
                        Msg = "Get Desc2 - Item is blank "
                        DoErrorsNoReturnStd(Msg, "ERROR", $"Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
                        If retB = vbCancel Then
                            lblMsg.Text = $"Operation Canceled (GD05653)"
                        End If
                        Return GetDesc        'error
                    End If
                    Dim ID As String = ""
                    Dim DescOfItem As String = ""
                    ' This query passes QueriedItemRet, so the found item record comes back
                    ' through that argument.
                    If QBPOSItemQuerySub(-9999, "", "", "", "", "", "", "", "", "",
"", "", "", "", False, True, 100, QueriedItemRet, Flag, 0, "", Nothing, False, False, -9999,
True, Item, 0, 2, DescOfItem, ID, -4, "", "", "0", "", "", "", "", "", "",
"", "", False, Nothing, "") Then
                        If IsNothing(ItemInventoryRet) OrElse IsNothing(QueriedItemRet) Then '"The best way to tell if a QBPOS interface object reference is ""nothing"" is to compare 0 with the objectreference.ifacenumber field.\
                            i = i
                        End If
                        ' The queried record is stored in the shared ItemInventoryRet, so later
                        ' reads use the same item.
                        ItemInventoryRet = QueriedItemRet
                        ' If the query found no record, a debug line naming the item is logged and
                        ' Desc2 stays blank.
                        If IsNothing(ItemInventoryRet) Then
                            i = i
                            fnDebug($"Get Desc Item Inventory Ret is nothing after Item query - item={Item}", 5, False, True, True, False, False, 100000, 10000000L)
                            Desc2 = ""
                        Else
                            QBPOSGetVal(ItemInventoryRet.Desc2, Desc2, False, False)
                        End If

                    End If
                End If
            End If
        End If

        If chkPutItemInFrontOfDesc.Checked Then
            Desc2 = Item & " " & Desc2
        End If
        ' Only Desc is returned. Desc2 is left in its shared variable.
        Return Desc

' The error handler keeps the error number and description. Under MyTesting it stops and resumes
' at the failing statement. Otherwise it shows a Yes/No dialog and returns early.
Err_Renamed:
11640:  Ern = Err.Number
11650:  Erd = Err.Description
11651:
11660:  Msg = "Get Desc err=" & Ern & " " & Erd & " " & WhereAT
11661:  If MyTesting Then
11662: Stop : Resume
      End If
11663:  DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
11670:  Return GetDesc        'error
    End Function

End Class    'end of frmmain
