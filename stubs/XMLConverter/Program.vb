' Stand-in for the maker's converter XMLConverter.exe, which the weltaVio (awsweltaVioSupport.vb) and
' Shopify downloads shell to turn the order XML they saved into the tab-delimited .tdt file the import
' reads, through the cart's XSLT file.
Imports System.IO
Imports System.Xml.Xsl

Namespace XMLConverter
    ''' <summary>
    ''' XMLConverter &lt;n&gt; [PTH=&lt;folder&gt;] /XSLTFile=&lt;xslt&gt; | /XSLTNAME=&lt;name&gt;
    ''' /FILE=&lt;xml&gt; /OUTFFN=&lt;tdt&gt; /StatusFFn=&lt;log&gt;: "~" in a path stands for a
    ''' space (the XSLT file's path is passed as it is). /XSLTNAME names &lt;name&gt;.XSLT in the
    ''' XMLs folder of the working folder, PTH, else the status log's folder. The XML file is
    ''' transformed by the XSLT into the .tdt file; the status log then says "0,&lt;lines&gt; lines"
    ''' or "1,reason". The log is written before the .tdt file is put in place, as the callers wait
    ''' for the log and then read the file.
    ''' </summary>
    Module Program
        Function Main() As Integer
            Dim Args As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            Dim Key As String = ""
            For Each Word As String In Environment.GetCommandLineArgs.Skip(1)
                Dim Eq As Integer = Word.IndexOf("="c)
                If (Word.StartsWith("/") OrElse Word.StartsWith("PTH=", StringComparison.OrdinalIgnoreCase)) AndAlso Eq > 0 Then
                    Key = Word.Substring(0, Eq).TrimStart("/"c)
                    Args(Key) = Word.Substring(Eq + 1)
                ElseIf Key <> "" Then
                    Args(Key) &= " " & Word
                End If
            Next
            Dim Arg As Func(Of String, String) = Function(k) If(Args.ContainsKey(k), If(k = "XSLTFile", Args(k), Args(k).Replace("~", " ")), "")
            Dim Status As String = Arg("StatusFFn")
            Try
                Dim Xslt As String = Arg("XSLTFile")
                If Xslt = "" Then
                    Dim Folder As String = If(Arg("PTH") <> "", Arg("PTH"), Status.Substring(0, Math.Max(Status.LastIndexOf("\"c), Status.LastIndexOf("/"c)) + 1))
                    Xslt = Folder.TrimEnd("\"c, "/"c) & "\XMLs\" & Arg("XSLTNAME") & ".XSLT"
                End If
                Dim Transform As New XslCompiledTransform
                Transform.Load(Xslt)
                Dim Temp As String = Arg("OUTFFN") & ".tmp"
                Using W As New StreamWriter(Temp, False, New Text.UTF8Encoding(False))
                    Transform.Transform(Arg("FILE"), Nothing, W)
                End Using
                Dim Lines As Integer = File.ReadAllLines(Temp).Count(Function(l) l.Trim <> "")
                File.WriteAllText(Status, "0," & Lines & " lines" & vbCrLf)
                If File.Exists(Arg("OUTFFN")) Then File.Delete(Arg("OUTFFN"))
                File.Move(Temp, Arg("OUTFFN"))
                Return 0
            Catch ex As Exception
                File.WriteAllText(Status, "1," & ex.Message.Replace(",", ";").Replace(vbCrLf, " ") & vbCrLf)
                Return 1
            End Try
        End Function
    End Module
End Namespace
