Option Strict Off
Option Explicit On
Imports Interop.qbposfc4

''' <summary>
''' Maps each QBPOS store of a multi-store company to an interface and a site (distribution center)
''' code. Row i is QBPOS store number i + 1; its caption reads "(number) code - name", which the
''' uploads parse. A row whose store is not in the company keeps the caption "GroupBox1", which the
''' uploads skip.
''' </summary>
Partial Friend Class frmQBPOSStoresToSites
    Inherits System.Windows.Forms.Form

    Private Const RowHeight As Integer = 50

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        DesignerExtensions()
    End Sub

    ''' <summary>
    ''' Builds rows 1 to 19 as copies of row 0, one for each store QBPOS can hold, before the
    ''' settings are read.
    ''' </summary>
    Private Sub DesignerExtensions()
        Dim i As Short
        For i = 1 To StoresMaxEn - 1
            Dim GRP As GroupBox = AddRowCtl(New GroupBox, _grpPOSSStore_0, i, Me, i * RowHeight)
            grpPOSSStore.SetIndex(GRP, i)
            cboStore.SetIndex(AddRowCtl(New ComboBox, _cboStore_0, i, GRP, 0), i)
            cboItemSite.SetIndex(AddRowCtl(New ComboBox, _cboItemSite_0, i, GRP, 0), i)
        Next
    End Sub

    Private Function AddRowCtl(Of T As Control)(ByVal pCtl As T, ByVal pCtl0 As T, ByVal pNdx As Short, ByVal pParent As Control, ByVal pDY As Integer) As T
        pCtl.Name = Replace(pCtl0.Name, "_0", "_" & pNdx)
        pCtl.Tag = pCtl0.Tag
        pCtl.Text = pCtl0.Text
        pCtl.Size = pCtl0.Size
        pCtl.Location = New Point(pCtl0.Left, pCtl0.Top + pDY)
        pCtl.TabIndex = pCtl0.TabIndex + pNdx
        pParent.Controls.Add(pCtl)
        Return pCtl
    End Function

    ''' <summary>
    ''' Reads the settings once. Every call then offers the interface names in the store combos
    ''' and captions the rows from the QBPOS company's store list; rows without a store are hidden.
    ''' </summary>
    Public Function Logical_Form_Load(Optional ByRef pOutReason As String = "") As Boolean
        Dim i As Short
        Dim n As Integer
        Dim S As String
        pOutReason = ""
        Me.Visible = False
        Static FormLoaded As Boolean
        If Not FormLoaded Then
            FormLoaded = True
            Call CreateCtlCollection(Me, -3)
            Call ReadIni(Me, True, True, Nothing, "")
        End If

        For Each CBO As ComboBox In cboStore
            S = CBO.Text
            CBO.Items.Clear()
            For i = 0 To frmMain.cboStoreCurrent.Items.Count - 1
                CBO.Items.Add(frmMain.cboStoreCurrent.Items(i).ToString)
            Next
            CBO.Text = S
        Next

        If QBPOSCommon.StoreList Is Nothing Then
            pOutReason = "QBPOS store list not read"
        Else
            For i = 0 To QBPOSCommon.StoreList.Count - 1
                Dim POSStore As IStore = QBPOSCommon.StoreList.GetAt(i)
                n = POSStore.StoreNumber.GetValue
                If n >= 1 AndAlso n <= grpPOSSStore.Count Then
                    grpPOSSStore(n - 1).Text = "(" & n & ") " & POSStore.StoreCode.GetValue & " - " & POSStore.StoreName.GetValue
                End If
            Next
        End If
        For i = 1 To grpPOSSStore.Count - 1
            grpPOSSStore(i).Visible = grpPOSSStore(i).Text <> "GroupBox1"
        Next
        Return True
    End Function

    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        iniChanged = True
        Call SaveSettings(Nothing, "")
        Me.Hide()
    End Sub

    Private Sub cmdReturn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReturn.Click
        Me.Hide()
    End Sub
End Class
