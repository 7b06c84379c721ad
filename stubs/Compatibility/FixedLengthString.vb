' Stand-in for FixedLengthString of Microsoft.VisualBasic.Compatibility.VB6 (a VB6 "String * n").
Namespace Microsoft.VisualBasic.Compatibility.VB6
    ''' <summary>
    ''' A string of exactly MaxChars characters: it starts filled with Chr(0), and a value set is
    ''' padded with spaces or cut to that length.
    ''' </summary>
    Public Class FixedLengthString
        Private ReadOnly m_MaxChars As Integer
        Private m_Value As String

        Public Sub New(MaxChars As Integer)
            m_MaxChars = MaxChars
            m_Value = New String(ChrW(0), MaxChars)
        End Sub

        Public Property Value As String
            Get
                Return m_Value
            End Get
            Set(value As String)
                If value Is Nothing Then value = ""
                If value.Length > m_MaxChars Then m_Value = value.Substring(0, m_MaxChars) Else m_Value = value.PadRight(m_MaxChars)
            End Set
        End Property
    End Class
End Namespace
