Imports VelmeLor.CommonM
Imports ADODB
Imports Microsoft.VisualBasic.Compatibility
Partial Module ODBCm

    Private Function DoProductCart()

        Dim iPrtWordsTots2 As Short
        Static EndFirstTime As Boolean
        On Error GoTo DoProductCartErr
        ' Collects the index of every column position below 1, so the warning can list each
        ' missing one separated by spaces.
        Msg = ""
        For iFldNdx = 0 To ConfigMaxCols
            If ConfigColAR(iFldNdx) < 1 Then Msg = Msg & CStr(iFldNdx) & Space(4)
        Next

        If Msg <> "" AndAlso Not EndFirstTime Then
            Msg = "There were some required columns for the configurations that were missing " & vbCrLf & Msg
            DoErrorsNoReturn(Msg, "WARNING" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate",
                MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        End If


        If ConfigColAR(11) > 0 Then
            sAR = Split(Rec, vbTab)
            sAR(ConfigColAR(11)) = ""
        End If

        ConfigRecsNdx = 0
        ' Resets the output count. The array is sized again once the number of components is
        ' known.
        ReDim ConfigRecsAR(ConfigRecsNdx + 6)

        If MyTesting Then
        End If

        If ConfigIDLng > 0 Then
            ' products
            Dim iPrtProds As Short, SText As String
            ' worlds
            Dim iPrtWords As Short
            ' values
            Dim iPrtValues As Short
            ' quantity
            Dim iPrtProductQ As Short


            ' A config string field that is empty or null becomes "", and Split turns that into a
            ' one-element array holding "". Its upper bound is therefore 0, not -1.
            If ConfigColAR(7) = 0 Then ' must do a 2nd [name] query

                ' CLng raises an error on non-numeric text, which sends control to
                ' DoProductCartErr.
                SQLString2 = "SELECT TOP 1 * FROM configSessions WHERE idConfigsession =" & CLng(ConfigID)
                fnDebug("Do ODBC Exec SQL2=" & SQLString2, 5, False, True, True, False, False, 100000, 10000000L)
                ODBCRS2 = ODBCCon.Execute(SQLString2, , ADODB.ExecuteOptionEnum.adOptionUnspecified)
                iRs2 = 0
                iPrtWordsTots2 = ODBCRS2.Fields.Count
                If iRs = 0 Then
                End If

                SText = ""
                V = ODBCRS2.Fields("StringProducts").Value
                If Not IsDBNull(V) Then SText = Trim(V)
                StringProductsAR = Split(SText, ",")

                SText = ""
                V = ODBCRS2.Fields("StringValues").Value
                If Not IsDBNull(V) Then SText = Trim(V)
                StringValuesAR = Split(SText, ",")

                SText = ""
                V = ODBCRS2.Fields("stringQuantity").Value
                If Not IsDBNull(V) Then SText = Trim(V)
                StringQtyAR = Split(SText, ",")


                SText = ""
                V = ODBCRS2.Fields("StringPrice").Value
                If Not IsDBNull(V) Then SText = Trim(V)
                StringPriceAR = Split(SText, ",")

            End If


            iPrtProds = UBound(StringProductsAR)
            iPrtWords = UBound(StringPriceAR)
            iPrtValues = UBound(StringQtyAR)
            iPrtProductQ = UBound(StringValuesAR)
            ' Compares upper bounds, so lists of 3, 3, 2 and 3 items (bounds 2, 2, 1, 2) trigger
            ' the prompt.
            If iPrtProds <> iPrtWords Or iPrtWords <> iPrtValues Or iPrtValues <> iPrtProductQ Then
                Msg = "The Array size of the Config Strings are not the same " & iPrtProds & " " &
                      iPrtWords & " " & iPrtValues & " " & iPrtProductQ
                DoErrorsNoReturn(Msg, "WARNING", "Click YES to continue, NO to terminate, Cancel to STOP ",
                                          MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                If retB = MsgBoxResult.Cancel Then
                    frmMain.lblMsg.Text = "ODBC downloaded cancelled (3)"
                    Return False
                End If
                If iPrtWords > iPrtProds Then iPrtProds = iPrtWords
                If iPrtValues > iPrtProds Then iPrtProds = iPrtValues
                If iPrtProductQ > iPrtProds Then iPrtProds = iPrtProductQ
                ReDim Preserve StringProductsAR(iPrtProds), StringPriceAR(iPrtProds), StringQtyAR(iPrtProds), StringValuesAR(iPrtProds)
            End If


            ReDim ConfigRecsAR(iPrtProds + 2)
            sAR = Split(Rec, vbTab)
            ' The first output record is a copy of the order line with the configured column range
            ' blanked and column ConfigColAR(5) set from the settings form.
            For iFldNdx = ConfigColAR(0) To ConfigColAR(1) : sAR(iFldNdx) = "" : Next

                sAR(ConfigColAR(5)) = frmSettings.txtWords(0).Text

                ConfigRecsAR(ConfigRecsNdx) = Join(sAR, vbTab)
                ConfigRecsNdx += 1

                frmWebDownLoad.lblMsg.Text = "Getting ODBC Record " & iRs & " configuration " & ConfigID
                frmWebDownLoad.Refresh() : System.Windows.Forms.Application.DoEvents()

                ConfigAmtDbl = 0 ' init running value 

                For ConfigPtr = 0 To UBound(StringProductsAR)  ' can be no more or less product names then number in order
                    Application.DoEvents()
                    ConfigProdId = StringProductsAR(ConfigPtr)
                    ConfigPrice = StringValuesAR(ConfigPtr)
                    ConfigQty = StringQtyAR(ConfigPtr)
                    ' Example: quantity "2" and value "12.50" add 25 to the running total. The
                    ' price here comes from StringValuesAR.
                    D2 = FixVal(ConfigQty, False, True)
                    D3 = FixVal(ConfigPrice, False, True)
                    D4 = (D2 * D3) ' calc the extended
                    ConfigAmtDbl += D4


                    If ConfigProdId <> "" Then

                        ' always read the catalog record with SELECT & product name  catalog for each product matching the [name]
                        SQLString2 = "SELECT TOP 1 * FROM products WHERE idProduct = " & CLng(ConfigProdId)
                        WhereAT = SQL2
                        fnDebug("Do ODBC Exec (222) SQL2=" & SQLString2, 5, False, True, True, False, False, 100000, 10000000L)
                        ODBCRS2 = ODBCCon.Execute(SQLString2, , ADODB.ExecuteOptionEnum.adOptionUnspecified)
                        iRs2 = 0
                        iPrtWordsTots2 = ODBCRS2.Fields.Count
                        Hdr2 = ""


                        sAR = Split(Rec, vbTab)
                        ' Each component record starts again from the original order line with the
                        ' same range blanked.
                        For iFldNdx = ConfigColAR(0) To ConfigColAR(1) : sAR(iFldNdx) = "" : Next

                        For iFldNdx = 0 To iPrtWordsTots2 - 1 ' scan the fields and get data
                            SText = ""
                            V = ODBCRS2.Fields(iFldNdx).Value
                            If Not IsDBNull(V) Then SText = Trim(V)
                            Hdr2 = Hdr & ODBCRS2.Fields(iFldNdx).Name & vbTab

                            ' Field names are lowercased before comparing, so a match needs
                            ' NameOfItem in lower case. Only the first matching field is used.
                            Dim s As String = LCase(ODBCRS2.Fields(iFldNdx).Name)
                            If s = NameOfItem Then ' extract the order item from the product record
                                sAR(ConfigColAR(2)) = SText : sAR(ConfigColAR(4)) = ConfigPrice : sAR(ConfigColAR(3)) = ConfigQty
                                Exit For
                            End If
                        Next

                            ' The record is added even when no field name matched. In that case
                            ' the item, price and quantity columns stay as copied from Rec.
                            ConfigRecsAR(ConfigRecsNdx) = Join(sAR, vbTab)
                            ConfigRecsNdx += 1
                            sTots = ""

                    End If


                Next

                ' When the components add up to zero, the main line keeps its price.
                If ConfigAmtDbl <> 0 Then

                    sAR2 = Split(Rec, vbTab)

                    ' Example: the main line has price 100 and quantity 2, so D is 200. The
                    ' components sum to 150, which leaves 50. The new unit price is 50 / 2 = 25.
                    ' Then 2 × 25 plus 150 again gives 200.
                    D2 = FixVal(sAR2(ConfigColAR(4)), False, True)
                    D3 = FixVal(sAR2(ConfigColAR(3)), False, True)
                    D = Math.Round((D2 * D3), 2)

                    If D - ConfigAmtDbl < 0 Then iPrtProds = iPrtProds
                    D -= ConfigAmtDbl ' fig the diff of how much more we have to go
                    D2 = Math.Round((D / D3), 5) ' fig a new price for the current config to make up to the neere cart item total


                    If D2 < 0 Then iPrtProds = iPrtProds

                    SText = VB6.Format(D2, "0.00000")

                    iPrtProds = InStr(SText, ".")
                    For iPrtProds = Len(SText) To iPrtProds + 2 Step -1
                        If Mid(SText, iPrtProds, 1) <> "0" Then Exit For
                    Next
                    SText = Left(SText, iPrtProds + 1)

                    If ConfigColAR(11) > 0 Then
                    End If

                    ' The rewritten price is D2 at two decimals. Callers see the change through
                    ' the shared Rec.
                    sAR2(ConfigColAR(4)) = VB6.Format(D2, "0.00")
                    Rec = Join(sAR2, vbTab)

                End If

            End If
            Return True
        Exit Function

DoProductCartErr:
        ' Keeps the error number and text in the shared Ern and Erd before building the message.
        Ern = Err.Number : Erd = Err.Description
        Msg = "Do Product Cart Err=" & Ern & vbCrLf & Erd
        ' Error 99999 during the product lookup ends the function without a value, so the caller
        ' gets Nothing instead of True.
        If Ern = 99999 And WhereAT = SQL2 Then Exit Function
        ' With MyTesting set, execution stops in the debugger and Resume retries the failing
        ' statement.
        If MyTesting Then Debugger.Break() : Resume
        ' Otherwise the error is shown with a Yes/No prompt, and the function ends returning
        ' Nothing.
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate",
            MsgBoxStyle.YesNo, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
    End Function


End Module
