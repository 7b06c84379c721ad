Imports Microsoft.VisualBasic.Compatibility

Partial Module aaaBase


  Public Function WebSQLExec(ByRef pURLSQL, ByRef pOutAffectedRows, ByRef pOutRegPage, ByRef pOutHtmlPage) As Boolean
    Dim t As String
    Dim StartPOS As Integer
    Dim EndPos As Integer
    Dim StartPOS1 As Short
    Dim EndPos1 As Short
    Dim StartPOS2 As Short
    Dim EndPos2 As Short
    Dim FixInsertSql As Short
    Dim TepStartPos As Integer

    On Error GoTo WebSQLExecErr
fnDebug("Web SQL Exec Entered " & pURLSQL)
    StartPOS = 0
    EndPos = 0
    StartPOS1 = 0
    EndPos1 = 0
    StartPOS2 = 0
    EndPos2 = 0
    FixInsertSql = 0
    TepStartPos = 0
    WebSQLExec = False

    'submit updates
    '10-11-2013 ititialize rows affected
    If IsNothing(pOutAffectedRows) Then pOutAffectedRows = -10
    'have to wait for response
    '8-26-09 improve login process
    Dim Login As Short
    ' theURL is shared module state that holds the SQL request template. Placeholders are filled
    ' into this copy, so pURLSQL keeps its raw text for the error messages below.
    theURL = pURLSQL

    With frmWebDownLoad
      ' The embedded browser is shown full height only when testing or when the operator has
      ' ticked the show-browser box. Otherwise the request runs unseen.
      If MyTesting Or frmWebDownLoad.chkShowBrowserWindow.CheckState Then
        .Show()
        .ssTabWebs.Visible = False
        .WB.Top = 0
        .WB.Height = VB6.TwipsToPixelsY(7000)
      End If
    End With

    Dim ST As Object = DateAndTime.Timer
    Dim FT As Object = DateAndTime.Timer
    frmMain.lblMsg.Text = "Updating Web database Time=" & TimeOfDay
    ' The body always reaches Exit Do or Exit Function, so each call sends exactly one request.
    Do

      Login = Login + 1
      If Login > 1 Then
        'Err in updating back end so we can't possibly continue, most important more important than settings.  
        'To ingore put break in enable them need to update settingsrs settings with values 5/2017
        Msg = "Max number of retries in Web SQL Exec reached"
        DoErrorsNoReturnStd(Msg, "WARNING", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, , False, False, True)
        If MyTesting Then
          Stop
        Else
          Exit Function
        End If
      End If
      ' retB is cleared here so that the Yes/Cancel checks below react only to a dialog shown
      ' during this call.
      retB = 0
      '6-14-12
      theURL = Replace(theURL, "%ordertable%", DBTabNameOrders)
      theURL = Replace(theURL, "%qbimportedflag%", DBNameQBImportedFlag)
      theURL = Replace(theURL, "%ordersidname%", DBNameOrderID)

      V = frmWebDownLoad.GetWeb(theURL, , frmSettings.txtTimeOutUpdate.Text)
      'ok, it's a cart that we actually can log into change 202 response to a 200
      If V = 202 Then
        If CartProfile = osCommerce Then
          WhereAT = "Web sql exec WebRCLogin "
          If DoWebLogin() Then
            V = 200
          End If
        End If
      End If
      ' A result equal to False ends the call with False, without any dialog or parsing of the
      ' response.
      If V = False Then Return False
      If Not IsNumeric(V) And Not V Then
        'ok, we tried so hard to log in may as well put this warning out on the screen, editing settings won't fix this (7-12)
        'we can trust it only if timer seemed appropriate at time of event oh we still should get it.  really should know.
        Msg = "Err in web interface" & vbCrLf & Msg
        DoErrorsNoReturnStd(Msg, "WARNING", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, , False)
      End If
      FT = DateAndTime.Timer
      frmMain.lblMsg.Text = "Updated Web database Time=" & FT
      ' V is reused to hold the elapsed seconds between the two Timer readings. That number goes
      ' to the status label and the final debug line.
      V = FT - ST
      frmMain.lblMsg.Text = "Web SQL Exce Timer = " & V
      ' RegPage is read as the script's reply. A "[TEP STOP]" marker anywhere in it marks the
      ' reply as a failure, even if "Done!" is also present.
      TepStartPos = InStr(RegPage, "[TEP STOP]")
      ' Yes (6) clears the caller's pURLSQL through ByRef, and Cancel (2) returns False. A blank
      ' reply then continues into the checks below, so the "(2)" warning is shown as well.
      If RegPage = "" Then
        Msg = "SQL UPDATE Error (Response Blank) " & vbCrLf & RegPage & vbCrLf & pURLSQL
        DoErrorsNoReturn(Msg, "WARNING" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & TheRefNo & vbTab & Msg, "Hit yes to continue, No to TERMINATE, cancel to end import", 3, 7, , , True, 1, True)
        If retB = MsgBoxResult.Yes Then pURLSQL = ""
        If retB = MsgBoxResult.Cancel Then Exit Function
        WebSQLExec = True
      End If
      ' Success needs the "Done!" text and no stop marker. Only then is the row count looked for.
      If InStr(1, RegPage, "Done!") > 0 And TepStartPos = 0 Then
        'look for rows affected
        StartPOS = InStr(RegPage, "Rows Affected=")
        If StartPOS > 0 Then
          StartPOS = StartPOS + Len("Rows Affected=")
          EndPos = InStr(StartPOS, RegPage, " ")
          ' With no space after the count, the rest of the reply is taken instead.
          If EndPos = 0 Then EndPos = Len(RegPage) + 1
          t = Mid(RegPage, StartPOS, EndPos - StartPOS)
          ' Val reads only the leading number. For example, "Rows Affected=0 done" gives 0, which
          ' raises the warning below when chkRowsAffected is ticked.
          pOutAffectedRows = Val(t)
          If pOutAffectedRows < 1 And frmMain.chkRowsAffected.Checked Then
            Msg = "Order not updated on database" & vbCrLf & "Rows Affected not = 1 on input rec#=" & InCntWorkingOn & " from Web script" & vbCrLf & New String("*", 20) & RegPage & vbCrLf & New String("*", 20)
            DoErrorsNoReturn(Msg, "WARNING" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & TheRefNo & vbTab & Msg, "Hit yes to continue, No to TERMINATE, cancel to end import", 3, 7, , , True, 1, True)
            ' Cancel returns False. Any other answer lets the update count as handled even though
            ' no row changed.
            If retB = MsgBoxResult.Cancel Then Exit Function ' answered No
            WebSQLExec = True
          Else
            WebSQLExec = True
          End If
        Else
          ' A "Done!" reply without a count is still success. pOutAffectedRows keeps the -10 it
          ' was given when the caller passed Nothing.
          WebSQLExec = True
        End If
      Else
        If TepStartPos > 0 Then
          fnDebug("Web SQL Exec SQL UPDATE Error Tep Stop" & vbCrLf & RegPage)
          ' The message shows the reply only from the marker onward, so the script's own stop text
          ' comes first.
          Msg = "SQL UPDATE Error Tep Stop" & vbCrLf & Mid(RegPage, TepStartPos) & vbCrLf & pURLSQL
          DoErrorsNoReturn(Msg, "WARNING" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & TheRefNo & vbTab & Msg, "Hit yes to continue, No to TERMINATE, cancel to end import", 3, 7, , , True, 1, True)
          If retB = MsgBoxResult.Yes Then pURLSQL = ""
          If retB = MsgBoxResult.Cancel Then Exit Function
          WebSQLExec = True
        Else
          fnDebug("Web SQL Exec (2)" & vbCrLf & RegPage)
          Msg = "SQL UPDATE Error (2) " & vbCrLf & RegPage & vbCrLf & pURLSQL
          DoErrorsNoReturn(Msg, "WARNING" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & TheRefNo & vbTab & Msg, "Hit yes to continue, No to TERMINATE, cancel to end import", 3, 7, , , True, 1, True)
          If retB = MsgBoxResult.Yes Then pURLSQL = ""
          If retB = MsgBoxResult.Cancel Then Exit Function
          WebSQLExec = True
        End If
      End If
      fnDebug("Web SQL Exec Exit " & WebSQLExec & ", Timer=" & V)
      Exit Do
    Loop

    Exit Function
