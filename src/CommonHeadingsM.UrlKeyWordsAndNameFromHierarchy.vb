Imports System.Data.SqlClient
Imports System.Net.Http.Headers
Imports System.Runtime.InteropServices
Imports Newtonsoft.Json
Imports System.Net.Http
Imports System.Web

Partial Module CommonHeadingsM


    ''' <summary>
    ''' Resolves each database keyword for the current cart by reading its slot in the per-cart
    ''' arrays at ThisCartNdx. When that slot is empty it takes the slot at ccAllCarts instead, and
    ''' each result is written to a module-level DB…KW variable.
    ''' </summary>
    Public Function GetURLKWsfromArray() As Boolean
        Dim sNdx As Int16 = CShort(0)
        Dim fNdx As Int16 = CShort(0)
        Dim tNdx As Int16 = CShort(0)
        Dim oNdx As Int16 = CShort(0)
        Dim lNdx As Int16 = CShort(0)
        On Error GoTo ErrorHandler
        Call fnDebug("Get URL KWs from Array Entered ", 5, False, True, True, False, False, 100000, 10000000)

        ' Each keyword resets sNdx to ThisCartNdx first, so a fallback taken for one keyword does
        ' not carry into the next. For example, if KWSFromDateAR(ThisCartNdx) is empty and
        ' KWSFromDateAR(ccAllCarts) holds a value, DBFromDateKW gets the shared value; if both are
        ' empty it stays empty.
        sNdx = ThisCartNdx
        If KWSFromDateAR(sNdx) = "" Then sNdx = ccAllCarts
        DBFromDateKW = KWSFromDateAR(sNdx)

        sNdx = ThisCartNdx
        If KWSToDateAR(sNdx) = "" Then sNdx = ccAllCarts
        DBToDateKW = KWSToDateAR(sNdx)

        sNdx = ThisCartNdx
        If KWSFromTimeAR(sNdx) = "" Then sNdx = ccAllCarts
        DBFromTimeKW = KWSFromTimeAR(sNdx)

        sNdx = ThisCartNdx
        If KWSToTimeAR(sNdx) = "" Then sNdx = ccAllCarts
        DBToTimeKW = KWSToTimeAR(sNdx)

        sNdx = ThisCartNdx
        If KWSFromOrderAR(sNdx) = "" Then sNdx = ccAllCarts
        DBFromOrderKW = KWSFromOrderAR(sNdx)


        sNdx = ThisCartNdx
        If KWSToOrderAR(sNdx) = "" Then sNdx = ccAllCarts
        DBToOrderKW = KWSToOrderAR(sNdx)

        sNdx = ThisCartNdx
        If KWSLastOrderAR(sNdx) = "" Then sNdx = ccAllCarts
        DBLastOrderKW = KWSLastOrderAR(sNdx)

        sNdx = ThisCartNdx
        If KWSLastOrderIDAR(sNdx) = "" Then sNdx = ccAllCarts
        DBLastOrderIDKW = KWSLastOrderIDAR(sNdx)

        sNdx = ThisCartNdx
        If KWSFromOrderIDAR(sNdx) = "" Then sNdx = ccAllCarts
        DBFromOrderIDKW = KWSFromOrderIDAR(sNdx)

        sNdx = ThisCartNdx
        If KWSToOrderIDAR(sNdx) = "" Then sNdx = ccAllCarts
        DBToOrderIDKW = KWSToOrderIDAR(sNdx)

        sNdx = ThisCartNdx
        If KWSLastImporterOrderAR(sNdx) = "" Then sNdx = ccAllCarts
        DBLastImportedOrderKW = KWSLastImporterOrderAR(sNdx)

        sNdx = ThisCartNdx
        If KWSLastImporterOrderIDAR(sNdx) = "" Then sNdx = ccAllCarts
        DBLastImportedOrderIDKW = KWSLastImporterOrderIDAR(sNdx)

        Call fnDebug("Get URL KWs from Array Exit ", 5, False, True, True, False, False, 100000, 10000000)
        ' True is returned only on this path. After an error the handler falls through to End
        ' Function, so the result is the Boolean default, False.
        Return True
ErrorHandler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get DB KWs From Array Err=" & Ern & " " & Erd
        AfterMessageClear = -1
        ' With MyTesting set, execution breaks into the debugger and Resume re-runs the statement
        ' that failed.
        If MyTesting Then Stop : Resume
        Call DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    End Function

    ''' <summary>
    ''' Probes a fixed order of candidate file names in the map folder and stops at the first that
    ''' exists. On a match it returns True and stores the full path in pOutMapName, TheFFN and
    ''' useMapName. If nothing matches it returns False, leaves pOutMapName empty and sets
    ''' pOutReason.
    ''' </summary>
    Public Function GetNameFromHierachy(ByRef pOutMapName As String, Optional ByVal pPath As String = "", Optional ByVal pFileExt As String = "MAP", Optional ByVal pFn As String = "", Optional ByRef pOutReason As String = "") As Boolean
        On Error GoTo ErrorHandler
        pOutReason = ""
        Dim CPos As Integer
        ' The folder defaults to MapPath and is joined to each name with no separator, so it must
        ' end with its own path separator.
        Dim useP As String = MapPath
        If pPath <> "" Then useP = pPath

        Dim useX As String = ".MAP"
        ' pFn becomes a prefix of the extension, so each candidate is folder, name, pFn, dot,
        ' extension. For example, profile Shop with pFn Items and pFileExt MAP gives
        ' ShopItems.MAP. An empty pFileExt keeps .MAP.
        If pFileExt <> "" Then useX = "." & pFileExt
        If pFn <> "" Then useX = pFn & useX

        Dim cPP As frmMain = frmMain
        pOutMapName = ""
        Dim PrfN As String
        PrfN = cPP.cboStoreCurrent.Text
        ' The first candidate is the store profile currently selected in the main form.
        TheFFN = useP & PrfN & useX
        If My.Computer.FileSystem.FileExists(TheFFN) = True Then
            useMapName = TheFFN
            GoTo ExitHere
        End If
        ' now try Custom_Cart_Config.map
        TheFFN = useP & "CustomCart" & PrfN & useX
        If My.Computer.FileSystem.FileExists(TheFFN) = True Then
            useMapName = TheFFN
            GoTo ExitHere
        End If

        ' Something wrong need simpler method
        TheFFN = useP & cPP.cboCart(ThisStoreNdx).Text & useX
        If My.Computer.FileSystem.FileExists(TheFFN) = True Then
            useMapName = TheFFN
            GoTo ExitHere
        End If


        ' The CartBase probe is skipped when CartBase is empty or equals CartProfile, because the
        ' CartProfile name is tried right after SkipX.
        If CartBase = CartProfile Or CartBase = "" Then
            GoTo SkipX
        Else
            TheFFN = useP & CartBase & useX
        End If
        If My.Computer.FileSystem.FileExists(TheFFN) = True Then
            useMapName = TheFFN
            GoTo ExitHere
        End If
SkipX:

        ' now old method
        TheFFN = useP & CartProfile & useX
        If My.Computer.FileSystem.FileExists(TheFFN) = True Then
            useMapName = TheFFN
            GoTo ExitHere
        End If

        CPos = InStr(cPP.cboCart(ThisStoreNdx).Text, "{")
        Dim c4 As String
        ' Takes the cart text before the first brace and trims it; for example, Woo {2} gives CPos
        ' 5 and c4 Woo. With no brace, c4 stays Nothing, which concatenates as empty, so the probe
        ' is the folder plus useX alone.
        If CPos > 0 Then c4 = Trim(Left(cPP.cboCart(ThisStoreNdx).Text, (CPos - 1)))

        TheFFN = useP & c4 & useX
        If My.Computer.FileSystem.FileExists(TheFFN) = True Then
            useMapName = TheFFN
            GoTo ExitHere
        End If

        TheFFN = useP & CartProfile & useX
        If My.Computer.FileSystem.FileExists(TheFFN) = True Then
            useMapName = TheFFN
            GoTo ExitHere
        End If

        ' The later candidates read the controls through frmMain directly and use the store-name
        ' box at ThisStoreNdx.
        TheFFN = useP & frmMain.txtStoreName(ThisStoreNdx).Text & useX
        If My.Computer.FileSystem.FileExists(TheFFN) = True Then
            useMapName = TheFFN
            GoTo ExitHere
        End If

        TheFFN = useP & frmMain.cboStoreCurrent.Text & useX
        If My.Computer.FileSystem.FileExists(TheFFN) = True Then
            useMapName = TheFFN
            GoTo ExitHere
        End If

        TheFFN = useP & frmMain.cboCart(ThisStoreNdx).Text & useX
        If My.Computer.FileSystem.FileExists(TheFFN) = True Then
            useMapName = TheFFN
            GoTo ExitHere
        End If

        TheFFN = useP & CartProfile & useX
        If My.Computer.FileSystem.FileExists(TheFFN) = True Then
            useMapName = TheFFN
            GoTo ExitHere
        End If


        ' On failure TheFFN keeps the last path probed, while useMapName is left unchanged.
        pOutReason = "Map not found "
        GoTo ExitHereX

ExitHere:
        pOutMapName = TheFFN
        ' Only this path sets the result to True; the failure path jumps past it, so the function
        ' returns False.
        GetNameFromHierachy = True
        cPP = Nothing
' Both outcomes log the result, reason and name before the function returns.
ExitHereX:
        Call fnDebug("Get Name From Hierarchy exit " & GetNameFromHierachy & " " & pOutReason & " " & "name=" & pOutMapName, 5, False, True, True, False, False, 100000, 10000000)
        Exit Function
ErrorHandler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get Map Name Err=" & Ern & " " & Erd
        AfterMessageClear = -1
        If MyTesting Then Stop : Resume
        Call DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    End Function
End Module
