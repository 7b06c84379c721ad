Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Exits early until CommonM.MainComplete is True, so selections made before that show nothing.
    ''' If the chosen file no longer exists, lblMsg is left unchanged.
    ''' </summary>
    Private Sub filXLS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles filXLS.SelectedIndexChanged
        'The Selection of a file 

        Dim NowCnt As Integer = 0
        Dim I As Integer = 0
        Dim LD As Integer = 0
        Dim LM As Integer = 0
        Dim LY As Integer = 0
        Dim MyDate As String = ""
        Dim Ffn As String = ""
        Dim Dt As String = ""
        Dim Sz As String = ""
        Dim FnOnly As String = ""
        Dim Fp As String = ""

        ' Any runtime error in this handler jumps to L2, which logs it and asks the user whether
        ' to go on.
        On Error GoTo L2
        CommonM.retB = 0
        If CommonM.MainComplete = False Then Exit Sub
        NowCnt = filXLS.SelectedIndex
        ' SelectedIndex is -1 when nothing is selected, so this returns before SelectedItems(0) is
        ' read.
        If NowCnt < 0 Then Exit Sub
        FnOnly = filXLS.SelectedItems(0)
        Ffn = CommonM.SlashAdd(filXLS.Path.ToString(), "\")
        If CommonM.MainComplete = False Then Exit Sub
        ' The full path is kept in CommonM.TheFFN, where other code can read the last picked file.
        CommonM.TheFFN = Ffn & FnOnly
        If My.Computer.FileSystem.FileExists(CommonM.TheFFN) = True Then
            Dt = My.Computer.FileSystem.GetFileInfo(CommonM.TheFFN).CreationTime
            CommonM.File = CommonM.SysFileObj.GetFile(CommonM.TheFFN)
            Ffn = CommonM.File.DateLastModified.ToString
            ' The pattern groups thousands, so 1234567 bytes shows as 1,234,567 and an empty file
            ' shows as 0.
            Sz = Format(CommonM.File.Size, "#,###,##0")
            lblMsg.Text = "File " & FnOnly & " Last Date=" & Ffn & " size=" & Sz
        Else

        End If
L0: Exit Sub

L2:
        CommonM.Ern = Err.Number
        CommonM.Erd = Err.Description
        CommonM.Msg = "Selected Index Changed( Err=" & CommonM.Ern & " " & CommonM.Erd & " " & CommonM.WhereAT
        ' In testing mode, the two listed error numbers resume at the next statement. Any other
        ' error breaks into the debugger and then leaves through L0.
        If CommonM.MyTesting = True Then
            If CommonM.Ern = 438 OrElse CommonM.Ern = -2147220725 Then
                Resume Next
            End If
            Stop
            Resume L0
            Resume
        End If
        ' The QBPOSCommon request message set is written to the debug log as XML, or a note is
        ' logged when it is Nothing.
        If QBPOSCommon.RequestMsgSet IsNot Nothing Then
            CommonM.fnDebug(QBPOSCommon.RequestMsgSet.ToXMLString, 5, False, True, True, False, False, 100000, 10000000L)
        Else
            CommonM.fnDebug("Do Flag Order Err - Request Msg Set is nothing", 5, False, True, True, False, False, 100000, 10000000L)
        End If
        If CommonM.Ern = 438 OrElse CommonM.Ern = -2147220725 Then
            Resume Next
        End If
        ' Errors other than the two skipped numbers end in a yes/no prompt to continue or
        ' terminate.
        ErrorLogHandling.DoErrorsNoReturn(CommonM.Msg, "INFO" & vbTab & CommonM.InCntWorkingOn & vbTab & vbTab & CommonM.Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    End Sub

    ''' <summary>
    ''' Gives every combo box a blank first entry followed by one "code name" entry per currency.
    ''' With CurrencyNdx = 2, each box ends up with three items; with 0, only the blank one.
    ''' </summary>
    Public Sub PopulateCurrencyCBOs(ByRef pCBOAR As VB6.ComboBoxArray)
        Dim I As Short = 0
        On Error GoTo L0
        ' The loop variable is the shared field CommonM.CBO, so after the loop it still refers to
        ' the last combo box filled.
        For Each CommonM.CBO In pCBOAR
            CommonM.CBO.Items.Clear()
            CommonM.CBO.Items.Add("")
            For I = 0 To CurrencyNdx - 1
                CommonM.CBO.Items.Add(CurrencyCodeAR(I) & " " & CurrencyNameAR(I))
            Next I
        Next CommonM.CBO
        Exit Sub
L0:
        CommonM.Ern = Err.Number
        CommonM.Erd = Err.Description
        CommonM.Msg = "Populate Currency CBOs Err=" & CommonM.Ern & " " & CommonM.Erd
        If CommonM.MyTesting = True Then
            Stop
            Resume
            If CommonM.Ern = 438 OrElse CommonM.Ern = -2147220725 Then Resume Next
        End If
        If CommonM.Ern = 438 OrElse CommonM.Ern = -2147220725 Then Resume Next
        ' Errors here are logged as CRITICAL, apart from the two numbers that resume at the next
        ' statement.
        ErrorLogHandling.DoErrorsNoReturn(CommonM.Msg, "CRITICAL" & vbTab & CommonM.Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    End Sub
End Class
