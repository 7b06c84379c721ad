' Collects numbered form controls into typed lists, copies the items of a list's first combo or
' checked list box to its siblings, downloads files from a URL, and formats the local offset from
' UTC. MakeCtlArray finds controls named with a separator, a base name and an index, such as
' "_txt_0" to "_txt_3", and the SameAs0 routines then copy item lists from element 0 to the
' others. DownloadNewModNewWay builds a URL and a target path and hands them to GetWebFile, which
' downloads either synchronously or asynchronously. On the asynchronous path, status display and
' disposal of the client are left to the two event handlers. Status text for each download step is
' written to frmMain.lblMsg.
Imports System.Drawing.Bitmap
Imports System.Drawing.Image
Imports System.IO

Imports Scripting
Imports System.Threading.Timer
Imports System.Net

Partial Module CommonM
    ' ReSharper disable once InconsistentNaming
    ' ReSharper disable once InconsistentNaming
 
    Public Sub MakeCtlArray(ByRef pCtl As Control, ByRef pListOf As Object, pNo As Integer, pMainControl As Control, Optional pCreateAlways As Boolean = False, Optional pMakeSameAs0 As Boolean = False,
                            Optional pMakeSameDoText As Boolean = True)
        'make array objects 

        'order
        'comboboxes are first in selectedindex1 --so they do not take from text box
        'textboxes
        'checkboxes
        'labels
        '(forms)(panels)(checkedlistboxes)

        Dim i As Integer = 0
        Dim pName As String = ""
        Dim pSuffix As String = ""
        Dim lCTLS() As Control
        Dim variantCTLs As Object = Nothing

        On Error GoTo Err_

        ' The suffix is the part after the first underscore, so a name such as "_txt_0" splits
        ' into "", "txt" and "0" and gives "txt". A name with no underscore makes sAR(1) fail and
        ' goes to Err_.
        sAR = Strings.Split(pCtl.Name, "_")
        pSuffix = sAR(1)
      
        ' The caller's variable is replaced by a new list whose element type matches pCtl, so
        ' anything already in it is dropped. Any other control type shows a message and leaves
        ' before a list is assigned.
        If TypeOf pCtl Is ComboBox Then
            pListOf = New List(Of ComboBox)
        ElseIf TypeOf pCtl Is TextBox Then
            pListOf = New List(Of TextBox)
        ElseIf TypeOf pCtl Is CheckBox Then
            pListOf = New List(Of CheckBox)
        ElseIf TypeOf pCtl Is RadioButton Then
            pListOf = New List(Of RadioButton)
        ElseIf TypeOf pCtl Is Label Then
            pListOf = New List(Of Label)
        ElseIf TypeOf pCtl Is CheckedListBox Then
            pListOf = New List(Of CheckedListBox)
        ElseIf (TypeOf pCtl Is Button) Then
            pListOf = New List(Of Button)
        ElseIf (TypeOf pCtl Is GroupBox) Then
            pListOf = New List(Of GroupBox)
        ElseIf (TypeOf pCtl Is ListBox) Then
            pListOf = New List(Of ListBox)
        ElseIf (TypeOf pCtl Is DateTimePicker) Then
            pListOf = New List(Of DateTimePicker)
        ElseIf (TypeOf pCtl Is Panel) Then
            pListOf = New List(Of Panel)
        Else
            MsgBox("Unknown control type for " & pCtl.Name)
            i = i
            Exit Sub

        End If

        ' Indexes 0 to pNo inclusive are searched through all nested containers. With
        ' pCreateAlways, a missing index adds Nothing, so each position keeps matching the number
        ' in the name. Without it, later controls shift down: a missing _txt_1 puts _txt_2 at
        ' position 1.
        For i = 0 To pNo
            pName = "_" & pSuffix & "_" & i
            lCTLS = pMainControl.Controls.Find(pName, True)
            If (lCTLS IsNot Nothing) AndAlso (lCTLS.Length > 0) Then
                CTL = lCTLS(0)
                pListOf.Add(CTL)
            ElseIf pCreateAlways Then
                pListOf.Add(Nothing)
            End If

        Next
        ' Runs only after the list is filled, so the copy from element 0 reaches every control
        ' that was found.
        If pMakeSameAs0 Then MakeCtlSameAs0(pListOf, pMakeSameDoText)

        Exit Sub
