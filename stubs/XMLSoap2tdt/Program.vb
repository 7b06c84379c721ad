' Stand-in for the maker's converter XMLSoap2tdtNP.exe (and XMLSoap2tdt.exe, the ChannelAdvisors
' download's), which XMLSoapM.XMLSoap2tdtSub shells to turn the SOAP replies a cart download saved
' into the tab-delimited .tdt file the import reads.
Imports System.IO

Namespace XMLSoap2tdt
    ''' <summary>
    ''' XMLSoap2tdtNP 38nnnn37,[,]&lt;base&gt;[,&lt;names file&gt;],&lt;settings&gt;: the base is the
    ''' input path without extension; when the names file is given (the form with the leading empty
    ''' field) it lists the XML files to read, one a line, else &lt;base&gt;.XML is read. Of the
    ''' comma-separated settings, the second names the line element (e.g. LineItemList) and the
    ''' thirteenth the order element (e.g. OrderList); when they name no order element, the template
    ''' named tenth (as given, else in the XMLs folder beside the status log) names them: its root
    ''' element the order and its innermost element the line. The columns are named by the element
    ''' paths, as the program's own XML2File names them. Writes &lt;base&gt;.tdt, one row a line of an order (an order without
    ''' lines gives one row), its fields then its line's fields, each followed by a tab, under a
    ''' heading row; then the status log &lt;folder&gt;&lt;its own name&gt;&lt;name&gt;.log, "0,..." on
    ''' success or "1,reason", in the base's folder, or its parent when that folder is Data. The
    ''' program names it XMLSoap2tdtNP, XMLSoap2TdtNP and XMLSoap2tdt: the build puts it beside the
    ''' program under each name.
    ''' </summary>
    Module Program
        Function Main() As Integer
            Dim Fields As String() = String.Join(" ", Environment.GetCommandLineArgs.Skip(1)).Split(","c)
            Dim NamesForm As Boolean = Fields.Length > 3 AndAlso Fields(1) = ""
            Dim Base As String = Fields(If(NamesForm, 2, 1)).Trim
            Dim Names As String = If(NamesForm, Fields(3).Trim, "")
            Dim Settings As String() = Fields.Skip(If(NamesForm, 4, 2)).ToArray
            Dim Setting As Func(Of Integer, String) = Function(i) If(i < Settings.Length, Settings(i).Trim, "")
            Dim Cut As Integer = Math.Max(Base.LastIndexOf("\"c), Base.LastIndexOf("/"c))
            Dim Folder As String = Base.Substring(0, Cut + 1)
            Dim LogFolder As String = Folder
            If LogFolder.TrimEnd("\"c, "/"c).EndsWith("Data", StringComparison.OrdinalIgnoreCase) Then LogFolder = LogFolder.TrimEnd("\"c, "/"c).Substring(0, LogFolder.TrimEnd("\"c, "/"c).Length - 4)
            Dim LogFFn As String = LogFolder & Path.GetFileNameWithoutExtension(Environment.GetCommandLineArgs(0)) & Base.Substring(Cut + 1) & ".log"
            Try
                Dim Files As List(Of String) = If(Names <> "" AndAlso File.Exists(Names), File.ReadAllLines(Names).Where(Function(l) l.Trim <> "").ToList, New List(Of String) From {Base & ".XML"})
                Dim OrderTag As String = Setting(12), LineTag As String = Setting(1)
                If OrderTag = "" AndAlso Setting(9) <> "" Then
                    Dim Template As XElement = XElement.Load(If(File.Exists(Setting(9)), Setting(9), LogFolder & "XMLs\" & Setting(9)))
                    OrderTag = Template.Name.LocalName
                    LineTag = Template.DescendantsAndSelf.OrderBy(Function(e) e.Ancestors.Count).Last.Name.LocalName
                End If
                Dim Rows As New List(Of Dictionary(Of String, String))
                For Each FFn As String In Files
                    Convert(XElement.Parse(File.ReadAllText(FFn.Trim)), OrderTag, LineTag, Rows)
                Next
                Dim Columns As List(Of String) = Rows.SelectMany(Function(r) r.Keys).Distinct.ToList
                Dim Temp As String = Folder & "~" & Base.Substring(Cut + 1) & ".tdt"
                Using W As New StreamWriter(Temp, False)
                    W.WriteLine(String.Concat(Columns.Select(Function(c) c & vbTab)))
                    For Each R As Dictionary(Of String, String) In Rows
                        W.WriteLine(String.Concat(Columns.Select(Function(c) If(R.ContainsKey(c), R(c), "") & vbTab)))
                    Next
                End Using
                If File.Exists(Base & ".tdt") Then File.Delete(Base & ".tdt")
                File.Move(Temp, Base & ".tdt")
                File.WriteAllText(LogFFn, "0," & Rows.Count & " rows from " & Files.Count & " files" & vbCrLf)
                Return 0
            Catch ex As Exception
                File.WriteAllText(LogFFn, "1," & ex.Message.Replace(",", ";").Replace(vbCrLf, " ") & vbCrLf)
                Return 1
            End Try
        End Function

        ''' <summary>Adds a row for each line of each order element in pDoc (each order element when no line element is named).</summary>
        Private Sub Convert(pDoc As XElement, pOrderTag As String, pLineTag As String, pRows As List(Of Dictionary(Of String, String)))
            Dim Orders As List(Of XElement) = If(pOrderTag = "", pDoc.Elements.ToList,
                pDoc.DescendantsAndSelf.Where(Function(e) e.Name.LocalName = pOrderTag AndAlso Not e.Ancestors.Any(Function(a) a.Name.LocalName = pOrderTag)).ToList)
            For Each Order As XElement In Orders
                Dim Head As New Dictionary(Of String, String)
                Leaves(Order, "", pLineTag, Head)
                Dim Lines As List(Of XElement) = If(pLineTag = "", New List(Of XElement),
                    Order.Descendants.Where(Function(e) e.Name.LocalName = pLineTag AndAlso Not e.Ancestors.Any(Function(a) a.Name.LocalName = pLineTag)).ToList)
                If Lines.Count = 0 Then pRows.Add(Head)
                For Each Line As XElement In Lines
                    Dim Row As New Dictionary(Of String, String)(Head)
                    Leaves(Line, pLineTag, "", Row)
                    pRows.Add(Row)
                Next
            Next
        End Sub

        ''' <summary>
        ''' The text of each leaf element and each attribute under pElement, named by its path from
        ''' pElement (Status:OrderStatusId, Manufacturer@ManufacturerId) after pPrefix; the first of
        ''' a repeated path is kept and the subtrees named pSkip are left out.
        ''' </summary>
        Private Sub Leaves(pElement As XElement, pPrefix As String, pSkip As String, pOut As Dictionary(Of String, String))
            For Each A As XAttribute In pElement.Attributes.Where(Function(x) Not x.IsNamespaceDeclaration)
                Add(pOut, pPrefix & "@" & A.Name.LocalName, A.Value)
            Next
            For Each E As XElement In pElement.Elements
                If pSkip <> "" AndAlso E.Name.LocalName = pSkip Then Continue For
                Dim Name As String = If(pPrefix = "", "", pPrefix & ":") & E.Name.LocalName
                If E.HasElements OrElse E.HasAttributes Then Leaves(E, Name, pSkip, pOut)
                If Not E.HasElements Then Add(pOut, Name, E.Value)
            Next
        End Sub

        Private Sub Add(pOut As Dictionary(Of String, String), pName As String, pValue As String)
            If Not pOut.ContainsKey(pName) Then pOut(pName) = pValue.Replace(vbTab, " ").Replace(vbCr, " ").Replace(vbLf, " ").Trim
        End Sub
    End Module
End Namespace
