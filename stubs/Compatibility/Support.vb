' Stand-in for the Support module and FormShowConstants of Microsoft.VisualBasic.Compatibility.VB6.
Imports System.Drawing
Imports System.Globalization
Imports System.Text
Imports System.Windows.Forms
Namespace Microsoft.VisualBasic.Compatibility.VB6
    Public Enum FormShowConstants
        Modeless = 0
        Modal = 1
    End Enum

    Public Module Support
        ''' <summary>
        ''' VB6 Format, handed on to Microsoft.VisualBasic.Strings.Format. What VB6 does otherwise is
        ''' converted first: a numeric string (also "&amp;h12C") is formatted as the number, a date
        ''' style gets VB6's tokens (mmm, m after h as the minute, h as 24-hour unless am/pm is there,
        ''' am/pm), and a number style whose decimal point shows no digits keeps the point ("1,234.").
        ''' </summary>
        Public Function Format(Expression As Object, Optional Style As String = "") As String
            If TypeOf Expression Is String AndAlso IsNumeric(Expression) Then Expression = CDbl(Expression)
            If TypeOf Expression Is String AndAlso Style <> "" AndAlso IsDate(Expression) Then Expression = CDate(Expression)
            If TypeOf Expression Is Date Then Return Strings.Format(Expression, DateStyle(Style, CDate(Expression)))
            Dim Result As String = Strings.Format(Expression, Style)
            Dim Sep As String = CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
            Dim Point As Integer = InStr(Style, ".")
            If IsNumeric(Expression) AndAlso Point > 0 AndAlso InStr(Style, ";") = 0 AndAlso InStr(Result, Sep) = 0 Then
                ' No digit follows the point: format the whole part and keep the point and what follows.
                Result = Strings.Format(Expression, Left(Style, Point - 1) & "'" & Sep & "'" & Replace(Mid(Style, Point + 1), "#", ""))
            End If
            Return Result
        End Function

        ''' <summary>A VB6 date style as a .NET one; what is no token stays as it is.</summary>
        Private Function DateStyle(Style As String, Value As Date) As String
            If Style = "" Then Return Style
            Dim Tokens As New List(Of String)
            Dim i As Integer = 0
            While i < Style.Length
                Dim c As Char = Style(i)
                Dim n As Integer = 1
                If Style.Substring(i).StartsWith("am/pm", StringComparison.OrdinalIgnoreCase) Then
                    n = 5
                ElseIf c = "\"c OrElse c = """"c Then
                    n = If(c = "\"c, 2, Style.IndexOf(""""c, i + 1) - i + 1)
                    If n <= 0 OrElse i + n > Style.Length Then n = Style.Length - i
                ElseIf "dmnyhs".Contains(Char.ToLower(c)) Then
                    While i + n < Style.Length AndAlso Char.ToLower(Style(i + n)) = Char.ToLower(c)
                        n += 1
                    End While
                End If
                Tokens.Add(Style.Substring(i, n))
                i += n
            End While
            Dim AmPm As Boolean = Tokens.Any(Function(t) t.Length = 5 AndAlso t.Contains("/"))
            Dim Out As New StringBuilder
            For k As Integer = 0 To Tokens.Count - 1
                Dim t As String = Tokens(k)
                Dim n As Integer = Math.Min(t.Length, 4)
                Select Case Char.ToLower(t(0))
                    Case "d"c : Out.Append(New String("d"c, n))
                    Case "y"c : Out.Append(If(n >= 4, "yyyy", "yy"))
                    Case "h"c : Out.Append(New String(If(AmPm, "h"c, "H"c), Math.Min(n, 2)))
                    Case "s"c : Out.Append(New String("s"c, Math.Min(n, 2)))
                    Case "n"c : Out.Append(New String("m"c, Math.Min(n, 2)))
                    Case "m"c
                        If n <= 2 AndAlso IsMinute(Tokens, k) Then Out.Append(New String("m"c, n)) Else Out.Append(New String("M"c, n))
                    Case Else
                        If t.Length = 5 AndAlso t.Contains("/") Then
                            ' am/pm, in the case it is written in.
                            t = If(Value.Hour < 12, t.Substring(0, 2), t.Substring(3, 2))
                        ElseIf t.StartsWith("\") OrElse t.StartsWith("""") Then
                            t = t.Substring(1).TrimEnd(""""c)
                        End If
                        For Each ch As Char In t
                            Out.Append(If(ch = ":"c OrElse ch = "/"c, ch.ToString, "\" & ch))
                        Next
                End Select
            Next
            Return Out.ToString
        End Function

        ''' <summary>m or mm is the minute when the token before it is an hour or the one after it a second.</summary>
        Private Function IsMinute(Tokens As List(Of String), k As Integer) As Boolean
            For j As Integer = k - 1 To 0 Step -1
                Dim c As Char = Char.ToLower(Tokens(j)(0))
                If "dmyhs".Contains(c) Then
                    If c = "h"c Then Return True
                    Exit For
                End If
            Next
            For j As Integer = k + 1 To Tokens.Count - 1
                Dim c As Char = Char.ToLower(Tokens(j)(0))
                If "dmyhs".Contains(c) Then Return c = "s"c
            Next
            Return False
        End Function

        Public Function CopyArray(SourceArray As Array) As Array
            If SourceArray Is Nothing Then Return Nothing
            Return DirectCast(SourceArray.Clone, Array)
        End Function

        ''' <summary>The text of item Index of a ComboBox or ListBox.</summary>
        Public Function GetItemString(Control As Control, Index As Integer) As String
            Dim Item As Object
            If TypeOf Control Is ComboBox Then Item = DirectCast(Control, ComboBox).Items(Index) Else Item = DirectCast(Control, ListBox).Items(Index)
            Return DirectCast(Control, ListControl).GetItemText(Item)
        End Function

        Public Function PixelsToTwipsX(X As Double) As Double
            Return X * 1440 / ScreenDpi().Width
        End Function

        Public Function PixelsToTwipsY(Y As Double) As Double
            Return Y * 1440 / ScreenDpi().Height
        End Function

        Public Function TwipsToPixelsX(X As Double) As Double
            Return X * ScreenDpi().Width / 1440
        End Function

        Public Function TwipsToPixelsY(Y As Double) As Double
            Return Y * ScreenDpi().Height / 1440
        End Function

        ''' <summary>The screen's dots per inch, across and down.</summary>
        Private Function ScreenDpi() As SizeF
            Using g As Graphics = Graphics.FromHwnd(IntPtr.Zero)
                Return New SizeF(g.DpiX, g.DpiY)
            End Using
        End Function

        Public Function FontChangeBold(CurrentFont As Font, Bold As Boolean) As Font
            Dim Style As FontStyle = If(Bold, CurrentFont.Style Or FontStyle.Bold, CurrentFont.Style And Not FontStyle.Bold)
            Return New Font(CurrentFont, Style)
        End Function

        Public Sub ShowForm(Form As Form, Modal As Integer, Optional OwnerForm As Form = Nothing)
            If Modal = FormShowConstants.Modal Then Form.ShowDialog(OwnerForm) Else Form.Show(OwnerForm)
        End Sub
    End Module
End Namespace