' Under MyTesting the debugger stops and Resume retries the failing line. Otherwise the error is
' logged and Resume Next carries on with the following statement.
Err_:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Make Ctl Arry (2) Err=" & Ern & " " & Erd
        If (MyTesting) Then

            Stop
            Resume
        End If

        Call fnDebug(Msg, 5)
        Resume Next

    End Sub

    ''' <summary>
    ''' Does the same lookup as MakeCtlArray with a control, but without the Panel type, Nothing
    ''' placeholders or copying from element 0. Missing indexes are simply skipped.
    ''' </summary>
    Public Sub MakeCtlArrayOld(ByRef pCtl As Control, ByRef pListOf As Object, pNo As Integer, pMainControl As Control)
        'make array objects 

        'order
        'comboboxes are first in selectedindex1 --so they do not take from text box
        'textboxes
        'checkboxes
        'labels
        '(forms)(panels)(checkedlistboxes)

        Dim i As Integer = 0
        Dim pName As String = ""
        Dim pSuffix As String = ""
        Dim lCTLS() As Control
        Dim variantCTLs As Object = Nothing

        On Error GoTo Err_

        sAR = Strings.Split(pCtl.Name, "_")
        pSuffix = sAR(1)
        'comboboxes are first in selectedindex1 --so they do not take from text box,, to to his call MakeCBOSameAs0 
        If TypeOf pCtl Is ComboBox Then
            pListOf = New List(Of ComboBox)
        ElseIf TypeOf pCtl Is TextBox Then
            pListOf = New List(Of TextBox)
        ElseIf TypeOf pCtl Is CheckBox Then
            pListOf = New List(Of CheckBox)
        ElseIf TypeOf pCtl Is RadioButton Then
            pListOf = New List(Of RadioButton)
        ElseIf TypeOf pCtl Is Label Then
            pListOf = New List(Of Label)
        ElseIf TypeOf pCtl Is CheckedListBox Then
            pListOf = New List(Of CheckedListBox)
        ElseIf (TypeOf pCtl Is Button) Then
            pListOf = New List(Of Button)
        ElseIf (TypeOf pCtl Is GroupBox) Then
            pListOf = New List(Of GroupBox)
        ElseIf (TypeOf pCtl Is ListBox) Then
            pListOf = New List(Of ListBox)
        ElseIf (TypeOf pCtl Is DateTimePicker) Then
            pListOf = New List(Of DateTimePicker)
        Else
            MsgBox("Unknown control type for " & pCtl.Name)
            i = i
            Exit Sub

        End If

        For i = 0 To pNo
            pName = "_" & pSuffix & "_" & i
            lCTLS = pMainControl.Controls.Find(pName, True)
            If (lCTLS IsNot Nothing) AndAlso (lCTLS.Length > 0) Then
                CTL = lCTLS(0)
                pListOf.Add(CTL)
            End If

        Next
        Exit Sub
