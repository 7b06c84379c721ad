Imports System.Runtime.CompilerServices

Partial Module aaaBase
    ''' <summary>
    ''' Returns the trimmed text before the first delimiter and, through pOutAfter, the untrimmed
    ''' text after it. Example: "ABC    -XYZ" with the default delimiter finds it at 4, returns
    ''' "ABC" and sets pOutAfter to Mid(pS, 4 + 5) = "XYZ". With no delimiter found, the input comes
    ''' back whole and untrimmed and pOutAfter stays "".
    ''' </summary>
    Public Function B4Dlm(ByRef pS As String, Optional ByRef pDLM As String = Nothing, Optional ByRef pOutAfter As String = "") As String
        On Error GoTo PROC_ERR
        Dim x As Object

        B4Dlm = pS

        ' The default "" is not Nothing, so pOutAfter is cleared unless the caller explicitly
        ' passes Nothing, which also turns off the after-text output below.
        If Not IsNothing(pOutAfter) Then pOutAfter = ""

        Dim dlm As String = accntDlm
        If Not IsNothing(pDLM) Then dlm = pDLM

        If Len(pS) > 0 Then
            x = InStr(pS, dlm)
            If x > 0 Then
                B4Dlm = Trim(Microsoft.VisualBasic.Left(pS, x - 1))
                If Not IsNothing(pOutAfter) Then
                    x = x + Len(dlm)
                    pOutAfter = Mid(pS, x)
                End If
            End If
        End If
        Exit Function
PROC_ERR:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "B4 DLM Err=" & Ern & " " & Erd
        ' While testing, Stop breaks into the debugger and Resume retries the failing statement.
        ' Otherwise the user gets a Yes/No prompt.
        If MyTesting Then
            Stop
            Resume
        End If
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate",
                                 MsgBoxStyle.YesNo, MsgBoxResult.No)
    End Function

    ''' <summary>
    ''' Same split as B4Dlm, but on error it returns quietly outside testing instead of prompting
    ''' the user. The result is then still the unsplit input set on the first line.
    ''' </summary>
    Public Function B4DLMold(ByRef pCBO As String, Optional ByRef pDLM As String = Nothing, Optional ByRef pOutAfter As String = "") As String
        On Error GoTo PROC_ERR

        B4DLMold = pCBO

        If Not IsNothing(pOutAfter) Then pOutAfter = ""

        Dim x As Object
        Dim dlm As String = accntDlm
        If Not IsNothing(pDLM) Then dlm = pDLM

        If Len(pCBO) > 0 Then
            x = InStr(pCBO, dlm)
            If x > 0 Then
                B4DLMold = Trim(Microsoft.VisualBasic.Left(pCBO, x - 1))
                If Not IsNothing(pOutAfter) Then
                    x = x + Len(dlm)
                    pOutAfter = Mid(pCBO, x)
                End If
            End If
        End If
        Exit Function
