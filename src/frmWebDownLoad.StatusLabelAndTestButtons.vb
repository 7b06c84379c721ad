Partial Class frmWebDownLoad
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the file named in the status label when the label is double-clicked. The text is
    ''' upper-cased and searched for "FILE=". The name runs from just after that tag to the next
    ''' comma, or else to the next space, or else to the end of the text. For "Done file=c:\x\a.txt,
    ''' 3 rows" the tag starts at 6, so the name starts at 11; the comma is at 21, so Mid takes 10
    ''' characters, "C:\X\A.TXT". The "FILE TO IMPORT " and "FILE TO IMPORT=" forms are tried only
    ''' when no "FILE=" is found. A missing "FILE=" target replaces the label text with the name
    ''' plus " not found".
    ''' </summary>
    Private Sub lblMsg_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMsg.DoubleClick

        ' InStr positions are 1-based and 0 means not found. ndx stays 0 only when no "FILE=" tag
        ' is present, and that is what lets the "FILE TO IMPORT" search run.
        Dim ndx As Int16 = 0, ndx2 As Int16 = 0, ndx3 As Int16 = 0
        Dim MsgText As String = "", FName As String = ""
        Dim LorveTorOpenExePath As String = LorveTorProdExePath & "LorveTorExcelTextOpen.exe"

        If Not My.Computer.FileSystem.FileExists(LorveTorOpenExePath) Then LorveTorOpenExePath = ""

100:    On Error Resume Next

400:    MsgText = UCase(lblMsg.Text)
402:    If MsgText = "" Then Exit Sub
110:    ndx = InStr(MsgText, "FILE=")
112:    If ndx > 0 Then
114:        ndx = ndx + Len("FILE=")
116:        ndx2 = InStr(ndx, MsgText, ",")
120:        ndx = ndx
130:        ndx3 = InStr(ndx, MsgText, ".")
140:        ndx = ndx
142:        If ndx2 > 0 Then
            Else
150:            ndx2 = InStr(ndx, MsgText, " ")
            End If
180:        If ndx2 = 0 Then
190:            ndx2 = Len(MsgText) + 1
            End If

198:        FName = Trim(Mid(MsgText, ndx, ndx2 - ndx))
210:        ndx = ndx

220:        If My.Computer.FileSystem.FileExists(FName) Then
230:            If LorveTorOpenExePath <> "" Then
240:                retB = Shell(LorveTorOpenExePath & " " & FName, AppWinStyle.MinimizedFocus)
                Else
250:                retB = ShellExecute(CInt(0), Nothing, FName, Nothing, LorveTorPath, 1)
                End If
            Else
260:            lblMsg.Text = FName & " not found"
            End If

        End If
300:    If ndx = 0 Then
310:        ndx = InStr(MsgText, "FILE TO IMPORT ")
330:        If ndx > 0 Then ndx3 = Len("FILE TO IMPORT ")
340:        If ndx = 0 Then
350:            ndx = InStr(MsgText, "FILE TO IMPORT=")
360:            If ndx > 0 Then ndx3 = Len("FILE TO IMPORT=")
            End If
380:        If ndx > 0 Then
390:            ndx = ndx + ndx3
392:            ndx2 = InStr(ndx, MsgText, ",")
                If ndx2 = 0 Then ndx2 = Len(MsgText) + 1
410:            FName = Mid(MsgText, ndx, ndx2 - ndx)
420:            If My.Computer.FileSystem.FileExists(FName) Then
430:                If LorveTorOpenExePath <> "" Then
440:                    retB = Shell(LorveTorOpenExePath & " " & FName, AppWinStyle.MinimizedFocus)
                    Else
450:                    retB = ShellExecute(CInt(0), Nothing, FName, Nothing, LorveTorPath, 1)
                    End If
                End If
            End If
        End If

9999:
    End Sub


    Private Sub cmdTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTest.Click
        Dim ndx As Integer = 0, LogId As String = "", MsgText2 As String = "", MsgText As String = ""
        Dim MsgLine As String = ""
        Dim EmDt As DateTime
        Dim MyVis As Boolean = Me.Visible

100:    On Error GoTo ErrorHandler

        Me.Visible = True
        Me.Visible = MyVis
        ' Stop breaks into the debugger when one is attached; Exit Sub then ends the click.
        If System.Diagnostics.Debugger.IsAttached Then Stop
        Exit Sub

        ThisStoreNdx = 0
        If Not ChannelAdvisorReadInvAttrCache(-4, MsgLine) Then
180:        ndx = ndx
            Exit Sub

            If Not ChannelAdvisorWriteInvAttrCache(-4, MsgLine) Then
390:            ndx = ndx
                Exit Sub

4000:           EmDt = CDate("2011/12/31 13:01:03")
380:            ndx = ndx
4002:           EmDt = CDate("2011/02/04 13:01:03")
382:            ndx = ndx

                Exit Sub
500:            MsgText = dtpFrom(0).Value
502:            MsgText2 = dtpFrom(0).Value
            dtpFrom(0).Value = Now
            dtpFrom(0).Value = TimeOfDay
            dtpFrom(0).Value = Today
            dtpFrom(0).Value = Now

            dtpFrom(0).Text = Now
            dtpFrom(0).Value = Now
            dtpFrom(0).Value = TimeOfDay
            dtpFrom(0).Value = Today
            dtpFromLast(0).Value = Now
            dtpFromLast(0).Value = TimeOfDay
            dtpFromLast(0).Value = Today
            dtpFromLast(0).Value = Now
            dtpFromLast(0).Text = Now
            dtpFromLast(0).Value = TimeOfDay
            dtpFromLast(0).Text = Today
            dtpFromLast(0).Value = Now
            dtpFromLast(0).Value = TimeOfDay
            dtpFromLast(0).Value = Today
            dtpFromLastTime(0).Value = Now
            dtpFromLastTime(0).Value = TimeOfDay
            dtpFromLastTime(0).Value = Today
            dtpFromLastTime(0).Value = Now
            dtpFromLastTime(0).Value = TimeOfDay
            dtpFromLastTime(0).Value = Now
            dtpFromLastTime(0).Text = Now
            dtpFromLastTime(0).Value = TimeOfDay
            dtpFromLastTime(0).Text = Today
384:        ndx = ndx
            End If
        End If

9999:
        Exit Sub
ErrorHandler:

        ' The error number and description are put into Msg. When MyTesting is set, the handler
        ' stops in the debugger, and Resume then runs the failing statement again.
        Ern = Err.Number
        Erd = Err.Description
        Msg = "cmd Test Web Download Err=" & Ern & " " & Erd
        If MyTesting Then
9010:       Stop
            Resume
        End If
    End Sub

    ''' <summary>
    ''' When clicked, it only pauses in the debugger.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim ndx As Integer = 0, MsgText As String = ""

229:    Stop

    End Sub

    Private Sub cmdShowCartDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShowCartDefaults.Click
        Dim retStr As String = "", MsgLine As String = ""

        ' MsgLine is handed to CartDefaultsShow and is written to the status label only when the
        ' call returns False.
        If Not CartDefaultsShow(MsgLine) Then lblMsg.Text = MsgLine

    End Sub

End Class