Err_:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Make Ctl Arry (2) Err=" & Ern & " " & Erd
        If (MyTesting) Then

            Stop
            Resume
        End If

        Call fnDebug(Msg)
        Resume Next

    End Sub
    ''' <summary>
    ''' Unlike the overloads that take a control, this one does not create the list: it appends to
    ''' the list the caller passes, which must already exist. The base name and separator are given
    ''' directly, so pName "chk" with pSep "_" looks for "_chk_0", "_chk_1" and so on.
    ''' </summary>
    Public Sub MakeCtlArray(pName As String, ByRef pListOf As Object, pNo As Integer, pControl As Control, Optional ByVal pSep As String = "_", Optional pIsArray As Boolean = True)
        'at befinning of form code
        'MakeCtlArray("chk",chkAZAR,1,pControl:=me) 'can have multiple indeper controls (top,left,rioght) 

        'order
        'comboboxes are first in selectedindex1 --so they do not take from text box
        'textboxes
        'checkboxes
        'labels
        '(forms)(panels)(checkedlistboxes)

        Dim i As Integer = 0
        Dim lName As String = ""
        Dim lNo As String = ""
        Dim lWithT As String = ""
        Dim lCTLS() As Control
        Dim variantCTLs As Object = Nothing

        On Error GoTo Err_

        lName = pName
        ' In non-array mode the outer loop runs once. The wildcard match below collects every
        ' direct child whose lower-cased name matches, in Controls order, so "_chk_*" picks up
        ' "_chk_top" and "_chk_left".
        If Not pIsArray Then pNo = 0
        For i = 0 To pNo
            lNo = CStr(i)
            If pIsArray Then
                lWithT = pSep & lName & pSep & lNo
                lCTLS = pControl.Controls.Find(lWithT, True)
                If (lCTLS IsNot Nothing) AndAlso (lCTLS.Length > 0) Then
                    CTL = lCTLS(0)
                    pListOf.Add(CTL)
                End If

            Else
                lNo = ""
                lWithT = pSep & lName.ToLower & pSep & "*"
                For Each CTL In pControl.Controls
                    If CTL.Name.ToLower Like lWithT Then
                        pListOf.add(CTL)
                        lNo = CTL.Name

                    End If
                Next
                i = i

            End If
        Next
        Exit Sub
Err_:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Make Ctl Arry Err=" & Ern & " " & Erd
        If (MyTesting) Then

            Stop
            Resume
        End If

        Call fnDebug(Msg, 5)
        Resume Next

    End Sub

    Public Function DownloadNewModNewWay(pMod As String, Optional ByVal pDoMsg As Boolean = True, Optional ByVal pRename As Boolean = True,
                                         Optional ByVal pSubFolder As String = "downloads", Optional pMsg As String = "",
                                         Optional pSavePath As String = "", Optional pURL As String = "", Optional ByRef pOutReason As String = "") As Boolean
        Dim i As Integer = 0
        Dim lProdPath As String = OSCommon.LorveTorProdExePath


        ' pSubFolder goes through SlashAdd with "/" before it is joined to the base URL. pMod is
        ' appended to the URL, and to pSavePath, with nothing in between.
        pSubFolder = SlashAdd(pSubFolder, "/")
        If pURL = "" Then
            pURL = "https://www.downloads.example/" & pSubFolder
        End If
        If pSavePath <> "" Then lProdPath = pSavePath
        Dim lUser As String = ""
        Dim lPW As String = ""

        ' No credentials are given. The download is synchronous and may go through the temp
        ' folder, and it leaves error reporting to the returned pOutReason.
        Dim lRes As Boolean = GetWebFile(pURL & pMod, lProdPath & pMod, lUser, lPW, False, True, False, pOutReason)
        i = i
        Return lRes
    End Function
    Public Function GetWebFile(pURL As String, pFFn As String, Optional pUser As String = "", Optional pPW As String = "", Optional pAsync As Boolean = False, Optional pUseTemp As Boolean = True, Optional pReportErr As Boolean = False, Optional ByRef pOutReason As String = "") As Boolean
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim lCurr As String = ""
        Dim lBak As String = ""
        Dim lFnd As String = ""
        Dim lExt As String = ""
        Dim lFld As String = ""
        Dim lTempFFn As String = ""
        Dim lFn As String = ""
        On Error GoTo err_
        pOutReason = ""
        retB = 0
        frmMain.lblMsg.Text = "Downloading " & pURL
        frmMain.lblMsg.Refresh()
        ' The last backslash part is the file name. The rest, rejoined after blanking that part,
        ' is the folder with a trailing backslash: "C:\Program Files\App\mod.dll" gives lFn
        ' "mod.dll" and lFld "C:\Program Files\App\".
        Dim lAr() As String = Strings.Split(pFFn, "\")
        If lAr.Length < 0 Then
            pOutReason = "Invalid path "
            GoTo lExit
        End If
        lFn = lAr(lAr.Length - 1)
        lAr(lAr.Length - 1) = ""
        lFld = Strings.Join(lAr, "\")
        lTempFFn = lFld
        ' A folder under Program Files is matched case-insensitively. In that case the file is
        ' downloaded into the Temp folder and moved into place at the end. When lTempFFn equals
        ' lFld, the download goes straight to the target folder.
        If pUseTemp AndAlso lFld.ToLower.Contains("program files") Then
            lTempFFn = SlashAdd(Environ("Temp"), "\") 'we move this at the end
        End If

        Dim lUri As Uri = Nothing
        Dim retVal = Uri.TryCreate(pURL, UriKind.Absolute, lUri)
        If retVal = False Then
            pOutReason = "Bad URL "
            GoTo lExit
        End If
        Dim client As New WebClient()
        client.Credentials = New NetworkCredential(pUser, pPW)

        ' Only when writing straight to the target is an existing file first copied to name.BAK,
        ' replacing any older .BAK, and then deleted. A failed download therefore leaves no old
        ' file for the final existence check to find.
        If lFld = lTempFFn Then
            If My.Computer.FileSystem.FileExists(pFFn) Then
                sAR = Strings.Split(pFFn, ".")
                If sAR.Length > 0 Then
                    lExt = sAR(sAR.Length - 1)
                    lExt = Strings.Join(sAR, ".")

                End If
                lBak = pFFn & ".BAK"
                If My.Computer.FileSystem.FileExists(lBak) Then Kill(lBak)
                My.Computer.FileSystem.CopyFile(pFFn, lBak)
                Kill(pFFn)
            End If

        Else

        End If

        ' The asynchronous branch downloads straight to pFFn and returns True as soon as the
        ' download starts. The client is kept alive, and client_DownloadFileCompleted disposes it.
        If pAsync Then
            AddHandler client.DownloadProgressChanged, AddressOf client_DownloadProgressChanged
            AddHandler client.DownloadFileCompleted, AddressOf client_DownloadFileCompleted
            client.DownloadFileAsync(New Uri(pURL), pFFn)
            GetWebFile = True
            GoTo lExit
        Else
            ' In temp mode, a leftover copy in Temp is deleted first, so the existence check after
            ' DownloadFile reflects this download.
            lCurr = lTempFFn & lFn
            If lTempFFn <> lFld Then 'using temp folder (program files==adminmode?)

                If pUseTemp AndAlso My.Computer.FileSystem.FileExists(lCurr) Then Kill(lCurr)
            End If
            client.DownloadFile(New Uri(pURL), lCurr)
            If My.Computer.FileSystem.FileExists(lCurr) Then
                j = j
            Else
                frmMain.lblMsg.Text = "Downloading " & pURL & " to " & lCurr & " failed "
                frmMain.lblMsg.Refresh()
                pOutReason = aaaBase.FormMain.lblMsg.Text
                If pReportErr Then Call DoErrorsNoReturnCancelStop(frmMain.lblMsg.Text, "ERROR" & t & frmMain.lblMsg.Text, MsgYesNoCancelStop, MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True)

                GoTo lExit
            End If
        End If
        ' Overwrite is True, so the moved download replaces any existing target. The FileExists
        ' check on pFFn below then decides the result.
        If pUseTemp AndAlso lFld <> lTempFFn AndAlso lFn <> "" Then My.Computer.FileSystem.MoveFile(lTempFFn & lFn, pFFn, True)
        'anything in there gets replaced with download or file not found results

        If My.Computer.FileSystem.FileExists(pFFn) Then
            frmMain.lblMsg.Text = "Downloading " & pURL & " to " & pFFn & " complete"
            frmMain.lblMsg.Refresh()
            GetWebFile = True
        Else
            frmMain.lblMsg.Text = "Downloading " & pURL & " to " & pFFn & " failed "
            frmMain.lblMsg.Refresh()
            pOutReason = aaaBase.FormMain.lblMsg.Text
            If pReportErr Then Call DoErrorsNoReturnCancelStop(frmMain.lblMsg.Text, "ERROR" & t & frmMain.lblMsg.Text, MsgYesNoCancelStop, MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True)

        End If

' All exits meet here. The client is disposed unless an asynchronous download was started, and the
' result, which stays False unless set above, is logged together with the reason.
lExit:
        If client IsNot Nothing AndAlso Not (pAsync AndAlso GetWebFile) Then client.Dispose()
        Call fnDebug("Get Web File Exit " & GetWebFile & " " & pOutReason)


        Return GetWebFile
' An error fills pOutReason with its code and text and is shown only when pReportErr is set. It
' returns through lExit, so the function gives False unless success was already recorded.
err_:
        Ern = Err.Number
        Erd = Err.Description
        pOutReason = "Get Web File Err=" & Ern & " " & Erd
        If MyTesting Then

            Stop
            Return False
            Resume
        End If
        If pReportErr Then DoErrorsNoReturn(pOutReason, "ERROR" & t & t & t & pOutReason, MsgYesNo)
        Resume lExit
    End Function
    ''' <summary>
    ''' ProgressPercentage is divided by 100 because the percent format multiplies by 100: 45
    ''' becomes 0.45 and shows as "45.00%".
    ''' </summary>
    Private Sub client_DownloadProgressChanged(eventSender As Object, e As System.Net.DownloadProgressChangedEventArgs)
        L = L

        D = CDbl(e.BytesReceived) / CDbl(e.TotalBytesToReceive)
        frmMain.lblMsg.Text = "Downloading Progress " & Format(CDbl(e.ProgressPercentage / 100), "00.00%")
        frmMain.lblMsg.Refresh()
    End Sub
    ''' <summary>
    ''' e is late-bound, so its Error property is read at run time. A non-Nothing Error puts its
    ''' message in lblMsg; otherwise a box reports completion with the client's base address. The
    ''' sending WebClient is disposed on the way out through lExit.
    ''' </summary>
    Private Sub client_DownloadFileCompleted(eventSender As Object, e As Object)
        L = L
        On Error GoTo Err_

        If e IsNot Nothing Then
            L = L

            If e.error IsNot Nothing Then
                frmMain.lblMsg.Text = e.Error.Message
                L = L
            Else
                MsgBox("Downloaded Complete " & eventSender.baseaddress)
            End If
            L = L
        End If

