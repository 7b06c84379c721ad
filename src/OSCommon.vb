Imports System.Management
Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' All state lives in public module fields that the rest of the program shares. DoEnviron must run
''' first: it fills the folder, registry and hardware fields. OSServerChecks then reads
''' LorveTorProdExePath, ProdPath, SystemUserName and UserProdPath from those fields and may move the
''' working and debug folders. Folder fields carry a trailing backslash so callers can append file
''' names directly.
''' </summary>
Module OSCommon

    ''' <summary>
    ''' Set True by the OS test in both environment routines. Nothing here sets it back to False, so
    ''' once True it stays True. It selects the Public\Documents layout over the Application Data
    ''' layout.
    ''' </summary>
    Public OsIsVista As Boolean
    ''' <summary>
    ''' Root key handle passed to RegistryStuffM.regQuery_A_Key. The My.Computer.Registry calls name
    ''' the hive by text instead.
    ''' </summary>
    Private Const HKEY_LOCAL_MACHINE = &H80000002
    Public ProgramData As String

    Public LorveTorProdExePath As String
    ''' <summary>
    ''' Fallback base folder: AllUsersProfile when set, otherwise a folder found under the first two
    ''' parts of APPDATA. It may end up empty.
    ''' </summary>
    Public SafePath As String
    Public ProgramFiles As String
    Public iniFFnInUserData As String
    Public LorveTorFolders As String
    Public UserAppData As String
    Public UserProfilePath As String
    Public CommonProgramFiles As String
    Public ProdPath As String
    Public UserProdPath As String
    Public UserLorveTorPath As String
    Public UserLorveTorAppData As String
    Public UserLorveTorProdPath As String
    Public OS As String
    Public LorveTorFolder As String
    Public AllUsersProfileProgramData As String

    Public LorveTorProdPath As String
    Public PublicPath As String
    Public SharedPath As String
    Public LorveTorSharedPath As String
    Public ProductSharedPath As String

    Public LorveTorPublicPath As String
    ''' <summary>
    ''' Starts equal to ProdPath in DoEnviron. OSServerChecks leaves it equal to the final ProdPath
    ''' on every normal exit.
    ''' </summary>
    Public DebugPath As String
    Public LogsPath As String
    Public LorveTorPath As String
    Public LorveTorProgramData As String
    Public LorveTorProductProgramData As String
    Public LorveTorPublicDocumentsPath As String
    Public AppPath As String
    Public AppDataPath As String
    Public ShipPath As String
    Public ComputerName As String

    Public LorveTorProductProgramFiles As String
    Public LorveTorProgramFiles As String
    Public AllUsersProfile As String
    Public IsVistaSupported As Boolean
    Public RootDrive As String
    Public WinDir As String
    Public RegisteredOwner As String
    Public RegisteredOrg As String
    Public OSProductName As String
    Public OSCurrentVersion As String
    Public AaaTeXEXEPath As String
    Public LorveTorWorkingPath As String
    Public RegistryDateFormat As String
    ''' <summary>
    ''' True after a SERVER line, or after a WF or WFBASE value of [USER]. It makes OSServerChecks
    ''' choose per-user working folders. Nothing here clears it, so a repeat call keeps an earlier
    ''' True.
    ''' </summary>
    Public SystemIsServerBol As Boolean
    ''' <summary>
    ''' Together with WFBaseParmThere, decides which server-mode branch runs after the settings file
    ''' is read.
    ''' </summary>
    Public WFParmThere As Boolean
    Public WFBaseParmThere As Boolean

    ''' <summary>
    ''' One entry per CRLF-separated line of VelmeLor.SYS, filled by the server check routines
    ''' and kept after they return.
    ''' </summary>
    Public SystemParmsAR() As String
    Public HomePath As String
    Public HomePathNoDrive As String
    Public SystemUserName As String
    Public HomeDrive As String
    Public UserDocumentsPath As String

    Public SystemCPUID As String
    Public SystemMBID As String
    ''' <summary>
    ''' Volume serial of the drive holding the program files folder. Empty when the path has no text
    ''' before a colon.
    ''' </summary>
    Public SystemDiskIDPF As String
    ''' <summary>
    ''' Volume serial of the drive holding the final working folder (ProdPath).
    ''' </summary>
    Public SystemDiskIDWF As String

    ''' <summary>
    ''' "Name=value" records of environment variables read by DoEnviron, taken before any trailing
    ''' backslash is added. EnvironVarsNdx is the next free index.
    ''' </summary>
    Public EnvironVarsAR() As String
    Public EnvironVarsNdx As Short

    Public Const DotNetFrameworkMin As String = "4.6.1"
    ''' <summary>
    ''' Each version part is padded to six digits so a plain string comparison ranks versions
    ''' numerically. "000004.000010.000000" sorts above this value, while unpadded "4.10" would sort
    ''' below "4.6.1".
    ''' </summary>
    Public Const DotNetFrameworkMinFormat3_6 As String = "000004.000006.000001"
    Public DotNetFrameWorkVer As String = ""
    Public DotNetFrameWorkVerFormat3_6 As String = ""

    Public WindowsRegistryDateFormat As String
    Public WindowsRegistryDateTimeFormat As String

    ''' <summary>
    ''' Reads registry values and environment variables into the module fields, warns when .NET is
    ''' below the minimum, builds the product folder tree and fills the CPU, board and disk IDs. On
    ''' success control reaches End Function with no Return, so the result is False. Only the Catch
    ''' block returns True, after setting pOutReason and showing a message box, so callers read True
    ''' as failure.
    ''' </summary>
    Public Function DoEnviron(Optional ByRef pOutReason As String = "") As Boolean

        Dim S As String
        Dim tmpS As String = ""
        Dim e As Short

        pOutReason = ""
        Try

            EnvironVarsNdx = 0
            ' Room for 201 entries. Eleven are recorded below, and the ReDim Preserve near the end
            ' trims the array.
            ReDim EnvironVarsAR(EnvironVarsNdx + 200)
            If SysFileObj Is Nothing Then
                SysFileObj = CreateObject("Scripting.FileSystemObject")
            End If
            RegisteredOwner = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows NT\CurrentVersion", "RegisteredOwner", "").ToString
            RegisteredOrg = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows NT\CurrentVersion", "RegisteredOrganization", "").ToString
            If RegisteredOrg = "" Then
                ' Falls back to the shared registry helper when the direct read gives an empty
                ' organisation.
                RegisteredOrg = RegistryStuffM.regQuery_A_Key(HKEY_LOCAL_MACHINE, "Software\Microsoft\Windows NT\CurrentVersion\", "RegisteredOrganization", True)
            End If
            DotNetFrameWorkVer = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\NET Framework Setup\NDP\v4\Full", "Version", "").ToString
            S = DotNetFrameWorkVer
            sAR = Split(S, ".")
            ' Example: "4.8.04084" becomes "000004.000008.004084", which is not below the minimum,
            ' so no warning appears. With fewer than three parts tmpS stays "", which sorts below
            ' the minimum and triggers the warning.
            If sAR.Length >= 3 Then
                tmpS = Format$(Val(sAR(0)), "000000") & "." & Format$(Val(sAR(1)), "000000") & "." & Format$(Val(sAR(2)), "000000")
            End If
            If Right(tmpS, 1) = "." Then
                tmpS = Left(tmpS, Len(tmpS) - 1)
            End If
            DotNetFrameWorkVerFormat3_6 = tmpS
            ' Compares the padded forms as strings. What happens after the user answers is left to
            ' ErrorLogHandling.DoErrorsNoReturn.
            If DotNetFrameWorkVerFormat3_6 < DotNetFrameworkMinFormat3_6 Then
                Msg = "Minimum Dot Net FrameWork Version not installed. Installed=" & DotNetFrameWorkVer & " Required=" & DotNetFrameworkMin & " Continue anyway?"
                ErrorLogHandling.DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            End If


            OSProductName = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows NT\CurrentVersion\", "ProductName", "").ToString
            OSCurrentVersion = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows NT\CurrentVersion", "CurrentVersion", "").ToString

            ' The short date pattern is joined with the short time pattern and a space to form
            ' WindowsRegistryDateTimeFormat.
            RegistryDateFormat = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Control Panel\International\", "sShortDate", "")
            S = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Control Panel\International\", "sShortTime", "")
            ' Default time pattern used when the user has no sShortTime value.
            If S = "" Then
                S = "h: mm tt"
            End If
            WindowsRegistryDateTimeFormat = RegistryDateFormat & " " & S

            ' Any one test is enough: "VISTA" in any case, a name starting "Windows Server (R)
            ' 2008", a CurrentVersion of 6 or more, or "Windows 7". For example, CurrentVersion
            ' "6.3" gives Val 6.3, which sets the flag even when the product name matches nothing.
            If InStr(UCase$(OSProductName), "VISTA") > 0 Or Left(OSProductName, Len("Windows Server (R) 2008")) = "Windows Server (R) 2008" Or Val(OSCurrentVersion) >= 6 Or InStr(OSProductName, "Windows 7") <> 0 Then
                OsIsVista = True
            End If
            WinDir = Environ$("windir")
            HomeDrive = Environ$("HomeDrive")
            HomePathNoDrive = Environ$("HomePath")
            ' HomeDrive "C:" and HomePath "\Users\name" give "C:\Users\name\".
            HomePath = HomeDrive & HomePathNoDrive & "\"


            RootDrive = Environ$("SystemDrive")
            ' Each variable is recorded raw before any backslash is appended, then the index moves
            ' to the next free slot.
            EnvironVarsAR(EnvironVarsNdx) = "SystemDrive=" & RootDrive
            EnvironVarsNdx = EnvironVarsNdx + 1


            OS = Environ$("OS")
            EnvironVarsAR(EnvironVarsNdx) = "OS=" & OS
            EnvironVarsNdx = EnvironVarsNdx + 1

            ComputerName = Environ$("COMPUTERNAME")
            S = Environ$("USEsssRPROFILE")
            UserProfilePath = Environ$("USERPROFILE")
            EnvironVarsAR(EnvironVarsNdx) = "USERPROFILE=" & UserProfilePath
            EnvironVarsNdx = EnvironVarsNdx + 1
            If Right(UserProfilePath, 1) <> "\" Then
                UserProfilePath = UserProfilePath & "\"
            End If
            AllUsersProfile = Environ$("ALLUSERSPROFILE")
            EnvironVarsAR(EnvironVarsNdx) = "ALLUSERSPROFILE=" & AllUsersProfile
            EnvironVarsNdx = EnvironVarsNdx + 1
            If AllUsersProfile <> "" Then
                AllUsersProfile = SlashAdd(AllUsersProfile, "\")
            End If
            CommonProgramFiles = Environ$("CommonProgramFiles")
            EnvironVarsAR(EnvironVarsNdx) = "CommonProgramFiles=" & CommonProgramFiles
            EnvironVarsNdx = EnvironVarsNdx + 1
            If Right(CommonProgramFiles, 1) <> "\" Then
                CommonProgramFiles = CommonProgramFiles & "\"
            End If

            ProgramFiles = Environ$("ProgramFiles")
            EnvironVarsAR(EnvironVarsNdx) = "ProgramFiles=" & ProgramFiles
            EnvironVarsNdx = EnvironVarsNdx + 1
            If Right(ProgramFiles, 1) <> "\" Then
                ProgramFiles = ProgramFiles & "\"
            End If
            ' Built from ProgramFiles before the ProgramFiles(x86) value replaces it further down.
            LorveTorProgramFiles = ProgramFiles & "LorveTor\"
            ' The product program folder is the running executable's folder. MyTesting swaps in
            ' fixed folders instead.
            LorveTorProductProgramFiles = My.Application.Info.DirectoryPath & "\"
            If MyTesting Then
                LorveTorProgramFiles = "c:\Program Files (x86)\LorveTor\"
                LorveTorProductProgramFiles = LorveTorProgramFiles & "eIntegrator\"
            End If
            ProgramData = Environ$("ProgramData")
            EnvironVarsAR(EnvironVarsNdx) = "ProgramData=" & ProgramData
            EnvironVarsNdx = EnvironVarsNdx + 1
            ' When ProgramData is absent, the program files folder is used so LorveTorProgramData
            ' still has a base.
            If ProgramData <> "" Then
                If Right(ProgramData, 1) <> "\" Then
                    ProgramData = ProgramData & "\"
                End If
            Else
                ProgramData = ProgramFiles
            End If
            ' LorveTor and product folders under ProgramData, e.g.
            ' "C:\ProgramData\LorveTor\VelmeLor\".
            LorveTorProgramData = ProgramData & "LorveTor\"
            LorveTorProductProgramData = LorveTorProgramData & "VelmeLor\"

            SystemUserName = Environ$("UserName")

            UserAppData = Environ$("APPDATA")
            EnvironVarsAR(EnvironVarsNdx) = "AppData=" & UserAppData
            EnvironVarsNdx = EnvironVarsNdx + 1
            If UserAppData <> "" And Right(UserAppData, 1) <> "\" Then
                UserAppData = UserAppData & "\"
            End If
            ' When the x86 variable exists it replaces ProgramFiles. That value has no trailing
            ' backslash until the check after the SafePath block. ProgramFiles later supplies the
            ' drive for the program files disk ID.
            S = Environ$("ProgramFiles(x86)")
            EnvironVarsAR(EnvironVarsNdx) = "ProgramFiles(x86)=" & S
            EnvironVarsNdx = EnvironVarsNdx + 1
            If S <> "" Then
                ProgramFiles = S
            End If
            S = Environ$("LOCALAPPDATA")
            EnvironVarsAR(EnvironVarsNdx) = "LOCALAPPDATA=" & S
            EnvironVarsNdx = EnvironVarsNdx + 1
            S = UserAppData
            If Len(S) < 5 Then
                S = AllUsersProfile
            End If
            ' AllUsersProfile wins when set. Otherwise the folder is rebuilt from the first two
            ' parts of APPDATA. For example, "C:\Users\name\AppData\Roaming\" gives "C:" and
            ' "Users", so "C:\Users\All Users\" is tried first, then "C:\Users\Public\" if
            ' "C:\Users\" exists, else "".
            If AllUsersProfile <> "" Then
                SafePath = AllUsersProfile
            Else
                sAR = Split(UserAppData, "\")
                sarCnt = UBound(sAR)
                ' sarCnt above zero guarantees sAR(1) exists before it is read.
                If sarCnt > 0 Then
                    S = sAR(0) & "\" & sAR(1) & "\"
                    SafePath = sAR(0) & "\" & sAR(1) & "\All Users\"
                    If Not My.Computer.FileSystem.DirectoryExists(SafePath) Then
                        If My.Computer.FileSystem.DirectoryExists(S) Then
                            SafePath = sAR(0) & "\" & sAR(1) & "\Public\"
                            If Not My.Computer.FileSystem.DirectoryExists(SafePath) Then
                                SafePath = ""
                            End If
                        Else
                            S = sAR(0) & "\" & sAR(1) & "\Default\"
                            If My.Computer.FileSystem.DirectoryExists(S) Then
                                SafePath = S
                            End If
                        End If
                    End If
                End If
            End If

            ' Needed again because the ProgramFiles(x86) value replaced the slashed folder.
            If Right(ProgramFiles, 1) <> "\" Then
                ProgramFiles = ProgramFiles & "\"
            End If
            PublicPath = Environ$("Public")
            EnvironVarsAR(EnvironVarsNdx) = "Public=" & PublicPath
            EnvironVarsNdx = EnvironVarsNdx + 1

            If PublicPath <> "" Then
                If Right(PublicPath, 1) <> "\" Then
                    PublicPath = PublicPath & "\"
                End If
            Else
                ' Without a Public variable SafePath is used, which may be "".
                PublicPath = SafePath
            End If
            ' Vista-class systems keep LorveTor data under Public\Documents; others under
            ' Public\Application Data. Both forms are also stored as LorveTorPublicDocumentsPath.
            If OsIsVista Then
                LorveTorPublicPath = PublicPath & "Documents\LorveTor\"
                If retB = MsgBoxResult.No Then 'No
                    End
                End If

                LorveTorPublicDocumentsPath = LorveTorPublicPath
            Else
                LorveTorPublicPath = PublicPath & "Application Data\LorveTor\"
                LorveTorPublicDocumentsPath = LorveTorPublicPath
                e = e
            End If

            AppPath = SlashAdd(My.Application.Info.DirectoryPath, "\")
            AaaTeXEXEPath = LorveTorProgramFiles

            S = LorveTorProgramFiles
            ' Shared documents folder: AllUsersProfile\Documents\ by default, Public\Documents\ on
            ' Vista-class systems. For example, Public "C:\Users\Public\" gives ProdPath
            ' "C:\Users\Public\Documents\LorveTor\VelmeLor\".
            SharedPath = AllUsersProfile & "Documents\"
            If OsIsVista Then
                SharedPath = PublicPath & "Documents\"
            End If
            LorveTorSharedPath = SharedPath & "LorveTor\"
            ProductSharedPath = LorveTorSharedPath & "VelmeLor\"

            ' The product application-data folder sits under the Public-based LorveTor folder, not
            ' under ProgramData.
            AppDataPath = LorveTorPublicPath & "VelmeLor\"

            ProdPath = ProductSharedPath
            e = e
            LorveTorWorkingPath = LorveTorSharedPath
            ProdPath = ProductSharedPath
            ' These fields copy ProdPath's string as it is now. OSServerChecks later changes
            ' ProdPath and DebugPath but not these copies, so they keep the shared documents
            ' folder.
            MapPath = ProdPath
            SQLPath = ProdPath
            CachePath = ProdPath & "Cache\"
            CMDPath = ProdPath
            XMLPath = ProdPath
            DataPath = ProdPath
            DebugPath = ProdPath
            CTLPath = ProdPath & "CTL\"
            ShipPath = ProdPath & "Ship\"
            ' OSServerChecks looks for VelmeLor.SYS in this folder first.
            LorveTorProdExePath = LorveTorProductProgramFiles
            LorveTorProdPath = LorveTorSharedPath & "VelmeLor\"

            UserDocumentsPath = UserProfilePath & "\My Documents\"
            ' Per-user tree under the profile. In server mode without WF or WFBASE lines,
            ' OSServerChecks uses UserProdPath as the working folder.
            UserLorveTorPath = UserProfilePath & "My Documents\LorveTor\"
            UserProdPath = UserLorveTorPath & "VelmeLor\"

            UserLorveTorAppData = UserAppData & "LorveTor\"
            UserLorveTorProdPath = UserLorveTorAppData & "VelmeLor\"

            ' Keeps indexes 0 to EnvironVarsNdx. With the 11 entries recorded above that is 12
            ' slots, the last one left empty.
            ReDim Preserve EnvironVarsAR(EnvironVarsNdx)

            ' WMI lookups. On failure they log the error and return Nothing rather than throw.
            SystemCPUID = GetCpuId()
            SystemMBID = GetSystemSerialNumber()

            ' The drive letter is the text before the first colon, so "C:\Program Files (x86)\"
            ' gives "C". OSServerChecks recomputes both IDs after ProdPath may have moved.
            sAR = Split(ProgramFiles, ":")
            SystemDiskIDPF = GetDiskSerialNo(sAR(0))
            sAR = Split(ProdPath, ":")
            SystemDiskIDWF = GetDiskSerialNo(sAR(0))

        Catch ex As Exception
            ' The error goes to the caller through pOutReason, with any inner exception text, and
            ' to the user through a message box that includes WhereAT.
            Ern = Err.Number
            Erd = ex.Message
            pOutReason = "Do environ Err=" & Err.Number & " " & ex.Message
            If ex.InnerException IsNot Nothing Then
                pOutReason &= " " & ex.InnerException.Message
            End If
            Ern = Err.Number
            Erd = Err.Description
            Msg = "Do environ err=" & Ern & " hex(" & Hex(Ern) & ") " & Erd & " " & WhereAT
            MsgBox(Msg)
            Return True
        End Try

    End Function

    ''' <summary>
    ''' Fills many of the same fields as DoEnviron but without the .NET check, the environment
    ''' record or the hardware IDs. Registry reads go through RegistryStuffM. PublicPath falls back
    ''' to the ProgramFiles variable, read directly at that point. With no error handler,
    ''' exceptions reach the caller; otherwise it returns True.
    ''' </summary>
    Public Function DoEnviron_2022_11_18() As Boolean

        Dim S As String

        If SysFileObj Is Nothing Then
            SysFileObj = CreateObject("Scripting.FileSystemObject")
        End If
        WinDir = Environ$("WinDir")
        RootDrive = Environ$("SystemDrive")
        ComputerName = Environ$("COMPUTERNAME")
        S = Environ$("USEsssRPROFILE")
        PublicPath = Environ$("Public")
        If PublicPath <> "" Then
            If Right(PublicPath, 1) <> "\" Then
                PublicPath = PublicPath & "\"
            End If
        Else
            PublicPath = SlashAdd(Environ$("ProgramFiles"), "\")
        End If
        ' Here LorveTorPublicPath is the Public folder itself, with no LorveTor subfolder.
        LorveTorPublicPath = SlashAdd(PublicPath, "\")
        UserProfilePath = Environ$("USERPROFILE")
        If Right(UserProfilePath, 1) <> "\" Then
            UserProfilePath = UserProfilePath & "\"
        End If
        AllUsersProfile = Environ$("ALLUSERSPROFILE")
        If AllUsersProfile <> "" Then
            AllUsersProfile = SlashAdd(AllUsersProfile, "\")
        End If
        CommonProgramFiles = Environ$("CommonProgramFiles")
        If Right(CommonProgramFiles, 1) <> "\" Then
            CommonProgramFiles = CommonProgramFiles & "\"
        End If
        ProgramFiles = Environ$("ProgramFiles")
        If Right(ProgramFiles, 1) <> "\" Then
            ProgramFiles = ProgramFiles & "\"
        End If
        LorveTorProgramFiles = ProgramFiles & "LorveTor\"
        LorveTorProductProgramFiles = LorveTorProgramFiles & "VelmeLor\"
        ProgramData = Environ$("ProgramData")
        If ProgramData <> "" Then
            If Right(ProgramData, 1) <> "\" Then
                ProgramData = ProgramData & "\"
            End If
        Else
            ProgramData = ProgramFiles
        End If
        UserAppData = Environ$("APPDATA")
        ' Unlike DoEnviron, a backslash is appended even when APPDATA is empty.
        If Right(UserAppData, 1) <> "\" Then
            UserAppData = UserAppData & "\"
        End If
        S = Environ$("ProgramFiles(x86)")
        If S <> "" Then
            ProgramFiles = S
        End If
        S = Environ$("LOCALAPPDATA")
        AllUsersProfileProgramData = Environ$("ALLUSERSPROFILE")
        If AllUsersProfileProgramData <> "" And Right(AllUsersProfileProgramData, 1) <> "\" Then
            AllUsersProfileProgramData = AllUsersProfileProgramData & "\"
        End If
        ' SafePath is always derived from APPDATA here, using the same All Users, Public and
        ' Default probing as DoEnviron.
        sAR = Split(UserAppData, "\")
        sarCnt = UBound(sAR)
        If sarCnt > 0 Then
            S = sAR(0) & "\" & sAR(1) & "\"
            SafePath = sAR(0) & "\" & sAR(1) & "\All Users\"
            If Not My.Computer.FileSystem.DirectoryExists(SafePath) Then
                If My.Computer.FileSystem.DirectoryExists(S) Then
                    SafePath = sAR(0) & "\" & sAR(1) & "\Public\"
                    If Not My.Computer.FileSystem.DirectoryExists(SafePath) Then
                        SafePath = ""
                    End If
                Else
                    S = sAR(0) & "\" & sAR(1) & "\Default\"
                    If My.Computer.FileSystem.DirectoryExists(S) Then
                        SafePath = S
                    End If
                End If
            End If
        End If
        If Right(ProgramFiles, 1) <> "\" Then
            ProgramFiles = ProgramFiles & "\"
        End If
        LorveTorFolders = "LorveTor\VelmeLor\"
        LorveTorPath = ProgramFiles & "LorveTor\"
        ' The working folder defaults to the program files tree, e.g. "C:\Program Files\" gives
        ' "C:\Program Files\LorveTor\VelmeLor\". LorveTorProdPath here is the LorveTor folder,
        ' not the product folder.
        ProdPath = LorveTorPath & "VelmeLor\"
        LorveTorProdExePath = ProdPath
        LorveTorProdPath = LorveTorPath
        UserLorveTorPath = UserProfilePath & "LorveTor\"
        UserProdPath = UserLorveTorPath & "VelmeLor\"
        UserLorveTorAppData = UserAppData & "LorveTor\"
        UserLorveTorProdPath = UserLorveTorAppData & "VelmeLor\"
        AaaTeXEXEPath = LorveTorProgramFiles
        ' The second assignment replaces the first, so SharedPath always ends as AllUsersProfile &
        ' "Documents\".
        SharedPath = AllUsersProfileProgramData
        SharedPath = AllUsersProfile & "Documents\"
        LorveTorSharedPath = SharedPath & "LorveTor\"
        ProductSharedPath = LorveTorSharedPath & "VelmeLor\"
        RegisteredOwner = RegistryStuffM.regQuery_A_Key(HKEY_LOCAL_MACHINE, "Software\Microsoft\Windows NT\CurrentVersion\", "RegisteredOwner", True)
        RegisteredOrg = RegistryStuffM.regQuery_A_Key(HKEY_LOCAL_MACHINE, "Software\Microsoft\Windows NT\CurrentVersion\", "RegisteredOrganization", True)
        OSProductName = RegistryStuffM.regQuery_A_Key(HKEY_LOCAL_MACHINE, "Software\Microsoft\Windows NT\CurrentVersion\", "ProductName", True)
        OSCurrentVersion = RegistryStuffM.regQuery_A_Key(HKEY_LOCAL_MACHINE, "Software\Microsoft\Windows NT\CurrentVersion\", "CurrentVersion", True)
        ' Only the short date pattern is read; no date-time pattern is built here.
        RegistryDateFormat = RegistryStuffM.regQuery_A_Key(&H80000001, "Control Panel\International", "sShortDate", True)
        ' Same OS test as DoEnviron. When it passes, the working folder moves to the shared
        ' documents product folder.
        If InStr(UCase$(OSProductName), "VISTA") > 0 Or Left(OSProductName, Len("Windows Server (R) 2008")) = "Windows Server (R) 2008" Or Val(OSCurrentVersion) >= 6 Or InStr(OSProductName, "Windows 7") <> 0 Then
            OsIsVista = True
            ProdPath = ProductSharedPath
        End If
        Return True

    End Function

    ''' <summary>
    ''' Reads VelmeLor.SYS and applies its key=value lines to the folder fields, then in
    ''' server mode chooses per-user or configured working folders, and finally refreshes the disk
    ''' IDs and logs a summary. Must run after DoEnviron, whose fields it reads. Returns True when
    ''' it reaches the end or a NOSERVER line. After an error the user chooses to continue past, End
    ''' Function is reached and the result is False.
    ''' </summary>
    Public Function OSServerChecks(ByRef pOutJustCreated As Boolean, Optional ByRef pOutReason As String = "") As Boolean
        Dim e As Integer
        Dim ts As Scripting.TextStream = Nothing
        Dim FoundFile As Boolean
        Dim SysText As String = ""
        Dim SysPtr As Short
        Dim HoldProdPath As String
        On Error GoTo L_Err
        WhereAT = "OSSC, Enter "
        ' Filled here only when an earlier step left it empty.
        If OSProductName = "" Then
            OSProductName = RegistryStuffM.regQuery_A_Key(HKEY_LOCAL_MACHINE, "Software\Microsoft\Windows NT\CurrentVersion\", "ProductName", True)
        End If
        Dim TryFFn As String = ""
        Dim FoundFFn As String = ""
        ' The executable's folder is checked first; the working folder copy is read only when no
        ' file is there. At most one file is read.
        TryFFn = LorveTorProdExePath & "VelmeLor.SYS"
        If My.Computer.FileSystem.FileExists(TryFFn) Then
            ts = SysFileObj.GetFile(TryFFn).OpenAsTextStream(Scripting.IOMode.ForReading, Scripting.Tristate.TristateFalse)
            SysText = ts.ReadAll()
            ts.Close()
            FoundFile = True
            FoundFFn = TryFFn
        Else
            TryFFn = ProdPath & "VelmeLor.SYS"
            If My.Computer.FileSystem.FileExists(TryFFn) Then
                ts = SysFileObj.GetFile(TryFFn).OpenAsTextStream(Scripting.IOMode.ForReading, Scripting.Tristate.TristateFalse)
                SysText = ts.ReadAll()
                ts.Close()
                FoundFile = True
                FoundFFn = TryFFn
            End If
        End If
        ' ts is non-Nothing only when a file was opened. A missing file skips all parsing, but the
        ' server block still runs with the flags already set.
        If ts IsNot Nothing Then
            ts = Nothing
            WhereAT = "OSSC, not ts nothing "
            ' %username% is replaced in three spellings only; other casings stay literal. For
            ' example, "WF=D:\Data\%username%" for user "pos1" becomes "WF=D:\Data\pos1".
            SysText = Replace(Replace(Replace(SysText, "%username%", SystemUserName), "%USERNAME%", SystemUserName), "%UserName%", SystemUserName)
            ' Lines are split on CRLF only, so a file with bare LF endings is read as one long
            ' line.
            SystemParmsAR = Split(SysText, vbCrLf)
            SysText = Replace(Replace(Replace(SysText, vbCrLf, ""), vbCr, ""), vbLf, "")
            ' Snapshot of the working folder before any line changes it. DF=[WF] therefore points
            ' at the DoEnviron folder, not at one set by a WF line.
            HoldProdPath = ProdPath
            For SysPtr = 0 To UBound(SystemParmsAR)
                WhereAT = "OSSC, SysPtr=" & SysPtr
                If SystemParmsAR(SysPtr) <> "" Then
                    SysText = SystemParmsAR(SysPtr)
                    ' Only the first two "="-separated parts are used, and keys compare
                    ' case-insensitively. Lines are applied in order, so a later line overrides an
                    ' earlier one.
                    sAR = Split(SysText, "=")
                    sarCnt = UBound(sAR)
                    WhereAT = "OSSC, SysPtr=" & SysPtr & " Sar cnt=" & sarCnt & " " & SysText
                    If sarCnt > 0 Then
                        If UCase(sAR(0)) = "WF" Then
                            ' WF=[USER] only switches server mode on; any other value is taken as
                            ' a folder. WFParmThere is set even when that folder is missing, in
                            ' which case ProdPath stays unchanged and a box reports it.
                            If UCase(sAR(1)) = "[USER]" Then
                                SystemIsServerBol = True
                            Else
                                WFParmThere = True
                                If My.Computer.FileSystem.DirectoryExists(sAR(1)) Then
                                    ProdPath = SlashAdd(sAR(1), "\")
                                Else
                                    MsgBox("New Working folder does not exist=" & sAR(1))
                                End If
                            End If
                        ElseIf UCase(sAR(0)) = "WFBASE" Then
                            If UCase(sAR(1)) = "[USER]" Then
                                SystemIsServerBol = True
                            Else
                                ' WFBASE moves the whole LorveTor tree under the given folder.
                                ' "D:\Shared" gives UserLorveTorPath "D:\Shared\LorveTor\" and
                                ' ProdPath "D:\Shared\LorveTor\VelmeLor\". A missing folder
                                ' is only logged, and the same paths are still applied.
                                If My.Computer.FileSystem.DirectoryExists(sAR(1)) Then
                                    UserLorveTorPath = SlashAdd(sAR(1), "\") & "LorveTor\"
                                    LorveTorFolder = UserLorveTorPath
                                    LorveTorSharedPath = LorveTorFolder
                                    ProductSharedPath = LorveTorFolder & "VelmeLor\"
                                    ProdPath = LorveTorFolder & "VelmeLor\"
                                    WFBaseParmThere = True
                                Else
                                    fnDebug("New Working folder does not exist=" & sAR(1), 5, False, True, True, False, False, 100000, 10000000)
                                    UserLorveTorPath = SlashAdd(sAR(1), "\") & "LorveTor\"
                                    LorveTorFolder = UserLorveTorPath
                                    LorveTorSharedPath = LorveTorFolder
                                    ProductSharedPath = LorveTorFolder & "VelmeLor\"
                                    ProdPath = LorveTorFolder & "VelmeLor\"
                                    WFBaseParmThere = True
                                End If
                            End If
                        ElseIf UCase(sAR(0)) = "SERVER" Then
                            ' SERVER with a value blanks ProdPath and DebugPath. A WF or WFBASE
                            ' line after it sets ProdPath again; otherwise the server block fills
                            ' it from UserProdPath. The order of these lines therefore decides
                            ' which folder survives.
                            SystemIsServerBol = True
                            ProdPath = ""
                            DebugPath = ""
                        ElseIf UCase(sAR(0)) = "NOSERVER" Then
                            ' Skips the remaining lines and the server block, but the exit steps
                            ' still run.
                            GoTo ExitChecks
                        ElseIf UCase(sAR(0)) = "DF" Then
                            ' DF sets the debug folder, and [WF] means the working folder saved
                            ' before the loop.
                            If UCase(sAR(1)) = "[WF]" Then
                                If My.Computer.FileSystem.DirectoryExists(HoldProdPath) Then
                                    DebugPath = HoldProdPath
                                Else
                                    MsgBox("New Debug folder does not exist=" & sAR(1) & " " & HoldProdPath)
                                End If
                            Else
                                If My.Computer.FileSystem.DirectoryExists(sAR(1)) Then
                                    DebugPath = SlashAdd(sAR(1), "\")
                                Else
                                    MsgBox("New Debug folder does not exist=" & sAR(1))
                                End If
                            End If
                        Else
                            e = e
                        End If
                    Else
                        ' A line without "=" matters only when it is SERVER or NOSERVER.
                        If UCase(sAR(0)) = "SERVER" Then
                            SystemIsServerBol = True
                        ElseIf UCase(sAR(0)) = "NOSERVER" Then
                            GoTo ExitChecks
                        End If
                    End If
                End If
            Next
        End If
        WhereAT = "OSSC, Next Step "
        ' With neither folder key, the per-user UserProdPath becomes the working folder. With
        ' exactly one, the folder it set is kept, and UserProdPath is used only when ProdPath is
        ' empty. With both, the user is asked, and any answer other than 6 ends the program.
        If SystemIsServerBol Then
            If Not My.Computer.FileSystem.DirectoryExists(UserProdPath) Then
                e = e
            End If
            If Not WFParmThere AndAlso Not WFBaseParmThere Then
                ' The LorveTor fields are rebuilt from UserLorveTorPath, which is the profile folder
                ' unless a WFBASE line replaced it.
                UserLorveTorPath = SlashAdd(UserLorveTorPath, "\")
                LorveTorFolder = UserLorveTorPath
                LorveTorSharedPath = UserLorveTorPath
                ProductSharedPath = LorveTorSharedPath & "VelmeLor\"
                ProdPath = SlashAdd(UserProdPath, "\")
            ElseIf WFParmThere AndAlso Not WFBaseParmThere Then
                UserLorveTorPath = SlashAdd(UserLorveTorPath, "\")
                LorveTorFolder = UserLorveTorPath
                LorveTorSharedPath = UserLorveTorPath
                ProductSharedPath = LorveTorSharedPath & "VelmeLor\"
                If ProdPath = "" Then
                    ProdPath = SlashAdd(UserProdPath, "\")
                End If
            ElseIf WFBaseParmThere AndAlso Not WFParmThere Then
                UserLorveTorPath = SlashAdd(UserLorveTorPath, "\")
                LorveTorFolder = UserLorveTorPath
                LorveTorSharedPath = UserLorveTorPath
                ProductSharedPath = LorveTorSharedPath & "VelmeLor\"
                If ProdPath = "" Then
                    ProdPath = SlashAdd(UserProdPath, "\")
                End If
            Else
                retB = MsgBox("OSC, invalid WF. Continue?", MsgBoxStyle.YesNo)
                If retB <> MsgBoxResult.Yes Then
                    End
                End If
            End If
            ' Server mode ties the debug folder, LorveTorProdPath and
            ' SecurityIncludeM.AntiPirFilePath to the chosen working folder.
            DebugPath = ProdPath
            LorveTorProdPath = ProdPath
            SecurityIncludeM.AntiPirFilePath = ProdPath
        End If
        WhereAT = "OSSC, end "
ExitChecks:
        ' Reached on every normal exit, including NOSERVER, so DebugPath always leaves equal to
        ' ProdPath whatever the DF lines set.
        DebugPath = ProdPath
        ' The program files ID uses the LorveTorProgramFiles drive here, whereas DoEnviron used
        ' ProgramFiles. The working folder ID follows the final ProdPath, and an empty ProdPath
        ' gives "".
        sAR = Split(LorveTorProgramFiles, ":")
        SystemDiskIDPF = GetDiskSerialNo(sAR(0))
        sAR = Split(ProdPath, ":")
        SystemDiskIDWF = GetDiskSerialNo(sAR(0))
        fnDebug("OS Server Checks Exit  PPath=" & SecurityIncludeM.AntiPirFilePath & " server=" & SystemIsServerBol & " file=" & FoundFFn & " found=" & FoundFile & " CPU=" & SystemCPUID & " System=" & SystemMBID & " PFID=" & SystemDiskIDPF & " WFID=" & SystemDiskIDWF, 5, False, True, True, False, False, 100000, 10000000)
        WhereAT = "OSSC, exit True "
        Return True

L_Err:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "OS Server Checks  Err=" & Ern & " " & Erd
        ' Under MyTesting, Stop breaks into the debugger and Resume retries the failing line.
        If MyTesting Then
            Stop
            Resume
        End If
        If ts IsNot Nothing Then
            ts.Close()
            ts = Nothing
        End If
        ' Choosing Yes falls through to End Function, which returns False. Choosing No ends the
        ' program.
        retB = MsgBox(Msg & " " & TheFFN & " " & WhereAT & vbCrLf & vbCrLf & "Yes to continue, No to terminate", MsgBoxStyle.YesNo)
        If retB = MsgBoxResult.No Then
            End
        End If
    End Function

    ''' <summary>
    ''' Parses the same settings file as OSServerChecks, with these differences: no %username%
    ''' substitution; WFParmThere is set only when the WF folder exists; a missing WFBASE folder is
    ''' reported and ignored; DebugPath is filled only where still empty, so DF values survive. It
    ''' sets no AntiPirFilePath, disk IDs or log line. Returns True by assigning the function name,
    ''' and False after a continued error.
    ''' </summary>
    Public Function OSServerChecksOld() As Boolean
        Dim e As Integer
        Dim ts As Scripting.TextStream = Nothing
        Dim SysFFn As String = ""
        Dim SysText As String = ""
        Dim SysPtr As Short
        Dim HoldProdPath As String
        On Error GoTo L_Err
        WhereAT = "OSSC, Enter "
        If OSProductName = "" Then
            OSProductName = RegistryStuffM.regQuery_A_Key(HKEY_LOCAL_MACHINE, "Software\Microsoft\Windows NT\CurrentVersion\", "ProductName", True)
        End If
        SysFFn = LorveTorProdExePath & "VelmeLor.SYS"
        If My.Computer.FileSystem.FileExists(SysFFn) Then
            ts = SysFileObj.GetFile(SysFFn).OpenAsTextStream(Scripting.IOMode.ForReading, Scripting.Tristate.TristateFalse)
            SysText = ts.ReadAll()
            ts.Close()
        Else
            SysFFn = ProdPath & "VelmeLor.SYS"
            If My.Computer.FileSystem.FileExists(SysFFn) Then
                ts = SysFileObj.GetFile(SysFFn).OpenAsTextStream(Scripting.IOMode.ForReading, Scripting.Tristate.TristateFalse)
                SysText = ts.ReadAll()
                ts.Close()
            End If
        End If
        If ts IsNot Nothing Then
            ts = Nothing
            WhereAT = "OSSC, not ts nothing "
            SystemParmsAR = Split(SysText, vbCrLf)
            SysText = Replace(Replace(Replace(SysText, vbCrLf, ""), vbCr, ""), vbLf, "")
            HoldProdPath = ProdPath
            For SysPtr = 0 To UBound(SystemParmsAR)
                WhereAT = "OSSC, SysPtr=" & SysPtr
                If SystemParmsAR(SysPtr) <> "" Then
                    SysText = SystemParmsAR(SysPtr)
                    sAR = Split(SysText, "=")
                    sarCnt = UBound(sAR)
                    WhereAT = "OSSC, SysPtr=" & SysPtr & " Sar cnt=" & sarCnt & " " & SysText
                    If sarCnt > 0 Then
                        If UCase(sAR(0)) = "WF" Then
                            If UCase(sAR(1)) = "[USER]" Then
                                SystemIsServerBol = True
                            Else
                                If My.Computer.FileSystem.DirectoryExists(sAR(1)) Then
                                    ProdPath = SlashAdd(sAR(1), "\")
                                    WFParmThere = True
                                Else
                                    MsgBox("New Working folder does not exist=" & sAR(1))
                                End If
                            End If
                        ElseIf UCase(sAR(0)) = "WFBASE" Then
                            If UCase(sAR(1)) = "[USER]" Then
                                SystemIsServerBol = True
                            Else
                                If My.Computer.FileSystem.DirectoryExists(sAR(1)) Then
                                    UserLorveTorPath = SlashAdd(sAR(1), "\") & "LorveTor\"
                                    LorveTorFolder = UserLorveTorPath
                                    LorveTorSharedPath = LorveTorFolder
                                    ProductSharedPath = LorveTorFolder & "VelmeLor\"
                                    ProdPath = LorveTorFolder & "VelmeLor\"
                                    WFBaseParmThere = True
                                Else
                                    MsgBox("New Working folder does not exist=" & sAR(1))
                                End If
                            End If
                        ElseIf UCase(sAR(0)) = "SERVER" Then
                            SystemIsServerBol = True
                            ProdPath = ""
                            DebugPath = ""
                        ElseIf UCase(sAR(0)) = "NOSERVER" Then
                            GoTo ExitChecks
                        ElseIf UCase(sAR(0)) = "DF" Then
                            If UCase(sAR(1)) = "[WF]" Then
                                If My.Computer.FileSystem.DirectoryExists(HoldProdPath) Then
                                    DebugPath = HoldProdPath
                                Else
                                    MsgBox("New Debug folder does not exist=" & sAR(1) & " " & HoldProdPath)
                                End If
                            Else
                                If My.Computer.FileSystem.DirectoryExists(sAR(1)) Then
                                    DebugPath = SlashAdd(sAR(1), "\")
                                Else
                                    MsgBox("New Debug folder does not exist=" & sAR(1))
                                End If
                            End If
                        Else
                            e = e
                        End If
                    Else
                        If UCase(sAR(0)) = "SERVER" Then
                            SystemIsServerBol = True
                        ElseIf UCase(sAR(0)) = "NOSERVER" Then
                            GoTo ExitChecks
                        End If
                    End If
                End If
            Next
        End If
        WhereAT = "OSSC, Next Step "
        If SystemIsServerBol Then
            If Not WFParmThere And Not WFBaseParmThere Then
                UserLorveTorPath = SlashAdd(UserLorveTorPath, "\")
                LorveTorFolder = UserLorveTorPath
                LorveTorSharedPath = UserLorveTorPath
                ProductSharedPath = LorveTorSharedPath & "VelmeLor\"
                ProdPath = SlashAdd(UserProdPath, "\")
                DebugPath = ProdPath
            ElseIf WFParmThere And Not WFBaseParmThere Then
                UserLorveTorPath = SlashAdd(UserLorveTorPath, "\")
                LorveTorFolder = UserLorveTorPath
                LorveTorSharedPath = UserLorveTorPath
                ProductSharedPath = LorveTorSharedPath & "VelmeLor\"
                If ProdPath = "" Then
                    ProdPath = SlashAdd(UserProdPath, "\")
                End If
                ' A DebugPath set by a DF line is kept; only an empty one takes the working
                ' folder.
                If DebugPath = "" Then
                    DebugPath = ProdPath
                End If
            ElseIf WFBaseParmThere And Not WFParmThere Then
                UserLorveTorPath = SlashAdd(UserLorveTorPath, "\")
                LorveTorFolder = UserLorveTorPath
                LorveTorSharedPath = UserLorveTorPath
                ProductSharedPath = LorveTorSharedPath & "VelmeLor\"
                If ProdPath = "" Then
                    ProdPath = SlashAdd(UserProdPath, "\")
                End If
                If DebugPath = "" Then
                    DebugPath = ProdPath
                End If
            Else
                retB = MsgBox("OSC, invalid WF. Continue?", MsgBoxStyle.YesNo)
                If retB <> MsgBoxResult.Yes Then
                    End
                End If
            End If
            LorveTorProdPath = ProdPath
        End If
        WhereAT = "OSSC, end "
ExitChecks:
        OSServerChecksOld = True
        WhereAT = "OSSC, exit True "
        Exit Function

L_Err:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "OS Server Checks  Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        retB = MsgBox(Msg & " " & TheFFN & " " & WhereAT & vbCrLf & vbCrLf & "Yes to continue, No to terminate", MsgBoxStyle.YesNo)
        If retB = MsgBoxResult.No Then
            End
        End If
    End Function

    ''' <summary>
    ''' MD5 of the string's ASCII bytes as 32 lowercase hex digits, e.g. byte 10 becomes "0a".
    ''' Encoding.ASCII turns characters above 127 into "?", so strings that differ only in such
    ''' characters hash alike.
    ''' </summary>
    Public Function getMD5Hash(ByVal strToHash As String) As String
        Dim md5Obj As New MD5CryptoServiceProvider
        Dim bytesToHash() As Byte = Encoding.ASCII.GetBytes(strToHash)
        bytesToHash = md5Obj.ComputeHash(bytesToHash)
        Dim strResult As String = ""
        For Each b As Byte In bytesToHash
            strResult += b.ToString("x2")
        Next
        Return strResult
    End Function

    ''' <summary>
    ''' Queries Win32_Processor on the local machine (".") and joins every ProcessorId with ", ".
    ''' For two processors A and B it builds ", A, B", and Substring(2) drops the leading separator
    ''' to give "A, B". With no processors it returns "". On error it logs and returns Nothing.
    ''' </summary>
    Private Function GetCpuId() As String
        Try
            Dim computer As String = "."
            Dim wmi As Object = GetObject(String.Concat("winmgmts:{impersonationLevel=impersonate}!\\", computer, "\root\cimv2"))
            Dim processors As Object = wmi.ExecQuery("Select * from Win32_Processor")
            Dim cpu_ids As String = String.Empty

            For Each cpu As Object In processors
                cpu_ids = cpu_ids & ", " & cpu.ProcessorId
            Next

            If cpu_ids.Length > 0 Then
                cpu_ids = cpu_ids.Substring(2)
            End If

            Return cpu_ids
        Catch ex As Exception
            fnDebug("Get CPU ID Err=" & ex.Message, 5, False, True, True, False, False, 100000, 10000000)
        End Try
    End Function

    ''' <summary>
    ''' Joins the SerialNumber of every Win32_BaseBoard instance with ", " in the same way as
    ''' GetCpuId. It returns "" when none are found, and logs and returns Nothing on error.
    ''' </summary>
    Private Function GetSystemSerialNumber() As String
        Try
            Dim wmi As Object = GetObject("WinMgmts:")
            Dim ids As String = ""

            For Each result As Object In wmi.InstancesOf("Win32_BaseBoard")
                ids &= ", " & result.SerialNumber
            Next

            If ids.Length > 0 Then
                ids = ids.Substring(2)
            End If

            Return ids
        Catch ex As Exception
            fnDebug("Get System Serial Number Err=" & ex.Message, 5, False, True, True, False, False, 100000, 10000000)
        End Try

    End Function
    ''' <summary>
    ''' Runs a Win32_DiskDrive query and reads each drive's Model and InterfaceType into a local
    ''' Collection. Any failure is logged together with the inner exception message.
    ''' </summary>
    Public Function GetDiskClass(Optional ByVal pDrive As String = "C") As String
        Dim ClassColl As New Collection
        Try
            Dim objClass

            Dim colItems As ManagementObjectCollection
            Dim objItem As ManagementObject

            Dim searcher = New ManagementObjectSearcher(
                      "SELECT * FROM Win32_DiskDrive")

            colItems = searcher.Get()

            For Each objItem In colItems
                objClass.Model = objItem("Model").ToString()
                objClass.Type = objItem("InterfaceType").ToString()


                ClassColl.Add(objClass)
            Next

        Catch Ex As Exception
            Dim innerMsg As String = ""
            If Ex.InnerException IsNot Nothing Then
                innerMsg = Ex.InnerException.Message
            End If
            fnDebug("Get Disk Class Err=" & Ex.Message & " " & innerMsg, 5, False, True, True, False, False, 100000, 10000000)
        End Try
    End Function
    ''' <summary>
    ''' pDrive is a letter without a colon, e.g. "C", which becomes the WMI path
    ''' win32_logicaldisk.deviceid="C:" before VolumeSerialNumber is read. An empty drive returns ""
    ''' at once. An unknown drive, a WMI failure or a missing serial value also returns "" outside
    ''' MyTesting.
    ''' </summary>
    Public Function GetDiskSerialNo(Optional ByVal pDrive As String = "C") As String
        Dim strRet As String = ""
        Dim i As Integer = 0
        On Error GoTo L_Err
        If pDrive = "" Then
            Return strRet
        End If

        Dim disk_id As New Management.ManagementObject("win32_logicaldisk.deviceid=""" & pDrive & ":""")
        disk_id.Get()
        i = i
        strRet = disk_id("VolumeSerialNumber").ToString()
        i = i

        Return strRet

L_Err:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get Disk Serial No err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        Return ""
    End Function


End Module
