Partial Friend Class frmSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The set-up callers run before showing the form (Xtra Settings, Interface Defaults, and the
    ''' start-up, which reads chkDontCheckUpdates from it). The first call fills the lists of the
    ''' numbered controls, builds the control collection and reads the INI; every call then opens
    ''' on pTabPage when one is given. False on an error, with pOutReason telling why.
    ''' </summary>
    Public Function Logical_Form_Load(Optional ByVal pTabPage As System.Windows.Forms.TabPage = Nothing, Optional ByRef pOutReason As String = "") As Boolean
        pOutReason = ""
        Try
            If Not iniRead Then
                Me.Hide()
                optTaxesNewCust = New List(Of RadioButton) From {_optTaxesNewCust_0, _optTaxesNewCust_1, _optTaxesNewCust_2, _optTaxesNewCust_3, _optTaxesNewCust_4, _optTaxesNewCust_5, _optTaxesNewCust_6, _optTaxesNewCust_7}
                optSKUCheck = New List(Of RadioButton) From {_optSKUCheck_0, _optSKUCheck_1, _optSKUCheck_2}
                cboCartAmazonFilterTypes = New List(Of ComboBox) From {_cboCartAmazonFilterTypes_0}
                cboCartAmazonFilterFulFil = New List(Of ComboBox) From {_cboCartAmazonFilterFulFil_0}
                PopulateTaxCBOs()
                CommonM.CreateCtlCollection(Me, -3)
                CommonM.ReadIni(Me, True, True, Nothing, "")
                iniRead = True
                CommonM.SetPVEnables(Me, "for testing", True, False, False, "internal use", ToolTip1)
                If TabPageCollection Is Nothing Then
                    CollectionClear(TabPageCollection)
                    For Each CommonM.TABPage In SSTab1.TabPages
                        TabPageCollection.Add(CommonM.TABPage)
                    Next
                End If
            End If
            If pTabPage IsNot Nothing Then SSTab1.SelectTab(pTabPage)
            lblMsg.Text = ""
            Return True
        Catch ex As Exception
            pOutReason = Name & " Logical load err=" & Err.Number & " " & ex.Message
            fnDebug(pOutReason)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Callers run Logical_Form_Load before they show the form; one shown without it gets it here.
    ''' </summary>
    Private Sub frmSettings_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        If Not iniRead Then Logical_Form_Load(Nothing, "")
    End Sub

    ''' <summary>
    ''' Closing by the user is cancelled and the form only hidden, so the instance and its values
    ''' stay for the next showing, as Return does.
    ''' </summary>
    Private Sub frmSettings_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason <> CloseReason.UserClosing Then Exit Sub
        e.Cancel = True
        Me.Hide()
    End Sub

    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        iniChanged = True
        SaveSettings(Nothing, "")
        Me.Hide()
    End Sub

    Private Sub cmdReturn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReturn.Click
        Me.Hide()
    End Sub

    ''' <summary>
    ''' The forms are printed only while Set To Print is checked on the main window (the import
    ''' reports it then); this warns when the box is ticked without it and leaves both as they are.
    ''' </summary>
    Private Sub chkPrintFormsAfterImport_Validating(eventSender As Object, eventArgs As System.ComponentModel.CancelEventArgs) Handles chkPrintFormsAfterImport.Validating
        If Not MainComplete Then Exit Sub
        If chkPrintFormsAfterImport.Checked AndAlso Not frmMain.chkSetToPrint.Checked Then
            MsgBox("Set To Print is not checked on the main window, Print commands will not be executed")
        End If
    End Sub

    ''' <summary>
    ''' A prefix is taken as typed; of the texts starting with "--" DoSpecialProcessB4Dyna knows
    ''' only "-- Blank --" and "-- Use Default --", so any other is refused here.
    ''' </summary>
    Private Sub txtPayPlanTrnsNoPrefix_Validating(eventSender As Object, eventArgs As System.ComponentModel.CancelEventArgs) Handles txtPayPlanTrnsNoPrefix.Validating
        Dim Index As Short = txtPayPlanTrnsNoPrefix.GetIndex(eventSender)

        txtPayPlanTrnsNoPrefix(Index).Text = Trim(txtPayPlanTrnsNoPrefix(Index).Text)
        If Not MainComplete Then Exit Sub

        Select Case txtPayPlanTrnsNoPrefix(Index).Text
            Case "-- Blank --", "-- Use Default --"
            Case Else
                If Strings.Left(txtPayPlanTrnsNoPrefix(Index).Text, Len("--")) = "--" Then
                    MsgBox("Invalid, use a prefix, -- Blank -- or -- Use Default --")
                    eventArgs.Cancel = True
                End If
        End Select
    End Sub
End Class