lExit:
        If TypeOf eventSender Is WebClient Then CType(eventSender, WebClient).Dispose()
        Exit Sub
Err_:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "client_DownloadFileCompleted Err=" & Ern & " " & Erd
        If (MyTesting) Then

            Stop
            Resume
        End If

        Call DoErrorsNoReturn(Msg, "ERROR" & t & t & t & Msg)
        Resume lExit

    End Sub
     
    ''' <summary>
    ''' The offset is local time minus UTC in whole minutes, split into signed hours and absolute
    ''' minutes. For UTC+5:30, 330 gives "05:30". For UTC-5:30, -330 \ 60 truncates to -5, and the
    ''' remaining 30 gives "-05:30".
    ''' </summary>
    Public Function GetUTCDiff() As String
        Dim res As String
        Dim UTCHr As Integer = 0
        Dim strUTCNow As String = ""
        Dim strNow As String = ""

        'note 12/29/7:46AM IS LATER THAN 12/28/11:24PM
        'And 12/29/7:46AM is greater than 12/28/11:24PM but NOT >=
        'use >=<=

        Dim NowDate As Date
        Dim lMinutes As Long = 0
        Dim lMinutes2 As Long = 0
        Dim lMinutes60 As Long = 0
        Dim lNDec As Double = 0
        NowDate = Now()
        strUTCNow = System.DateTime.UtcNow

        lMinutes = DateDiff(DateInterval.Minute, System.DateTime.UtcNow, NowDate)
        UTCHr = CInt(lMinutes \ 60)
        lMinutes2 = Math.Abs((lMinutes) - (UTCHr * 60))
        res = Format$(UTCHr, "00") & ":" & Format$(lMinutes2, "00")
        Return res
    End Function
    ''' <summary>
    ''' Every list box except the one GetCTLIndex reports as 0 is cleared and refilled with the text
    ''' of element 0's items. Element 0 is the source and must be filled first, and each copied item
    ''' becomes its ToString text.
    ''' </summary>
    Public Sub MakeLstOptsSameAs0(plstOptsName As List(Of CheckedListBox), Optional ByRef pOutReason As String = "")
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim lCtl As Integer = 0
        Dim lLast As Integer = 0
        Dim ll As CheckedListBox
        Dim lItem As String

        For Each ll In plstOptsName
            lCtl = GetCTLIndex(ll)
            If lCtl <> 0 Then
                ll.Items.Clear()
                lLast = plstOptsName(0).Items.count - 1

                For j = 0 To lLast
                    lItem = plstOptsName(0).Items(j).ToString


                    ll.Items.Add(plstOptsName(0).Items(j).ToString)
                Next
            End If
        Next
        Exit Sub
