Imports Scripting
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Module CommonM


    ''' <summary>
    ''' Runs the start-up set-up. It resolves the OSCommon folders, creates each missing working
    ''' folder under ProdPath, fills in the date strings and the month and day names, and ends with
    ''' CommFldsHouseKeeper. Any error not trapped locally goes to ErrHandler, which reports it as
    ''' CRITICAL.
    ''' </summary>
    Public Sub CommonHousekeeper(Optional ByRef pOutReason As String = "")

        On Error GoTo ErrHandler
        ' this should be called only when
        ' Thiscompany and ActiveCOMPANY are known
        pOutReason = ""
        If MyTesting = True Then
        End If
        Dim DatafoldK As String
        Dim K As Short
        K = K

        ' ewsFile is reused throughout as a scratch string for file names and debug messages.
        Dim ewsFile As String = ""
        OSCommon.DoEnviron(ewsFile)

        ' LorveTorProdPath defaults to the folder under ProgramFiles and switches to ProdPath only
        ' when OSServerChecks returns True.
        OSCommon.LorveTorFolder = OSCommon.ProgramFiles & "LorveTor\"
        OSCommon.LorveTorProdPath = OSCommon.LorveTorFolder

        If OSCommon.OSServerChecks(PPWasJustCreated, pOutReason) = False Then
            K = K
        Else
            OSCommon.LorveTorProdPath = OSCommon.ProdPath
        End If
        If OSCommon.OsIsVista = True Then
            Dim stmp As String = ""
            If My.Computer.FileSystem.DirectoryExists(OSCommon.LorveTorSharedPath) = False Then
                stmp = "MkDir " & OSCommon.LorveTorSharedPath
                MkDir(OSCommon.LorveTorSharedPath)
            End If
            ' Creating ProdPath here sets PPWasJustCreated before GetINIFFN receives it below.
            If My.Computer.FileSystem.DirectoryExists(OSCommon.ProdPath) = False Then
                stmp &= " MkDir " & OSCommon.ProdPath
                MkDir(OSCommon.ProdPath)
                PPWasJustCreated = True
            End If
        Else
        End If

        ' K is still 0 at this point, so each of these arrays holds a single element.
        Dim LocAR2(K) As String
        Dim LocAR3(K) As String
        Dim TR(K) As String

        ' read ini file 
        ewsFile = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE" & "\Software\LORVETOR\POSEI1", "Config", "")
        ewsFile = GetINIFFN("CM", PPWasJustCreated, "")
        ' The per-user ini path is built from UserLorveTorProdPath. iniFFnInPgmfiles keeps INIFFn
        ' as it stands at this point.
        OSCommon.iniFFnInUserData = OSCommon.UserLorveTorProdPath & "VelmeLor.ini"
        iniFFnInPgmfiles = INIFFn
        ' When MyComputer is False, the drive part of LorveTorPath is replaced with the drive the
        ' program runs from. For example, "D:\Sys\" with the program on "C:" keeps Mid from
        ' position 3, "\Sys\", giving "C:\Sys\".
        If MyComputer = False Then
            DatafoldK = SysFileObj.GetDriveName(OSCommon.LorveTorPath)
            Dim myDrive As String = SysFileObj.GetDriveName(My.Application.Info.DirectoryPath) ' is Intuit/POSeI/ check create module for debug
            If DatafoldK <> myDrive Then
                OSCommon.LorveTorPath = myDrive & Mid(OSCommon.LorveTorPath, Len(myDrive) + 1)
            End If
        End If

        If Right(OSCommon.LorveTorPath, 1) <> "\" Then
            OSCommon.LorveTorPath = OSCommon.LorveTorPath & "\"
        End If
        ' An empty ProdPath defaults to a VelmeLor folder under LorveTorPath. Both paths are
        ' forced to end with a backslash, because file names are appended to them directly.
        If OSCommon.ProdPath = "" Then
            OSCommon.ProdPath = OSCommon.LorveTorPath & "VelmeLor\"
        End If
        If Right(OSCommon.ProdPath, 1) <> "\" Then
            OSCommon.ProdPath = OSCommon.ProdPath & "\"
        End If
        DataPath = OSCommon.ProdPath & "Data\"
        If My.Computer.FileSystem.DirectoryExists(DataPath) = False Then
            MkDir(DataPath)
        End If


        ' An empty DebugPath falls back to ProdPath, and LogsPath then follows DebugPath, so debug
        ' output and logs share one folder.
        If OSCommon.DebugPath = "" Then
            OSCommon.DebugPath = OSCommon.ProdPath
        End If
        If My.Computer.FileSystem.DirectoryExists(OSCommon.DebugPath) = False Then
            MkDir(OSCommon.DebugPath)
        End If
        OSCommon.LogsPath = OSCommon.DebugPath
        If OSCommon.DebugPath = "" Then
            OSCommon.LogsPath = OSCommon.ProdPath
        End If
        If My.Computer.FileSystem.DirectoryExists(OSCommon.LogsPath) = False Then
            MkDir(OSCommon.LogsPath)
        End If

        ' CMDPath shares the SQL folder. Only when that folder is newly created are loose *.SQL
        ' files at the top of ProdPath moved into it. Resume Next lets a failed move, such as one
        ' with no matching file, pass without aborting.
        SQLPath = OSCommon.ProdPath & "SQL\"
        CMDPath = SQLPath
        If My.Computer.FileSystem.DirectoryExists(SQLPath) = False Then
            MkDir(SQLPath)
            On Error Resume Next

            SysFileObj.MoveFile(OSCommon.ProdPath & "*.SQL", SQLPath)
            On Error GoTo ErrHandler
        End If
        LogPath = OSCommon.ProdPath
        If My.Computer.FileSystem.DirectoryExists(LogPath) = False Then
            MkDir(LogPath)
        End If
        XMLPath = OSCommon.ProdPath & "XMLs\"
        ' Templates are copied only when the XMLs folder is newly created. If it cannot be
        ' created, the error is logged and XMLPath falls back to ProdPath itself.
        If My.Computer.FileSystem.DirectoryExists(XMLPath) = False Then

            On Error Resume Next
            MkDir(XMLPath)
            Ern = Err.Number
            Erd = Err.Description
            If Ern <> 0 Then
                ewsFile = "CHSK, Could not create " & XMLPath & " " & Ern & " " & Erd
                Call fnDebug(ewsFile, 5)
                XMLPath = OSCommon.ProdPath
            Else
                ewsFile = "CHSK, created " & XMLPath & " Copying templates "
                Call fnDebug(ewsFile, 5, 0)

                ' filFind serves as a directory lister: setting Path and Pattern fills Items with
                ' the matching file names. DeleteOldFiles relies on the same behaviour.
                frmMain.filFind.Path = OSCommon.ProdPath
                frmMain.filFind.Pattern = "*Template.xml"
                For K = 0 To frmMain.filFind.Items.Count - 1
                    ewsFile = XMLPath & frmMain.filFind.Items(K)
                    DatafoldK = SlashAdd(frmMain.filFind.Path, "\") & frmMain.filFind.Items(K)
                    On Error Resume Next
                    ' CopyFile does not overwrite. A template already copied from ProdPath makes
                    ' the same-named copy from SQLPath fail, so that failure is logged and the
                    ' ProdPath version is kept.
                    My.Computer.FileSystem.CopyFile(DatafoldK, ewsFile)

                    Ern = Err.Number
                    Erd = Err.Description
                    On Error GoTo ErrHandler

                    If Ern <> 0 Then
                        ewsFile = "CHSK, Could not copy from prodpath " & XMLPath & " " & Ern & " " & Erd
                        Call fnDebug(ewsFile, 5)
                    Else
                    End If
                Next

                frmMain.filFind.Path = SQLPath ' allready have SqlPath
                frmMain.filFind.Pattern = "*Template.xml"
                For K = 0 To frmMain.filFind.Items.Count - 1
                    ewsFile = XMLPath & frmMain.filFind.Items(K)
                    DatafoldK = SlashAdd(frmMain.filFind.Path, "\") & frmMain.filFind.Items(K)
                    On Error Resume Next
                    My.Computer.FileSystem.CopyFile(DatafoldK, ewsFile)

                    Ern = Err.Number
                    Erd = Err.Description
                    On Error GoTo ErrHandler

                    If Ern <> 0 Then
                        ewsFile = "CHSK, Could not copy from SQLpath " & XMLPath & " " & Ern & " " & Erd
                        Call fnDebug(ewsFile, 5)
                    End If
                Next

                Msg = "XML Folder created please move all XML files to "

            End If
        End If
        ' Restores the handler on every branch, since the Resume Next set for the XMLs folder can
        ' still be in force here, for example when no template matched.
        On Error GoTo ErrHandler
        CachePath = OSCommon.ProdPath & "Cache\"
        If CachePath <> OSCommon.ProdPath Then
            If My.Computer.FileSystem.DirectoryExists(CachePath) = False Then
                MkDir(CachePath)
            End If
        End If

        ' The MAPs folder follows the SQL pattern: *.map files at the top of ProdPath are moved in
        ' only when the folder is first created.
        MapPath = OSCommon.ProdPath & "MAPs\"
        If MapPath <> OSCommon.ProdPath Then
            If My.Computer.FileSystem.DirectoryExists(MapPath) = False Then
                MkDir(MapPath)

                On Error Resume Next
                SysFileObj.MoveFile(OSCommon.ProdPath & "*.map", MapPath)
                On Error GoTo ErrHandler
            End If
        End If
        ' DLPath and LogPath are ProdPath itself, so their existence checks only matter if
        ' ProdPath is missing.
        DLPath = OSCommon.ProdPath
        If My.Computer.FileSystem.DirectoryExists(DLPath) = False Then
            MkDir(DLPath)
        End If

        Pth = DataPath

        CTLPath = OSCommon.ProdPath & "CTL\"
        If My.Computer.FileSystem.DirectoryExists(CTLPath) = False Then
            MkDir(CTLPath)
        End If

        ' Both INTUIT_Backups and Intuit were drooped
        'So no more need to convert back to Intuit

        DoingForIntuitBol = False

        DoingForIntuitBol = False
        ewsFile = "Main ProdPath =" & OSCommon.ProdPath

        Call fnDebug(ewsFile, 5)

        pvTrial = True
        MyDate = ""

        If MyTesting = False Then
            thisPV = -8
        End If
        ' Day and month are zero-padded, so day 5 gives "05". The two-digit year is the year minus
        ' 2000, padded to two digits, and the four-digit form is padded to four.
        iCurrDD = DateAndTime.Day(Today)
        sCurrDD = VB6.Format(iCurrDD, "00")
        iCurrMM = Month(Today)
        sCurrMM = VB6.Format(iCurrMM, "00")
        iCurrYY = Year(Today)
        iCurrYYYY = iCurrYY
        If iCurrYY > 2000 Then
            iCurrYY = iCurrYY - 2000
        End If
        sCurrYY = VB6.Format(iCurrYY, "00")
        If iCurrYYYY < 2000 Then
            iCurrYYYY = iCurrYYYY + 2000
        End If
        sCurrYYYY = VB6.Format(iCurrYYYY, "0000")

        K = 1
        MonthsAR(K) = "January"
        K += 1
        MonthsAR(K) = "February"
        K += 1
        MonthsAR(K) = "March"
        K += 1
        MonthsAR(K) = "April"
        K += 1
        MonthsAR(K) = "May"
        K += 1
        MonthsAR(K) = "June"
        K += 1
        MonthsAR(K) = "July"
        K += 1
        MonthsAR(K) = "August"
        K += 1
        MonthsAR(K) = "September"
        K += 1
        MonthsAR(K) = "October"
        K += 1
        MonthsAR(K) = "November"
        K += 1
        MonthsAR(K) = "December"
        K += 1
        K = 0
        DaysAR(K) = "Sunday"
        K += 1
        DaysAR(K) = "Monday"
        K += 1
        DaysAR(K) = "Tuesday"
        K += 1
        DaysAR(K) = "Wednesday"
        K += 1
        DaysAR(K) = "Thursday"
        K += 1
        DaysAR(K) = "Friday"
        K += 1
        DaysAR(K) = "Saturday"
        K += 1
        ' Runs last, and only on the success path, after every path and date value has been set.
        Call CommFldsHouseKeeper()
        Exit Sub
' Under MyTesting, Stop breaks into the debugger and Resume retries the failing line. Otherwise
' the error is logged with its code in decimal and hex, and reported with WhereAT appended.
ErrHandler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Common House Keeper Err=" & Ern & " hex(" & Hex(Ern) & ") " & Erd

        If MyTesting = True Then
            Stop
            Resume
        End If
        Call fnDebug(Msg, 5)

        Call DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & vbTab & vbTab & Msg & " " & WhereAT, MsgYesNo, vbYesNo, vbNo, False, False, True, vbOK, True, Nothing)

    End Sub


    ''' <summary>
    ''' Lists the files matching a folder and pattern and kills those last modified more than pDays
    ''' days ago. It returns True after a normal pass or when pDays is out of range. It returns
    ''' False for non-numeric days, a path without a backslash, or any trapped error.
    ''' </summary>
    Public Function DeleteOldFiles(Optional ByVal pPath As String = "", Optional ByVal pFn As String = "", Optional ByVal pDays As String = "7", Optional ByVal pSep As String = "_", Optional ByVal pFFn As String = "", Optional ByVal pUseCreateDate As Boolean = False) As Boolean
        ' All files older than pDays will be deleted
        '  pPath is the Folder of the files to be deleted

        Static iTestCrash As Boolean
        Dim I As Integer, J As Integer
        Dim cnt As Integer
        Dim K As Integer
        Dim iDays As Short
        Dim AsOf As String
        Dim TempStr As String
        Dim DOFstr As String
        Dim FFnInstr As String
        Dim sStr As String
        Dim DirParent As String
        Dim RealPath As String
        Dim FilePattern As String
        Dim FFnOutstr As String
        Dim ExcludeStr As String
        Dim ArchivePath As String
        Dim WillDeleteWhenStr As String
        Dim ThisFile As Scripting.File
        Dim RightNow As DateTime

        I = 0 : J = 0 : cnt = 0 : K = 0
        TempStr = "" : DOFstr = "" : AsOf = "" : sStr = "" : DirParent = ""
        FilePattern = "" : FFnOutstr = "" : ExcludeStr = "" : ArchivePath = "" : WillDeleteWhenStr = ""
        RealPath = "" : FFnInstr = ""
        If iTestCrash = True Then
            Return True
        End If

        On Error GoTo ErrHandler
        ' A numeric value beyond the Short range makes CShort overflow. Because the handler is
        ' already set, that overflow goes to ErrHandler.
        If IsNumeric(pDays) = False Then
            Call fnDebug("Delete days not numeric " & pDays, 5)
            Return False
        End If
        iDays = CShort(Val(pDays))
        ' File extention we had, DebugPolicy.tX
        ' K days ago the file we want to delete was called Debug_Policy.t10 K days ago
        WhereAT = "DOF Entry "


        ' Only 1 to 998 days are acted on. Any other count returns True and deletes nothing.
        If iDays > 998 Or iDays < 1 Then
            Return True
        End If
        With frmMain
            If pPath <> "" Then DirParent = Trim(pPath)
            If Trim(pFn) <> "" Then FilePattern = Trim(pFn)
            If DirParent <> "" And Right(DirParent, 1) <> "\" Then DirParent = DirParent & "\"
            FFnInstr = DirParent & FilePattern
            ' A non-empty pFFn replaces the combined pPath and pFn completely.
            If pFFn <> "" Then FFnInstr = pFFn
            WhereAT = "DOF 1111 "
            If FFnInstr = "" Then Return False
            ' The last backslash-separated part becomes the pattern and the rest becomes the
            ' folder. For example, "C:\Logs\Debug*.txt" gives J=2 and the pattern "Debug*.txt".
            ' Blanking that part and joining gives "C:\Logs\", and a doubled trailing backslash is
            ' cut to one.
            sAR2 = Split(FFnInstr, "\")
            J = UBound(sAR2)
            If J < 1 Then Return False

            sAR3 = Split(sAR2(J), ".")
            K = UBound(sAR3)
            If K < 0 Then Return False


            FilePattern = Trim(sAR2(J))      '\..\..\..\file*.temp
            FFnOutstr = Trim(sAR3(K))      '\..\..\..\file.t0x

            sAR2(J) = ""
            DirParent = Join(sAR2, "\")
            If Right(DirParent, 2) = "\\" Then
                K = Len(DirParent) - 1
                DirParent = Left(DirParent, K)
            End If

            WhereAT = "DOF, FilFind " & DirParent & " " & FilePattern

            .filFind.Path = DirParent
            .filFind.Pattern = FilePattern
            ' Refresh forces filFind to list the new folder and pattern instead of keeping an
            ' earlier listing.
            .filFind.Refresh()

            J = .filFind.Items.Count
            WhereAT = "DOF 2222 i=" & J

            For cnt = 0 To aaaBase.FormMain.filFind.Items.Count - 1
                TempStr = .filFind.Items(cnt)
                DOFstr = SlashAdd(.filFind.Path, "\") & TempStr

                ThisFile = SysFileObj.GetFile(DOFstr)
                RightNow = ThisFile.DateLastModified

                ExcludeStr = RightNow.ToString

                WhereAT = "DOF dd " & ExcludeStr & ", cnt=" & cnt

                ' Age is counted in whole calendar days between the modified date and today. With
                ' pDays of 7, a file 10 days old gives K=10 and is deleted, while one exactly 7
                ' days old is kept.
                K = CInt(DateDiff(DateInterval.Day, RightNow, Today))
                If K > iDays Then
                    sStr = .filFind.Path & "\" & TempStr
                    If sStr <> TheDebugFFN And sStr <> TheErrFFN Then
                        Call fnDebug("Delete Old file " & sStr, 5)
                        ' Resume Next lets a file that cannot be killed, such as a locked one, be
                        ' skipped silently. The handler is restored right after.
                        On Error Resume Next
                        Kill(sStr)
                    End If
                    On Error GoTo ErrHandler
                End If
            Next
            Return True
        End With
' Sets iTestCrash so later calls do nothing. Unlike CommonHousekeeper, it reports the error only
' as INFO and returns False.
ErrHandler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Delete old files err=" & Ern & " " & Erd

        If MyTesting = True Then
            Stop
            Resume
        End If
        iTestCrash = True

        Call fnDebug(Msg, 5)
        Call DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & vbTab & Msg & " " & WhereAT, MsgYesNo, vbYesNo, vbNo, False, False, True, vbOK, True, Nothing)
        Return False
    End Function

End Module