PROC_ERR:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "B4 DLM Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        Exit Function
    End Function

    ''' <summary>
    ''' Reverses a position shift: each character's code has its 1-based position subtracted. For
    ''' example, a code of 70 at position 3 becomes 67. An empty input returns "" before any
    ''' decoding.
    ''' </summary>
    Public Function DecodePSWD(ByRef pPSWD As String) As String
        On Error GoTo PROC_ERR

        Dim II As Integer = 0
        Dim Asci As Integer = 0
        Dim LoopC As Integer = 0
        Dim Pass2 As Integer = 0
        Dim Pass1 As Integer = 0

        Dim Pswd1 As String = ""
        Dim PswdWork As String = ""
        Dim PSWD2 As String = ""
        Dim SNum As String = ""
        Dim SNum2 As String = ""
        Dim SNumA As String = ""
        Dim ALLSNUM As String = ""
        Dim SCHK As String = ""

        With frmMain

            If Len(pPSWD) = 0 Then
                Return ""
            End If

            Pswd1 = pPSWD
            PSWD2 = ""
            Asci = Len(Pswd1)
            For LoopC = 1 To Asci
                Pass1 = Asc(Mid(Pswd1, LoopC, 1))
                Pass2 = Pass1 - (LoopC)
                PSWD2 = PSWD2 & Chr(Pass2)
            Next LoopC
            ' Keeps the decoded characters from the fifth one on. The length is the current
            ' store's txtPW text length minus 9, not the length of pPSWD.
            Return Mid(PSWD2, 5, Len(frmMain.txtPW(ThisStoreNdx).Text) - 9)
        End With
        Exit Function
PROC_ERR:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "De code PSWD Err=" & Ern & " " & Erd
        If MyTesting Then
            ' Outside testing this path is skipped. In testing the function returns "" after the
            ' break, so the Resume after it is never reached.
            Stop
            Return ""
            Resume
        End If
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate",
                                 MsgBoxStyle.YesNo, MsgBoxResult.No)
    End Function

    Public Function DoCartAdjust(ByRef pCart As Object, ByRef pPrice As Object) As Object

        Dim II As Integer = 0
        Dim loopC As Integer = 0
        Dim LoopT As Integer = 0
        Dim oDBA As Integer = 0
        Dim Dbg As Integer = 0

        Dim HDR1 As String = ""
        Dim HDR2 As String = ""
        Dim HDR3 As String = ""
        Dim LINE As String = ""

        ' The result is always the shared PriceDbl value. Neither argument changes it, and the
        ' Diamond case runs no code.
        DoCartAdjust = PriceDbl

        Select Case pCart
            Case Diamond
        End Select

    End Function

    ''' <summary>
    ''' These flags stop the JIT from inlining or optimizing this sub, so any call to it stays a
    ''' real call.
    ''' </summary>
    <MethodImpl(MethodImplOptions.NoInlining Or MethodImplOptions.NoOptimization)>
    Public Sub DoSaveS()

    End Sub
    ''' <summary>
    ''' Rebuilds the custom-field lookup arrays from the text of frmCustomFlds' combo boxes, placing
    ''' each combo's text at the slot given by its control index.
    ''' </summary>
    Public Function PutCFIntoAR()
        On Error GoTo PROC_ERR

        WhereAT = "Put CF Info AR"
        ' ReDim without Preserve discards earlier names. It gives slots 0 to 5 for items and 0 to
        ' 15 for customers.
        ReDim CustomFldNames4ItemsCboAR(5)
        ReDim CustomFldNames4CustomersCboAR(15)

        Dim aCBO As ComboBox
        With frmCustomFlds
            For Each aCBO In frmCustomFlds.cboCFItems
                CustomFldNames4ItemsCboAR(GetCTLIndex(aCBO)) = aCBO.Text
            Next

            For Each aCBO In .cboCFCustomers
                ' Leaves the loop at the first customer combo whose index is past 15, so no later
                ' combo in the collection is copied.
                If GetCTLIndex(aCBO) > UBound(CustomFldNames4CustomersCboAR, 1) Then Exit For
                CustomFldNames4CustomersCboAR(GetCTLIndex(aCBO)) = aCBO.Text
            Next
        End With
        WhereAT = "Put CF Info AR Complete"
        Exit Function
PROC_ERR:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Put CF into AR Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate",
                        MsgBoxStyle.YesNo, MsgBoxResult.No)
    End Function
    ''' <summary>
    ''' Returns 1 + the list index when the matching item's type is among the supported quantity
    ''' types. Otherwise it returns -4. For example, a match at list slot 2 with a supported type
    ''' returns 3.
    ''' </summary>
    Public Function CheckRegItem(ByRef pItem As Object) As Object
        Dim Dbg As Object = -8

        ' The uppercase key is taken from pItem before a blank name is replaced below, so the list
        ' scan compares against the original argument.
        Dim x As Object = UCase(pItem)

        On Error Resume Next
        Dim LoopC As Object
        Dim LoopT As Object
        Dim rsA As Object
        Dim ItmRet As Object

        Item = pItem
        UseItem = Item

        If Item = "" Then
            Item = frmMain.cboItemNameIf(0).Text
            UseItem = Item
        End If
        On Error GoTo PROC_ERR
        If ThisItemNdx > -1 Then
            For LoopT = 0 To UBound(SupQtyTypesAR, 1)
                ' An empty entry ends the supported-type list, so types after a blank slot are
                ' never checked.
                If Len(SupQtyTypesAR(LoopT)) = 0 Then Exit For
                If ItemXTypeAR(ThisItemNdx) = SupQtyTypesAR(LoopT) Then
                    Dbg = ThisItemNdx + 1
                    GoTo Getout2
                End If
            Next LoopT

            GoTo GetOut
        End If

        ' Case-insensitive scan of the first ItemXndx names. The first name match sets ThisItemNdx
        ' even when its type is not supported.
        For LoopC = 0 To ItemXndx - 1
            If x = UCase(ItemXFNAR(LoopC)) Then
                ThisItemNdx = LoopC
                For LoopT = 0 To UBound(SupQtyTypesAR, 1)
                    If Len(SupQtyTypesAR(LoopT)) = 0 Then Exit For
                    If ItemXTypeAR(LoopC) = SupQtyTypesAR(LoopT) Then
                        Dbg = LoopC + 1
                        GoTo Getout2
                    End If
                Next LoopT
                Exit For
            End If
        Next

        ' Only with this setting checked is the point-of-sale system queried for the item. A found
        ' item is added to the list through AddItemToAR, but the result still falls through to -4.
        If frmSettingsBase.chkBypassItemQuery.Checked Then
            If pItem = "" Then
                Msg = "Check Reg Item - pItem is blank err"
                DoErrorsNoReturnStd(Msg, "ERROR", "Click YES to continue, NO to terminate")
                GoTo GetOut
            End If

            If Not QBPOSItemQuerySub(pItem, , , , , , , , , , , , , , , , , ItmRet, rsA) Then
            Else
                AddItemToAR(pItem, rsA, ItmRet)
            End If
        End If

' Every path that ends here reports -4, overriding the initial -8.
GetOut:
        Dbg = -4
        GoTo Getout2
Getout2:
        Return Dbg
PROC_ERR:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Check Item Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate",
                                 MsgBoxStyle.YesNo, MsgBoxResult.No)
    End Function
End Module
