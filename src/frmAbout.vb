''' <summary>
''' Fills an About dialog from application info and shared program values, opens folders and web
''' pages from clicks, and copies workstation IP numbers to the clipboard. The addendum buttons are
''' gathered once into cmdAddendums, guarded by iniRead. Each gets the shared cmdAddendum_Click,
''' which turns the clicked button's caption into a guide PDF address. Logical_Form_Load may run
''' before the form is shown to choose the start tab, and Load then fills every field. Both of them
''' build the button list if it has not been built yet, so either may come first. Load also drops
''' tab pages with certain captions unless MyTesting is set.
''' </summary>
Friend Class frmAbout
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilt on every Load from ssTab1's pages.
    ''' </summary>
    Public TabPagesListOf As List(Of TabPage)

    ''' <summary>
    ''' MakeCtlArray fills cmdAddendums starting from _cmdAddendum_0, and then every listed button
    ''' is wired to the same click handler. Callers guard this with iniRead so the handler is
    ''' attached to each button only once.
    ''' </summary>
    Private Sub PopulateListOFs()
        MakeCtlArray(Me._cmdAddendum_0, cmdAddendums, 99, Me, False, False, True)
        AddhandersNext()
    End Sub
    ''' <summary>
    ''' One handler is enough for all buttons, because cmdAddendum_Click works only from the
    ''' sender's caption.
    ''' </summary>
    Private Sub AddhandersNext()
        For Each CMD In cmdAddendums
            AddHandler CMD.Click, AddressOf cmdAddendum_Click
        Next
    End Sub

    Public Sub DesignerExtension()
        PopulateListOFs()
    End Sub
#Region "Windows API and constants"
    'Declarations of the Win32 APIs and constants used by this code.
    Private Declare Function RegOpenKeyEx Lib "advapi32" Alias "RegOpenKeyExA" (ByVal hKey As Integer, ByVal lpSubKey As String, ByVal ulOptions As Integer, ByVal samDesired As Integer, ByRef phkResult As Integer) As Integer
    Private Declare Function RegQueryValueEx Lib "advapi32" Alias "RegQueryValueExA" (ByVal hKey As Integer, ByVal lpValueName As String, ByVal lpReserved As Integer, ByRef lpType As Integer, ByVal lpData As String, ByRef lpcbData As Integer) As Integer
    Private Declare Function RegCloseKey Lib "advapi32" (ByVal hKey As Integer) As Integer
    Private Const READ_CONTROL As Integer = &H20000
    Private Const KEY_QUERY_VALUE As Short = &H1S
    Private Const KEY_SET_VALUE As Short = &H2S
    Private Const KEY_CREATE_SUB_KEY As Short = &H4S
    Private Const KEY_ENUMERATE_SUB_KEYS As Short = &H8S
    Private Const KEY_NOTIFY As Short = &H10S
    Private Const KEY_CREATE_LINK As Short = &H20S
    ''' <summary>
    ''' Sums to &amp;H3F plus &amp;H20000, which is &amp;H2003F (131135). It is held as Double and
    ''' narrowed when passed as RegOpenKeyEx's Integer access mask.
    ''' </summary>
    Private Const KEY_ALL_ACCESS As Double = KEY_QUERY_VALUE + KEY_SET_VALUE + KEY_CREATE_SUB_KEY + KEY_ENUMERATE_SUB_KEYS + KEY_NOTIFY + KEY_CREATE_LINK + READ_CONTROL
    ''' <summary>
    ''' In VB this hex literal is a negative Integer carrying the same bit pattern as the root key
    ''' handle.
    ''' </summary>
    Private Const HKEY_LOCAL_MACHINE As Integer = &H80000002
    Private Const ERROR_SUCCESS As Short = 0
    Private Const REG_SZ As Short = 1 'Unicode nul terminated String
    Private Const REG_DWORD As Short = 4 '32-bit number
    Private Const gREGKEYSYSINFOLOC As String = "SOFTWARE\Microsoft\Shared Tools Location"
    Private Const gREGVALSYSINFOLOC As String = "MSINFO"
    Private Const gREGKEYSYSINFO As String = "SOFTWARE\Microsoft\Shared Tools\MSINFO"
    Private Const gREGVALSYSINFO As String = "PATH"
#End Region

    Public cmdAddendums As List(Of Button)

    ''' <summary>
    ''' Set after the first PopulateListOFs, so whichever of Logical_Form_Load and Load runs first
    ''' builds the list and the other skips it.
    ''' </summary>
    Private iniRead As Boolean
 
    ''' <summary>
    ''' Index of the first tab, used as the default start tab.
    ''' </summary>
    Public Const TabsGeneralEn As Short = 0
    Dim StartTabPageNo As Integer = 0

    Private Sub cmdSysInfo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSysInfo.Click
        StartSysInfo()
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' pTabPage wins over pTabNo and is selected at once. A negative pTabNo, including the default
    ''' -4, chooses tab 0. With 2 tabs, pTabNo=1 sets StartTabPageNo=1, while pTabNo=2 returns False
    ''' with pOutReason "Tab no invalid 2". That bad-index case is the only way this returns False.
    ''' </summary>
    Public Function Logical_Form_Load(Optional pTabNo As Integer = -4, Optional pTabPage As TabPage = Nothing, Optional ByRef pOutReason As String = "") As Boolean
        If Not iniRead Then
            PopulateListOFs()
            iniRead = True
        End If

        If pTabPage IsNot Nothing Then
            ssTab1.SelectedTab = pTabPage
            ' -4141 records that a page object, not an index, chose the tab.
            StartTabPageNo = -4141
        Else
            If pTabNo >= 0 Then
                If pTabNo < ssTab1.TabCount Then
                    StartTabPageNo = pTabNo
                Else
                    pOutReason = "Tab no invalid " & pTabNo
                    fnDebug("frm About " & pOutReason, 5, False, True, True, False, False, 100000, 10000000L)
                    Return False
                End If
            Else
                StartTabPageNo = TabsGeneralEn
            End If
        End If
        Return True
    End Function
    Private Sub frmAbout_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim numberOfVersionsSupported As Short = 0
        Dim s As String = ""
        Dim locSDK As String = ""
        lblMsg.Text = ""
        If Not iniRead Then
            PopulateListOFs()
            iniRead = True
        End If
        lblThisWorkStationsIPNo.Text = ThisWorkStationsIPNo
        
        Me.Text = "About " & My.Application.Info.Title
        lblVersion.Text = "Bld " & AppVer
        lblTitle.Text = My.Application.Info.Title
        lblDescription.Text = My.Application.Info.Title
        LblCopyright.Text = My.Application.Info.Copyright
        lblCompany.Text = "By " & My.Application.Info.CompanyName & vbCrLf & "www.LorveTor.example"
        lblWorkingFolder.Text = ProdPath
        lblExeFolder.Text = My.Application.Info.DirectoryPath
        txtRegisteredOrg.Text = RegisteredOrg ' display it
        txtRegisteredOwner.Text = RegisteredOwner ' display it

        txtQBCompnayName.Text = QBCompanyName
        txtQBCompanyPath.Text = QBCompanyFileNameCurr


        ' sAR and sarCnt are shared variables, not locals. For "C:\QB\Shop.qbw" the split gives
        ' three pieces and sarCnt=2, so the file box gets "Shop.qbw". Emptying the last piece
        ' makes the rejoined path "C:\QB\", with a trailing backslash. A name with no backslash
        ' gives sarCnt=0 and leaves both boxes as they were.
        sAR = Split(QBFinCompanyFileNameCurr, "\")
        sarCnt = UBound(sAR)
        If sarCnt > 0 Then
            txtQBFinCompany.Text = sAR(sarCnt)
            sAR(sarCnt) = ""
            txtQBFinCompanyPath.Text = Join(sAR, "\")
        End If

        txtQBVer.Text = ""

        ' From here to the end of Load, any failing statement is skipped and the next one runs,
        ' including in the tab-pruning loop.
        On Error Resume Next

        If QBPOSSessionManager Is Nothing = False Then
            If QBPOSSessionManager.QBPOSXMLVersionsForSession IsNot Nothing Then
                ' With an empty array the index below becomes -1. That statement then fails and is
                ' skipped, so locSDK stays "".
                numberOfVersionsSupported = QBPOSSessionManager.QBPOSXMLVersionsForSession.Length()
                If numberOfVersionsSupported <= 0 Then
                    numberOfVersionsSupported = 0
                End If

                locSDK = QBPOSSessionManager.QBPOSXMLVersionsForSession(numberOfVersionsSupported - 1) 'this is the max SDK that the client can handle
            End If

            ' The server combo text is split on " - ", and its third piece is shown as the POS
            ' version. "SRV - Shop - 12.0" gives "POS Ver=12.0 ". Because txtQBVer is "" here, the
            ' repeated txtQBVer.Text adds nothing.
            sAR = Split(frmMain.cboServers.Text, " - ")
            sarCnt = UBound(sAR)
            If sarCnt > 1 Then
                txtQBVer.Text = txtQBVer.Text & "POS Ver=" & sAR(2) & txtQBVer.Text & " "
            End If
            If CompanyRet IsNot Nothing Then
                numberOfVersionsSupported = numberOfVersionsSupported
                s = ""
                ' Store details are shown only when both the store code and the store number
                ' exist.
                If CompanyRet.StoreCode IsNot Nothing And CompanyRet.StoreNumber IsNot Nothing Then
                    s = "Store=" & CompanyRet.StoreCode.GetValue & " (" & CompanyRet.StoreNumber.GetValue & ") "
                End If

                txtQBVer.Text = txtQBVer.Text & " max SDK supported=" & locSDK & " " & s
            End If
        End If

        TabPagesListOf = New List(Of TabPage)
        For Each TABPage In ssTab1.TabPages
            Me.TabPagesListOf.Add(TABPage)
            ' Outside testing, pages whose captions start with "Store ", "Tab ", "Internal",
            ' "TabPage" or "Not Used" are taken off the tab control.
            If MyTesting = False Then
                s = TABPage.Text
                If Strings.Left(s, 6) = "Store " Or Strings.Left(s, 4) = "Tab " Or Strings.Left(s, 8) = "Internal" Or Strings.Left(s, 7) = "TabPage" Or Strings.Left(s, 8) = "Not Used" Then
                    ssTab1.TabPages.Remove(TABPage)
                End If
            End If
        Next

        ' Shows whatever FormSettings' label holds at this moment.
        lblThisWorkStationsIPNoPrev.Text = FormSettings.lblThisWorkStationsIPNoPrev.Text

    End Sub
    ''' <summary>
    ''' A trimmed, blank pData falls back to the current IP label. If that text is empty too,
    ''' SetText throws, and the Catch puts the message in lblMsg, logs it and shows it in a box. On
    ''' success lblMsg echoes the copied text.
    ''' </summary>
    Private Sub DoCopyIP(Optional ByVal pData As String = "")
        Dim ClipboardText As String
        ClipboardText = Trim(pData)
        If ClipboardText = "" Then
            ClipboardText = lblThisWorkStationsIPNo.Text
        End If
        Try
            Clipboard.Clear()
            Clipboard.SetText(ClipboardText)
            lblMsg.Text = "Data in clipboard " & ClipboardText
        Catch ex As Exception
            lblMsg.Text = ex.Message
            fnDebug(ex.Message, 5, False, True, True, False, False, 100000, 10000000L)
            MsgBox(ex.Message)
        End Try

    End Sub
    Private Sub lblThisWorkStationsIPno_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblThisWorkStationsIPNo.DoubleClick
        DoCopyIP()
    End Sub

    Private Sub labThisWorkStationsIPNo_DoubleClick(sender As Object, e As EventArgs) Handles labThisWorkStationsIPNo.DoubleClick
        DoCopyIP()
    End Sub

    Private Sub lblThisWorkStationsIPNoPrev_DoubleClick(sender As Object, e As EventArgs) Handles lblThisWorkStationsIPNoPrev.DoubleClick
        ' Copies the previous IP, or the current one when the previous label is blank.
        DoCopyIP(lblThisWorkStationsIPNoPrev.Text)
    End Sub

    Private Sub grpIP_DoubleClick(sender As Object, e As EventArgs) Handles grpIP.DoubleClick
        DoCopyIP()
    End Sub

    Public Sub StartSysInfo()
    End Sub
    ''' <summary>
    ''' Opens KeyName under KeyRoot and reads value SubKeyRef into a 1024-character buffer. On any
    ''' failure it returns False with KeyVal set to "", and the handle is closed on both paths.
    ''' REG_SZ text is copied as is.
    ''' </summary>
    Public Function GetKeyValue(ByRef KeyRoot As Integer, ByRef KeyName As String, ByRef SubKeyRef As String, ByRef KeyVal As String) As Boolean
        Dim rc As Integer
        Dim hKey As Integer
        Dim hDepth As Integer
        Dim KeyValType As Integer
        Dim tmpVal As String
        Dim KeyValSize As Integer

        '------------------------------------------------------------
        ' Open RegKey Under KeyRoot {HKEY_LOCAL_MACHINE...}
        '------------------------------------------------------------
        rc = RegOpenKeyEx(KeyRoot, KeyName, 0, KEY_QUERY_VALUE, hKey) 'Open Registry Key

        If rc <> ERROR_SUCCESS Then GoTo GetKeyError ' Handle Error

        tmpVal = New String(vbNullChar, 1024) ' Allocate Variable Space
        KeyValSize = 1024 ' Mark Variable Size
        '------------------------------------------------------------
        ' Retrieve Registry Key Value...
        '------------------------------------------------------------
        rc = RegQueryValueEx(hKey, SubKeyRef, 0, KeyValType, tmpVal, KeyValSize) 'Get/Create Key Value

        If rc <> ERROR_SUCCESS Then GoTo GetKeyError ' Handle Errors

        ' After the query, KeyValSize is the stored size. "abc" plus a null gives 4, so the string
        ' is cut to 3.
        If Asc(Mid(tmpVal, KeyValSize, 1)) = 0 Then ' Win95 Adds Null Terminated String...
            tmpVal = Strings.Left(tmpVal, KeyValSize - 1) ' Null Found, Extract From String
        Else ' WinNT Does NOT Null Terminate String...
            tmpVal = Strings.Left(tmpVal, KeyValSize) ' Null Not Found, Extract String Only
        End If
        '------------------------------------------------------------
        ' Determine Key Value Type For Conversion...
        '------------------------------------------------------------
        Select Case KeyValType 'Search Data Types...
            Case REG_SZ 'String Registry Key Data Type
                KeyVal = tmpVal 'Copy String Value
            Case REG_DWORD 'Double Word Registry Key Data Type
                Dim i2 As Integer
                i2 = Len(tmpVal)
                ' The characters are walked from last to first, and each one is hexed and padded
                ' to two digits. Codes 2C,01,00,00 give "00"&"00"&"01"&"2C"="0000012C", which Format turns
                ' into 300. The digits are appended to KeyVal as passed in.
                For hDepth = i2 To 1 Step -1 'Convert Each Bit
                    KeyVal = KeyVal & Strings.Right("0" & Hex(Asc(Mid(tmpVal, hDepth, 1))), 2) 'Build Value Char. By Char.
                Next
                KeyVal = Microsoft.VisualBasic.Compatibility.VB6.Support.Format("&h" & KeyVal, "") 'Convert Double Word To String
        End Select

        GetKeyValue = True 'Return Success
        rc = RegCloseKey(hKey) 'Close Registry Key

        Exit Function 'Exit

GetKeyError: 'Cleanup After An Error Has Occured...

        KeyVal = ""
        GetKeyValue = False ' Return Failure
        rc = RegCloseKey(hKey) ' Close Registry Key

    End Function
    ''' <summary>
    ''' Opens the company site. The ShellExecute result is stored and never checked.
    ''' </summary>
    Private Sub lblCompany_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblCompany.DoubleClick
        Dim retB As Object
        retB = ShellExecute(0, Nothing, "https://www.LorveTor.example", Nothing, Nothing, SW_SHOWNORMAL)
    End Sub
    Private Sub cmdHelpSupport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelpSupport.Click
        ' ver comes from pvLevelsAR at index thisPV, and extra puts thisPV between fixed text.
        ' With thisPV=2 it reads "39A2203BE". The page opens with LorveTorPath as working folder.
        Dim enc As String = _
                "?prod=VelmeLor" & _
                "&ver=" & pvLevelsAR(thisPV) & _
                "&extra=39A" & thisPV & "203BE"
        retB = ShellExecute(0, Nothing, "https://www.LorveTor.example/Support.php/" & enc, Nothing, LorveTorPath, SW_SHOWNORMAL)
    End Sub

    Private Sub lblWorkingFolder_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblWorkingFolder.DoubleClick
        ' The quotes keep folder paths with spaces in one argument. A failing Shell is skipped by
        ' Resume Next.
        Dim s As String = WinDir & "\Explorer.exe /e, """ & lblWorkingFolder.Text & """"
        On Error Resume Next
        retB = Shell(s, AppWinStyle.NormalFocus, False, -1)
    End Sub

    ''' <summary>
    ''' This one opens on a single Click, unlike the working folder label, which needs a
    ''' double-click.
    ''' </summary>
    Private Sub lblExeFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblExeFolder.Click
        Dim s As String = WinDir & "\Explorer.exe /e, """ & lblExeFolder.Text & """"
        On Error Resume Next
        retB = Shell(s, AppWinStyle.NormalFocus, False, -1)
    End Sub

    Private Sub cmdAddendum_Click(sender As Object, e As EventArgs)
        Dim Index As Integer = GetCTLIndex(sender)
        Dim pos As Integer = 0
        ' sender is late-bound, so Text is read at run time.
        Dim s As String = Replace(sender.text, " ", "") ' No spaces in the file name!
        Dim fnarg As String = ""

        pos = InStr(s, "(")
        ' Everything from the first "(" on is cut. "Adobe (Business Catalyst / weltaVio)" becomes
        ' "Adobe(BusinessCatalyst/weltaVio)" without spaces, then "Adobe", giving
        ' AddendumAdobe.pdf. "1 Shopping Cart" has no bracket and gives Addendum1ShoppingCart.pdf.
        If pos > 0 Then s = Trim(Strings.Left(s, pos - 1))
        retB = ShellExecute(0, Nothing, "http://www.LorveTor.example/doc/Addendums/Addendum" & s & ".pdf", Nothing, AaaTeXEXEPath, SW_SHOWNORMAL)

    End Sub
End Class
