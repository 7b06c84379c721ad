Option Strict Off
Option Explicit On

Imports VelmeLor.QueryPOS
Imports VelmeLor.OSCommon
Imports VelmeLor.POS_Database
Imports VelmeLor.ItemSearchOptions
Imports VelmeLor.CommonHeadingsM
Imports VelmeLor.aaaBase

Partial Friend Class frmStoreControls
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Closing by the user is cancelled and the form is hidden instead, so the same instance and its
    ''' trimmed tab set stay in place for the next time it is shown.
    ''' </summary>
    Private Sub frmStoreControls_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = System.Windows.Forms.CloseReason.UserClosing Then
            e.Cancel = True
            Hide()
        End If

    End Sub

    Private Sub frmStoreControls_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim i As Short
        Dim j As Short
        Dim k As Short
        Dim H As Short
        Dim iTabNdx As Short
        Dim mstr As String


        ' Any runtime error in loading jumps to the handler below instead of stopping the form
        ' from appearing.
        On Error GoTo Error_Renamed

        lblMsg.Text = ""

        lblCopyRight.Text = My.Application.Info.Copyright.ToString

        ' Captions must be set first, because the loop below decides by caption text which tabs to
        ' keep.
        DoTabCaptions()

        If True Or Not MyTesting Then

            For Each TABPage In SSTab1.TabPages
                mstr = TABPage.Text
                If mstr <> "" Then
                    ' A tab is removed when its caption still starts with a default prefix ("Store
                    ' ", "Interface ", "Tab ", "Internal", "TabPage") or with "Not Used". A tab
                    ' renamed to "Shop (1)" stays, while one still captioned "TabPage5" goes. A
                    ' store whose own name begins with "Store " would also be dropped. Empty
                    ' captions are kept.
                    If Not (Strings.Left(mstr, 6) <> "Store " _
                    AndAlso Not mstr.StartsWith("Interface ") _
                    AndAlso Strings.Left(mstr, 4) <> "Tab " _
                    AndAlso Strings.Left(mstr, 8) <> "Internal" _
                    AndAlso Strings.Left(mstr, 7) <> "TabPage") _
                    OrElse Strings.Left(mstr, 8) = "Not Used" Then
                        SSTab1.TabPages.Remove(TABPage) 'remove unused tabpages so Only have # used in RunTime
                    End If
                End If
            Next

        End If


        Exit Sub

Error_Renamed:
        ' The error number, description and message go into shared variables before they are
        ' reported.
        Ern = Err.Number
        Erd = Err.Description
        Msg = Name & " load err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            'UPGRADE_WARNING: Resume has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="42FE83D9-BC53-486F-A9BE-01429D704B8A"'
            Resume 'Debug only
        End If
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

    End Sub

    Function DoTabCaptions() As Boolean
        ' False is returned unless every listed store gets a caption.
        DoTabCaptions = False

        Dim Txt As String
        Dim iWants As Short
        Dim x As Short
        Dim iStoreNdx As Short
        Dim iTabndx As Short
        Dim txt1 As String = ""
        Dim Txt2 As String = ""

        On Error GoTo Error_Renamed

        fnDebug("frm Store Controls Do Tab Captions Entered ", 5, False, True, True, False, False, 100000, 10000000L)


        For iTabndx = 0 To SSTab1.TabPages.Count - 1
            If iTabndx > SSTab1.TabPages.Count - 1 Then
                For x = iTabndx + 1 To SSTab1.TabPages.Count
                Next
            End If
        Next

        B = _fraOrderStatus_0.Visible

        B2 = _fraBase_0.Visible


        With My.Forms.frmMain

            ' Each entry in the main form's store list names the tab at the same index, so there
            ' must be at least as many tabs as stores. An index past the last tab raises an error,
            ' which is logged and returns False.
            For iStoreNdx = 0 To .cboStoreCurrent.Items.Count - 1
                Txt = .cboStoreCurrent.Items(iStoreNdx).ToString
                sAR = Split(Txt, ".")
                x = UBound(sAR)
                Txt2 = Txt
                ' Only text with three or more dot-separated parts is shortened to its second
                ' part: "01.Shop.com" gives "Shop", while "Shop.com" stays whole.
                If x > 1 Then
                    Txt2 = sAR(1)
                End If
                ' The addition is done before the joining, so store index 0 produces a caption
                ' such as "Shop (1)".
                Me.SSTab1.TabPages(iStoreNdx).Text = Txt2 & " (" & iStoreNdx + 1 & ")"
            Next
        End With

        DoTabCaptions = True
Exit_Renamed:
        Exit Function

Error_Renamed:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Tab Captions [frm Store Controls ] err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            iWants = 0
        End If
        fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000L)
        ' Control goes back to the common exit, leaving the result False.
        Resume Exit_Renamed

    End Function

    Private Sub Form_Terminate_Renamed()
        Me.Hide()
    End Sub

    Private Sub cmdTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTest.Click
        Dim i As Integer
        Dim Msg As String = ""

        B = _fraOrderStatus_0.Visible

        B2 = _fraBase_0.Visible

        For Each FRA In fraBase
            For Each CTL In FRA.Controls
                Msg = CTL.Name
                If CTL.Name.StartsWith("_") Then

                End If
            Next
        Next


        Stop
    End Sub

    Private Sub lblStoreControls_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStoreControls.DoubleClick
        Dim i As Integer
        Dim Cmd As String = ""
        Dim mapName As String = ""
        Dim mapPath As String = ""

        ' A value of -1 means no store is tied to this form, so a double-click does nothing.
        If ThisStoreNdx > -1 Then
            ' The store is selected on the main form first so that the map name is looked up for
            ' this store.
            FormMain.cboStoreCurrent.SelectedIndex = ThisStoreNdx
            If GetMapName(mapName, mapPath) = False Then
                Exit Sub
            End If
            ' With no verb, the file opens in the program associated with its type, using the
            ' integrator's folder as the working directory and a normal window.
            retB = ShellExecute(0, Nothing, mapName, Nothing, OSCommon.AaaTeXEXEPath, 1)
            ' A result of 32 or less is an error and switches to opening the map in Notepad, which
            ' is started without waiting for it to finish.
            If retB <= 32 Then
                Cmd = "NotePad " + mapName
                retB = Shell(Cmd, AppWinStyle.NormalFocus, False, -1)
                lblMsg.Text = "Map best viewed with a spreadsheet program like Excel since it is a tab delimited file but notepad used here "
            End If
        End If

    End Sub

End Class
