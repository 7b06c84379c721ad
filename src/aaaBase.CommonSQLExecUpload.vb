Partial Module aaaBase
    '============= common to incoming orders

    ' ==========================================================================
    '    Cart Types  (Prefixes)
    ' --------------------------------------------------------------------------

    '=====================================================================
    '   Standard Fields and Tables
    '---------------------------------------------------------------------

    ' ================================================== make current SqlString from SQL or WebSQL
    ''' <summary>
    ''' Returns False for editions with thisPV below 7, when no store is selected, for Email carts,
    ''' on a failed connection or ODBC run, on a stop request, or after any runtime error. An error
    ''' falls through the handler to the Boolean default, which is False.
    ''' </summary>
    Public Function DoCommonSQLExecUpLoad(Optional ByVal pSQL As String = "", Optional ByRef pOutRS As ADODB.Recordset = Nothing, Optional pItem As String = "") As Boolean

        Dim vSQL() As String
        Dim NewSql As String
        Dim vi As Integer
        Dim i As Integer
        Dim GoodSql As String
        Dim mySqlCnTo As String

        Dim FN As String
        Dim tmpItem As String = pItem

        On Error GoTo Err_Handler

        fnDebug("Do Common SQL Exec Entered " & pSQL + "  " & pItem)


        ' An empty item gets a fixed marker before DBToReplace, so %productcode% is never filled
        ' with an empty value.
        If tmpItem = "" Then tmpItem = "??????"
        tmpItem = DBToReplace(tmpItem)
        If MyTesting Then

        End If
        ' upgrade part of Export Edit Delete module
        If thisPV < 7 Then
            fnDebug("Do Common SQL Exec Upload for lower edition - returning false ")
            Return False
        End If

        With frmWebUpload
            WhereAT = "DCUP - after Gold chk  2222"
            If thisStoreNdx < 0 Then
                WhereAT = "DCUP - after Gold chk  2222AAAA"
                Return False
            End If
            ' Email carts never run SQL here, whatever pSQL holds.
            If Microsoft.VisualBasic.Right(frmMain.cboCart(thisStoreNdx).Text, Len(EmailInd)) = EmailInd Then
                Return False
            End If

            ' more than 1 sql - may contain an update 1 and 2 - ; separetes them
            vSQL = Split(pSQL, ";")

            ' remove blank strings form array
            For vi = UBound(vSQL) To 0 'start at last and unload
                If vSQL(vi) <> "" Then
                    Exit For
                End If
            Next
            ' free up any extra bytes
            If vi <> UBound(vSQL) Then
                ReDim Preserve vSQL(vi)
            End If
            ' Only the suffix of this combo text is tested below.
            GoodSql = frmMain.cboCart(thisStoreNdx).Text
            ' keep doing the sql statement until every one made it
            For vi = 0 To UBound(vSQL)
                SQLString = vSQL(vi)
                ' Empty segments, such as the one after a trailing ';', are skipped.
                If SQLString = "" Then Continue For ' index

                If Microsoft.VisualBasic.Right(GoodSql, Len(ODBCInd)) = ODBCInd Then
                    ' Val turns non-numeric delay text into 0 rather than raising an error.
                    If Not DOSQLCNOpen(Val(frmSettings.txtWebDelayUp.Text)) Then Return False
                    WhereAT = "DCUP - after Gold chk  3333"
                    FN = pSQL
                    ' The replacements run in this order and are case-sensitive, so placeholders
                    ' must match exactly, including the mixed-case %CurrDate%. A substituted value
                    ' that contains a later placeholder's text is replaced again. For example,
                    ' with inventory table Inv, quantity column Qty and item A1, "UPDATE
                    ' %dbtabnameinventory% SET %dbnameqtyoh%=0 WHERE
                    ' %dbnameproductcode%='%productcode%'" becomes "UPDATE Inv SET Qty=0 WHERE
                    ' <code column>='A1'", where A1 has first passed through DBToReplace.
                    NewSql = Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(FN, "%dbtabnameinventory%", CommonFields.DBTabNameInventory), "%dbtabnameproducts%", DBTABNameProducts), "%dbnameproductcode%", DBNameProductCode), "%productcode%", tmpItem), "%dbnameqtyoh%", CommonFields.DBNameQtyOH), "%dbnameprice%", CommonFields.DBNamePrice), "%price%", UsePriceStr), "%size%", TheSize), "%attrb%", TheAttribute), "%dbnameqtyonso%", CommonFields.DBNameQtyOnSO), "%dbnameproductid%", DBNameProductID), "%CurrDate%", CurrDateYYYYMMYY)

                    fnDebug("Do Common SQL Exec Upload SQL=" & NewSql)


                    If MyTesting Then
                        NewSql = Replace(NewSql, "sysdate", "'" & Today & "'")
                    End If

                    ' do to the SQL statement now to get Id and do other updats to inventory

                    vSQL = Split(NewSql, ";")
                    ' The filled text is split again, so each statement reaches DOCommonODBCSQL as
                    ' its own array entry.
                    i = UBound(vSQL) ' 2 records?
                    ' Reset before the run. Its value is appended to WhereAT after success.
                    iAffectedRows = 0

                    ' A stop request is checked both before and after execution. It clears bStop
                    ' so it is consumed once, sets retB to 2 and shows "Stopped".
                    If bStop Then
                        bStop = False
                        retB = 2
                        frmMain.lblMsg.Text = "Stopped"
                        Return False
                    End If
                    ' Runs on the current store's connection from SQLCNar. pOutRS is passed ByRef
                    ' so the caller can receive a recordset.
                    If Not DOCommonODBCSQL(vSQL, SQLCNar(thisStoreNdx), pOutRS, "") Then
                        Return False
                    End If
                    If bStop Then
                        bStop = False
                        retB = 2
                        frmMain.lblMsg.Text = "Stopped"
                        Return False
                    End If
                    WhereAT = "DCUP - after Trans OK 222 " & CStr(iAffectedRows)
                    ' The ODBC branch returns after the first non-empty segment, having executed
                    ' the whole filled text at once.
                    Return True
                    ''===================================================
                ElseIf Microsoft.VisualBasic.Right(GoodSql, Len(EmailInd)) <> EmailInd And
                    Microsoft.VisualBasic.Right(GoodSql, Len(FileInd)) <> FileInd And
                    CartProfile <> Amazon And
                    CartProfile <> AmazonSettlement And
                    CartProfile <> PayPal And
                    CartProfile <> KyozouFile And
                    CartProfile <> ChannelAdvisors Then
                    ' Any other non-ODBC cart is refused unless it ends in {File} or its
                    ' CartProfile is one of the listed types. Accepted carts loop on without
                    ' executing and end with True.
                    Return False
                End If
            Next
            Return True
        End With
Err_Handler:
        ' WhereAT marks the last step reached, so the message shows how far the upload got.
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Common SQL Exec Upload Err=" & Ern & " " & Erd & " " & WhereAT
        ' In testing mode the debugger halts and then retries the failing line.
        If MyTesting Then
            Stop
            Resume
        End If
        ' Reported as a WARNING with the InCntWorkingOn counter.
        DoErrorsNoReturn(Msg, "WARNING" & vbTab & InCntWorkingOn & vbTab & Msg)

    End Function

    ' ====================================================================
    '   Gets name of file
    ' --------------------------------------------------------------------
    Public Function GetCmdName(pFunc As String,
                               Optional pTypeCmd As String = "SQL",
                               Optional ByRef pOutMsg As String = "") As String
        ' Looks in SQLPath for pFunc.pTypeCmd, prefixed first by the current store name, then the
        ' cart combo text, then CartProfile, then no prefix. It returns the bare file name of the
        ' first match. For example, store Shop1 with pFunc Update tries "Shop1Update.SQL" first.
        ' If nothing is found it returns "", and pOutMsg lists every path tried.
        Dim c As Integer = 0
        Dim cartProfileName As String = ""
        Dim pTName As String = ""
        Dim TheFFN As String = ""
        Dim ErrMsg As String = ""

        ' Cleared so that a successful lookup leaves no stale message.
        pOutMsg = ""


        ' try name of store first
        pTName = frmMain.cboStoreCurrent.Text & pFunc & "." & pTypeCmd
        ' SQLPath is concatenated directly, so it must end with a path separator.
        TheFFN = SQLPath & pTName
        If My.Computer.FileSystem.FileExists(TheFFN) Then
            Return pTName
        Else

            ErrMsg = ErrMsg & vbCrLf & TheFFN
            ' try cart profile than 
            pTName = frmMain.cboCart(ThisStoreNdx).Text & pFunc & "." & pTypeCmd
            TheFFN = SQLPath & pTName
            If My.Computer.FileSystem.FileExists(TheFFN) Then
                Return pTName
            Else
                ErrMsg = ErrMsg & vbCrLf & TheFFN
                ' try base next
                pTName = CartProfile & pFunc & "." & pTypeCmd
                TheFFN = SQLPath & pTName
                If My.Computer.FileSystem.FileExists(TheFFN) Then
                    Return pTName
                Else
                    ErrMsg = ErrMsg & vbCrLf & TheFFN
                    ' Last just use the function - shared for Multiple cart types with one file for all
                    ' defined just like GetOrder.sql - it is global to all setups same process
                    pTName = pFunc & "." & pTypeCmd
                    TheFFN = SQLPath & pTName
                    If My.Computer.FileSystem.FileExists(TheFFN) Then
                        Return pTName
                    Else
                        ErrMsg = ErrMsg & vbCrLf & TheFFN
                        ' ErrMsg starts with vbCrLf, so pOutMsg begins with an empty line followed
                        ' by one tried path per line.
                        pOutMsg = ErrMsg
                        Return ""
                    End If
                End If
            End If

        End If

    End Function

    Public Function GeneralHouseKeeper() As Boolean
        ' Clears retB. Iteration is enabled only when txtIterationMax parses to a positive number;
        ' blank or non-numeric text gives 0, which means false.
        retB = 0
        IterationSupportedBol = Val(frmSettingsBase.txtIterationMax.Text) > 0 'If Val(frmSettingsBase.txtIterationMax.Text)) < 1 Then default value is set at the txt text value change of textbox
        Return True     'probably can not fail
    End Function

    ''' <summary>
    ''' Searches PathToUse for a file named by one of several store and cart variants plus the
    ''' extension, and writes the first full path found into pOutFFN. When nothing matches, pOutFFN
    ''' is left unchanged. TheFN and TheFFN are not declared here, so they hold the last candidate
    ''' tried after the call returns.
    ''' </summary>
    Public Function GetFileNameFromStore(pPath As String, pExt As String, ByRef pOutFFN As String) As String

        Dim p As String
        Dim PathToUse As String
        Dim i As Integer
        Dim InputXMorphCodesName As String
        Dim PipeCmd As String
        Dim CartName As String
        Dim VNBld As String
        Dim ShortCartName As String

        On Error GoTo Err_Handler
        ' An empty extension returns at once without touching pOutFFN.
        If pExt = "" Then
            Return Nothing
        End If


        PathToUse = pPath
        If PathToUse = "" Then
            ' An empty path falls back to ProdPath.
            PathToUse = ProdPath
        End If

        ' For example, pExt "map" gives ".map".
        p = "." & pExt
        With frmMain

            ' XMorph is the default nam for the cross reference unless it is overwritten
            InputXMorphCodesName = .cboStoreCurrent.Text
            TheFN = InputXMorphCodesName & p
            TheFFN = PathToUse & TheFN
            If My.Computer.FileSystem.FileExists(TheFFN) Then
                GoTo FoundFile
            End If

            ' use "CustomCart " and "Cart PROFILE+CustomCart
            InputXMorphCodesName = CustomCart & .cboStoreCurrent.Text
            TheFN = InputXMorphCodesName & p
            TheFFN = PathToUse & TheFN
            If My.Computer.FileSystem.FileExists(TheFFN) Then
                GoTo FoundFile
            End If

            InputXMorphCodesName = .cboCart(thisStoreNdx).Text
            TheFN = InputXMorphCodesName & p
            TheFFN = PathToUse & TheFN
            If My.Computer.FileSystem.FileExists(TheFFN) Then
                GoTo FoundFile
            End If

            'see if baseCart file is in NosAT 
            If CartBase <> CartProfile And CartBase <> "" Then
                TheFN = CartBase & p
                TheFFN = PathToUse & TheFN
                If My.Computer.FileSystem.FileExists(TheFFN) Then
                    GoTo FoundFile
                End If

            End If

            'use cart Profile for both
            TheFN = CartProfile & p
            TheFFN = PathToUse & TheFN
            If My.Computer.FileSystem.FileExists(TheFFN) Then
                GoTo FoundFile
            End If

            ' Takes the cart text before the first '{', trimmed, so "Acme {ODBC}" gives "Acme".
            ' When the text has no brace, ShortCartName stays unassigned and the candidate is the
            ' extension alone.
            PipeCmd = InStr(.cboCart(thisStoreNdx).Text, "{")
            If PipeCmd > 0 Then
                ShortCartName = Trim(Microsoft.VisualBasic.Left(.cboCart(thisStoreNdx).Text, PipeCmd - 1))
            End If
            TheFN = ShortCartName & p
            TheFFN = PathToUse & TheFN
            If My.Computer.FileSystem.FileExists(TheFFN) Then
                GoTo FoundFile
            End If

            '' use Profile of the Cart Type
            TheFN = CartProfile & p
            If My.Computer.FileSystem.FileExists(TheFFN) Then
                GoTo FoundFile
            End If

            'go through diff versions of the cart name

            TheFN = .txtStoreName(thisStoreNdx).Text & p
            TheFFN = PathToUse & TheFN
            If My.Computer.FileSystem.FileExists(TheFFN) Then
                GoTo FoundFile
            End If

            'ITEMS ABOVE COVER CARTS THAT ARE ACCEPTED IN WAREHOUSE MANAGER FROM VARIOUS FORMATS
            'ITEMS BELOW WERE USED FROM A PRIOR DESING - LEAVING IN ORDER TO BE BACKWARD COMPATIBLE.

            'WAREHOUSE CUSTOMER
            TheFN = .cboStoreCurrent.Items(thisStoreNdx) & p
            TheFFN = PathToUse & TheFN
            If My.Computer.FileSystem.FileExists(TheFFN) Then
                GoTo FoundFile
            End If

            'go through diff versions of the cart name and 3
            TheFN = .cboCart(thisStoreNdx).Text & p
            TheFFN = PathToUse & TheFN
            If My.Computer.FileSystem.FileExists(TheFFN) Then
                GoTo FoundFile
            End If

            'Cards Pureplay White entry used as test from incorrect file name of Cards
            TheFN = CartProfile & p
            TheFFN = PathToUse & TheFN
            If My.Computer.FileSystem.FileExists(TheFFN) Then
                GoTo FoundFile
            End If

            'nothing is there didn't find anything to default to one character diff.
            Exit Function

FoundFile:
            ' pOutFFN receives the full path, not the bare name.
            pOutFFN = TheFFN
            Return True
        End With

Err_Handler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get Map Name Err=" & Ern & " " & Erd

        If MyTesting Then
            Stop
            Resume
        End If
        ' Reported as an ERROR with tab-separated fields.
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg)
    End Function


End Module
