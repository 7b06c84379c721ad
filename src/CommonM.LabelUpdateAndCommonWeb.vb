Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Imports System.Drawing
Imports System.Threading
Imports System.Text
Imports System.Net.Mail

Imports System.Net.Http

Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Button


Imports System.Data.SqlClient
Imports System.Collections.Generic

Partial Module CommonM

    '----------------------------------------------------------------------------------------------------------------
    Public Function ParmsARToURL(ByRef pKWAR() As String, ByRef pValAR() As String) As String
    ' Given to string arrays, one with the keywords and one with the values, build a url
    '    'pkwa.. = array of keywords for URL, pval is ar of values, must be one to one
    '    'PArmsARToURL adds the ? and &'s, a pair is only used if its value IS NOT ""
    Dim ii As Integer = 0, u As Integer = 0, jj As Integer = 0, cnt As Integer = 0, ConvertedCRLF As Integer = 0
    Dim URL As String = ""
    Dim Prefix As String = ""
    Dim PathName As String = ""
    Dim Conj1 As String = ""
    Dim Conj2 As String = ""
    Dim Kw As String = ""
    Dim KwVal As String = ""
    Dim Tot As String = ""

    On Error GoTo L6

    ' Tempar is cut to ii + 1 slots on every pass, so after the loop it always ends with one unset
    ' slot; Join then leaves a trailing "&", which the next steps remove.
    Dim Tempar(UBound(pKWAR)) As String
    ii = 0
    ' pValAR must have at least as many elements as pKWAR, or indexing raises an error and goes to
    ' L6. Example: keys {a,b,c} with values {"1","","3"} give "a=1&c=3&", which becomes
    ' "?a=1&c=3". Keys and values are joined exactly as given.
    For jj = 0 To UBound(pKWAR)
        If pValAR(jj) <> "" Then
            Tempar(ii) = pKWAR(jj) & "=" & pValAR(jj)
            ii = ii + 1
        End If
        ReDim Preserve Tempar(ii)
    Next
    URL = Join(Tempar, "&")
    If Right(URL, 1) = "&" Then URL = Left(URL, Len(URL) - 1)
    ' The "?" is added only when at least one pair survived.
    If URL <> "" Then
        URL = "?" & URL
    End If
L0:
    Return Trim(URL)

