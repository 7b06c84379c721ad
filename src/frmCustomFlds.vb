Option Strict Off
Option Explicit On

Partial Friend Class frmCustomFlds
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Filled in PopulateLastOfs from _cboCFItems_0. It stays unset until Logical_Form_Load has
    ''' called DesignerExtensions, so Load_QB_Related and cmdClose_Click need that call first.
    ''' </summary>
    Public cboCFItems As List(Of ComboBox)
	
    'Designer is busted and deletes /recreates these arrays whenever
    'the form is sent throug the Designer - the new controls are NOT
    '  very  Designer friendly and REALLY mess with the designer Canvase
    Private Sub DesignerExtensions()
        PopulateLastOfs()
    End Sub

    Private Sub PopulateLastOfs()
        ' Must run before Load_QB_Related, which clears and refills every combo this list holds.
        MakeCtlArray(_cboCFItems_0, cboCFItems, 20, Me, False, False, True)
    End Sub
	
    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click

        Dim CtlIndex, ItemsUBound, CustUBound As Short
		
		Dim iniRec, Section, key As String

        ' populate an array of custom text fields
        ' User selects the order and which will be used...

        ReDim CustomFldNames4ItemsCboAR(5)
        ItemsUBound = UBound(CustomFldNames4ItemsCboAR)
        CustUBound = UBound(CustomFldNames4CustomersCboAR)
        ReDim CustomFldNames4ItemsCboAR(5)
        ' ReDim without Preserve empties both arrays, so every save rebuilds them from the combos.
        ' The customer array gets slots 0 to 15 while the designer creates customer combos 0 to
        ' 14, so at least one slot keeps its default.
        ReDim CustomFldNames4CustomersCboAR(15)

        CBOIndex = 0
		
        For Each CBO In cboCFItems
            ' Caps the copy at six entries. If the list held eight combos, only the first six
            ' texts would be stored.
            If CBOIndex > UBound(CustomFldNames4ItemsCboAR) Then Exit For
            CustomFldNames4ItemsCboAR(CBOIndex) = CBO.Text
            CBOIndex += 1
        Next CBO

        CBOIndex = 0
        For Each CBO In cboCFCustomers
            If CBOIndex > UBound(CustomFldNames4CustomersCboAR) Then Exit For
            CustomFldNames4CustomersCboAR(CBOIndex) = CBO.Text
            CBOIndex += 1
        Next CBO

        ' Set before saving, as cmdTest_Click also does ahead of its own save call.
        iniChanged = True

        'Store settings to INI file
        Call SaveSettings(Nothing, "")
        ' Hiding keeps this instance and its Static flags, so a later Logical_Form_Load returns at
        ' once without rebuilding the combos.
        Me.Hide()
	End Sub
	
    Private Sub cmdQuit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdQuit.Click
        ' Nothing is written, but the combo choices stay on screen the next time the form is
        ' shown.
        Me.Hide()
	End Sub

    Private Sub cmdTest_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTest.Click
        iniChanged = True
        Call SaveSettingsDoIt(Me, False, False, "")
    End Sub

    Public Function Logical_Form_Load() As Boolean

        Me.Visible = False
        Me.Hide()
        ' Static locals persist for this instance, so setup runs only on the first call.
        Static FormLoaded As Boolean   ' This Forms onlt Load it's Controls
        If FormLoaded Then Return True Else FormLoaded = True
        CreateCtlCollection(Me, -3)

        lblCopyRight.Text = My.Application.Info.Copyright

        DesignerExtensions()
        Load_QB_Related()

        ' The hidden checkbox acts as a flag so that ReadIni runs only once.
        If chkINIRead.Checked = False Then
            ReadIni(Me, True, True, Nothing, "")
            chkINIRead.Checked = True
        End If
        SetPVEnables(Me, "for testing", True, False, False, "internal use", ToolTip1)

        Return True
    End Function

    Public Function Load_QB_Related() As Boolean

        Dim fld, ItemFld, subFld As Short
		Dim tFldUser,tFldDef,tTmp As String
		

        'Load ComboBox with custom field keywords
        'from QB POS field names

        For Each CBO In cboCFCustomers
            CBO.Items.Clear()
            ' The blank first entry lets a slot be left empty. If cfNdx is zero, it is the only
            ' entry.
            CBO.Items.Add("")
            For fld = 0 To cfNdx - 1
                If InStr(CustFldUserAR(fld), "Cust") > 0 Then
                    CBO.Items.Add(CustFldAR(fld))
                End If
            Next fld
        Next CBO

        For Each CBO In cboCFItems
            CBO.Items.Clear()
            CBO.Items.Add("")
            For fld = 0 To cfNdx - 1
                If InStr(CustFldUserAR(fld), "Item") > 0 Then
                    CBO.Items.Add(CustFldAR(fld))
                End If
            Next fld
        Next CBO

        'Populate Barcode Code drop downs...
        For Each CBO In cboBarCodeCode
            CBO.Items.Clear()
            CBO.Items.Add("")
            ' Replaces the designer's item list with a blank entry plus Code39.
            CBO.Items.Add("Code39")
        Next CBO

        Return True

    End Function

    Private Sub frmCustomFlds_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Only the first Load hides the form; later Load events exit at once.
        Static FormLoaded As Boolean   ' This Forms only loads it's controls 1 time
        If Not FormLoaded Then
            FormLoaded = True
            Me.Hide()
        Else
            Exit Sub
        End If
    End Sub
End Class