Err_:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Make Lst Opts Same As 0 List Of Err=" & Ern & " " & Erd
        If (MyTesting) Then

            Stop
            Resume
        End If
        pOutReason = Msg

        Call fnDebug(Msg, 5)
        Resume Next

    End Sub
    ''' <summary>
    ''' Copies element 0's items to the others in the same way as MakeLstOptsSameAs0, and with
    ''' pDoLeft lines each box up with element 0's Left. With pTextIsFirst, the first item of every
    ''' non-empty box is selected, element 0 included, which also sets that box's text.
    ''' </summary>
    Public Sub makeCBOSameAs0(pCBOListOf As List(Of ComboBox), Optional pTextIsFirst As Boolean = True, Optional pDoLeft As Boolean = True, Optional ByRef pOutReason As String = "")
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim lCtl As Integer = 0
        Dim lLast As Integer = 0

        On Error GoTo Err_

        For Each CBO In pCBOListOf
            lCtl = GetCTLIndex(CBO)
            If lCtl <> 0 Then
                CBO.Items.Clear()
                lLast = pCBOListOf(0).Items.Count - 1

                For j = 0 To lLast
                    CBO.Items.Add(pCBOListOf(0).Items(j).ToString)
                Next
                If pDoLeft Then CBO.Left = pCBOListOf(0).Left
            End If
            If pTextIsFirst AndAlso CBO.Items.Count > 0 Then CBO.SelectedIndex = 0
        Next

        Exit Sub
' The error is logged and returned in pOutReason, and Resume Next continues with the next
' statement, so one failing box does not stop the rest.
Err_:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Make CBO Same As 0 List Of Err=" & Ern & " " & Erd
        If (MyTesting) Then

            Stop
            Resume
        End If
        pOutReason = Msg

        Call fnDebug(Msg, 5)
        Resume Next


    End Sub

End Module
