Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Module CommonHeadingsM

    ''' <summary>
    ''' Returns True and sets pOutIndex and pOutName to pOthAR at the first position in pAR whose
    ''' name equals pNm. The match ignores case unless pMatchCase is True. Example: pNm "total" with
    ''' "Total" at pAR(3): both IndexOf calls miss, the scan starts at 0 and compares uppercase, so
    ''' pOutIndex = 3 and pOutName = pOthAR(3).
    ''' </summary>
    Public Function GetOthMapNm(ByRef pNm As String, ByRef pAR() As String, ByRef pOthAR() As String, ByRef pOutIndex As Short, ByRef pOutName As String, Optional ByRef pMatchCase As Boolean = False) As Boolean
        Dim ThisSub As String = "Get Oth Map Nm of pAR( ) and return pOthAr( ) same index"
        GetOthMapNm = False
        Dim i As Short = 0, ii As Short = 0, iii As Short = 0, ms As String = "", mt As String = "", mOthNm As String = ""
        Dim mWrk As String = "", mTmp As String = ""
        ' should return name from map file if a column name is changed

        On Error GoTo DoErr1
        ' The outputs are preset so a miss or an empty name leaves pOutIndex = -1 and pOutName
        ' empty.
        If Not IsNothing(pOutIndex) Then pOutIndex = -1
        If Not IsNothing(pOutName) Then pOutName = ""
        If pNm = "" Then

            Exit Function
        End If
        mWrk = pNm
        ' The first attempt is a case-sensitive exact IndexOf. When it hits, the loop below starts
        ' on the matching entry and returns at once.
        iii = Array.IndexOf(pAR, mWrk) '   get ndx of heading name in Flds Name array, try for exact match first
        If pMatchCase = False Then mWrk = UCase(mWrk)
        If iii < 0 Then
            ' try matching the heading name with an embedded column separator symbol  | 
            iii = Array.IndexOf(pAR, mWrk)
        End If
        ' When neither IndexOf finds the name, the scan falls back to the whole array from index
        ' 0.
        If iii < 0 Then iii = 0
        For ii = iii To UBound(pAR)  '  should return name from map file if a column name is changed
            mTmp = pAR(ii)
            If pMatchCase = False Then mTmp = UCase(mTmp)
            ' mWrk is uppercase here unless pMatchCase is set, so both sides are compared in the
            ' same case.
            If mTmp = mWrk Then
                pOutIndex = ii
                ' pOthAR must be at least as long as pAR, because the same index is read from
                ' both.
                pOutName = pOthAR(ii)
                GetOthMapNm = True
                Exit Function
            End If

        Next
DoErrExit:
        Exit Function