' Error 384 resumes at the next statement. Yes re-runs the failing statement, Cancel returns
' False, and any other answer returns True.
WebSQLExecErr:
    Ern = Err.Number
    Erd = Err.Description
    Msg = "WEB SQL Exec Err=" & Ern & " " & Erd

    If MyTesting Then
      Stop
      If Ern = 384 Then Resume Next
      Resume
    End If
    Msg = "Failed to update SQL" & vbCrLf & Msg
    If Ern = 384 Then Resume Next
    DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & TheRefNo & vbTab & Msg, "Hit yes to continue, No to TERMINATE, cancel to end import", 3, 7, , , True, 1, True)
    If retB = MsgBoxResult.Yes Then
      Resume
    End If
    If retB = MsgBoxResult.Cancel Then Exit Function
    WebSQLExec = True
  End Function

  ''' <summary>
  ''' The login uses the cart ID and password boxes of the store at ThisStoreNdx. The password box
  ''' holds an encoded value that DecodePSWD turns back into the password.
  ''' </summary>
  Public Function DoWebLogin() As Boolean
    On Error GoTo DoWebLoginErr
    Dim Logref As String
    Dim pwref As String
    Dim StartPOS, StartPOS1, StartPOS2 As Short
    Dim EndPos, EndPos1 As Short
    Dim EndPos2 As Short
    Dim Login, X As Short

    frmMain.lblMsg.Text = "Login Required"
    frmWebDownLoad.lblMsg.Text = frmMain.lblMsg.Text
    Logref = frmMain.txtCartID.Item(ThisStoreNdx).Text
    pwref = DecodePSWD(frmMain.txtPW.Item(ThisStoreNdx).Text)

    ' The warning appears only when both values are blank. If just one is empty, the code goes on
    ' without it.
    If Logref = "" And pwref = "" Then
      Msg = "Could not login to site to update records since there the user or password is blank"
      DoErrorsNoReturnStd(Msg)
      If retB = 2 Then
        frmMain.lblMsg.Text = "Operation stopped (38471)"
        Exit Function
      End If
    End If
    Exit Function
