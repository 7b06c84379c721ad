Imports System.Data.SqlClient
Imports System.IO
Imports System.Management
Partial Friend Class frmWebDownLoad
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the download address and types the web login for the store selected by ThisStoreNdx,
    ''' reading and writing that store's entries in frmMain's per-store controls. BuildURL trims and
    ''' joins the base URL and cart path, or builds an ExecSQL query for FILE: paths, then shows the
    ''' result in lblURL. DoWebLogin sends tab keys and typed text to the window that has keyboard
    ''' focus, using the two per-store tab counts. Both report errors through the shared dialogs,
    ''' using the Ern, Erd and Msg globals.
    ''' </summary>

    Private Function DoWebLogin() As Boolean
        DoWebLogin = False
        Dim Usr2Pwd As String
        Dim Usr1Tabs As Short = 0
        Dim Usr1ToUsr2Tabs As Short = 0
        Dim Usr2ToPwdTabs As Short = 0
        Dim Usr2User As Short = 0
        Dim Usr2Cart As String
        On Error GoTo EarlyExit
        Usr2Pwd = DecodePSWD(frmMain.txtPW.Item(ThisStoreNdx).Text)
        Usr1Tabs = Val(txtStoreLoginTabs.Item(ThisStoreNdx).Text)
        Usr1ToUsr2Tabs = Val(txtStoreLoginTabsUser2Pwd.Item(ThisStoreNdx).Text)
        ' Val gives 0 for blank or non-numeric text, so either count missing ends the login with
        ' False and no keys sent.
        If Usr1Tabs = 0 Or Usr1ToUsr2Tabs = 0 Then Exit Function
        ' The second count is a total, so the difference is the extra tabs, e.g. 3 and 5 give 3
        ' tabs, the user name, then 2 more tabs.
        Usr2ToPwdTabs = Usr1ToUsr2Tabs - Usr1Tabs
        If Usr2ToPwdTabs <= 0 Then Exit Function
        '
        ' First, Tab to User Name.
        '
        If Usr1Tabs > 0 Then System.Windows.Forms.SendKeys.SendWait("{TAB " & Usr1Tabs & "}")
        ' The store's cart ID is typed as the user name.
        MySendKeys(frmMain.txtCartID.Item(ThisStoreNdx).Text, True)
        ' Next Tab to User Password.
        If Usr2ToPwdTabs > 0 Then System.Windows.Forms.SendKeys.SendWait("{TAB " & Usr2ToPwdTabs & "}")
        ' Waits half a second before typing the password and 0.3 seconds after it.
        Sleep(500)
        MySendKeys(Usr2Pwd, True)
        Sleep(300)
        DoWebLogin = True
        Exit Function
EarlyExit:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Web Login Err=" & Ern & " " & Erd
        ' In testing it halts in the debugger, and Resume retries the failing statement.
        If MyTesting = True Then Stop : Resume
        ' If control comes back, the result stays False as set at the start.
        Call DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", vbYesNo, vbNo, False, False, True, vbOK, True, Nothing)
    End Function
    Function BuildURL() As Boolean
        On Error GoTo Daily_Exit
        With frmMain
            ' Trimming is written back, so frmMain's fields keep the trimmed text.
            .txtBaseURL.Item(ThisStoreNdx).Text = Trim$(frmMain.txtBaseURL.Item(ThisStoreNdx).Text)
            .txtCartPath.Item(ThisStoreNdx).Text = Trim$(.txtCartPath.Item(ThisStoreNdx).Text)
            If Len(.txtCartPath.Item(ThisStoreNdx).Text) > 0 And InStr(frmMain.cboCart(ThisStoreNdx).Text, "{ODBC}") = 0 Then
                If Not Strings.Right(frmMain.txtBaseURL.Item(ThisStoreNdx).Text, 1) = "/" And Not Strings.Left(.txtCartPath.Item(ThisStoreNdx).Text, 1) = "/" Then
                    ' if we pass all these tests then do not do these.. it's too dicey
                    If InStr(txtURL.Text, ".php") = 0 And InStr(txtURL.Text, ".aspx") = 0 And Not UCase$(Strings.Left(.txtCartPath.Item(ThisStoreNdx).Text, Len("FILE:"))) = "FILE:" Then
                    End If
                ElseIf Strings.Right(frmMain.txtBaseURL.Item(ThisStoreNdx).Text, 1) = "/" And Strings.Left(.txtCartPath.Item(ThisStoreNdx).Text, 1) = "/" Then ' if it does exist then REMOVE ONE
                    ' remember that  CartPath can/does always have a /LorveTor or /admin/LorveTor whatever so Then we want to take off the first character and NOT the end of the BaseURL
                    .txtBaseURL.Item(ThisStoreNdx).Text = Strings.Left(.txtBaseURL.Item(ThisStoreNdx).Text, Len(.txtBaseURL.Item(ThisStoreNdx).Text) - 1)
                End If
            End If
            ' The FILE: check ignores case.
            If UCase$(Strings.Left(.txtCartPath.Item(ThisStoreNdx).Text, Len("FILE:"))) <> "FILE:" Then
                txtURL.Text = frmMain.txtBaseURL.Item(ThisStoreNdx).Text & frmMain.txtCartPath.Item(ThisStoreNdx).Text
            Else
                txtURL.Text = frmMain.txtBaseURL.Item(ThisStoreNdx).Text & "?action=ExecSQL&SQL=" & TheSQLString
            End If
            ' The prefix is substituted after joining, so both address forms get it.
            txtURL.Text = Replace(txtURL.Text, "%dbprefix%", DBNamePrefix)
            If frmMain.cboCart.Item(ThisStoreNdx).Text = "osCommerce" Then
                If InStr(txtURL.Text, ".php") = 0 And InStr(UCase$(Strings.Left(.txtCartPath.Item(ThisStoreNdx).Text, 10)), "FILE:") = 0 Then
                    txtURL.Text = frmMain.txtBaseURL.Item(ThisStoreNdx).Text & frmMain.txtCartPath.Item(ThisStoreNdx).Text & "/AaaTeXdownload.php"
                End If
            End If
        End With
        Me.lblURL.Text = txtURL.Text
        ' Refresh repaints the label at once instead of waiting for the next paint.
        Me.lblURL.Refresh()
        Return True
Daily_Exit:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Build URL Err=" & Ern & " hex(" & Hex(Ern) & ") " & Erd & " " & WhereAT
        If MyTesting = True Then Stop : Resume Next
        ' Error 5 with this text is skipped and the next statement runs.
        If Ern = 5 And InStr(LCase(Erd), "not a legal oleaut date") > 0 Then Resume Next
        Call DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", vbYesNoCancel, vbNo, False, False, True, vbOK, True, Nothing)
        ' A retB of 2 equals vbCancel; the function returns False whichever button was chosen.
        If retB = MsgBoxResult.Cancel Then
            Me.lblMsg.Text = "Canceled (FWDLFLX0602)"
            frmMain.lblMsg.Text = Me.lblMsg.Text
        End If
        Return False
    End Function
End Class
