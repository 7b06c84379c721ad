Imports System.Xml
Imports Microsoft.VisualBasic.Compatibility

''' <summary>
''' Converts a downloaded SOAP XML file into a flat .tdt import file by running an external
''' converter program, and turns SOAP replies into per-item success results. XMLSoap2tdtSub builds
''' the output, status-log and command-line names from the input path and deletes stale copies. It
''' then shells the converter and polls until the converter's status log appears, reads the result
''' code from that log and sets FileToImport to the output file. The global retB is read after each
''' dialog as the user's answer, and bStop and bStopIgnore carry stop requests. SoapSetKWCustomers
''' fills parallel keyword arrays for tag searches, and the public arrays and counters at the end
''' hold state for sequential HTTP requests.
''' </summary>
Module XMLSoapM


#Region "Set KeyWords to search data in xml tdt files"

    ''' <summary>
    ''' Call from procedures that need to find values in xml files
    ''' b can assume the arrays pointed to by Ref will be filled in upon return
    ''' </summary>
    ''' <param name="SoapKeyWordsAR"> pass by ref to give sets of values being searched for in xml files</param>
    ''' <param name="SoapKeyValAR"> pass by ref</param>
    ''' <returns></returns>
    Public Function SoapSetKWCustomers(ByRef SoapKeyWordsAR() As String, ByRef SoapKeyValAR() As String) As Boolean


        ' Both arrays are resized to 31 slots (0 to 30), discarding anything the caller passed in,
        ' but only the first 20 are filled below.
        ReDim SoapKeyWordsAR(30)
        ReDim SoapKeyValAR(30)
        Dim Ndx1 As Int16

        Ndx1 = 0
        ' Each keyword is wrapped in ">" on both sides, so a text search matches the tag name
        ' between its angle brackets rather than the same word inside data.
        SoapKeyWordsAR(Ndx1) = ">AccountID>" : Ndx1 += 1
        SoapKeyWordsAR(Ndx1) = ">CompanyName>" : Ndx1 += 1
        SoapKeyWordsAR(Ndx1) = ">Address1>" : Ndx1 += 1
        SoapKeyWordsAR(Ndx1) = ">Address2>" : Ndx1 += 1
        SoapKeyWordsAR(Ndx1) = ">State>" : Ndx1 += 1
        SoapKeyWordsAR(Ndx1) = ">ZipCode>" : Ndx1 += 1
        SoapKeyWordsAR(Ndx1) = ">Country>" : Ndx1 += 1
        SoapKeyWordsAR(Ndx1) = ">ContactTitle>" : Ndx1 += 1
        SoapKeyWordsAR(Ndx1) = ">ContactFirstName>" : Ndx1 += 1
        SoapKeyWordsAR(Ndx1) = ">ContactSurname>" : Ndx1 += 1
        SoapKeyWordsAR(Ndx1) = ">Username>" : Ndx1 += 1
        SoapKeyWordsAR(Ndx1) = ">Password>" : Ndx1 += 1
        SoapKeyWordsAR(Ndx1) = ">AccountStatus>" : Ndx1 += 1
        SoapKeyWordsAR(Ndx1) = ">PriceListID>" : Ndx1 += 1
        SoapKeyWordsAR(Ndx1) = ">Accountbalance>" : Ndx1 += 1
        SoapKeyWordsAR(Ndx1) = ">CreditLimit>" : Ndx1 += 1
        SoapKeyWordsAR(Ndx1) = ">SettlementDiscount>" : Ndx1 += 1
        SoapKeyWordsAR(Ndx1) = ">ResellerPermitID>" : Ndx1 += 1
        SoapKeyWordsAR(Ndx1) = ">PaymentMethodKey>" : Ndx1 += 1
        SoapKeyWordsAR(Ndx1) = ">Deleted>" : Ndx1 += 1
        ' Slots 20 to 30 were never assigned, and VB compares Nothing equal to an empty string, so
        ' they get no value. Each filled slot gets its keyword plus its index, e.g. slot 0 becomes
        ' ">AccountID>0".
        For Ndx1 = 0 To UBound(SoapKeyWordsAR)
            If SoapKeyWordsAR(Ndx1) <> "" Then SoapKeyValAR(Ndx1) = SoapKeyWordsAR(Ndx1) & Ndx1
        Next

        ' There is no failure path; the result is always True.
        Return True


    End Function

#End Region

#Region "XMLSoap 2 tdt"

    ''' <summary>
    ''' Convert XMLSoap xml file to tdt for import
    ''' </summary>
    ''' <param name="pXMLFFn"></param>
    ''' <param name="pXMLWaitTime"> milliseconds to wait between checks</param>
    ''' <param name="pLineTag"></param>
    ''' <param name="pPgm"></param>
    ''' <param name="pPth"></param>
    ''' <param name="pPutDateTimeInTdtFile"></param>
    ''' <returns></returns>
    Public Function XMLSoap2tdtSub(pXMLFFn As String,
                                   Optional pXMLWaitTime As Int16 = -33,
                                   Optional pLineTag As String = "",
                                   Optional pPgm As String = "XMLSoap2tdt",
                                   Optional pPth As String = "",
                                   Optional pPutDateTimeInTdtFile As Boolean = False,
                                   Optional ByRef pOutFFnTDT As String = "",
                                   Optional ByRef pOutReason As String = "") As Boolean

        Dim b As Boolean = False

        Dim i, jj, k, n, zNdx As Int32
        Dim CutCol1 As Int32, PrevCutCol1, EndCol1 As Double, c As String
        Dim H As String = ""
        Dim Season As String
        Dim FileNamesFFnSuffix As String
        Dim PutTogether As String = ""
        Dim xPath As String = ""
        Dim DateTimeStr As String = ""
        Dim FileImportFFn As String = ""
        Dim FileNamesStr As String = ""
        Dim ErrMsg As String = "", sFFn As String, sLing As String, OrgPth As String, sTdtFile As String
        Dim cFFn As String, rFFn As String, rFNm As String, sPth As String, ykFFn As String
        Dim ErrStr As String = ""
        Dim FNam As String = "XMLSoap2tdt.log", LogFFn As String
        Dim cutFile As Int16
        On Error GoTo ErrHandler
        ' retB is shared module state that later holds dialog answers and the converter result, so
        ' it is reset so that a value from an earlier call is not read as this call's answer.
        retB = 0

        pOutReason = ""

        fnDebug("XML Soap 2 tdt Enter  " & pXMLFFn & " " & pPgm, 5, False, True, True, False, False, 100000, 10000000L)
        WhereAT = "XMLS2 Enter"

        OrgPth = ProdPath
        ' The input must contain at least one backslash. For "C:\In\items.xml", c becomes
        ' "items.xml", and blanking the last part and rejoining gives "C:\In\" with its trailing
        ' backslash.
        sAR = Split(pXMLFFn, "\")
        sarCnt = UBound(sAR)
        If sarCnt < 1 Then
            pOutReason = "Invalid File Name"
            GoTo EndTrailer
        End If
        c = sAR(sarCnt)
        sAR(sarCnt) = "" ' remove file name 
        OrgPth = Join(sAR, "\") ' project path

        ' Splitting on "." takes the last part (the extension) into Season and rebuilds the base
        ' name from the rest. "items.xml" gives sFFn "items", while a name with no dot leaves sFFn
        ' empty because its only part is blanked.
        sAR2 = Split(c, ".")
        sar2Cnt = UBound(sAR2)
        Season = sAR2(sar2Cnt)
        sAR2(sar2Cnt) = "" ' Remove season
        If sar2Cnt > 0 Then
            sAR2(sar2Cnt) = ""
            ReDim Preserve sAR2(sar2Cnt - 1)
        End If
        sFFn = Join(sAR2, ".")

        xPath = Pth
        If pPth <> "" Then xPath = pPth
        sAR3 = Split(xPath, "\")
        sar3Cnt = UBound(sAR3)
        For sar3Cnt = sar3Cnt To 1 Step -1
            If UCase(sAR3(sar3Cnt)) = "DATA" Then ' discard 
                sAR3(sar3Cnt) = ""
                xPath = Join(sAR3, "\")
                If Right(xPath, 1) <> "\" Then xPath = xPath & "\"
                If Right(xPath, 2) = "\\" Then xPath = Left(xPath, Len(xPath) - 1)
                Exit For
            End If
        Next
        ' sLing is the full input path without extension, e.g. "C:\In\items", and is what the
        ' converter is told to read.
        sLing = OrgPth & sFFn
        sTdtFile = sFFn

        DateTimeStr = ""
        If pPutDateTimeInTdtFile Then
            If InStr(sTdtFile, "_" & Today.Year.ToString) = 0 Then ' if no Year at end, add todays date, otherwise assume tdt name already had the date in it
                DateTimeStr = "_" & GetDateTimeString(Nothing, Nothing, Nothing, Nothing)
                PutTogether = DateTimeStr
            End If

        End If

        ' The converter is expected to write its output beside the input, e.g. "C:\In\items.tdt",
        ' with a "~items.tdt" companion; both are deleted before the run.
        cFFn = sFFn & ".tdt"
        sPth = OrgPth & cFFn

        rFNm = "~" & sFFn & ".tdt"
        ykFFn = sPth
        rFFn = OrgPth & rFNm

        FileNamesFFnSuffix = sLing

        sAR(sarCnt) = "" ' remove file name 
        OrgPth = Join(sAR, "\") ' project path
        If Right(OrgPth, 1) <> "\" Then OrgPth = OrgPth & "\"

        H = sFFn
        ' The status log lives in ProdPath and is named from the program and base name, e.g.
        ' "XMLSoap2tdtitems.log". Its appearance is the only signal that the converter has
        ' finished.
        FNam = pPgm & H & ".log"
        LogFFn = ProdPath & FNam

        WhereAT = "XMLS2 Date Calc"
        i = DateAndTime.Day(Today)
        jj = Month(Today)
        k = Year(Today)
        ' The value is built from today's day, month and year. For day 10 and month 3 it is 30 +
        ' 16 + (year - 9), and it is padded to at least four digits when placed on the command
        ' line.
        n = i * 3 + (jj + 1) * 4 + (k - 9)

        WhereAT = "XMLS2 Date Calc 2 " & i & " " & jj & " " & k & " " & n

        FileNamesStr = ""
        ' With no FileNamesFFn, only the input path is passed. Otherwise the argument starts with
        ' a comma, followed by the input path and FileNamesFFn.
        If FileNamesFFn = "" Then
            FileNamesStr = sLing
        Else

            FileNamesStr = "," & FileNamesFFnSuffix & "," & FileNamesFFn   ' Supress header in file name

        End If
        If pLineTag <> "" Then FileNamesStr = FileNamesStr & "," & pLineTag


        ' The command-line argument is this fixed prefix, the four-digit value n, then the
        ' comma-separated file names and an optional line tag.
        FileImportFFn = "38" & VB6.Format(n, "0000") & "37," & FileNamesStr

        ' The trailing space in H separates the program path from its argument when the two are
        ' concatenated for Shell.
        H = LorveTorProductProgramFiles & pPgm & ".exe "

        fnDebug("XML Soap 2 tdt Shelling " & H & FileImportFFn, 5, False, True, True, False, False, 100000, 10000000L)
        ' Errors are ignored while deleting, because any of these files may not exist. Clearing
        ' the old log matters most, since an old log would end the wait loop at once.
        On Error Resume Next
        Kill(LogFFn)
        Kill(rFFn)
        Kill(sPth)
        If DateTimeStr <> "" Then
            Kill(Replace(rFFn, ".tdt", DateTimeStr & ".tdt"))
            Kill(Replace(sPth, ".tdt", DateTimeStr & ".tdt"))
        End If
        On Error GoTo ErrHandler

        DoEvents() ' Let other processes run to reduce flashing and give them a chance to do their thing.
        Sleep(2000)
TryXMLSoapAgain:

        frmMain.lblMsg.Text = "Convert XML Soap to flat file for store# " & ThisStoreNdx + 1 & " " & FormStores.cboStoreCurrent.Text

        fnDebug("XML Soap 2 tdt Shell now " & H & FileImportFFn, 5, False, True, True, False, False, 100000, 10000000L)
        PutTogether = H & FileImportFFn
        ' If the converter program is missing, retB is set to 2 and the call falls through to
        ' EndTrailer returning False.
        If Not My.Computer.FileSystem.FileExists(Trim(H)) Then
            Msg = H & " does not exit "
            DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            retB = 2
        Else

            ' PutTogether is reused here only to log the converter's file version.
            PutTogether = sysFileObj.GetFileVersion(Trim(H))
            fnDebug("File Version of XML Soap 2 Tdt " & H & " is " & PutTogether, 5, False, True, True, False, False, 100000, 10000000L)
            Application.DoEvents()
            If bStop Then
                bStopIgnore = False
                retB = 2 ' stop request
            Else
                ' Shell starts the converter without waiting and returns its process id, so
                ' completion is detected only by polling for the status log below.
                retB = Shell(H & FileImportFFn, AppWinStyle.MinimizedFocus)
                Application.DoEvents()
                If bStop Then
                    bStopIgnore = False
                    retB = 2 ' stop request
                Else
                    jj = Val(frmSettings.txtTimeOut.Text) ' number of seconds to wait for shell program to run
                    ' The sleep between checks is the settings delay in seconds times 1000, e.g. 2
                    ' gives 2000 ms. A positive pXMLWaitTime overrides it, and the default of -33
                    ' keeps the setting.
                    n = (frmSettings.txtWebDelay.Text * 1000) ' milli seconds to sleep between checks if file done and being worte by shell 
                    If pXMLWaitTime > 0 Then n = pXMLWaitTime
                    ' Timer is seconds since midnight; jj holds the start time, and the difference
                    ' is the elapsed seconds checked against the timeout.
                    jj = Microsoft.VisualBasic.Timer
                    zNdx = Val(frmSettings.txtTimeOut.Text)
                    ' A blank, non-numeric or non-positive timeout setting falls back to 63
                    ' seconds.
                    If zNdx <= 0 Then zNdx = 63
                    fnDebug("XML Soap 2 tdt waiting TimeOut=" & zNdx & ", StatusFFN=" & LogFFn, 5, False, True, True, False, False, 100000, 10000000L)
                    Sleep(1000)
                    i = 0
                    Do
                        k = Microsoft.VisualBasic.Timer - jj
                        Application.DoEvents()
                        If bStop Then
                            bStopIgnore = False
                            retB = 2 ' stop request
                            GoTo EndTrailer

                        End If

                        frmWebDownLoad.lblMsg.Text = "Waiting for XMLSoap sleep time " & n & ", cnt=" & i
                        frmMain.lblMsg.Text = frmWebDownLoad.lblMsg.Text
                        ' The loop ends only when the status log exists. A timeout, a stop request
                        ' or the iteration cap instead leave through EndTrailer with the result
                        ' False.
                        If My.Computer.FileSystem.FileExists(LogFFn) Then
                            Exit Do
                        End If
                        Sleep(n)
                        ' Timer restarts at midnight, which makes the difference negative, so the
                        ' start time is reset and counting begins again from zero.
                        If k < 0 Then
                            k = 0
                            jj = Microsoft.VisualBasic.Timer ' Reset the timer
                        End If

                        If k > zNdx Then ' timed out, give up
                            Msg = "XML Soap timed out " & zNdx
                            DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Hit Yes to retry, No To Terminate, Cancel to Cancel", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

                            ' An answer of 6 (Yes) reruns the converter from the label, and 2
                            ' (Cancel) only changes the status text before giving up.
                            If retB = MsgBoxResult.Yes Then GoTo TryXMLSoapAgain
                            If retB = MsgBoxResult.Cancel Then
                                frmWebDownLoad.lblMsg.Text = "Download canceled " & "(XMLSOAP12A) "
                                frmMain.lblMsg.Text = frmWebDownLoad.lblMsg.Text
                            End If
                            pOutReason = Msg
                            GoTo EndTrailer


                        End If
                        ' The output file's size is shown as progress. Errors are ignored because
                        ' the converter may be holding or still creating the file.
                        On Error Resume Next
                        If My.Computer.FileSystem.FileExists(sPth) Then
                            EndCol1 = sysFileObj.GetFile(sPth).Size
                            frmWebDownLoad.lblMsg.Text = "Waiting for XML Soap 2 TDT, new file cnt=" & i & ", size=" & VB6.Format(EndCol1, "#,###,##0") & ", TimeCnt=" & k & " TimeOut=" & zNdx
                        Else
                            frmWebDownLoad.lblMsg.Text = "Waiting for XML Soap 2 TDT, file not yet opened cnt=" & i & ", TimeCnt=" & k & " TimeOut=" & zNdx

                        End If
                        On Error GoTo ErrHandler
                        PrevCutCol1 = EndCol1
                        i = i + 1
                        ' After 99999 checks the run is reported as failed regardless of elapsed
                        ' time. Yes retries, and any other answer ends with False.
                        If i > 99999 Then
                            Msg = "XML Soap Status Found not found - The XML Soap Converter must have failed" & Fn & "File " & LogFFn
                            DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Hit Yes to retry, No To Terminate, Cancel to Cancel", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

                            If retB = MsgBoxResult.Yes Then GoTo TryXMLSoapAgain

                            GoTo EndTrailer
                        End If
                    Loop
                    frmWebDownLoad.lblMsg.Text = "Processing XML Soap Complete "
                    frmMain.lblMsg.Text = frmWebDownLoad.lblMsg.Text ' Let outer routines screw up display
                    fnDebug("XML Soap 2 tdt " & frmMain.lblMsg.Text, 5, False, True, True, False, False, 100000, 10000000L)

                    ' The first line of the status log must be "code,description". For "0,done",
                    ' retB is 0 and Erd is "done", while a line with no comma raises an index
                    ' error that goes to ErrHandler.
                    cutFile = FreeFile()
                    FileOpen(cutFile, LogFFn, OpenMode.Input)
                    H = LineInput(cutFile)
                    FileClose(cutFile)
                    sAR = Split(H, ",")
                    retB = Val(sAR(0))
                    Erd = sAR(1)

                    ' Any non-zero code from the converter is reported, and the call returns False
                    ' with the message in pOutReason.
                    If retB <> 0 Then
                        Msg = "Bad return from Soap converter " & retB & " " & Erd
                        frmWebDownLoad.lblMsg.Text = Msg
                        frmMain.lblMsg.Text = Msg ' Let outer routines screw up display
                        pOutReason = Msg
                        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                    Else
OpenTDT:
                        ' this may be a vendor specific episode, they can change the output file name as they see fit.

                        If Not My.Computer.FileSystem.FileExists(sPth) Then

                            Msg = "Soap TDT file not found " & sPth & vbCrLf & vbCrLf & "Look Again?"
                            DoErrorsNoReturnCancelStop(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                            If retB = MsgBoxResult.Cancel OrElse retB = MsgBoxResult.No Then GoTo EndTrailer
                            If retB = MsgBoxResult.Yes Then GoTo OpenTDT ' Try again
                        End If

                        fnDebug("XML Soap 2 tdt exit " & sPth, 5, False, True, True, False, False, 100000, 10000000L)

                        ' RenameFile takes only a new name, so the file stays in its folder. sPth
                        ' is then rewritten the same way, so that it points at the renamed file,
                        ' e.g. "items.tdt" becomes "items" & DateTimeStr & ".tdt".
                        If DateTimeStr <> "" Then
                            fnDebug("XML Soap 2 tdt Sub Renaming to dt file ", 5, False, True, True, False, False, 100000, 10000000L)
                            My.Computer.FileSystem.RenameFile(sPth, sTdtFile & DateTimeStr & ".tdt") ' Save the orginal from import before next cycle
                            sPth = Replace(sPth, ".tdt", DateTimeStr & ".tdt")
                        End If
                        ' The output path is both stored in the shared FileToImport for the import
                        ' step and returned through pOutFFnTDT.
                        FileToImport = sPth
                        pOutFFnTDT = FileToImport
                        frmWebDownLoad.lblMsg.Text = "Processing XML Soap Complete for interface " &
                    FormMain.cboStoreCurrent.Items(ThisStoreNdx).ToString & " File to Import=" & FileToImport
                        frmMain.lblMsg.Text = frmWebDownLoad.lblMsg.Text

                        b = True ' all OK

                    End If
                End If
            End If
        End If
' Every exit path, including ErrHandler's Resume, meets here. b is True only when the status code
' was 0 and the output step was reached.
EndTrailer:
        If cutFile > 0 Then FileClose(cutFile)
        fnDebug("XML Soap 2 tdt exit " & b & " " & pOutReason & " File=" & sPth, 5, False, True, True, False, False, 100000, 10000000L)

        Return b

ErrHandler:

        Ern = Err.Number
        Erd = Err.Description
        Msg = "XML Soap 2 tdt Err=" & Ern & " " & Erd
        ' Error 70 (permission denied) is treated as a locked file. Answering Yes resumes the
        ' statement that failed, and any other answer falls through to End Function, so the result
        ' is False.
        If Ern = 70 Then ' File in use
            Msg = "Output file is being held by another process. Please free it then hit Yes." & vbCrLf & Msg & vbCrLf & Fn & vbCrLf
            DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
            If retB = MsgBoxResult.Yes Then ' retry
                Resume
            End If
        Else

            ' In testing mode the debugger breaks, and Resume repeats the failing statement.
            If MyTesting Then
                Stop
                Resume
            End If
            pOutReason = Msg
            DoErrorsNoReturnStd(Msg, "CRITICAL", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            Resume EndTrailer
        End If

    End Function

#End Region

#Region "XMLSoap Generic Check Response"

    ''' <summary>
    ''' Evaluates a soap return and returns a dictionary of items successfully processed
    ''' </summary>
    ''' <param name="pXML"></param>
    ''' <param name="pFFn">used when pXML is empty</param>
    ''' <param name="pOutDataTable"></param>
    ''' <param name="pOutSuccessLO"></param>
    ''' <param name="pOutFailedLO"></param>
    ''' <param name="pLevel">how many levels down in the XML file to start getting results</param>
    ''' <param name="pNdx">when at the proper level, which child node to evaluate</param>
    ''' <param name="pIDTag"> tag to fetch (e.gg. Sku is the product id</param>
    ''' <param name="pResultTag">tag that holds the results of the retrieval.it will have a true or false condition</param>
    ''' <param name="pStartTag">Tag at the start of the records. e.g. soap:body</param>
    ''' <param name="pStopTag">Tag before thee data segments.  if provided this will be the point where pLev number of levels are considered.so if stop tag is inventoryitem and pLevel = 2, the 2 levels will start searching deeper into the data</param>
    ''' <param name="pOutReason"></param>
    ''' <returns></returns>
    Public Function XMLSoapGenericCheckResponse(
       Optional pXML As String = "",
       Optional pFFn As String = "",
       Optional ByRef pOutDataTable As DataTable = Nothing,
       Optional ByRef pOutSuccessLO As List(Of String) = Nothing,
       Optional ByRef pOutFailedLO As List(Of String) = Nothing,
       Optional pLevel As Integer = 2,
       Optional pNdx As Integer = 3,
       Optional pIDTag As String = "Sku",
       Optional pResultTag As String = "SynchInventoryItemListResult",
       Optional pStartTag As String = "soap:Body",
       Optional pStopTag As String = "pStopTag",
       Optional ByRef pOutReason As String = "") As Dictionary(Of String, Boolean)

        Dim XMLDoc As System.Xml.XmlDocument
        Dim XMLNds As XmlNodeList
        Dim n As Int32
        Dim T As String, El As XmlElement, xEl3 As Object
        Dim item As XmlElement
        Dim BLItemRecs As New Dictionary(Of String, Boolean)
        Dim Sku, BLResult As String
        Dim Inserted As Boolean
        Dim ucPOutReason, ucSuccess, ucFailure, ucFound, ucIDTag, ucResultTag As Boolean
        pOutReason = ""
        Dim LogItem As String = ""




        Try
            fnDebug("XML Soap Generic Check Response Enter ", 5, False, True, True, False, False, 100000, 10000000L)
            XMLDoc = New System.Xml.XmlDocument
            ' With neither input given, the empty dictionary is returned and the output table and
            ' lists keep the values the caller passed in.
            If pXML = "" AndAlso pFFn = "" Then
                pOutReason = "XML and FFn are empty "
                GoTo L2
            End If
            If pXML <> "" Then
                XMLDoc.LoadXml(pXML)
            Else

                XMLDoc.Load(pFFn)
            End If
            pOutDataTable = New DataTable
            ' The table has one String column named by pIDTag and one Boolean column named by
            ' pResultTag. A row is added for each distinct ID in the reply.
            pOutDataTable.Columns.AddRange({New DataColumn(pIDTag, GetType(String)), New DataColumn(pResultTag, GetType(Boolean))})
            pOutSuccessLO = New List(Of String)
            pOutFailedLO = New List(Of String)
            XMLNds = Nothing
            T = pStartTag ' LSoap:Body"
            ' Item(T) finds the first direct child of the root with that qualified name, e.g.
            ' "soap:Body". A reply without it makes the next lines fail and is handled in Catch.
            XMLNds = XMLDoc.DocumentElement.Item(T).ChildNodes
            El = XMLDoc.DocumentElement.Item(T)
            XMLNds = El.ChildNodes
            xEl3 = El.FirstChild
            ' With pLevel 2 and no stop tag matched, the walk goes Body, then its first child,
            ' then two more first children. The child at zero-based index pNdx (default 3, the
            ' fourth) is taken, and its children become the records. A match on pStopTag ends the
            ' descent early.
            If pLevel > 1 Then

                For n = 1 To pLevel
                    xEl3 = xEl3.firstchild
                    If pStopTag <> "" Then
                        If xEl3.name = pStopTag Then
                            Exit For
                        End If
                    End If

                Next
                ' xEl3 is late-bound, so a missing node or an index past the last child raises an
                ' error at run time that is caught below.
                XMLNds = xEl3.childnodes(pNdx).childnodes ' 3 is the correct one
            End If
            ' Each record's inner XML is wrapped in an <R> root so that a fragment with several
            ' sibling elements parses as one document. Only the first ID and result elements in it
            ' are read.
            For Each item In XMLNds
                Dim LLXMLDoc As New System.Xml.XmlDocument
                LLXMLDoc.LoadXml("<R>" & item.InnerXml & "</R>")
                Sku = LLXMLDoc.GetElementsByTagName(pIDTag)(0).InnerText
                BLResult = LLXMLDoc.GetElementsByTagName(pResultTag)(0).InnerText
                ' When an ID repeats, only its first record is kept.
                If Not BLItemRecs.ContainsKey(Sku) Then
                    ' The table and the lists count a result as success when its text starts with
                    ' "T" in any case, e.g. "true" or "True".
                    If BLResult.ToUpper.StartsWith("T") Then
                        Inserted = True
                    Else
                        Inserted = False
                    End If
                    ' The dictionary value is the result text converted to Boolean under VB rules.
                    ' Text that does not convert raises an error and ends the loop, leaving the
                    ' entries added so far.
                    BLItemRecs.Add(Sku, BLResult)
                    pOutDataTable.Rows.Add(Sku, Inserted)
                    If Inserted Then
                        pOutSuccessLO.Add(Sku)
                    Else
                        pOutFailedLO.Add(Sku)
                    End If
                End If

            Next
        Catch ex As Exception
            ' Err.Number is read alongside the exception message, and any inner exception message
            ' is appended to the reason.
            pOutReason = "XML Soap Generic Check Response Err=" & Err.Number & " " & ex.Message
            If ex.InnerException IsNot Nothing Then
                pOutReason &= " " & ex.InnerException.Message
            End If
            If MyTesting Then Stop
            DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        End Try

L2:
        fnDebug("XML Soap Generic Check Response Exit ", 5, False, True, True, False, False, 100000, 10000000L)

        ' The dictionary is returned even after an error, so it may hold only the records read
        ' before the failure.
        Return BLItemRecs

    End Function


#End Region

#Region "Soap Item Sync Sequnetial"

    ''' <summary>
    ''' Module-level state kept between calls for sequential item and order sync: arrays of
    ''' MSXML2.XMLHTTP request objects, order request strings, index and pointer counters, and
    ''' arrays of client IDs, SKUs and quantities, both single and in blocks.
    ''' </summary>
    Public OrderSyncXMLHTTPobjAR() As MSXML2.XMLHTTP, ItemSyncXMLHTTPobjAR() As MSXML2.XMLHTTP, OrderSyncRequestsAR As String()
    Public ItemSyncNdx As Integer = 0, ItemSyncPtr As Integer = 0, ItemSyncMulNdx As Int32
    Public ItemSyncSKUs111AR As String(), ItemSyncQtyNewAR As String()
    Public ItemSyncSKUsMulAR As String(), ItemSyncQtyNewMulBlockAR As String(), OrderSyncPtr As Integer = 0, OrderSyncMulNdx As Integer,
         OrderSyncClientIDs111AR As String(), OrderSyncClientIDsMulAR As String(), OrderSyncQtyNewMulBlockAR As String(),
        OrderSyncNdx As Integer = 0

#End Region

#Region "Item Sync Sequnetial"

    ''' <summary>
    ''' Matching request objects, counters and SKU arrays for sequential item queries, kept at
    ''' module level so that they persist across calls.
    ''' </summary>
    Public ItemQueryXMLHTTPobjAR() As MSXML2.XMLHTTP, ItemQueryMulNdx As Int32
    Public ItemQueryNdx As Integer = 0, ItemQueryPtr As Integer = 0
    Public ItemQuerySKUs111AR As String()
    Public ItemQuerySKUsMulAR As String()

#End Region

#Region "Attr Query Sequnetial"

    ''' <summary>
    ''' Request objects and their index counter for sequential attribute queries.
    ''' </summary>
    Public AttrXMLHTTPobjAR() As MSXML2.XMLHTTP, AttrHttpNdx As Integer

#End Region

End Module
