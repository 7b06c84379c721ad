Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
Imports Microsoft.VisualBasic.Compatibility.VB6

Module BoxM

	''' <summary>
	''' MyBox copies its caller's label, buttons, title, left and top into these module-wide values
	''' before loading frmBox, so they hold the most recent call's arguments.
	''' </summary>
	Public gLft, gLbl, gTtle, gBtn, gTp As Object
	''' <summary>
	''' MyBox has a parameter with this same name that hides this array inside it, so MyBox never
	''' assigns this module-level array.
	''' </summary>
	Public gBoxAR() As Object
	Public Const conHwndTop As Short = 0
	Public Const conHwndBottom As Short = 1
	Public Const conHwndTopmost As Short = - 1
	Public Const conHwndNoTopmost As Short = - 2
	Public Const conSwpNoSize As Short = 1
    Public Const conSwpNoMove As Short = 2
    Public Const conSwpNoActivate As Short = &H10S
    Public Const conSwpShowWindow As Short = &H40S
    ''' <summary>
    ''' MyBox sets this from pDontAskAgain on every call.
    ''' </summary>
    Public bolDoDontAskAgain As Boolean
    Public OnTopNow As Boolean
    Public bolDontAskAgain As Boolean
	''' <summary>
	''' Same values as conHwndTopmost and conHwndNoTopmost; these are the pair actually passed to
	''' SetWindowPos.
	''' </summary>
	Public Const HWND_TOPMOST As Short = - 1
	Public Const HWND_NORMAL As Short = - 2

    Declare Function SetWindowPos Lib "user32" (ByVal hwnd As Integer, ByVal hWndInsertAfter As Integer, ByVal x As Integer, ByVal y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal wFlags_ As Integer) As Integer
    ''' <summary>
    ''' When frmBox loads the result is taken from retB; the fallback returns the choice from
    ''' MyMsgBox.
    ''' </summary>
    Function MyBox(ByRef pLab As Object, ByRef pBtns As Object, ByRef pTtle As Object, ByRef pTop As Object, ByRef pLeft As Object, ByRef gBoxAR As Object, Optional ByRef pDontAskAgain As Object = False, Optional ByRef pModal As Object = 1) As MsgBoxResult
        
        gLbl = pLab
        gBtn = pBtns
        gTtle = pTtle
        gLft = pLeft
        gTp = pTop
        bolDoDontAskAgain = pDontAskAgain
        ' The label text is set before Logical_Form_Load runs, so loading sees the message.
        frmBox.lbl(0).Text = pLab
        If Not frmBox.Logical_Form_Load() Then
            MyBox = MyMsgBox(pLab, pBtns, pTtle, Nothing, Nothing, Nothing)
        Else
            ' Nothing or any value other than FormShowConstants.Modal (1, the default) shows the
            ' box modeless.
            If IsNothing(pModal) Then
                frmBox.Show()
            ElseIf pModal = FormShowConstants.Modal Then
                Support.ShowForm(frmBox, pModal)
            Else
                frmBox.Show()
            End If
            ' When shown modal, the show call blocks until the box closes, so retB holds the
            ' choice; modeless returns at once.
            MyBox = retB
        End If
    End Function
    'These are wrappers to set a window's always on top property using The windows API.
    Sub SetWindowAlwaysOnTop(ByRef pForm As Form)

        Dim lngWidth As Integer
        Dim lngHeight As Integer
        Dim lngTop As Integer
        Dim lngLeft As Integer
        ' Size and position are saved first because SetWindowPos with zero size and zero flags
        ' resizes and moves the window.
        With pForm
            lngWidth = Support.PixelsToTwipsX(.Width)
            lngHeight = Support.PixelsToTwipsY(.Height)
            lngTop = Support.PixelsToTwipsY(.Top)
            lngLeft = Support.PixelsToTwipsX(.Left)
            SetWindowPos(.Handle.ToInt32, HWND_TOPMOST, Support.PixelsToTwipsY(.Top), Support.PixelsToTwipsX(.Left), 0, 0, 0)
            ' Restores the saved size and position.
            .Height = Support.TwipsToPixelsY(lngHeight)
            .Width = Support.TwipsToPixelsX(lngWidth)
            .Top = Support.TwipsToPixelsY(lngTop)
            .Left = Support.TwipsToPixelsX(lngLeft)
        End With
    End Sub
    ''' <summary>
    ''' Mirrors SetWindowAlwaysOnTop, passing HWND_NORMAL (-2) to drop topmost status.
    ''' </summary>
    Sub SetWindowNormal(ByRef pForm As Form)

        Dim lngWidth As Integer
        Dim lngHeight As Integer
        Dim lngTop As Integer
        Dim lngLeft As Integer
        With pForm
            lngWidth = Support.PixelsToTwipsX(.Width)
            lngHeight = Support.PixelsToTwipsY(.Height)
            lngTop = Support.PixelsToTwipsY(.Top)
            lngLeft = Support.PixelsToTwipsX(.Left)
            SetWindowPos(.Handle.ToInt32, HWND_NORMAL, Support.PixelsToTwipsY(.Top), Support.PixelsToTwipsX(.Left), 0, 0, 0)
            .Height = Support.TwipsToPixelsY(lngHeight)
            .Width = Support.TwipsToPixelsX(lngWidth)
            .Top = Support.TwipsToPixelsY(lngTop)
            .Left = Support.TwipsToPixelsX(lngLeft)
        End With

    End Sub

End Module
