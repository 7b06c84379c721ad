' Runs the product registration dialog: it shows the machine key, accepts a typed registration
' code, and can register online. Online registration goes from cmdOnLineRegistration_Click to
' CheckRequirements, then to GetWebRegistration. That method posts company details through the
' embedded browser RegWB and stores the reply text in RegisterRegPage and RegisterHTMLPage.
' DoRegistration then parses the reply and passes the result to DoAntiPiracy. The typed-code path
' in cmdOK_Click reads single characters at the positions named by the *En constants, and can wipe
' the stored registry key and .sys file through DeleteRegistry and DeleteFile. DidWebTimeOut is
' set by GetWebRegistration and read by DoRegistration to choose its failure wording.
Option Strict Off
Option Explicit On

Imports Interop.qbposfc4
Imports Microsoft.Win32
Imports Scripting
Imports System.Data.Odbc
Imports System.Data
Imports Microsoft.Office.Interop
Imports ADODB
Imports System.IO
Imports System.Web
Imports Microsoft.VisualBasic.Compatibility.VB6
Friend Class frmRegister

    ''' <summary>
    ''' Window show mode passed to ShellExecute so the opened page appears in a normal,
    ''' non-minimised window.
    ''' </summary>
    Private Const SW_SHOWNORMAL As Short = 1

    Dim lngRootKey As Integer
    Dim lngKeyHandle As Integer
    ''' <summary>
    ''' Set to True only when the browser polling loop in GetWebRegistration passes its 120 second
    ''' limit; cleared at the start of each web attempt.
    ''' </summary>
    Dim DidWebTimeOut As Boolean
    ''' <summary>
    ''' Plain text of the server reply body; this is the string DoRegistration parses.
    ''' </summary>
    Private RegisterRegPage As String
    ''' <summary>
    ''' Raw HTML of the reply body, used as a fallback when the plain text comes back empty.
    ''' </summary>
    Private RegisterHTMLPage As String
    ''' <summary>
    ''' Option string sent with the last successful web request, copied from opts only when
    ''' GetWebRegistration succeeds.
    ''' </summary>
    Private RegistrationOptions As String

    ''' <summary>
    ''' These constants are 1-based character positions inside a registration code, one per field;
    ''' MinEn is the exact total length cmdOK_Click requires, and frmRegister_Load uses the same
    ''' positions to draw a layout map.
    ''' </summary>
    Private Const VerEn As Short = 9
    Private Const cmdEn As Short = 6
    Private Const PerEn As Short = 7
    Private Const TrailEn As Short = 8
    Private Const pvEn As Short = 10
    Private Const pc1En As Short = 11
    Private Const pc2En As Short = 12
    Private Const pc3En As Short = 13
    Private Const pc4En As Short = 14
    Private Const y1En As Short = 15
    Private Const y2En As Short = 16
    Private Const j1En As Short = 3
    Private Const j2En As Short = 4
    Private Const j3En As Short = 5
    Private Const MinEn As Short = 20

    ''' <summary>
    ''' Clears stored registration state before a new one is written: it deletes the product .sys
    ''' file and the product key under HKEY_LOCAL_MACHINE. A missing file or a failed key delete is
    ''' only logged, and the shown code returns True on every path that does not raise an error.
    ''' </summary>
    Private Function RemoveOld(ByRef pProdID As Object) As Boolean

        ' remove old app def files
        Dim s As String = "POSEI1"

        Dim SysDrive As String

        Dim sPath As String
        Dim sFile As String

        If SysFileObj Is Nothing Then SysFileObj = CreateObject("Scripting.FileSystemObject")
        ' The folder is worked out only while AntiPirFilePath is empty; after that, this method
        ' and DeleteFile reuse the cached value.
        If AntiPirFilePath = "" Then
            ' first check to see if there is a windows directory
            If OsIsVista Then
                ' if have a safe storage directory - use that
                If SafePath <> "" Then AntiPirFilePath = SafePath
            Else
                sPath = Environ("WinDir")
                SysDrive = SysFileObj.GetDriveName(sPath)
                SysDrive = SlashAdd(SysDrive, "\")
                AntiPirFilePath = SysDrive
            End If
            sPath = Environ("WinDir")
            SysDrive = SysFileObj.GetDriveName(sPath)
            If Microsoft.VisualBasic.Right(SysDrive, 1) <> "\" Then SysDrive = SysDrive & "\"
            AntiPirFilePath = SysDrive
        End If
        ' The same prefix-plus-name rule is used by DeleteFile, so both methods target the same
        ' file.
        Dim sFileName As String = AntiPirFilePrefix & "POSEI1.sys"
        sFile = AntiPirFilePath & sFileName
        Dim sMsg As String
        If Not My.Computer.FileSystem.FileExists(sFile) Then
            sMsg = "Remove Old " & sFile & " not found (F)"
            fnDebug(sMsg, 5, False, True, True, False, False, 100000, 10000000L)
        Else
            ' Attributes are reset to Normal first because Kill cannot delete a read-only or
            ' system file.
            SetAttr(sFile, FileAttribute.Normal)
            Kill(sFile)
        End If

        ' remove old registry entries
        Dim sKey As String
        Dim lngRetval As Integer

        sKey = "Software\LORVETOR\"
        s = "Software\LORVETOR\POSEI1"

        Dim TestData As String = regQuery_A_Key(&H80000002, "Software\LORVETOR\POSEI1", "Control", True)
        ' &H80000002 is HKEY_LOCAL_MACHINE; the product key is deleted only when the parent vendor
        ' key exists.
        If regDoes_Key_Exist(&H80000002, sKey) Then
            lngRetval = RegOpenKey(lngRootKey, sKey, lngKeyHandle)

            lngRetval = RegDeleteKey(&H80000002, s)
            ' A zero return code means the delete succeeded; any other code is written to the
            ' debug log and the method still continues.
            If lngRetval = 0 Then GoTo NextK
            sMsg = "frmR Remove Old failed on k " & CStr(lngRetval)
            fnDebug(sMsg, 5, False, True, True, False, False, 100000, 10000000L)
        End If

NextK:
        Return True
    End Function

    ''' <summary>
    ''' Opens the purchase page in the default browser. In QBOE mode a flag is appended so the page
    ''' can tell that edition apart.
    ''' </summary>
    Private Sub cmdBuy_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBuy.Click
        Dim sPath As String = "https://www.vendor.example/zencart/BuyProduct.php?ProdID=POSEI1"
        Dim sParms As String = ""
        If DoingQBOE Then
            sPath = sPath & "&QBOE=T"
        End If

        retB = ShellExecute(0, _
                                    Nothing, _
                                    sPath, _
                                    Nothing, _
                                    LorveTorPath, _
                                    SW_SHOWNORMAL)
    End Sub

    ''' <summary>
    ''' Closes the dialog and then sets pvChangeEnd. On Error Resume Next makes sure the flag is
    ''' still set even if Close raises an error.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click

        ' cancel out of process

        On Error Resume Next
        Me.Close()

        pvChangeEnd = True

    End Sub

    ''' <summary>
    ''' Checks a typed registration code by reading single characters at fixed positions. A
    ''' four-character client part is built from positions pc1En to pc4En, a three-digit number from
    ''' j1En to j3En, a two-digit number from y1En and y2En, and a version character from VerEn. Any
    ''' failed check jumps to JunkIt. A code that passes can delete or reset the stored
    ''' registration, depending on the command character at cmdEn.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click


        Dim retSI As Short
        Dim JJJ As Short
        Dim YY As Short
        Dim X As String
        Dim s As String
        Dim lic As String = ""
        Dim RegistrationKey62Coded As String

        ' Fixed at four characters, so assigning to Value pads or cuts the text to that width.
        Dim ClientKey62Coded As FixedLengthString

        ClientKey62Coded = New FixedLengthString(CInt(4.0#))

        sRegistrationCode = Trim(txtRegistrationCode.Text)
        RegistrationKey62Coded = sRegistrationCode
        ClientKey62Coded.Value = Space(Len(ClientKey62Coded.Value))
        Mid(ClientKey62Coded.Value, 1, 1) = Mid(RegistrationKey62Coded, pc1En, 1)
        Mid(ClientKey62Coded.Value, 2, 1) = Mid(RegistrationKey62Coded, pc2En, 1)
        Mid(ClientKey62Coded.Value, 3, 1) = Mid(RegistrationKey62Coded, pc3En, 1)
        Mid(ClientKey62Coded.Value, 4, 1) = Mid(RegistrationKey62Coded, pc4En, 1)

        lic = ""
        Dim Pid As String = "1" ' ProdID01
        X = "T"
        ' Optional fields keep their defaults (product "1", type "T", level "0") when the code is
        ' too short to reach their position.
        If Len(RegistrationKey62Coded) >= PerEn Then
            Pid = Mid(RegistrationKey62Coded, PerEn, 1)
        End If
        If Len(RegistrationKey62Coded) >= TrailEn Then
            X = Mid(RegistrationKey62Coded, TrailEn, 1)
        End If
        Dim ADD As String = "0"
        If Len(RegistrationKey62Coded) >= pvEn Then
            ADD = Mid(RegistrationKey62Coded, pvEn, 1)
        End If
        ' Val of the joined digit characters; for example, characters "0", "4" and "2" give 42.
        ' Non-digit characters stop Val early.
        JJJ = Val(Mid(RegistrationKey62Coded, j1En, 1) & Mid(RegistrationKey62Coded, j2En, 1) & Mid(RegistrationKey62Coded, j3En, 1))

        YY = Val(Mid(RegistrationKey62Coded, y1En, 1) & Mid(RegistrationKey62Coded, y2En, 1))
        s = Mid(RegistrationKey62Coded, VerEn, 1)

        If Val(xJJJ) <> JJJ Then GoTo JunkIt
        If ClientKey62Coded.Value <> "POSEI1" Then GoTo JunkIt
        If YY <> Val(xYY) Then GoTo JunkIt
        ' The version character must be "0" and the code must be exactly MinEn characters long.
        ' The JunkIt label inside this block is also the target of the three checks above.
        If s <> "0" Or Len(RegistrationKey62Coded) <> MinEn Then
JunkIt:
            ' A 62-character entry gets a different message from other invalid entries.
            If Len(RegistrationKey62Coded) = 62 Then
                retB = MyMsgBox("Invalid Code", Nothing, "", Nothing, Nothing, Nothing)
            Else
                retB = MyMsgBox("Invalid", Nothing, "", Nothing, Nothing, Nothing)
            End If
            GoTo NoRegistration
        End If


        s = Mid(RegistrationKey62Coded, cmdEn, 1)
        ' Both "D" (delete) and "R" (reset) remove the stored registry entries and the code file
        ' without asking; "R" then rebuilds a trial below.
        If s = "D" Or s = "R" Then

            ' Delete the registry entries
            DeleteRegistry("POSEI1", False)
            ' Delete the code file

            DeleteFile("POSEI1", False)
        End If

        'Begin Restart 07-28-2011
        ' code to allow reset of trial period
        If s = "R" Then
            retSI = DoAntiPiracy("POSEI1", X, ADD, Pid, False, True, "", "", 0, Nothing, Nothing, False, False, False, "", False, False, "")

            ' A negative result means trial mode. The value is decoded as absolute value minus
            ' 10000, with the tens giving days left and the units giving the level; for example,
            ' -10153 gives 153, which is 15 days at level 3.
            If retSI < 0 Then
                retSI = Math.Abs(retSI)
                retSI = retSI - 10000
                iTrialDaysLeft = retSI \ 10
                thisPV = retSI - (iTrialDaysLeft * 10)
                s = " Trial Ends in " & iTrialDaysLeft & " days"

            End If
        End If
        ' End Restart 07-28-2011


        Me.Close()
NoRegistration:

    End Sub


    ''' <summary>
    ''' Deletes the stored registration keys, asking first unless pConfirm is False. The Control
    ''' subkey is removed before its parent because the Windows registry delete call does not remove
    ''' a key that still has subkeys.
    ''' </summary>
    Function DeleteRegistry(ByRef pProdID As Object, Optional ByRef pConfirm As Object = True) As Object

        ' Get the displayname which contains the key

        If pConfirm Then
            retB = MyMsgBox("Confirm delete Registry Keys", MsgBoxStyle.YesNo, "", Nothing, Nothing, Nothing)
            If retB = MsgBoxResult.No Then GoTo Exit_DeleteRegistry
        End If

        regDelete_Sub_Key(&H80000002, "Software\LORVETOR\" & pProdID, "Control")
        regDelete_A_Key(&H80000002, "Software", "LORVETOR\" & pProdID)

Exit_DeleteRegistry:
        Exit Function

    End Function

    ''' <summary>
    ''' Deletes the product .sys file from the folder cached in AntiPirFilePath. pProdID is not used
    ''' because the file name is fixed. The method returns False only when the user declines the
    ''' optional confirmation, and True when the file is absent or has been deleted.
    ''' </summary>
    Public Function DeleteFile(ByRef pProdID As Object, Optional ByRef pConfirm As Object = False) As Boolean
        ' delete sys file in windows folder
        Dim sFile As String

        sFile = AntiPirFilePath & AntiPirFilePrefix & "POSEI1.sys"
        If My.Computer.FileSystem.FileExists(sFile) Then

            If pConfirm Then
                retB = MyMsgBox("verify kill " & sFile, MsgBoxStyle.YesNo, "", Nothing, Nothing, Nothing)
                If retB = MsgBoxResult.No Then
                    Return False
                End If
            End If
            SetAttr(sFile, FileAttribute.Normal)
            Kill(sFile)
        End If


        Return True
    End Function

    ''' <summary>
    ''' Online registration flow: it checks the form inputs, fetches the server reply into
    ''' RegisterRegPage, and parses that reply only if the fetch reports success.
    ''' </summary>
    Private Sub cmdOnLineRegistration_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOnLineRegistration.Click
        ' get web registration

        RegisterRegPage = ""
        RegisterHTMLPage = ""
        If CheckRequirements() = False Then GoTo NoRegistration

        Dim pServiceName As String
        pServiceName = "https://www.vendor.example/ZenCart/LorveTorRegistration.php"

        Dim ProdData As String = ""
        If GetWebRegistration(pServiceName, ProdData) Then
            DoRegistration(RegisterRegPage)

        End If

NoRegistration:

    End Sub


    ''' <summary>
    ''' Returns False, through Exit Function's default result, when the sample company is open or
    ''' the company name box is empty. In both cases the user is told why.
    ''' </summary>
    Private Function CheckRequirements() As Boolean
        If IsSampleCompany Then
            MsgBox("Registration must be done while your company file is opened. (Sample company is opened)")
            Exit Function
        End If

        If txtCompanyName.Text = "" Then
            MsgBox("Company name required - this must be the same name as registered in our database ")
            txtCompanyName.Focus()
            Exit Function
        End If

        Return True
    End Function

    ''' <summary>
    ''' Posts company details to the registration server through the RegWB browser control and waits
    ''' for the page to finish loading. On success it stores the body text in RegisterRegPage, with
    ''' RegisterHTMLPage as a fallback, and returns True. A timeout, a missing document or body, or
    ''' an exception leaves the result False. Errors are reported through DoErrorsNoReturn, and the
    ''' exception message is returned in pOutReason.
    ''' </summary>
    Public Function GetWebRegistration(ByRef pTheURL As String, Optional ByRef pOutReason As String = "") As Boolean

        ' this is version 2 using .net components


        Dim t, s, b

        Dim ResultData As Object
        Dim Parms As String
        Dim ParmsAre As String
        Dim Headers As String
        Dim ParmsAreBytes As Byte()
        Dim opts As String = ""

        pOutReason = ""
        GetWebRegistration = False
        DidWebTimeOut = False

        Dim tbName As String
        Dim tbPath As String

        RegWB.Visible = False
        Try
            tbName = RegWB.Name
            tbPath = My.Application.Info.DirectoryPath & "\" & My.Application.Info.AssemblyName
            fnDebug("Get Web Reg Entered " & tbName & " - " & tbPath, 5, False, True, True, False, False, 100000, 10000000L)


            Dim delay As Object ' Integer
            delay = 1000
            RegisterRegPage = ""
            RegisterHTMLPage = ""

            Dim g As Short
            g = 0
            Dim X As Integer = 1
            ' Turns each "&amp;" into "&" by keeping the "&" and dropping the next four
            ' characters; for example, "a&amp;b" has X = 2, so Left gives "a&" and Mid(7) gives
            ' "b", making "a&b". The loop stops when InStr returns 0.
            Do Until X = 0
                X = InStr(pTheURL, "&amp;")
                If X > 0 Then pTheURL = Microsoft.VisualBasic.Left(pTheURL, X) & Mid(pTheURL, X + 5)
            Loop


            lblMsg.Text = "Going to Site"
            fnDebug("Get Web Registration Going to site ", 5, False, True, True, False, False, 100000, 10000000L)
            Me.Refresh()

            pTheURL = "https://www.vendor.example/ZenCart/LorveTorRegister.php"

            ParmsAre = ""
            Dim compName As String = QBCompanyName
            Dim zip, phone As String
            zip = ""
            phone = ""
            ' The postal code and phone number are upper-cased and stripped of separator
            ' characters before being sent; for example, "(555) 123-4567" becomes "5551234567".
            zip = UCase(Replace(Replace(Replace(Replace(txtCompanyPostalCode.Text, "-", ""), ".", ""), "(", ""), ")", ""))
            phone = UCase(Replace(Replace(Replace(Replace(Replace(Replace(txtCompanyPhone.Text, "-", ""), ".", ""), "+", ""), "(", ""), ")", ""), " ", ""))

            Parms = "BaseName=" & compName & "&compname=" & txtCompanyName.Text & "&prodid=POSEI1"
            Dim Key62Coded As String = ""
            If DoingQBOE Then
                opts = opts & "OE"

            End If

            ' Removes a trailing comma so the option list never ends with an empty entry.
            If Microsoft.VisualBasic.Right(opts, 1) = "," Then opts = Microsoft.VisualBasic.Left(opts, Len(opts) - 1)
            Parms = Parms & "&RegOrg=" & RegisteredOrg & "&RegOwner=" & RegisteredOwner & "&key=" & Key62Coded & "&opt=" & opts & "&zip=" & zip & "&phone=" & phone

            ' The form-encoded content type, together with the byte body passed to Navigate, makes
            ' the browser send the parameters as a POST request.
            Headers = "Content-Type: application/x-www-form-urlencoded " & vbCrLf


            Dim url = pTheURL
            ParmsAre = Parms
            RegWB.Visible = True

            ParmsAreBytes = System.Text.Encoding.ASCII.GetBytes(ParmsAre)

            RegWB.Navigate(url, "", ParmsAreBytes, Headers)


            ' DateAndTime.Timer gives seconds since midnight; s marks the start so t = b - s is
            ' the elapsed time in seconds.
            s = DateAndTime.Timer

            ' The loop waits 3 seconds first, then polls about once a second. DoEvents lets the
            ' browser control process messages so its ReadyState can advance.
            Sleep(1000 * 3)
            Do Until RegWB.ReadyState = WebBrowserReadyState.Complete
                If RegWB.ReadyState = WebBrowserReadyState.Complete Then Exit Do
                If delay > 0 Then Sleep(delay)
                Application.DoEvents()
                If RegWB.Document Is Nothing Then
                    fnDebug("Get Web retry it, document is nothing, status =" & RegWB.ReadyState, 5, False, True, True, False, False, 100000, 10000000L)
                    lblMsg.Text = "Document was nothing, Time=" & Format(t, "#,###.##") & ", status=" & RegWB.ReadyState
                    lblMsg.Refresh()
                ElseIf RegWB.Document.DomDocument Is Nothing Then
                    fnDebug("Get Web retry it, document is nothing, status =" & RegWB.ReadyState, 5, False, True, True, False, False, 100000, 10000000L)
                    lblMsg.Text = "Document (2) was nothing, Time=" & Format(t, "#,###.##") & ", status=" & RegWB.ReadyState
                    lblMsg.Refresh()
                Else
                    ResultData = RegWB.Document.DomDocument
                    g = g + 1
                    If g > 100 Then
                        lblMsg.Text = "Time=" & Format(t, "#,###.##") & ", status=" & RegWB.ReadyState
                        lblMsg.Refresh()
                        g = 0
                    End If
                End If
                b = DateAndTime.Timer
                t = b - s
                lblMsg.Text = "Nav Loop - Timer=" & t & " " & b & ", Status = " & RegWB.ReadyState
                ' After more than 120 seconds the reply buffers are cleared, DidWebTimeOut is set,
                ' and the method leaves with a False result.
                If t > 120 Then
                    DidWebTimeOut = True
                    RegisterRegPage = ""
                    RegisterHTMLPage = ""
                    Msg = "Time out attempting to activate "
                    fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000L)
                    lblMsg.Text = Replace(Msg, vbCrLf, " ")
                    RegWB.Visible = False
                    GoTo GetWebDone
                End If
            Loop
            Me.Refresh()

            ' This path uses Exit Function, which returns False and skips the closing log line and
            ' the RegistrationOptions update below.
            If RegWB.Document.DomDocument Is Nothing Then
                Msg = "Get Web Document is nothing"
                ErrorLogHandling.DoErrorsNoReturn(Msg, _
                                                "ERROR" & vbTab & vbTab & Msg, _
                                                "Click YES to continue, NO to terminate", _
                                                4, _
                                                7, _
                                                False, False, True, _
                                                 1, True,
                                                 Nothing)
                Exit Function
            End If

            If RegWB.Document.DomDocument.Body Is Nothing Then
                Msg = "Get Web Document body is nothing"
                ErrorLogHandling.DoErrorsNoReturn(Msg, _
                                                "ERROR" & vbTab & vbTab & Msg, _
                                                "Click YES to continue, NO to terminate", _
                                                4, _
                                                7, _
                                                False, False, True, _
                                                 1, True,
                                                 Nothing)
                GoTo GetWebDone
            End If

            ' innerhtml keeps the markup and innertext keeps only the visible text; DoRegistration
            ' reads the text version.
            RegisterHTMLPage = RegWB.Document.DomDocument.Body.innerhtml
            RegisterRegPage = RegWB.Document.DomDocument.Body.innertext
            RegWB.Visible = False
            ParmsAre = ""
            If Len(RegisterRegPage) = 0 Then

                If DidWebTimeOut Then
                    ParmsAre = " Time out"
                Else
                    ParmsAre = " Not a Time out"
                    If RegisterHTMLPage <> "" Then
                        ' When the visible text is empty but HTML exists, line-break tags are
                        ' turned into CRLF so DoRegistration can still split the reply into lines.
                        RegisterRegPage = Replace(Replace(Replace(RegisterHTMLPage, "<br>", vbCrLf), "<BR>", vbCrLf), "<br/>", vbCrLf)
                        ParmsAre = ParmsAre & " using HTML page "
                    End If
                End If
            End If
            fnDebug("Get Web Reg exit " & Len(RegisterRegPage) & ParmsAre, 5, False, True, True, False, False, 100000, 10000000L)
            lblMsg.Text = "back"
            GetWebRegistration = True
GetWebDone:

        Catch ex As Exception
            Ern = Err.Number
            Erd = ex.Message
            pOutReason = "Get Web Registration Err=" & Err.Number & " " & ex.Message
            If ex.InnerException IsNot Nothing Then
                pOutReason = pOutReason & " " & ex.InnerException.Message
            End If
            Dim S1 As String = Microsoft.VisualBasic.Right(ex.StackTrace, 20)
            If MyTesting Then Debugger.Break()
            DoErrorsNoReturn(pOutReason, "ERROR" & vbTab & _
                                            InCntWorkingOn & vbTab & _
                                            TheName & vbTab & _
                                            pOutReason, _
                                            "Click YES to continue, NO to terminate", _
                                            4, _
                                            7, _
                                            False, False, True, _
                                             1, True,
                                             Nothing)
        End Try


        ' RegistrationOptions is updated only after a successful fetch, so a failed attempt keeps
        ' the previous value.
        If GetWebRegistration Then
            RegistrationOptions = opts
        End If
        fnDebug("Get Web Registration Exit " & GetWebRegistration & " " & RegistrationOptions, 5, False, True, True, False, False, 100000, 10000000L)

    End Function


    Private Sub cmdQuit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdQuit.Click

        ' Asks for confirmation before CloseEnd ends the whole program, not only this dialog.
        retB = MsgBox("Are you sure you want to end the program", MsgBoxStyle.YesNo)
        If retB = MsgBoxResult.No Then
            Exit Sub
        End If

        CloseEnd()

    End Sub

    ''' <summary>
    ''' Copies the displayed machine key to the clipboard. Error 521 is the Visual Basic
    ''' clipboard-open error and gets its own message; in test mode the handler breaks into the
    ''' debugger and Resume retries the failing line.
    ''' </summary>
    Private Sub cmdCopyKeyToClipBoard_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCopyKeyToClipBoard.Click
        ' copy pik to clipboard
        On Error GoTo ErrorHandler

        My.Computer.Clipboard.Clear()
        My.Computer.Clipboard.SetText(lblKey62Coded.Text)

        Exit Sub

ErrorHandler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Template Query Sub Err=" & Ern & " " & Erd
        If Ern = 521 Then
            Msg = "Clipboard error " & vbCrLf & Msg
            MsgBox(Msg)
            Exit Sub
        End If
        If MyTesting Then
            System.Diagnostics.Debugger.Break()
            Resume
        End If
        MsgBox(Msg)
    End Sub

    ''' <summary>
    ''' Fills the labels while the form is hidden. It also builds a 62-character map string: dots
    ''' everywhere except a marker letter at each field position used by cmdOK_Click, shown in
    ''' lblHelperTest.
    ''' </summary>
    Private Sub frmRegister_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim s As String

        lblCopyRight.Text = My.Application.Info.Copyright
        Me.Visible = False
        Me.Hide()
        RegisterRegPage = ""
        RegisterHTMLPage = ""

        lblProduct.Text = "VelmeLor"
        lblKey62Coded.Text = sKey62Coded

        ' Because of 1-based positions, the map starts with "..dayCPTv" for positions 1 to 9,
        ' followed by "V1234Yy" for positions 10 to 16.
        s = New String("."c, 62)
        Mid(s, VerEn, 1) = "v"
        Mid(s, cmdEn, 1) = "C"
        Mid(s, PerEn, 1) = "P"
        Mid(s, TrailEn, 1) = "T"
        Mid(s, pvEn, 1) = "V"
        Mid(s, pc1En, 1) = "1"
        Mid(s, pc2En, 1) = "2"
        Mid(s, pc3En, 1) = "3"
        Mid(s, pc4En, 1) = "4"
        Mid(s, y1En, 1) = "Y"
        Mid(s, y2En, 1) = "y"

        Mid(s, j1En, 1) = "d"
        Mid(s, j2En, 1) = "a"
        Mid(s, j3En, 1) = "y"
        SetPVEnables(Me, "for testing", True, False, False, "internal use", ToolTip1)


        lblHelperTest.Text = s
        If Not pvTrial Then
            lblMsg.Text = "TheProduct is already registered"

        Else
            lblMsg.Text = ""
        End If

        lblProdID.Text = "POSEI1"


        Me.Text = Me.Text & " Bld " & AppVer & " for " & QBCompanyName
    End Sub

    ''' <summary>
    ''' Parses a two-line server reply. The first line is a pipe-separated header naming the
    ''' columns; the second is a count, a comma, then pipe-separated values. It checks the mode
    ''' options, copies up to eleven BaseName values into RegID, clears old state with RemoveOld,
    ''' and calls DoAntiPiracy. The result decides the trial days or the registered level shown on
    ''' the form. It returns True only when that last step is reached.
    ''' </summary>
    Public Function DoRegistration(ByRef pS As String, Optional ByRef pOutReason As String = "") As Boolean
        Dim x As String
        Dim i As Integer
        Dim NbrDatas As Integer
        Dim s As String
        Dim sec As String
        Dim sAR() As String
        Dim k As Integer
        Dim cnt As Integer
        Dim t As Integer

        On Error GoTo DoRegistrationE
        retB = 0
        pOutReason = ""
        x = pS
        ' An empty reply ends the method with a False result; the message says whether the web
        ' wait timed out.
        If pS = "" Then
            If DidWebTimeOut Then
                lblMsg.Text = "Registration Failure - server error 0 - no data returned from web services - TIMED OUT something may be blocking out request"
            Else
                lblMsg.Text = "Registration Failure - server error 0 - no data returned from web services - something may be blocking the web server reply"
            End If
            pOutReason = lblMsg.Text
            fnDebug(lblMsg.Text & pS, 5, False, True, True, False, False, 100000, 10000000L)
            Exit Function
        End If
        If DidWebTimeOut Then lblMsg.Text = "Registration via web Timed out"
        sAR = Split(x, vbCrLf)
        NbrDatas = UBound(sAR)
        ' Split on CRLF must give exactly two elements (UBound = 1). A trailing CRLF or extra
        ' lines therefore fail here.
        If NbrDatas <> 1 Then
            lblMsg.Text = "Registration Failure - server error invalid return " & NbrDatas & " " & x
            pOutReason = lblMsg.Text
            fnDebug(lblMsg.Text & pS, 5, False, True, True, False, False, 100000, 10000000L)

            Exit Function
        End If

        sec = sAR(0)  ' first line is the section title
        Flds = Split(sec, "|")
        iFlds = UBound(Flds)
        Dim RegID(10) As String
        Dim AIDLin(10) As Short
        Dim version As Short
        Dim ProdID As Short
        Dim options As Short
        ' Records which column holds each value. "BaseName" alone maps to slot 0 and "BaseNameN"
        ' maps to slot N-1; for example, "BaseName3" fills AIDLin(2). Numbers above 11 are
        ' ignored.
        For i = 0 To iFlds
            If Flds(i) = "pvlevel" Then
                version = i
            ElseIf Flds(i) = "prodid" Then
                ProdID = i
            ElseIf Flds(i) = "options" Then
                options = i
            Else
                If Microsoft.VisualBasic.Left(Flds(i), 8) = "BaseName" Then
                    If Len(Flds(i)) > 8 Then

                        NbrDatas = Val(Mid(Flds(i), 9)) - 1
                        If NbrDatas <= UBound(RegID) Then
                            AIDLin(NbrDatas) = i
                        End If
                    Else
                        AIDLin(0) = i
                    End If
                End If
            End If
        Next


        x = sAR(1)
        i = InStr(x, ",")
        If i = 0 Then
            GoTo GoodDoReg
        End If
        ' The number before the first comma must be in the range 0 to 4; otherwise registration
        ' stops with the data line shown as the failure message.
        NbrDatas = Val(Microsoft.VisualBasic.Left(x, i - 1))
        If NbrDatas < 0 Or NbrDatas > 4 Then
            lblMsg.Text = "Registration Failure " & x
            pOutReason = lblMsg.Text
            GoTo DoRegistrationDone
        End If
        x = Mid(x, i + 1)
        Flds = Split(x, "|")
        Dim regOptions As String
        regOptions = ""
        ' The column indexes default to 0, so options can only be read when its column is not the
        ' first one.
        If options > 0 Then regOptions = Flds(options)
        sAR2 = Split(regOptions, ",")
        NbrDatas = UBound(sAR2)
        Dim TestOEfound As Boolean
        TestOEfound = False
        regOptions = ""
        ' Only the upper-cased options "OE" and "MC" are acted on. "MC" turns on multi-currency
        ' for the rest of the session.
        For i = 0 To NbrDatas
            If UCase(sAR2(i)) = "OE" Then
                TestOEfound = True
            ElseIf UCase(sAR2(i)) = "MC" Then
                MultiCurrency.DoingMC = True
            End If
        Next
        ' In QBOE mode the server must list "OE"; otherwise the method returns False without
        ' reaching RemoveOld.
        If DoingQBOE And Not TestOEfound Then
            lblMsg.Text = "Registeration failed - server has wrong mode "
            fnDebug(lblMsg.Text & DoingQBOE & " " & TestOEfound & " " & regOptions, 5, False, True, True, False, False, 100000, 10000000L)
            Exit Function
        End If

        ' When the licence lacks multi-currency, the settings form is forced back to "no currency"
        ' so an unsupported feature is switched off.
        If Not MultiCurrency.DoingMC Then
            If Not frmSettings.optCurrencyNone.Checked Then
                lblMsg.Text = "Registeration does NOT support multi-currency - feature turned off "
                fnDebug(lblMsg.Text & DoingQBOE & " " & TestOEfound & " " & regOptions, 5, False, True, True, False, False, 100000, 10000000L)
                frmSettings.optCurrencyNone.Checked = True
            End If
        End If

GoodDoReg:
        Dim sUCase As String
        Dim V As String
        Dim S2 As String
        Dim sNEW As String

        sNEW = "1"
        ' A product ID mismatch only changes the label; registration continues.
        If "POSEI1" <> Flds(ProdID) Then
            lblMsg.Text = "TheProduct ID MisMatch"
        End If
        thisPV = Val(Flds(version))
        s = "F"
        S2 = CStr(thisPV)
        ' Only slots whose column index is above 0 are copied, so a BaseName in the first header
        ' column is not used.
        For i = 0 To UBound(RegID)
            cnt = AIDLin(i)
            If cnt > 0 Then RegID(i) = Flds(AIDLin(i))
        Next
        If Not RemoveOld("POSEI1") Then
            lblMsg.Text = "Registration failed Removing "
            pOutReason = lblMsg.Text
        Else
            lblMsg.Text = "Registration   "
            lblMsg.Refresh()
            ' A company name that starts with the trial prefix forces trial mode ("T") at level 7
            ' and runs RemoveOld a second time to reset the trial period.
            If txtCompanyName.Text.ToUpper.StartsWith("LORVETOR TRIAL") Then
                fnDebug("LorveTor Trial, reg remove ", 5, False, True, True, False, False, 100000, 10000000L)
                s = "T"
                S2 = "7"
                If RemoveOld("POSEI1") = False Then
                    lblMsg.Text = "failed "
                    fnDebug("LorveTor Trial, reg remove " & lblMsg.Text, 5, False, True, True, False, False, 100000, 10000000L)
                Else
                    lblMsg.Text = "Trial Period Reset Done. "
                    lblMsg.Refresh()
                    fnDebug(lblMsg.Text, 5, False, True, True, False, False, 100000, 10000000L)
                    Sleep(2000)
                    retB = MsgBox(lblMsg.Text, MsgBoxStyle.OkCancel)
                End If
                pvTrial = True
                thisPV = 7
            End If

            ' DoAntiPiracy receives the type flag s, the level S2 and the RegID values. A negative
            ' result is decoded as in cmdOK_Click; for example, -10072 gives 7 days left at level
            ' 2.
            t = DoAntiPiracy("POSEI1", s, S2, sNEW, False, True, "", "", 15, RegID, Nothing, False, False, False, "", MultiCurrency.DoingMC, B, pOutReason)
            If t < 0 Then
                t = Math.Abs(t)
                t = t - 10000
                iTrialDaysLeft = t \ 10
                thisPV = t - (iTrialDaysLeft * 10)
                s = " Trial Ends in " & iTrialDaysLeft & " days"
            Else

                If UCase(QBCompanyName).StartsWith("LORVETOR TRIAL") Then
                Else
                    sUCase = UCase(QBCompanyName)
                    ' UBound raises an error when AntiPCustAR has never been allocated. Resume
                    ' Next captures that error number so the method can report the problem and
                    ' stop instead of jumping to the general handler.
                    On Error Resume Next
                    k = UBound(AntiPCustAR)
                    Ern = Err.Number
                    Erd = Err.Description
                    On Error GoTo DoRegistrationE
                    If Ern <> 0 Then
                        lblMsg.Text = "DO registration no Array " & Ern & " " & Erd

                        fnDebug(lblMsg.Text, 5, False, True, True, False, False, 100000, 10000000L)
                        GoTo DoRegistrationDone
                    End If

                    ' If the upper-cased company name contains any listed entry, the level becomes
                    ' t - 100 and the trial and free flags are cleared; for example, t = 103 gives
                    ' level 3.
                    For i = 0 To UBound(AntiPCustAR)
                        If AntiPCustAR(i) <> "" Then
                            V = InStr(sUCase, UCase(AntiPCustAR(i)))
                            If V > 0 Then
                                thisPV = t - 100
                                pvTrial = False
                                bPVItFree = False
                                Exit For
                            End If
                        End If
                    Next i
                End If

                ' The result of saving the company details is ignored, so a failed save does not
                ' block registration.
                If DoSaveRegistrationInfo(txtCompanyName.Text, txtCompanyPhone.Text, txtCompanyPostalCode.Text, "") = False Then
                End If
                ' thisPV is used as an index into pvLevelsAR, so it must be a valid level number
                ' at this point.
                lblMsg.Text = "VelmeLor is registered as " & pvLevelsAR(thisPV) & ", restart may be required for complete functionality."
                pvTrial = False
            End If
            DoRegistration = True
        End If
        GoTo DoRegistrationDone

DoRegistrationDone:
        fnDebug("Do Registration exit " & DoRegistration & " " & pOutReason & " lbl msg=" & lblMsg.Text, 5, False, True, True, False, False, 100000, 10000000L)

        Exit Function


' Runtime errors come here. In test mode the debugger breaks and Resume retries the failing line;
' otherwise the message goes to the label and execution resumes at DoRegistrationDone so the exit
' log is still written.
DoRegistrationE:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Registration Err=" & Ern & " " & Erd
        If MyTesting Then
            System.Diagnostics.Debugger.Break()
            Resume
        End If
        Msg = "Registration Failure due to error. Notify LorveTor Support" & vbCrLf & Msg
        lblMsg.Text = Msg
        Resume DoRegistrationDone
    End Function
End Class