DoErr1:

        ern = Err.Number
        erd = Err.Description
        msg = "Get Oth Map Nm Err=" & ern & " " & erd
        If MyTesting Then
            System.Diagnostics.Debugger.Break()
            Exit Function
            Resume

        End If
        ' Reports the error and leaves the function returning False with the outputs as preset.
        DoErrorsNoReturn(msg, "ERROR" & Ts4 & msg, "Click YES to continue, NO to terminate", vbYesNo, vbNo, False, False, True, vbOK, True, Nothing)

        Exit Function

    End Function ' Get Oth Map Nm 
    ''' <summary>
    ''' Searches PgmNamesAR for pNm, ignoring case by default, and returns the first matching index.
    ''' It returns -2 for an empty name, for no match, or for a match that comes after an empty
    ''' entry.
    ''' </summary>
    Public Function GetPgmNdxFromNm(ByRef pNm As Object, Optional ByRef pMatchCase As Object = False) As Short
        ' returns -2 = no input name or name not found, else ndx in PgmNames()
        ' all program constants, literals, ps[ndx], and .map file names are mapped to a common name in the program mapping name table. 
        ' therefore, a native program constant, literal, ps[ndx] ,.map name  will appear only once in the program name array
        ' this function, given a name, finds the index in the PgmNames array of that name, regardless if it is spelled slightly different in in the .Map file
        ' e.g. a program literal Store Name will appear once in the PgmNames Array because it appears only once in the native program
        ' the .Map file may refer to Store Name as Company, Store, Merchant Name in one .Map file and maybe something else in other .Map files
        ' in the vb program each may have different field names like Lits.("V33") or Ps.Name(21) or ps.Sales("Store Name"). It doesn't matter. Each may be referrred to as a different name in the .Map file
        ' but, in this function the index (ndx) in the PgmNames array will be the same no matter how the native program .map file refers to it.
        Dim i As Object, n As Object

        On Error GoTo DoErr1
        GetPgmNdxFromNm = -2
        If pNm = "" Then Exit Function

        ' Both sides are uppercased when matching ignores case, so "store name" finds "Store
        ' Name".
        If Not pMatchCase Then n = UCase(pNm) Else n = pNm
        For i = 0 To UBound(PgmNamesAR)
            Dim TestNm As Object = PgmNamesAR(i)
            ' An empty entry is treated as the end of the used table, so nothing after it is ever
            ' searched.
            If TestNm = "" Then Exit Function  ' name not found
            If Not pMatchCase Then TestNm = UCase(TestNm)
            If TestNm = n Then
                GetPgmNdxFromNm = i
                Exit Function
            End If
        Next
        Exit Function
DoErr1:
        ern = Err.Number
        erd = Err.Description
        msg = "Get Pgm Ndx From Nm Err=" & ern & " " & erd
        If MyTesting Then
            System.Diagnostics.Debugger.Break()
            Resume
        End If
        DoErrorsNoReturn(msg, "ERROR" & Ts4 & msg, "Click YES to continue, NO to terminate", vbYesNo, vbNo, False, False, True, vbOK, True, Nothing)
        Exit Function

    End Function ' Get Pgm Ndx From Nm

    ''' <summary>
    ''' Links each file heading in pFlds to a map column and to a program-name slot. pOthNdxAR(k)
    ''' gets the file column for map entry k, and TheNdxAR(slot) gets the file column for each
    ''' program name. Duplicate headings are renamed in pOutOthNamesAR. Returns False with
    ''' pOutReason set when fewer than five program slots were assigned or an error occurs.
    ''' </summary>
    Public Function FillNameFldNdxArray(ByRef pOthNdxAR() As Short, ByRef pMaxNdx As Short, ByRef pFlds() As String _
                                 , ByRef pOthMapNmAR() As String _
                                 , ByRef pOutOthNamesAR() As String _
                                 , ByRef pOutOthNamesCntAR() As Short _
                                 , Optional ByRef pOutReason As String = "") As Boolean
        On Error GoTo DoErr1
        Dim ThisSub As String = "Fill Name Fld Ndx AR"
        Dim i As Integer = 0 ' fields in the input file
        Dim mMaxNmNdx As Integer = 0 ' columns in converted table
        Dim iix As Integer = 0, ii As Short = 0

        Dim iii As Short = 0, mFoundCount As Short = 0
        ' this part of this sub getmapdata (), Why should TheLitsAR( ) have the name of a discount?,  Then the same name should appear NOT more than one place in A1Ns( ).  Therefore discounts are renamed by appending .. and a consecutive number if the same name appears more than one place in A1Ns( ).
        Dim j As Short = 0, k As Short = 0, ix As Short = 0, Approved As Short = 0, AlreadyInUse As Boolean = False
        fnDebug("Fill Name Fld Ndx AR Entered ", 5, False, True, True, False, False, 100000, 10000000)
        Dim FileTabNdxAR() As Short
        Dim FileTabNdxARCopy() As Short
        Dim FileTabNmsAR() As String ' contains Literals like Website Address, etc. to load into the Name Table TheSite(mStoreNdx).BuyerLoginName
        ' The copies are taken before TheNdxAR is redimensioned below. ReDim without Preserve
        ' clears the array, so these copies are the only record of which columns held literals.
        FileTabNdxARCopy = VB6.CopyArray(TheNdxAR)
        FileTabNdxAR = VB6.CopyArray(TheNdxAR)
        FileTabNmsAR = VB6.CopyArray(TheLitsAR)
        ' does TheNdxAr contain TheLitNdxCon
        B2 = IIf(Array.IndexOf(FileTabNdxAR, TheLitNdxCon) > -1, True, False)

        ' Both output arrays are sized to the name table (NameTabMaxEn + 1 entries) and start
        ' empty or zero, so the duplicate counts restart on every call.
        ReDim pOutOthNamesAR(NameTabMaxEn)
        ReDim pOutOthNamesCntAR(NameTabMaxEn)
        oNmNdx = 0
        ReDim TheNdxAR(FldsMax) '(fldscon)
        iMapOrderNoNameCol = -3 ' column index with order no  column name  -3 is probably checking for NO column name, set in OrderCheck(), not checked in Order Download
        iMapOrderDateNameCol = -3  ' column index with order modified date column name  -3 is probably checking for NO column name, set in OrderCheck(), not checked in Order Download
        Dim ts As String = "", tt As String = "", oName As String = "", mWrk As String = ""
        ' Literal restoring runs only when at least one entry on entry held TheLitNdxCon.
        If Not B2 Then
        Else
            ' insert the literal from the .map file into the file field index TheNdxAR( )
RetestLit:
            For iix = 0 To FldsMax
                If FileTabNdxAR(iix) = TheLitNdxCon Then '  find the the entry for literals for that store that put the literal name in the Name Table to the temp Name array
                    ' Puts the literal marker and its text back at the same file column, so
                    ' literals survive the reset.
                    TheNdxAR(iix) = TheLitNdxCon : TheLitsAR(iix) = FileTabNmsAR(iix)
                End If
            Next
        End If


        ' clear index table
        For iix = 0 To UBound(TheNdxAR)
            ' Every slot that is not a literal becomes -1000. Later, any negative slot counts as
            ' free for assignment.
            If Not TheNdxAR(iix) = TheLitNdxCon Then TheNdxAR(iix) = -1000
        Next
        iix = 0
        iii = 0
        Dim [Declare] As String = "", subx As String = "-", flds() As String
        Dim FldMax As Integer
        ' strip pFld( ) names from potential column separators
        For i = 0 To UBound(pFlds)
            ' if there is Comma Pipe Dash or colon concatinated to the No Name pFlds, take it off, just use the No Heading column number and position in file
            [Declare] = pFlds(i)
            flds = Split([Declare], "|")
            FldMax = UBound(flds)
            If FldMax > -1 Then
                subx = flds(FldMax)
            End If
            ' Empty headings are neither recorded in pOutOthNamesAR nor matched against the map.
            If Len([Declare]) > 0 Then
                ' Form on load or Form command button cmdExtraColHead makes pFlds( ) names unique by adding ..NN where NN is a sequence number of the occurance of the name in pFlds( )
                ' then substitute the current field name for the map name if they are the same including the "..NN" part, 
                ' else there is no match, keep it a"#" + the heading in the Name Table, 
                ' the corresponding index in TheNdx( ) should stay -1000  So when all the input headings are compared to all the map headings, nothing should match.
                For j = 0 To oNmNdx - 1
                    ' Only the first, unrenamed occurrence stored at j is compared. Example: a
                    ' third "Total" raises pOutOthNamesCntAR(j) from 1 to 2 and is renamed
                    ' "Total..03", after the second became "Total..02".
                    If [Declare] = pOutOthNamesAR(j) AndAlso Len([Declare]) > 0 Then
                        pOutOthNamesCntAR(j) += 1
                        [Declare] = [Declare] + ".." + VB6.Format(pOutOthNamesCntAR(j) + 1, "00")
                        Exit For
                    End If
                Next

                ' The possibly renamed heading is stored, so the map must use the same "..NN"
                ' suffix to match a repeated heading.
                pOutOthNamesAR(oNmNdx) = [Declare] : oNmNdx += 1
                Dim TheFldFound As Boolean = False, TheFldFound3 As Boolean = False
                Dim k3 As Integer = 0
                For k = 0 To pMaxNdx - 1 ' step through all name in the map
                    If Len([Declare]) = 0 Then GoTo NextHead
                    oName = pOthMapNmAR(k) ' gets the  map name (or alternate) into a temporary variable
                    ' A blank map name is skipped and links nothing.
                    If pOthMapNmAR(k) = "" Then

                    ElseIf pOthMapNmAR(k).StartsWith("#") Then
                        ' a column number from the map: its slot gets back the column the map load gave it, the other assignments stay
                        For i6 As Short = 0 To PgmNamesNMax - 1
                            If UCase(PgmNamesAR(i6)) = UCase(PgmMapNmAR(k)) AndAlso TheNdxAR(i6) < 0 AndAlso FileTabNdxARCopy(i6) > -1 Then TheNdxAR(i6) = FileTabNdxARCopy(i6) : ii += 1
                        Next
                    Else
                        Dim tOName() As String
                        tOName = Split(oName, "|")

                        Dim tOMax As Short, ttt As String
                        tOMax = UBound(tOName)
                        If tOMax > -1 Then ttt = tOName(tOMax)
                        ' compares the existing pFlds( ) field name in the current (pFld( i )) table against a map name
                        If UCase([Declare]) = UCase(oName) Then
                            pOthNdxAR(k) = i
                            TheFldFound = True : TheFldFound3 = False
                            ' compares the pFlds( i ) name against all the name in the log file NameTab() if there is a name match, NameTab() will have a name different that the map name
                            ' the purpose is to identify both the NameTab Field index and the pFlds() file field index
                            For i6 As Short = 0 To PgmNamesNMax - 1 ' compare the map name or pFlds() field name to all name in the name table
                                ' compare Ps name and qb name to pFlds() name i ( the order file row field header names), if a match, put the pFlds( ) column no in Ndx( ) which correlates with the Name( )
                                ' when data (an amount etc. is moved from the order row into the PS format, then ps.name(NdxAR(1)) will have the qb pos data from the order table field 1
                                Dim mtTmp As String = (PgmNamesAR(i6))
                                Dim ptmp As String = (PgmMapNmAR(k))
                                ' Finds the program slot whose common name equals this map entry's
                                ' program name.
                                If UCase(PgmNamesAR(i6)) = UCase(PgmMapNmAR(k)) Then
                                    ' Only a free (negative) slot is taken, so when two headings
                                    ' map to the same program name, the first column in the file
                                    ' wins.
                                    If TheNdxAR(i6) < 0 Then ' index is untouched by a previous map heading name assignment, 
                                        TheNdxAR(i6) = i
                                        If UCase([Declare]) = UCase(sMapOrderNoName) And Len(sMapOrderNoName) > 0 _
                                                    And iMapOrderNoNameCol < 0 Then iMapOrderNoNameCol = i
                                        If UCase([Declare]) = UCase(sMapORderDateName) And Len(sMapORderDateName) > 0 _
                                                            And iMapOrderDateNameCol < 0 Then iMapOrderDateNameCol = i
                                        ' ii counts the slots assigned, and the check after the
                                        ' loop uses this count.
                                        ii += 1
                                    End If
                                End If
                            Next

                        End If
                    End If
                Next
            End If
NextHead:

        Next

        msg = ""
        fnDebug("Fill Name Fld Ndx AR End " & ii, 5, False, True, True, False, False, 100000, 10000000)
        ' Fewer than five linked columns is treated as the wrong map for the file. The function
        ' reports this and returns False without checking for missing columns.
        If ii < 5 Then
            mWrk = ""
            If frmMain.cboStoreCurrent.Items.Count > 0 Then mWrk = vbCrLf & "Perhaps you did not select the correct store for this file?" & vbCrLf
            msg = "Column headings not found. Map does not match the file headings. " & mWrk
            DoErrorsNoReturn(msg, "ERROR" & Ts4 & msg, "Click YES to continue, NO to terminate, Cancel to STOP ", vbYesNoCancel, vbNo, True, False, True, vbOK, True, Nothing)
            ' If retB holds Cancel after the dialog, the main form shows that the operation was
            ' aborted.
            If retB = vbCancel Then frmMain.lblMsg.Text = "Operation aborted (232)"
            pOutReason = msg
            Cursor.Current = System.Windows.Forms.Cursors.Default
            GoTo DoExit
        End If
        ' are all Map headings represented in file headings
        For i = 0 To PgmNamesNMax - 1
            If TheNdxAR(i) < 0 Then
                If Len(msg) = 0 Then
                    msg = "Not all columns found " & PgmNamesAR(i)
                Else
                    msg = (msg & " " & PgmNamesAR(i))
                End If
            End If
        Next
        If Len(msg) > 0 Then fnDebug(msg, 5, False, True, True, False, False, 100000, 10000000)
        fnDebug("Fill Name Fld Ndx AR Exit True ", 5, False, True, True, False, False, 100000, 10000000)
        ' Reached only when at least five slots were assigned.
        FillNameFldNdxArray = True
DoExit:

        fnDebug("Fill Name Fld Ndx AR Exit " & FillNameFldNdxArray & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000)

        Exit Function
DoErr1:

        ern = Err.Number
        erd = Err.Description
        msg = "Fill Name Flds Ndx AR Err=" & ern & " " & erd
        If MyTesting Then
            System.Diagnostics.Debugger.Break()
            Resume

        End If
        DoErrorsNoReturn(msg, "ERROR" & Ts4 & msg, "Click YES to continue, NO to terminate", vbYesNo, vbNo, False, False, True, vbOK, True, Nothing)
        pOutReason = msg
        ' After reporting, control goes to the common exit, so the function returns False with the
        ' error text in pOutReason.
        Resume DoExit
    End Function ' fill name fld ndx AR

    ''' <summary>
    ''' Looks up pFnd, ignoring its case, among the first MapKeyMax keywords. It returns the
    ''' parallel value and sets pOutNdx to its position. If nothing matches it returns "" and leaves
    ''' pOutNdx unchanged.
    ''' </summary>
    Public Function MappingGetKeyWordVal(ByRef pFnd As String _
                             , ByRef pOutNdx As Short) As String
        ' enter pFnd
        '       return matched keyword index and keyword value, or "" if not found
        MappingGetKeyWordVal = ""
        For i As Short = 0 To MapKeyMax - 1
            If UCase(pFnd) = MapKeyWordAR(i) Then
                pOutNdx = i
                MappingGetKeyWordVal = MapKeyValAR(i)
                Exit For
            End If
        Next
    End Function ' Mapping Get Key Word Val


    ''' <summary>
    ''' Finds the map file for the current store and cart by trying candidate paths under MapPath in
    ''' a fixed order. The first existing file becomes pOutMapName and useMapName, and the function
    ''' returns True. If none exists, it returns False with pOutReason set.
    ''' </summary>
    Public Function GetMapName(ByRef pOutMapName As String _
                               , Optional ByRef pOutReason As String = "") As Boolean
        Dim thisSub As String = "Get Map Name"
        ' enter a map file name  like Prices.csv just to get the name of the trailing .Map file name in the App path  '...\Prices.map
        ' The Prices.Map file points to the other .map file(s)  (cart config file in appstart\maps\...  as you click through the store ComboBox

        Dim i As Short = 0, ii As Short = 0, ix As Short = 0, iix As Short = 0, iiix As Short = 0, lnTerm As Short = 0, cartx As String = "", keyIn As String = "", tmpInDir As String = ""

        '  process requests to get the InDir for all stores

        Dim mGetStoreNm As String = "", mCartNm As String = ""
        GetMapName = False
        On Error GoTo DoErr1
        pOutReason = ""
        fnDebug("Get Map Name Entered F map name=" & FMapName & " Out Map Name=" & pOutMapName, 5, False, True, True, False, False, 100000, 10000000)

        ' For store index 20 the path is built from the store combo text plus a fixed suffix, with
        ' no existence check.
        If aaaBase.ThisStoreNdx = 20 Then

            pOutMapName = MapPath & aaaBase.FormStores.cboStoreCurrent.Text & "{QBPOS}2CAItems.map"
            GetMapName = True
            GoTo DoExit
        End If
        ' for other form    ' Prices.cs ItemsDownload.cs ... everyhwere just click the store name, 
        With frmMain
            pOutMapName = ""
            mGetStoreNm = .cboStoreCurrent.Text

            ' First candidate: the current store's name with a ".Map" extension.
            TheFFN = MapPath & mGetStoreNm & ".Map"
            If My.Computer.FileSystem.FileExists(TheFFN) Then
                useMapName = TheFFN
            Else

                ' Second candidate: the same name with a "CustomCart" prefix.
                TheFFN = MapPath & "CustomCart" & mGetStoreNm & ".Map"
                If My.Computer.FileSystem.FileExists(TheFFN) Then
                    useMapName = TheFFN
                Else
                    TheFFN = MapPath & mGetStoreNm & ".Map"
                    If My.Computer.FileSystem.FileExists(TheFFN) Then
                        useMapName = TheFFN
                    Else
                        ' Next, the cart name chosen for this store is tried.
                        TheFFN = MapPath & .cboCart(ThisStoreNdx).Text & ".Map"
                        If My.Computer.FileSystem.FileExists(TheFFN) Then
                            useMapName = TheFFN
                        Else
                            ' The cart text before any "{" is trimmed and used. For example,
                            ' "MyCart {X}" gives "MyCart.Map". Without a "{", mCartNm stays empty.
                            ix = InStr(.cboCart(ThisStoreNdx).Text, "{")
                            If ix > 0 Then
                                mCartNm = Trim(Left(.cboCart(ThisStoreNdx).Text, ix - 1))
                            End If
                            TheFFN = CommonM.MapPath & mCartNm & ".Map"
                            If My.Computer.FileSystem.FileExists(TheFFN) Then
                                useMapName = TheFFN
                            Else
                                ' Next, the cart profile name is tried.
                                TheFFN = MapPath & CartProfile & ".Map"
                                If My.Computer.FileSystem.FileExists(TheFFN) Then
                                    useMapName = TheFFN
                                Else
                                    ' Next, the store name text box for this store is tried.
                                    TheFFN = MapPath & frmMain.txtStoreName(ThisStoreNdx).Text & ".map"
                                    If My.Computer.FileSystem.FileExists(TheFFN) Then
                                        useMapName = TheFFN
                                    Else
                                        TheFFN = MapPath & frmMain.cboStoreCurrent.Text & ".map"
                                        If My.Computer.FileSystem.FileExists(TheFFN) Then
                                            useMapName = TheFFN
                                        Else
                                            tmpInDir = frmMain.cboStoreCurrent.Text
                                            TheFFN = MapPath & CartProfile & ".map"
                                            If My.Computer.FileSystem.FileExists(TheFFN) Then
                                                useMapName = TheFFN
                                            Else
                                                TheFFN = MapPath & CartProfile & ".map"
                                                If My.Computer.FileSystem.FileExists(TheFFN) Then
                                                    useMapName = TheFFN
                                                Else
                                                    ' No candidate existed, so pOutMapName stays empty
                                                    ' and the function returns False.
                                                    pOutReason = "Map name not found "
                                                    GoTo DoExit
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
                ' sometimes, the InDir is the name of the store
            End If
            ' TheFFN is the last path tried, which in this branch is the one that exists.
            pOutMapName = TheFFN
            GetMapName = True
        End With
DoExit:
        fnDebug("Get Map Name Exit " & GetMapName & " " & pOutMapName & "///" & pOutReason, 5, False, True, True, False, False, 100000, 10000000)
        Exit Function
DoErr1:

        ern = Err.Number
        erd = Err.Description
        msg = "Get Map Name Err=" & ern & " " & erd
        If MyTesting Then System.Diagnostics.Debugger.Break()

        DoErrorsNoReturn(msg, "ERROR" & Ts4 & msg, "Click YES to continue, NO to terminate", vbYesNo, vbNo, False, False, True, vbOK, True, Nothing)
        ' On error, the function reports it and returns False with pOutMapName as it was last set.
        Resume DoExit

    End Function ' get map name


End Module
