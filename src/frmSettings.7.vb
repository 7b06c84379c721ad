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
End Class
