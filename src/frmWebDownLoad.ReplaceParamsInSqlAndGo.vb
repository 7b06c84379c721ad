' Builds and runs a web download for the store chosen on the form. ReplaceParmsInSQL fills
' placeholders in an order SQL text and appends filter conditions taken from the option controls
' and text boxes indexed by ThisStoreNdx. cmdGo_Click checks the cart setup, locks the controls,
' takes the store index from the selected tab and runs WebDownloadDoGo. It then unlocks the
' controls and puts the main form's status back to Idle.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class frmWebDownLoad
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
#End Region

    ''' <summary>
    ''' The result comes back through pTheSQL, and pSep goes in front of every condition. The
    ''' function returns True on success or when no parameters are wanted, and False when the map
    ''' name is missing or an error ends it. For example, with pSep "" and one condition "F=5", the
    ''' text "SELECT * FROM T" becomes "SELECT * FROM T  WHERE F=5".
    ''' </summary>
    Public Function ReplaceParmsInSQL(ByRef pTheSQL As Object, ByRef pSep As Object) As Boolean
        Dim TString As Object
        Dim X As String
        Dim ThisCartNdx As Short
        Dim WhereAA As Short
        Dim WhereBB As Short
        Dim WhereC As Short
        Dim WhereD As Short
        Dim Ndx As Short
        Dim FrmMainX As frmMain = frmMain

        On Error GoTo ReplaceParmsInSQL_Err

        WhereAA = 0
        WhereBB = 0
        WhereC = 0
        WhereD = 0
        Ndx = 0

        ' All changes are made on TString. pTheSQL is only written after every replacement, so an
        ' early exit leaves it unchanged.
        TString = pTheSQL
        X = "" 'Moved from within top of IF stmt insure txt var always starts empty
        ThisCartNdx = aaaBase.ThisCartNdx
        ' When the cart has no from-date keyword, index 0 is used instead.
        If KWSFromDateAR(ThisCartNdx) = "" Then
            ThisCartNdx = 0
        End If

        Call GetURLKWsfromArray()

        If optNoParms(ThisStoreNdx).Checked = True Then
            'nothing to do

        Else
            DBDateTimeNm = ""
            ' The condition for the last-order date needs the database name of the date-time
            ' field. If that name cannot be found, the function ends and returns False.
            If CommonHeadingsM.GetOthMapNm(CommonHeadingsM.PgmNamesAR(CommonHeadingsM.pgmfDBDateTime), CommonHeadingsM.PgmMapNmAR, CommonHeadingsM.othMapNmAR, Ndx, DBDateTimeNm, False) = False Then
                CommonM.Msg = "Map name for OrderID was not found, cannot reset"
                ErrorLogHandling.DoErrorsNoReturn(CommonM.Msg, "INFO" & vbTab & CommonM.Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                GoTo ReplaceParmsInSQL_Exit
            End If

            CommonM.B = optOrderRange(ThisStoreNdx).Checked

            ' The last-order number fills %FromOrder% only when it has text and its option is
            ' chosen. Otherwise the date, order-range or date-range option adds its conditions.
            If Len(txtLastOrder(ThisStoreNdx).Text) > 0 And optLastOrder(ThisStoreNdx).Checked = True Then
                TString = Replace(CStr(TString), "%FromOrder%", txtLastOrder(ThisStoreNdx).Text)
            Else
                If optLastOrderDate(ThisStoreNdx).Checked Then
                    WhereAT = "WDRPIS, 1111 "
                    ' The date picker and the time picker are joined into one timestamp before it
                    ' is formatted.
                    X = X & pSep & DBDateTimeNm & "='" & CommonM.YYYYmmDDTime(dtpFromLast(ThisStoreNdx).Value.Date + dtpFromLastTime(ThisStoreNdx).Value.TimeOfDay, False, " ") & "'"
                ElseIf optOrderRange(ThisStoreNdx).Checked Then
                    If Len(txtFromOrder(ThisStoreNdx).Text) > 0 Then
                        X = X & pSep & DBFromOrderKW & "=" & txtFromOrder(ThisStoreNdx).Text
                        TString = Replace(CStr(TString), "%LastOrder%", txtLastOrder(ThisStoreNdx).Text)
                    End If
                    If Len(txtToOrder(ThisStoreNdx).Text) > 0 Then
                        X = X & pSep & DBToOrderKW & "=" & txtToOrder(ThisStoreNdx).Text
                        TString = Replace(CStr(TString), "%ToOrder%", txtToOrder(ThisStoreNdx).Text)
                    End If
                Else
                    If optDateRange(ThisStoreNdx).Checked Then
                        WhereAT = "WDRPIS, 1111BB "
                        X = X & pSep & DBFromDateKW & "=" & CommonM.YYYYmmDD(dtpFrom(ThisStoreNdx).Value, False)
                        WhereAT = "WDRPIS, 1111CC "
                        TString = Replace(CStr(TString), "%LastOrder%", CommonM.YYYYmmDD(dtpFrom(ThisStoreNdx).Value, False))
                        X = X & pSep & DBToDateKW & "=" & CommonM.YYYYmmDD(dtpTo(ThisStoreNdx).Value, False)
                    End If
                End If
            End If

            ' The ID range is checked apart from the options above, so its conditions are added to
            ' any already in X.
            If optIDRange(ThisStoreNdx).Checked Then
                If txtFromOrderID(ThisStoreNdx).Text <> vbNullString Then
                    TString = Replace(CStr(TString), "%LastOrder%", txtFromOrderID(ThisStoreNdx).Text)
                    X = X & pSep & DBFromOrderIDKW & "=" & txtFromOrderID(ThisStoreNdx).Text
                End If
                TString = Replace(CStr(TString), "%FromOrder%", txtLastOrder(ThisStoreNdx).Text)
                If txtToOrderID(ThisStoreNdx).Text <> vbNullString Then
                    X = X & pSep & DBToOrderIDKW & "=" & txtToOrderID(ThisStoreNdx).Text
                End If
            End If
            pTheSQL = TString
            If X <> vbNullString Then
                ' The check is made on an upper-cased copy. It adds WHERE only when the SQL has
                ' none, and otherwise chains the conditions with AND.
                If InStr(UCase(pTheSQL), " WHERE ") = 0 Then
                    X = " WHERE " & X
                Else
                    X = " AND " & X
                End If

                pTheSQL = pTheSQL & " " & X
            End If
        End If

        ReplaceParmsInSQL = True
        Exit Function

ReplaceParmsInSQL_Exit:
        Exit Function

ReplaceParmsInSQL_Err:
        Ern = VB.Err.Number : Erd = VB.Err.Description : Msg = "Replace Parms in SQL Err=" & Ern & " " & Erd
        ' Error 70 asks the user to free the file. Yes runs the failing statement again.
        If Ern = 70 Then
            Msg = "Output file is being held by another process. Please free it then hit Yes." & vbNewLine & Msg & vbNewLine & Fn & vbNewLine
            Call ErrorLogHandling.DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
            If retB = MsgBoxResult.Yes Then
                Resume
            End If
        Else
            ' In testing mode the code stops in the debugger and retries the statement instead of
            ' reporting the error.
            If CommonM.MyTesting Then
                Stop
                Resume
            End If
            Call ErrorLogHandling.DoErrorsNoReturnStd(Msg, "CRITICAL", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            FrmMainX = Nothing
            Exit Function
        End If
    End Function

    Private Sub cmdGo_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdGo.Click
        Dim X As Integer
        Dim txt As String = ""
        Dim ARO As frmMain = frmMain

        Dim whichStore As String = ""
        Dim isDemo As Boolean = False
        Dim dbPath As String = ""

        'if data validated ok
        If ARO.CartSetup(whichStore, isDemo, dbPath) = False Then
            Exit Sub
        End If

        ' The controls stay locked during the download and are unlocked afterwards, whether the
        ' download succeeded or not.
        SetCtls(False)

        ' The store index must come from the selected tab before WebDownloadDoGo runs, because
        ' that function reads the store's controls by this index.
        aaaBase.ThisStoreNdx = ssTabWebs.SelectedIndex()

        If WebDownloadDoGo(txt) = False Then
            ' A failure shows the reason that WebDownloadDoGo gave.
            lblMsg.Text = "Failed " & txt
        End If

        SetCtls(True)


        FormMain.lblStatusActivity.Text = "Idle"
        FormMain.fraStatus.Refresh()

        frmMain.SetCtls(True)

    End Sub

End Class