DoWebLoginErr:
    Ern = Err.Number
    Erd = Err.Description
    Msg = "Do Web Login Err=" & Ern & " " & Erd
    If MyTesting Then
      Stop
      Resume
    End If
    Msg = "Failed to update SQL" & vbCrLf & Msg
    ' Error 384 skips the failing statement. Yes in the dialog retries it.
    If Ern = 384 Then Resume Next
    DoErrorsNoReturn(Msg, "WARNING" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & TheRefNo & vbTab & Msg, "Hit yes to continue, No to TERMINATE, cancel to end import", 3, 7, , , True, 1, True)
    If retB = MsgBoxResult.Yes Then Resume
    If retB = MsgBoxResult.Cancel Then
    End If
  End Function


  ''' <summary>
  ''' Code 39 text needs an asterisk start and stop character, so "123" becomes "*123*" and the
  ''' result is True. Blank input, or any other code name, leaves pOutS empty and returns False.
  ''' </summary>
  Public Function MakeBarCode(ByRef pS As Object, ByRef pCode As Object, ByRef pOutS As Object) As Boolean
    On Error GoTo MakeBarCodeErr
    pOutS = ""
    If pCode = "" Or pS = "" Then Exit Function
    If pCode = "Code39" Then
      pOutS = "*" & pS & "*"
      MakeBarCode = True
      Exit Function
    End If

    Exit Function
MakeBarCodeErr:
    Ern = Err.Number
    Erd = Err.Description
    Msg = "Make Bar Code Err=" & Ern & " " & Erd & " " & WhereAT
    If MyTesting Then
      Stop
      Exit Function
      Resume
    End If
    ' The tab-separated log entry leaves the record, name and reference fields empty, because no
    ' order is tied to barcode formatting.
    DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate")
    Exit Function

  End Function

End Module
