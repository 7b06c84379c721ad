Option Strict Off
Option Explicit On

''' <summary>
''' Shows the results that WriteLog reports while the program runs: added or changed transactions,
''' customers, items and other entries, one tab each, in the order they were written. Closing the
''' window only hides it, so the rows stay for the next look.
''' </summary>
Partial Friend Class frmImportResults
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        For Each LV As ListView In New ListView() {lvwTrans, lvwCustomers, lvwItems, lvwOther}
            For Each Heading As String In New String() {"Severity", "Name", "Ref #", "Amount", "Date", "Type", "Message"}
                LV.Columns.Add(Heading, If(Heading = "Message", 400, 90))
            Next
        Next
    End Sub

    Public Function Logical_Form_Load() As Boolean
        Return True
    End Function

    Public Sub DoViewAddTrans(ByVal pSev As String, ByVal pName As String, ByVal pRefNo As String, ByVal pAmt As String, ByVal pDate As String, ByVal pType As String, ByVal pMsg As String)
        AddResult(lvwTrans, pSev, pName, pRefNo, pAmt, pDate, pType, pMsg)
    End Sub

    Public Sub DoViewAddCustomers(ByVal pSev As String, ByVal pName As String, ByVal pRefNo As String, ByVal pAmt As String, ByVal pDate As String, ByVal pType As String, ByVal pMsg As String)
        AddResult(lvwCustomers, pSev, pName, pRefNo, pAmt, pDate, pType, pMsg)
    End Sub

    Public Sub DoViewAddItems(ByVal pSev As String, ByVal pName As String, ByVal pRefNo As String, ByVal pAmt As String, ByVal pDate As String, ByVal pType As String, ByVal pMsg As String)
        AddResult(lvwItems, pSev, pName, pRefNo, pAmt, pDate, pType, pMsg)
    End Sub

    Public Sub DoViewAddOther(ByVal pSev As String, ByVal pName As String, ByVal pRefNo As String, ByVal pAmt As String, ByVal pDate As String, ByVal pType As String, ByVal pMsg As String)
        AddResult(lvwOther, pSev, pName, pRefNo, pAmt, pDate, pType, pMsg)
    End Sub

    ''' <summary>
    ''' The message arrives as tab-separated log fields; the non-empty ones are shown joined by spaces.
    ''' </summary>
    Private Sub AddResult(ByVal pView As ListView, ByVal pSev As String, ByVal pName As String, ByVal pRefNo As String, ByVal pAmt As String, ByVal pDate As String, ByVal pType As String, ByVal pMsg As String)
        pView.Items.Add(New ListViewItem(New String() {pSev, pName, pRefNo, pAmt, pDate, pType, Join(Split(pMsg, vbTab).Where(Function(F) F <> "").ToArray(), " ")}))
    End Sub

    Private Sub frmImportResults_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing AndAlso Not Me.Modal Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub
End Class
