Imports System.IO

Module ExcelStuffM

    ''' <summary>
    ''' The single Excel instance that openSS creates and openSSBook reuses for every later
    ''' workbook; closeSS quits it and clears it.
    ''' </summary>
    Public objApp As Excel.Application
    Public WB2 As Excel.Workbook
    Public WB As Excel.Workbook
    Public WB3 As Excel.Workbook

    Public wsA As Excel.Worksheet
    Public WS As Excel.Worksheet
    Public wsE As Excel.Worksheet
    Public wsC As Excel.Worksheet
    Public Row As Integer
    ''' <summary>
    ''' True from a successful openSS until closeSS; openSS and openSSBook check it to decide
    ''' whether a new Excel instance must be started.
    ''' </summary>
    Public ssOpened As Boolean
    Public Const Alpha As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"
    ''' <summary>
    ''' DoColNames fills entries 1 to 260 and leaves index 0 unused, so a column number indexes its
    ''' letters directly.
    ''' </summary>
    Public ColNames() As String
    Public War As Object
    Public WBar(10) As Excel.Workbook
    Public WSar(10) As Excel.Worksheet
    Public RowStart As Short
    Sub closeSS()
        fnDebug("closeSS Entered ", 5, False, True, True, False, False, 100000, 10000000L)
        ssOpened = False
        ' Errors are ignored so every remaining close and the Quit still run when a workbook
        ' variable is Nothing or already closed; no workbook is saved.
        On Error Resume Next

        WB.Close(False)
        WB2.Close(False)
        WB3.Close(False)
        objApp.Quit()

        WB = Nothing
        WB2 = Nothing
        WB3 = Nothing
        objApp = Nothing

        fnDebug("close SS exit", 5, False, True, True, False, False, 100000, 10000000L)

    End Sub
    Sub openSS(ByRef pFn As Object,
               ByRef pWB As Excel.Workbook,
               ByRef pWS As Excel.Worksheet,
               Optional ByRef pSheet As Object = 1,
               Optional ByRef pVisible As Object = False)

        On Error GoTo L1
        ' When a session is already open this returns at once without assigning pWB or pWS, so a
        ' second workbook must go through openSSBook.
        If ssOpened Then Exit Sub
        DoColNames()
        objApp = New Excel.ApplicationClass
        objApp.Visible = pVisible

LTryOpen:
        ' The error-70 handler resumes at this label, so a locked file is retried with the same
        ' Excel instance.
        pWB = objApp.Workbooks.Open(pFn, True)
        pWS = pWB.Sheets(pSheet)

        ssOpened = True
        Exit Sub

L1:     Ern = Err.Number
        Erd = Err.Description
        Msg = "Open SS Err=" & Ern & " " & Erd
        fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000L)
        If MyTesting Then
            Stop
        Else
            ' Error 429 comes from failing to create the Excel COM object.
            If Ern = 429 Then
                Msg = "It looks like MS Excel was not installed " & vbCrLf & vbCrLf & Msg
            End If
            If Ern = 70 Then
                Msg = "File " & pFn & " is locked by another process. Retry?"
                fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000L)
                retB = MyMsgBox(Msg, MsgBoxStyle.YesNo, "VelmeLor", Nothing, Nothing, Nothing)
                If retB = MsgBoxResult.No Then CloseEnd()

                ' Each retry that fails with error 70 again returns here, so the user is asked
                ' once per attempt.
                Resume LTryOpen
            End If
            If objApp IsNot Nothing Then
                objApp.Quit()
                objApp = Nothing
            End If
            ErrorLogHandling.DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        End If

    End Sub
    Sub openSSBook(ByRef pFn As Object,
                   ByRef pWB As Excel.Workbook,
                   ByRef pWS As Excel.Worksheet,
                   Optional ByRef pSheet As Object = 1)
        On Error GoTo L0
        ' With no session yet, this delegates to openSS with a hidden window; otherwise it opens
        ' another workbook in the existing instance.
        If Not ssOpened Then openSS(pFn, pWB, pWS, pSheet, False) : Exit Sub

LTryOpen:
        pWB = objApp.Workbooks.Open(pFn, True)
        pWS = pWB.Sheets(pSheet)

        Exit Sub

L0:     Ern = Err.Number
        Erd = Err.Description
        Msg = "Open SS Book Err=" & Ern & " " & Erd
        fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000L)
        ' In testing, Resume reruns the failing statement after the debugger break.
        If MyTesting Then Stop : Resume
        ErrorLogHandling.DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

    End Sub
    Sub CloseSSBook(ByRef pWB As Excel.Workbook,
                    Optional ByRef pSave As Boolean = False,
                    Optional ByRef pNewName As Object = "")
        ' pNewName is passed as the Filename argument of Close and applies only when pSave is
        ' True.
        pWB.Close(pSave, pNewName)
        pWB = Nothing
    End Sub
    Sub DoColNames()
        ReDim ColNames(260)
        Dim jCol As Short, i As Short, j As Short
        For jCol = 1 To UBound(ColNames)
            If jCol <= 26 Then
                ColNames(jCol) = Mid(Alpha, jCol, 1)
            Else
                ' i is the 1-based position of the first letter: jCol 27 gives i 1, j 0, so "AA";
                ' jCol 260 gives i 9, j 25, so "IZ", the last name built.
                i = (jCol - 1) \ 26
                j = (jCol - 1) Mod 26
                ColNames(jCol) = Mid(Alpha, i, 1) & Mid(Alpha, j + 1, 1)
            End If
        Next
    End Sub
End Module