L6:  ' // E R R O R    H A N D L I N G
    Ern = Err.Number
    Erd = Err.Description
    Msg = "Parms To URL Err=" & Ern & " " & Erd
    ' Outside testing, the error is reported and Resume L0 returns whatever URL held when the
    ' error was raised.
    If MyTesting Then Stop : Resume
    Call DoErrorsNoReturn(Msg, Msg & vbTab & "CRITICAL", MsgYesNo, MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    Resume L0

    End Function
    '-----------------------------------------------------------------------------------------------------------------
    Public Function CopyArrayByNdx(ByVal pFromAR(,) As String, Optional ByVal pCopyNdx As Integer = 1) As String()
        'To give are is just one dimension in pFromAR.
        On Error GoTo L6
        Dim i As Integer, ndx As Integer
        ' pCopyNdx picks the dimension to walk, and the other index is fixed. For example, on a
        ' 3x4 array, 1 copies row 0 (4 items, pFromAR(0,i)) and 0 copies column 1 (3 items,
        ' pFromAR(i,1)). Any other value makes GetLength raise an error, which goes to L6.
        If pCopyNdx = 1 Then
            ndx = 0
        Else
            ndx = 1
        End If
        Dim Dcnt As Integer = pFromAR.GetLength(ndx)
        Dim Ar(pFromAR.GetLength(pCopyNdx) - 1) As String
        For i = 0 To pFromAR.GetLength(pCopyNdx) - 1
            If ndx = 0 Then
                Ar(i) = pFromAR(ndx, i)
            Else
                Ar(i) = pFromAR(i, ndx)
            End If
        Next
L0:
        Return Ar
L6:  ' // E R R O R    H A N D L I N G
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Copyu Array By Ndx Err=" & Ern & " " & Erd
        If MyTesting Then Stop : Resume
        Call DoErrorsNoReturnCancelStop(Msg, "ERROR", MsgYesNoCancelStop, MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        ' On Cancel the main label shows the message; in every case Resume L0 returns Ar, which is
        ' Nothing if the error was raised before it was sized.
        If retB = MsgBoxResult.Cancel Then
            frmMain.lblMsg.Text = "Operation Canceled " & Msg
        End If
        Resume L0
    End Function
    '-----------------------------------------------------------------------------------------------------------------
#Region "Unused"
    '' --------------------------
    Public Structure TIME_ZONE_INFORMATION
        Dim bias As Integer
        Dim StandardName As String
        Dim StandardDate As SYSTEMTIME
        Dim StandardBias As Integer
        Dim DaylightName As String
        Dim DaylightDate As SYSTEMTIME
        Dim DaylightBias As Integer
    End Structure
    ' --------------------------
    ' --------------------------
    ' --------------------------
#End Region
    ''' <summary>
    ''' Sends the text to the web-upload form's lblMsg through LabelUpdate, so the main form's label
    ''' is updated too.
    ''' </summary>
    Public Sub LabelUpdateUp(ByVal pText As String, Optional ByVal pDoFNDebug As Boolean = True, Optional ByVal pLogIt As Boolean = False, Optional ByVal pDebugLevel As Integer = 5)
        With FormWebUpload
            LabelUpdate(.lblMsg, pText, pDoFNDebug, pLogIt, pDebugLevel)
        End With
    End Sub
    Public Sub LabelUpdate(ByRef pLabel As System.Windows.Forms.Label, ByVal pText As String, Optional ByVal pDoFNDebug As Boolean = True, Optional ByVal pLogIt As Boolean = False, Optional ByVal pDebugLevel As Integer = 5)
        If pText = "" Then L = L
        ' Refresh repaints at once, so the message shows even while long synchronous work keeps
        ' the message loop from running.
        pLabel.Text = pText
        pLabel.Refresh()
        FormMain.lblMsg.Text = pText
        FormMain.lblMsg.Refresh()
        ' Logging takes precedence: when pLogIt is True the text goes to WriteLog and fnDebug is
        ' skipped, whatever pDoFNDebug says.
        If pLogIt Then
            WriteLog("INFO" & vbTab & vbTab & vbTab & pText, True, "", "", "", "", "", "")
        Else
            If pDoFNDebug Then
                fnDebug(pText, pDebugLevel, False, True, True, False, False, 100000, 10000000L)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same as LabelUpdate, with a fixed debug level of 5 and no log option.
    ''' </summary>
    Public Sub LabelUpdateOld(ByRef pLabel As System.Windows.Forms.Label, ByVal pText As String, Optional ByVal pDoFNDebug As Boolean = True)
        If pText = "" Then L = L
        pLabel.Text = pText
        pLabel.Refresh()
        FormMain.lblMsg.Text = pText
        FormMain.lblMsg.Refresh()
        If pDoFNDebug Then
            fnDebug(pText, 5, False, True, True, False, False, 100000, 10000000L)
        End If
    End Sub
    Public Function IsEmailValid(ByRef pS As String) As Boolean
        Dim i As Integer = 0, j As Integer = 0, k As Integer = 0, ii As Integer = 0, u As Integer = 0
        Dim t As String
        t = Trim(pS)
        If t = "" Then Return False
        ' Only checks that an "@" and a "." occur somewhere, in any order. For example, "a.b@c"
        ' passes and "x@y" fails.
        i = InStr(t, "@") : j = InStr(t, ".")
        If i = 0 Or j = 0 Then Return False
        Return True
    End Function
    Public Function XMLGetObjText(ByVal pObj As Object, Optional ByVal pTrim As Boolean = True,
                                  Optional ByVal pTrimLeadingNL As Boolean = True) As String
        'Given pObj that may or may not be nothing
        'If it is nothing, return ""
        'If objecct is no nothing, and it has something as its text, get it, do a trim and if trimleadingnl is true,
        'trim the leading New Line, return the results
        Dim s As String = ""
        If pObj Is Nothing Then
            Return ""
        Else
            ' InnerText is read late-bound, so pObj must expose that member (an XML node, for
            ' example) or a runtime error is raised.
            s = pObj.innertext
            If s <> "" Then
                ' Only one leading line break is removed: CR+LF drops two characters, and a lone
                ' CR or LF drops one. For example, CRLF & CRLF & "x" keeps one CRLF.
                If pTrimLeadingNL Then
                    If s.StartsWith(NL) Then
                        s = Mid(s, 3)
                    ElseIf s.StartsWith(vbCr) OrElse s.StartsWith(vbLf) Then
                        s = Mid(s, 2)
                    End If
                End If
                ' VB Trim removes spaces only, so tabs and inner or trailing line breaks stay. For
                ' example, CRLF & " abc " becomes "abc".
                If pTrim Then s = Trim(s)
            End If
            Return s
        End If
    End Function
    Public Function VB6CopyArray(ByVal pAR As System.Array) As System.Array
        ' Given a one or two dimentional array, make a new array and put the conteents of pOArr into it and return a one
        ' or two-diumensional array (pAR)
        If pAR Is Nothing Then Return Nothing
        ' Clone makes a shallow copy with the same rank and bounds; element objects are shared,
        ' not duplicated.
        VB6CopyArray = pAR.Clone
    End Function

    Public Function ReplacesViaDict(ByVal pS As String, ByVal pDict As Dictionary(Of String, String)) As String
        Dim pSIn As String = ""
        Dim pSOut As String = ""
        Dim sbSplitter ' To set this up with the number of entries you need
        sbSplitter = New StringBuilder()
        ' Pairs are applied in dictionary enumeration order, and each replacement works on the
        ' output of the one before. For example, {"a"→"b", "b"→"c"} turns "a" into "c" when
        ' enumerated in that order.
        For Each kvp As KeyValuePair(Of String, String) In pDict
            pS = pS.Replace(kvp.Key, kvp.Value)
        Next
        Return pS
    End Function
    Public Function SlashRemove(ByVal pS As String) As String
        Dim ts As String = pS
        Dim Loc As String = pS
        If Loc <> "" Then
            ' Removes at most one trailing backslash, so "C:\dir\\" becomes "C:\dir\"; an empty
            ' string is returned unchanged.
            If Right(Loc, 1) = "\" Then
                Loc = Left(Loc, Len(Loc) - 1)
            End If
            ts = Loc
        End If
        Return ts
    End Function
End Module
Module CommonWeb

    ''' <summary>
    ''' HTMLPage and RegPage are the real outputs of WebCommUP: they are cleared on entry and filled
    ''' only when a page loads, so callers read them after the call.
    ''' </summary>
    Public HTMLPage As String, Fn As String, RegPage As String, Obj As Object
    Public theURL As String, ItemsUpdateCnt As Short
    Public Const FnUpC = "LorveTorUpload", FnDnC = "LorveTorDownload"
    ''' <summary>
    ''' Returned by WebCommUP when the loaded page contains both login markers from frmSpecial.
    ''' </summary>
    Public Const WebRCLogin As Short = 202 ' No errors, but Rec'd back from Website, Screen says "Please Log in... 
    ' return codes
    Public Const WebRCOK As Short = 0, WebRCTimeOut As Short = -5, WebRCErr As Short = -1, WebRCAnyErr As Short = -1
    ''' <summary>
    ''' The result is set only on the login path (202). Every other exit, success included, returns
    ''' Nothing, so callers tell success apart by HTMLPage/RegPage being filled.
    ''' </summary>
    Public Function WebCommUP(ByVal pTheURL) As Object
        Dim WebRC As Object = 0
        On Error GoTo L7
        Dim i As Integer, t As Object, TimerStart As Integer
        Dim Timerstop As Integer, TimerDiff As Integer, retries As Integer
        Dim ErrNo As Object, ErrDesc As Object
        fnDebug("Web Comm entred " & pTheURL, 5, False, True, True, False, False, 100000, 10000000L)
        ' The upload delay setting is in seconds and is turned into milliseconds for the pause on
        ' each polling pass. For example, "2" gives 2000.
        t = 1000 * Val(FormSettings.txtWebDelayUp.Text)
        RegPage = "" : HTMLPage = ""
        retries = 0
        With frmWebDownLoad.WB
            i = 1
            Do While i > 0
                ' Replaces every "&amp;" with "&": Left keeps up to and including the "&" and Mid
                ' skips the next four characters. For example, "a&amp;b" becomes "a&b". The loop
                ' repeats until none is left, so "&amp;amp;" also ends as "&".
                i = InStr(pTheURL, "&amp;")
                If i > 0 Then
                    pTheURL = Left(pTheURL, i) & Mid(pTheURL, i + 5)
                End If
            Loop
L0:         fnDebug("Web Comm UPurl=" & pTheURL & ", retry=" & retries, 5, False, True, True, False, False, 100000, 10000000L)
            frmMain.lblMsg.Text = "Going to Store"
            frmMain.Refresh()

            .Navigate(pTheURL)
            fnDebug("Web Comm- Back from Navigate", 5, False, True, True, False, False, 100000, 10000000L)
            ' Timer gives seconds since midnight and is stored as Integer, so TimerDiff is
            ' measured in whole seconds.
            TimerStart = DateAndTime.Timer
            fnDebug("Web Comm- Going into Navigate Ready loop, timeout=" & frmSettings.txtWebDelay.Text, 5, False, True, True, False, False, 100000, 10000000L)
L3:         Do Until .ReadyState = WebBrowserReadyState.Complete
L1:             If t > 0 Then Sleep(t)
                ' DoEvents lets the browser control process its messages; without it ReadyState
                ' would not advance while this loop runs.
                System.Windows.Forms.Application.DoEvents()
                If .Document Is Nothing Then
                    fnDebug("Web Commretry it, document is nothing, status =" & .ReadyState, 5, False, True, True, False, False, 100000, 10000000L)
                    frmMain.lblMsg.Text = "Document was nothing, Time=" & TimerDiff & ", status=" & .ReadyState
                    frmMain.lblMsg.Refresh()
                Else
                    Obj = .Document
                    frmMain.lblMsg.Text = "Time=" & TimerDiff & ", status=" & .ReadyState
                    frmMain.lblMsg.Refresh()
                End If
                Timerstop = DateAndTime.Timer : TimerDiff = Timerstop - TimerStart
                If TimerDiff < 0 Then TimerDiff = TimerDiff + 86400
                fnDebug("Web Comm- Navigate loop status =" & .ReadyState, 5, False, True, True, False, False, 100000, 10000000L)
                ' The timeout is compared in seconds against frmSettings.txtWebDelay, a different
                ' setting from the per-pass pause read from FormSettings.
                If TimerDiff > Val(frmSettings.txtWebDelay.Text) Then
                    RegPage = "" : HTMLPage = ""
                    Msg = "Time out attempting to download "
                    fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000L)

                    Call DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & vbTab & vbTab & Msg, MsgYesNo, MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

                    If MyTesting Then Stop
                    ' On timeout both page strings stay empty and the function returns Nothing.
                    Exit Function
                End If
            Loop
            frmMain.Refresh()
            ' From here, errors raised while reading the loaded document go to L5 for a retry, not
            ' to the general handler.
            On Error GoTo L5
            If .Document Is Nothing Then
                Msg = "Web CommDocument is nothing"
                Call DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & Msg, MsgYesNo, MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                Exit Function
            End If
            If .Document.Body Is Nothing Then
                Msg = "Web CommDocument body is nothing"
                Call DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & Msg, MsgYesNo, MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                Exit Function
            End If
            HTMLPage = .Document.Body.innerhtml
            frmSpecial.txtTab.Text = Trim(frmSpecial.txtTab.Text)
            RegPage = Replace(.Document.Body.innertext, vbTab, frmSpecial.txtTab.Text)
            ' Both markers must appear in the HTML, compared without regard to case, before the
            ' page counts as a login page; HTMLPage and RegPage are already filled at that point.
            If InStr(UCase(HTMLPage), UCase(frmSpecial.txtLoginNonHtmlID.Text)) > 0 And InStr(UCase(HTMLPage), UCase(frmSpecial.txtLoginHtmlID.Text)) > 0 Then
                WebRC = WebRCLogin
                Return WebRC
            End If
            On Error GoTo L7
            frmSpecial.txtDescCrLf.Text = Trim(frmSpecial.txtDescCrLf.Text)
            fnDebug("Web CommExit " & Left(RegPage, 300), 5, False, True, True, False, False, 100000, 10000000L)
            Exit Function
L5:
            ErrNo = Err.Number : ErrDesc = Err.Description : Msg = "Web CommErr=" & ErrNo & " " & ErrDesc
            fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000L)
            ' Only error 91 is retried. Resume L1 re-enters the polling loop at the pause, and a
            ' later error there also comes back to L5. With txtRetries "3", the fourth such error
            ' ends the call.
            If Err.Number = 91 Then ' object not set
                retries = retries + 1
                frmMain.lblMsg.Text = "err=" & ErrNo & " " & ErrDesc & ", retries=" & retries & ", status=" & .ReadyState
                frmMain.lblMsg.Refresh()
                If retries > Val(FormSettings.txtRetries.Text) Then
                    Msg = "Unable to complete download - max retries" : fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000L)
                    Call DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & vbTab & vbTab & Msg, MsgYesNo, MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                    If MyTesting Then
                        frmWebDownLoad.WB.Visible = True
                    End If
                    Exit Function
                End If
                Resume L1  ' this might avoid the occassional "Object not created" 
            End If
            ' Any other error turns off error handling and runs the failing statement again, so if
            ' it fails a second time the error goes to the caller.
            On Error GoTo 0 : Resume
        End With
L7:  ' // E R R O R    H A N D L I N G
        Ern = Err.Number : Erd = Err.Description
        Msg = "Web CommErrX=" & Ern & " " & Erd
        ' Outside testing, the error is reported and the function returns Nothing.
        If MyTesting Then Stop : Resume
        Call DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, MsgYesNo, MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    End Function
    Public Function CommonValidateUp() As Boolean
        ' Always returns False.
        Return False
    End Function
End Module
