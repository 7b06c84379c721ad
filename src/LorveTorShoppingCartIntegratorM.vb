Option Explicit On
Module LorveTorShoppingCartIntegratorM

    Public Const ProdID = "POSEI1"
    Public GuidGen As String = "{7B289BB8-F2AC-4b61-8B6C-2D39D7FEE46A}" '250920
    Public Const ProductLimitedToCart = "" '030220  ' future limited to cart
    Public Const ProductLimitToQBVer = "" '031220 future
    Public Const ProductLimitToQBEdition = "" '031220 future
    Public AaaTeXSSLURL As String = "https://www.lorvetor.com/ZenCart/" ' SSL 27121
    Private Const TheCyberKeyNG1 = "<CYBER_KEY_NG1>" '100720 NG
    Private Const TheCyberKey2 = "<CYBER_KEY_2>" '100720
    Private Const TheCyberKeyNG3 = "<CYBER_KEY_NG3>" '100720 NG
    Private Const TheCyberKey4 = "<CYBER_KEY_4>" '100720
    Private Const TheCyberKey5NG = "<CYBER_KEY_5NG>" '110720 NG 141220 not used either
    Private Const TheCyberKey3 = "<CYBER_KEY_3>" '100720
    Private Const TheCyberKey1 = "<CYBER_KEY_1>" '100720
    Private Const TheCyberKeyNG2 = "<CYBER_KEY_NG2>" '100720 NG
    Public Const TheCyberKey = "<CYBER_KEY>" ' change both TheCyberKey1 and TheCyberKey 2-4 in Module Sub Note add key1 as they are one now 141220
    Public TheCyberKeyNG4 As String = "<CYBER_KEY_NG4>" ''19072020
    Public TheCyberKeyNotUsed As String = "<CYBER_KEY_NOT_USED>" '100720  remove in 1 year 110720
    Public TheCyberKeyN5 As String = "<CYBER_KEY_N5>" ''230820
    Public DoingCompanies As Boolean
    Public ActRegName As String = ""
    Public Const IniFN = "VelmeLor.ini"
    Public Const ProdBase = "VelmeLor"
    ''' <summary>
    ''' Program, TheProgram, TheProduct and Product all equal ProdBase, so editing ProdBase also
    ''' changes the name ProductHouseKeeper matches the assembly against.
    ''' </summary>
    Public Const Program = ProdBase, TheProgram = ProdBase
    Public Const TheProduct = ProdBase, Product = ProdBase
    Public Function ProductHouseKeeper() As Boolean
        Dim A As Short
        Dim B, C, D As Short
        Dim E As String
        ' Reads the running assembly's name rather than a constant, so a build whose assembly is
        ' renamed goes on to the scanning path below.
        E = My.Application.Info.AssemblyName
        If E = Program Then
            Return True
        End If
        B = Len(E) - 1 '120921 was 2
        C = Len(E) - 3
        For A = C To B
            ' Mid is 1-based, so A is a character position; a V there marks where the version
            ' digits begin.
            If Mid(E, A, 1) = "V" Then
                D = A
                Dim F As String
                ' Without a length Mid returns the rest of the name, for example 12 for a name
                ' ending V12.
                F = Mid(E, D + 1)
                ' IsNumeric keeps Val from running on text such as Vx, which leaves B unchanged.
                If IsNumeric(F) Then
                    B = Val(F)
                    ' B is reused to hold the number: 4 maps to 13 and any other n to n plus 10,
                    ' so 5 gives 15.
                    If B = 4 Then
                        B = 13
                    Else
                        B += 10
                    End If
                End If
            End If
        Next A
        ' Returns True on every path, whatever the assembly name.
        Return True
    End Function
    ''' <summary>
    ''' pOutReason is ByRef, so a reason set here reaches the caller's variable.
    ''' </summary>
    Public Sub CheckDesignerStud(pFrom As String, Optional pDoCompleted As Boolean = True,
                                 Optional ByRef pOutReason As String = "")
        Dim DoExit As Boolean
        Dim WTFrm As System.Windows.Forms.Form
        Dim IsDesigner, IsRunning, Testing As Boolean
        Dim ans, Reason As String
        Dim A As Short
        Dim IsValid, A1 As Boolean
    End Sub
End Module
