Option Explicit On

Imports System.IO
Imports System.Xml
Imports System.Xml.XPath
Imports MSXML2


''' <summary>
''' Holds the parse state shared by XMLMakeArray and the recursive XMLMakeFromNode. XML2FileSetUp
''' resets part of it before each conversion and then reads XMLAR back, so conversions must run one
''' at a time.
''' </summary>
Module XML2FileM


    ''' <summary>
    ''' Major and minor MSXML version numbers, matching the DOMDocument40 objects created in this
    ''' module.
    ''' </summary>
    Public Const iMSXMLMajor As Short = 4
    Public Const iMSXMLMinor As Short = 0

    ''' <summary>
    ''' Element name recorded at each nesting level, with index 0 the root. A child whose name
    ''' equals any entry from level 0 up to the current level is treated as a repeat and starts a
    ''' new row.
    ''' </summary>
    Private NodeNamesAR() As String
    Private nnNdx As Short
    ''' <summary>
    ''' Reset to False for each child and set to True once that child is recorded as a new name
    ''' rather than a repeat.
    ''' </summary>
    Private NewNameBol As Boolean

    ''' <summary>
    ''' Column where each level's element began. A repeated element sends iCol back here. -1000
    ''' marks a level not yet seen.
    ''' </summary>
    Private iColNodeStartAR() As Short
    ''' <summary>
    ''' Column reached when the walk descended into a child element at that level.
    ''' </summary>
    Private iColNodeEndAR() As Short

    ''' <summary>
    ''' Output table indexed (column, row). Row 0 holds the colon-joined header paths and rows from
    ''' 1 hold values.
    ''' </summary>
    Private XMLAR(,) As String
    ''' <summary>
    ''' iCol is the next column to write, iColLast the widest column reached, iRow the current data
    ''' row, and iXNdx counts XMLMakeArray calls since the last reset.
    ''' </summary>
    Private iCol As Short, iColLast As Short, iRow As Integer, iXNdx As Short

    Private MySar() As String
    ''' <summary>
    ''' HdrAR holds the element name at each depth of the current path, and joining it gives a
    ''' column header. iLevel is the current recursion depth.
    ''' </summary>
    Private HdrAR() As String, iLevel As Short

    ''' <summary>
    ''' Reads pPathIn &amp; pFnInNoExt &amp; ".xml" unless pXML is supplied, then writes the
    ''' flattened table as a tab-delimited ".tdt" file with the same base name. pFFnOut appears only
    ''' in the log text. Returns True only when XML2FileSetUp succeeds.
    ''' </summary>
    Public Function XML2File(ByRef pPathIn As String, ByRef pFnInNoExt As String, _
                             ByRef pFFnOut As String, Optional ByRef pXML As String = "", _
                             Optional pOpen As Boolean = True, _
                             Optional pClose As Boolean = True) As Boolean
        ' a wrapper that sets up pDlm
        ' calls XML2FileSetUp

        Dim i As Integer, s As Integer, o As Integer

        On Error GoTo L0

        Dim myFFn As String, MyPath As String
        Dim MyXML As String

        fnDebug("XML 2 File " & pPathIn & " " & pFnInNoExt & " " & pFFnOut, 5, False, True, True, False, False, 100000, 10000000L)

        MyPath = pPathIn
        ' The separator is added only for the output path. The input name on the next step uses
        ' pPathIn as given, so callers must pass it with a trailing backslash.
        If Right(MyPath, 1) <> "\" Then MyPath = MyPath & "\"

        myFFn = pPathIn & pFnInNoExt & ".xml"

        If pXML = "" Then
            Dim MyFile As Short, MyMsg As String

            MyFile = FreeFile()
            MyXML = ""
            ' Recorded so the error 70 prompt can name the file that was in use.
            TheFFN = myFFn

            FileOpen(MyFile, myFFn, OpenMode.Input)
            Do Until EOF(MyFile)
                myFFn = LineInput(MyFile)
                ' Lines are joined with CR and LF removed, and tabs become spaces. For
                ' example, the lines "<a>" and "<b>x</b></a>" become "<a><b>x</b></a>".
                myFFn = Replace(Replace(Replace(myFFn, vbCr, ""), vbLf, ""), vbTab, " ")
                MyXML = MyXML & myFFn
            Loop
            FileClose(MyFile)
        Else
            ' Caller-supplied XML is used as is. XMLNames2File has already flattened it the same
            ' way.
            MyXML = pXML
        End If

        Dim pAR2(,) As String
        Dim MyDlm As String, MyOpen As Boolean, MyClose As Boolean
        Dim MyFFN2 As String, MyReason As String

        ' For example, path "D:\in\" with base "sales" gives the output "D:\in\sales.tdt".
        myFFn = MyPath & pFnInNoExt & ".tdt"
        MyDlm = vbTab
        MyOpen = pOpen : MyClose = pClose
        MyReason = ""

        ' pOpen and pClose are passed through so the caller decides whether this call opens and
        ' closes the output.
        XML2File = XML2FileSetUp(pXML:=MyXML, pOutFFN:=myFFn, pDLM:=MyDlm, pOpen:=MyOpen, _
                                 pClose:=MyClose, pOutReason:=MyReason)

        fnDebug("XML 2 exit " & XML2File & " PathIn=" & pPathIn & " " & pFnInNoExt & " " & pFFnOut, 5, False, True, True, False, False, 100000, 10000000L)

        Exit Function

L0:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "XML 2 File Err=" & Ern & " " & Erd
        ' VB error 70 is "Permission denied", as when another process holds the file. Cancel stops
        ' the operation, and any other answer makes Resume retry the failing statement.
        If Ern = 70 Then
            Msg = "Another process is using the below file. Hit OK when it is freed" & vbCrLf & _
                   TheFFN & vbCrLf & Msg & vbCrLf
            DoErrorsNoReturn(Msg, "WARNING" & vbTab & vbTab & vbTab & Msg, _
            "Click YES to continue, NO to terminate, Cancel to STOP ", 3, 7, True, False, True, 1, True, Nothing)
            If retB = vbCancel Then
                frmMain.lblMsg.Text = "XML Operation canceled (1)"
                Exit Function
            End If
            Resume
        End If
        If MyTesting Then
            MyMsgBox(Msg, Nothing, "", Nothing, Nothing, Nothing)
            Stop
            Exit Function
            Resume
        End If

        ' Any other error is reported as critical, and the function returns False because its
        ' result was never set.
        DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & vbTab & vbTab & vbTab & Msg, _
        "Click YES to continue, NO to terminate", 4, 7, False, False, True, 1, True, Nothing)

    End Function
    ''' <summary>
    ''' Resets the per-level state and builds XMLAR through XMLMakeArray. It then finds which
    ''' columns hold any value and writes every row, joining the kept columns with pDLM. Returns
    ''' True only when the whole table was written.
    ''' </summary>
    Private Function XML2FileSetUp(ByRef pXML As String, ByRef pOutFFN As String, _
                                    Optional ByRef pDLM As String = vbTab, _
                                    Optional pOpen As Boolean = True, _
                                    Optional pClose As Boolean = True, _
                                    Optional ByRef pOutReason As String = "") As Boolean

        ' Input XML file
        ' output TDT file

        Dim i As Integer, o As Integer
        Static s As Short

        Dim sh As MSXML2.DOMDocument40 = New MSXML2.DOMDocument40Class
        Dim myXML As String, myFFn As String

        On Error GoTo L2

        fnDebug("XML 2 File Set Up" & pOutFFN, 5, False, True, True, False, False, 100000, 10000000L)

        nnNdx = 0

        ' Eight slots cover levels 0 to 7. XMLMakeFromNode grows the arrays when the depth goes
        ' past this.
        ReDim NodeNamesAR(nnNdx + 7)
        ReDim iColNodeStartAR(nnNdx + 7)
        ReDim iColNodeEndAR(nnNdx + 7)
        Dim cc1 As Integer
        For cc1 = 0 To UBound(iColNodeStartAR)
            iColNodeStartAR(cc1) = -1000
            iColNodeEndAR(cc1) = -1000
        Next cc1
        ' Reset so the next XMLMakeArray call counts from 0.
        iXNdx = -1

        Dim iMaxLevels As Integer
        iMaxLevels = 10

        Dim MySar(iMaxLevels) As Object
        Dim MyBar(iMaxLevels) As Object
        Dim MyCar(iMaxLevels) As Object
        Dim MyDar(iMaxLevels) As Object
        Dim MyEar(iMaxLevels) As Object

        ' XMLAR starts at 11 by 11 and grows as XMLMakeFromNode writes. HdrAR starts with the same
        ' eight levels as NodeNamesAR.
        ReDim XMLAR(10, 10)
        ReDim HdrAR(7)

        ' A failed parse skips all writing and returns False.
        If XMLMakeArray(pXML, XMLAR) = False Then GoTo L0

        ' Marks the columns with a non-empty value in some row from 1 onward. Row 0 is not
        ' checked, so a column such as "Root:Item:Note" whose rows are all empty is left out of
        ' the output, header included.
        Dim iVecIdx() As Boolean
        ReDim iVecIdx(UBound(XMLAR, 1))
        Dim iMaxCols As Short
        iMaxCols = UBound(XMLAR, 1)
        For iCol = 0 To iMaxCols
            Dim jRows As Integer
            jRows = UBound(XMLAR, 2)
            For iRow = 1 To jRows
                If XMLAR(iCol, iRow) <> "" Then
                    iVecIdx(iCol) = True
                    Exit For
                End If
            Next iRow
        Next iCol

        TheFFN = pOutFFN
        If pOpen Or s < 1 Then
            s = FreeFile()
            ' Output mode creates the file or truncates an existing one.
            FileOpen(s, pOutFFN, OpenMode.Output)
        End If

        Dim strLine As String
        Dim bRowHasVal As Boolean
        ' Row 0 is written first, so the file's first line is the header.
        For iRow = 0 To UBound(XMLAR, 2)

            strLine = ""
            bRowHasVal = False
            For iCol = 0 To UBound(XMLAR, 1)
                If iVecIdx(iCol) = False Then Continue For
                myFFn = XMLAR(iCol, iRow)
                If myFFn <> "" Then bRowHasVal = True
                ' Quoting applies only with a comma delimiter and a field containing a comma.
                ' Inner quotes are doubled, then the field is wrapped, so a,"b" becomes "a,""b""".
                If pDLM = "," Then
                    If InStr(myFFn, ",") > 0 Then
                        myFFn = Replace(myFFn, """", """""")
                        myFFn = """" & myFFn & """"
                    End If
                End If
                ' Every field, the last included, is followed by the delimiter, so each line ends
                ' with one.
                strLine = strLine & myFFn & pDLM
            Next iCol
            If iRow = 0 Or bRowHasVal Then PrintLine(s, strLine)

        Next iRow

        If pClose Then
            FileClose(s)
            s = 0
        End If
        XML2FileSetUp = True

L0:
        fnDebug("XML 2 File Set Up Exit " & XML2FileSetUp & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000L)
        Exit Function

L2:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "XML 2 File Set Up Err=" & Ern & " " & Erd
        ' Same locked-file retry as in XML2File. Here Cancel leaves through L0 with the result
        ' False.
        If Ern = 70 Then
            Msg = "Another process is using the below file. Hit OK when it is freed" & vbCrLf & _
                   TheFFN & vbCrLf & Msg & vbCrLf
            DoErrorsNoReturn(Msg, "WARNING" & vbTab & vbTab & vbTab & Msg, _
            "Click YES to continue, NO to terminate, Cancel to STOP ", 3, 7, True, False, True, 1, True, Nothing)
            If retB = vbCancel Then
                frmMain.lblMsg.Text = "XML Operation canceled (1)"
                GoTo L0
            End If
            Resume
        End If
        If MyTesting Then
            MyMsgBox(Msg, Nothing, "", Nothing, Nothing, Nothing)
            Stop
            If s > 0 Then FileClose(s)
            Resume
        End If
        ' The output handle is closed before reporting, and the message is returned through
        ' pOutReason.
        If s > 0 Then FileClose(s) : s = 0
        pOutReason = Msg
        DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & vbTab & vbTab & vbTab & Msg, _
                               "Click YES to continue, NO to terminate", 4, 7, False, False, True, 1, True, Nothing)
        ' Clears the error and leaves through the exit log with the result False.
        Resume L0

    End Function


    ''' <summary>
    ''' Walks pNode's children in document order. A child named like an element already recorded at
    ''' this or a higher level starts a new row: the current row is copied down and iCol returns to
    ''' that level's start column. A leaf, meaning an element with no children or only a text child,
    ''' writes its text at (iCol, iRow) and its path at row 0, then moves right. Any other element
    ''' recurses one level deeper.
    ''' </summary>
    Private Function XMLMakeFromNode(ByRef pNode As MSXML2.IXMLDOMNode, ByRef pAR(,) As String, _
                                     Optional ByRef pRedimIncr As Object = 10) As Boolean
        ' Recursive


        Dim i As Integer, s As Integer, o As Integer      ' counter integers

        Dim myR As MSXML2.IXMLDOMNode
        Dim MyF As String, MyT As String, MyOpen As Boolean, MyClose As Boolean
        Dim MyFFN As String
        Dim myMsg As String
        Dim nn As String, nv As String, vs As String, tv As String, MyVal As Object
        Dim nt As String, nts As Short

        Dim sh As MSXML2.DOMDocument40 = New MSXML2.DOMDocument40Class

        On Error GoTo L1

        fnDebug("XML Make From Node Entered " & pNode.nodeName, 8, False, True, True, False, False, 100000, 10000000L)

        ' Incremented on entry and decremented on exit, so iLevel is the depth of pNode's children
        ' and indexes HdrAR and NodeNamesAR.
        iLevel = iLevel + 1
        ' Grows the per-level arrays once the depth passes their upper bound.
        If iLevel > UBound(NodeNamesAR) Then
            ReDim Preserve HdrAR(iLevel + 5)
            ReDim Preserve NodeNamesAR(iLevel + 5)
            ReDim Preserve iColNodeStartAR(iLevel + 5)
            ReDim Preserve iColNodeEndAR(iLevel + 5)
        End If
        Dim iChildCount As Short
        iChildCount = 0
        If Not (pNode.childNodes Is Nothing) Then iChildCount = pNode.childNodes.length

        nn = "" : nv = "" : vs = "" : tv = "" : MyF = "" : nt = "" : MyVal = -23

        Dim strLine As String, strVal As String

        Dim cc As Short

        For cc = 0 To iChildCount - 1

            myR = pNode.childNodes.item(cc)
            ' evaluate if l is new then redim xmlar

            nn = myR.nodeName
            ' With this name at the current depth, the joined HdrAR gives the path from the root
            ' to this child.
            HdrAR(iLevel) = nn
            ' An element's text includes the text of all its descendants. It is used only when the
            ' element is a leaf.
            nv = myR.text
            tv = pNode.nodeTypeString
            MyVal = myR.nodeType
            nt = myR.nodeTypeString
            nts = myR.childNodes.length

            If nn = "Control" Then
                i = i
            End If
            NewNameBol = False
            If NodeNamesAR(iLevel) <> "" Then
                ' if doesn't equal parent then not child for redim check
                If NodeNamesAR(iLevel) <> MyF Then
                    i = i
                End If
            End If

            ' Example: when a second <Item> follows the first under the same parent, it matches
            ' here. If the repeat starts at column 2 and row 4 holds a parent value in column 0,
            ' row 5 receives that value and columns from 2 are filled again as the repeat is read.
            For i = 0 To iLevel
                If nn = NodeNamesAR(i) Then
                    For o = 0 To UBound(pAR, 1)
                        s = iRow + 1
                        ' Rows are the last dimension, so ReDim Preserve can grow them directly,
                        ' with ten spare rows each time.
                        If s > UBound(pAR, 2) Then ReDim Preserve pAR(UBound(pAR, 1), s + 10)
                        ' A repeated root record takes only the root's own values, not the last record's.
                        If i <> 1 OrElse o < iColNodeStartAR(1) Then pAR(o, s) = pAR(o, iRow)
                    Next o
                    iCol = iColNodeStartAR(i)
                    iRow = iRow + 1
                    ' A repeat skips recording its name and start column and goes straight to the
                    ' write-or-recurse step.
                    GoTo L0
                End If
            Next i


            NewNameBol = True

            If iLevel = 1 Then
                i = i
            End If

            If nn = "Control" Then
                i = i
            End If

            If NodeNamesAR(iLevel) <> "" And NodeNamesAR(iLevel) <> nn Then
                If nn = "Control" Then
                End If
            End If

            If nn = "Control" Then
                i = i
            End If

            If nn <> NodeNamesAR(iLevel) And NodeNamesAR(iLevel) <> "" Then
                i = i
            End If

            ' A new name is recorded with the column where its values begin.
            NodeNamesAR(iLevel) = nn      ' this comes from the iLevel that came from ParentNode Name
            iColNodeStartAR(iLevel) = iCol
L0:
            Dim tagDOM3 As Short

            ' A text child ends this node's loop. Its content was already taken through the
            ' parent's text when the parent was treated as a leaf.
            If MyVal = tagDOMNodeType.NODE_TEXT Then Exit For

            ' ReDim Preserve can change only the last dimension, so columns are widened by copying
            ' through s2AR into a re-sized pAR, with five spare columns.
            If iCol > UBound(pAR, 1) Then
                ReDim s2AR(iCol + 5, UBound(pAR, 2))
                For i = 0 To UBound(pAR, 1)
                    For s = 0 To UBound(pAR, 2)
                        s2AR(i, s) = pAR(i, s)
                    Next s
                Next i
                ReDim pAR(UBound(s2AR, 1), UBound(s2AR, 2))
                For i = 0 To UBound(pAR, 1)
                    For s = 0 To UBound(pAR, 2)
                        pAR(i, s) = s2AR(i, s)
                    Next s
                Next i
                i = i
            End If
            ' Drops a leading colon left in a header cell.
            If Left(pAR(iCol, 0), 1) = ":" Then pAR(iCol, 0) = Mid(pAR(iCol, 0), 2)

            ' With one child, that child's type decides whether this element is a leaf.
            If nts = 1 Then
                MyVal = myR.firstChild.nodeType
                nt = myR.nodeTypeString
            End If

            ' A leaf has no children or only a single text child.
            If nts = 0 Or (nts = 1 And MyVal = tagDOMNodeType.NODE_TEXT) Then

                If iCol > UBound(pAR, 1) Then
                    ReDim s2AR(iCol + 5, UBound(pAR, 2))
                    For i = 0 To UBound(pAR, 1)
                        For s = 0 To UBound(pAR, 2)
                            s2AR(i, s) = pAR(i, s)
                        Next s
                    Next i
                    ' The widened copy in s2AR replaces pAR.
                    pAR = Microsoft.VisualBasic.Compatibility.VB6.Support.CopyArray(s2AR)
                End If

                ' Adds pRedimIncr spare rows beyond iRow.
                If iRow > UBound(pAR, 2) Then
                    ReDim Preserve pAR(UBound(pAR, 1), iRow + pRedimIncr)
                End If


                ' write data to pAR
                If iCol > UBound(pAR, 1) Then

                    ReDim s2AR(iCol + 5, UBound(pAR, 2))
                    For i = 0 To UBound(pAR, 1)
                        For s = 0 To UBound(pAR, 2)
                            s2AR(i, s) = pAR(i, s)
                        Next s
                    Next i
                    ReDim pAR(UBound(s2AR, 1), UBound(s2AR, 2))
                    For i = 0 To UBound(pAR, 1)
                        For s = 0 To UBound(pAR, 2)
                            pAR(i, s) = s2AR(i, s)
                        Next s
                    Next i
                    i = i
                End If
                ' Empty deeper HdrAR slots leave trailing colons, which TrimChar removes. For
                ' example, {"Order","Item","Sku","",""} joins to "Order:Item:Sku::" and becomes
                ' "Order:Item:Sku".
                tv = TrimChar(Join(HdrAR, ":"))
                ' The first header written for a column is kept. A later, different path in the
                ' same column does not replace it.
                If pAR(iCol, 0) <> "" And pAR(iCol, 0) <> tv Then
                    i = i
                Else
                    pAR(iCol, 0) = tv
                End If
                ' Removes a trailing colon left in the header cell.
                If Right(pAR(iCol, 0), 1) = ":" Then
                    pAR(iCol, 0) = Left(pAR(iCol, 0), Len(pAR(iCol, 0)) - 1)
                End If
                If pAR(iCol, iRow) <> "" Then
                    i = i
                End If
                If nn = "Control" Then
                    i = i
                End If
                ' Overwrites any value already in this cell. The copied-down row keeps only the
                ' cells that are not written again.
                pAR(iCol, iRow) = nv
                ' The next leaf at this level goes to the next column.
                iCol = iCol + 1
            Else
                If nn = "Control" Then
                    i = i
                End If
                ' Records the column where this level descended before the recursive call.
                iColNodeEndAR(iLevel) = iCol
                ' A failure deeper down stops this level with False.
                If XMLMakeFromNode(myR, pAR, 10) = False Then Exit Function
            End If
        Next cc
        ' Clearing this depth keeps it out of the headers of later siblings at shallower levels.
        HdrAR(iLevel) = ""
        iLevel = iLevel - 1
        ' Tracks the widest column reached.
        If iCol > iColLast Then iColLast = iCol
        ' Finishing a child of the root element, which brings the walk back to level 1, ends a
        ' record, so the next root child starts on a new row. A next child that repeats a
        ' recorded name gets its new row from the repeat step instead.
        If iLevel = 1 Then
            If pNode.nextSibling Is Nothing OrElse _
               (pNode.nextSibling.nodeName <> NodeNamesAR(0) AndAlso pNode.nextSibling.nodeName <> NodeNamesAR(1)) Then
                iRow = iRow + 1
            End If
        End If
        If NodeNamesAR(iLevel) = MyF Then
            i = i
        End If
        XMLMakeFromNode = True

        Exit Function

L1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "XML Make From Node Up Err=" & Ern & " " & Erd
        ' Outside testing, the error is reported as critical and the function returns False
        ' because its result was never set.
        If MyTesting Then
            MyMsgBox(Msg, Nothing, "", Nothing, Nothing, Nothing)
            Stop
            Resume
        End If
        DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & vbTab & vbTab & vbTab & Msg, _
                               "Click YES to continue, NO to terminate", 4, 7, False, False, True, 1, True, Nothing)

    End Function
    ''' <summary>
    ''' Parses pXML with an MSXML 4 DOM and checks that parsing succeeded and that nodes exist. It
    ''' then sends each document-level element to XMLMakeFromNode with its name as level 0. Returns
    ''' True only if every walk succeeds.
    ''' </summary>
    Public Function XMLMakeArray(ByRef pXML As String, ByRef pAR(,) As String, _
                                  Optional ByRef pOutReason As String = "") As Boolean

        Dim i As Integer, jc As Integer, s As Integer, o As Integer      ' counter integers

        Dim myR As MSXML2.IXMLDOMNode, t As String
        Dim MyF As String, MyT As String, MyOpen As Boolean, MyClose As Boolean
        Dim MyFFN As String
        Dim myMsg As String
        Dim nn As String, nv As String, vs As String, tv As String, MyVal As Object
        Dim nt As String, nts As String, MyNodeVal As Object

        Dim sh As MSXML2.DOMDocument40

        On Error GoTo L2

        fnDebug("XML Make Array Entered ", 5, False, True, True, False, False, 100000, 10000000L)
        fnDebug(pXML, 7, True, True, True, False, False, 100000, 10000000L)

        iXNdx = iXNdx + 1
        ' Row 0 is reserved for headers, so data starts at row 1, and a new file at column 0.
        iRow = 1
        iCol = 0

        sh = New MSXML2.DOMDocument40Class
        ' External DTDs and entities are not fetched while parsing.
        sh.resolveExternals = False
        sh.loadXML(pXML)
        sh.async = False
        ' Starts at 0 so the first XMLMakeFromNode call raises the depth to 1.
        iLevel = -0

        If Not (sh.attributes Is Nothing) Then jc = sh.attributes.length
        jc = jc

        ' A parse error is shown in the status label and reported, and the function returns False.
        If sh.parseError.errorCode <> 0 Then
            Msg = "XML Doc Parse Error " & sh.parseError.errorCode & " " & sh.parseError.reason
            frmMain.lblMsg.Text = Msg
            DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, _
                                   "Click YES to continue, NO to terminate", 4, 7, False, False, True, 1, True, Nothing)
            GoTo L1
        End If

        If (sh.childNodes Is Nothing) Then
            Msg = "XML Make Array Doc Child nodes is nothing " & sh.parseError.errorCode & " " & sh.parseError.reason
            DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, _
                                   "Click YES to continue, NO to terminate", 4, 7, False, False, True, 1, True, Nothing)
            GoTo L1
        End If

        s = sh.childNodes.length
        ' A document with no nodes at all is reported and returns False.
        If s < 1 Then
            Msg = "XML DOC has not child nodes " & sh.parseError.errorCode & " " & sh.parseError.reason
            DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, _
                                   "Click YES to continue, NO to terminate", 4, 7, False, False, True, 1, True, Nothing)
            GoTo L1
        End If


        ' top level (root) parent node
        Dim myNode As MSXML2.IXMLDOMNode
        For i = 0 To s - 1
            nn = "" : nv = "" : vs = "" : tv = "" : MyF = "" : nt = "" : MyNodeVal = ""
            myNode = sh.childNodes.item(i)
            nn = myNode.nodeName
            vs = myNode.baseName
            tv = myNode.nodeTypedValue
            nt = myNode.nodeTypeString
            MyNodeVal = myNode.nodeValue
            MyVal = myNode.nodeType
            nv = myNode.text

            ' Only element nodes are walked, so declarations, comments and processing instructions
            ' at document level are skipped.
            If MyVal = MSXML2.tagDOMNodeType.NODE_ELEMENT Then
                NodeNamesAR(0) = nn
                HdrAR(0) = nn
                If XMLMakeFromNode(myNode, pAR) = False Then GoTo L1
            End If

        Next i

        XMLMakeArray = True
L1:
        fnDebug("XML Make Array Exit " & XMLMakeArray & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000L)
        Exit Function

L2:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "XML Make Array Err=" & Ern & " " & Erd
        Dim MyURLMSXML4 As String, MyAppM As String
        MyURLMSXML4 = "http://www.microsoft.com/downloads/details.aspx?familyid=3144b72b-b4f2-46da-b4b6-c5d7485f2b42&displaylang=en"
        MyAppM = "msxml.msi"
        ' VB error 429 means the COM object could not be created, here the MSXML 4 DOM. The user
        ' is offered a download, the code pauses, and then asks whether to continue. No calls
        ' CloseEnd, and Yes makes Resume retry the statement that failed.
        If Ern = 429 Then
            Msg = "Error " & Erd & vbCrLf & "It looks like " & MyAppM & " was not installed." & vbCrLf & "You can download msxml.msi (MS XML Core Services) V4 from Microsoft at " & _
            MyURLMSXML4 & vbCrLf & "Try Now?" & vbCrLf & "If this link does not work please go to Microsoft's web site and search for 'msxml'"

            DoErrorsNoReturn(Msg, "CRITICAL", "Click YES to continue, NO to terminate", 4, 7, True, False, True, 1, True, Nothing)

            MyT = LorveTorPath & MyAppM
            retB = ShellExecute(0, vbNullString, "https://downloads.vendor.example/downloads/" & MyAppM, vbNullString, LorveTorPath, SW_SHOWNORMAL)
            Sleep(60000)
            retB = MyMsgBox("Hit Yes after MSXML has installed or No to terminate.", vbYesNo, "", Nothing, Nothing, Nothing)
            If retB = vbNo Then
                CloseEnd()
            End If

            Resume
        End If
        If MyTesting Then
            MyMsgBox(Msg, Nothing, "", Nothing, Nothing, Nothing)
            Stop
            Resume
        End If
        DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & vbTab & vbTab & vbTab & Msg, _
                               "Click YES to continue, NO to terminate", 4, 7, False, False, True, 1, True, Nothing)

        ' Clears the error and leaves through the exit log with the result False.
        Resume L1

    End Function


    ''' <summary>
    ''' Strips leading and trailing colons. Inner runs of colons are collapsed only while a colon
    ''' remains at an end after the first trim. For example, "a::b::" becomes "a::b:", then the loop
    ''' turns it into "a:b:" and then "a:b". But "a::b:" becomes "a::b", keeping its inner run.
    ''' </summary>
    Public Function TrimChar(ByRef pS As Object, Optional ByRef pChar As Object = ":") As String

        Dim c As Integer, i As Integer, s As Integer, o As Integer
        TrimChar = pS

        Dim S2 As String
        S2 = pS
        If Right(S2, 1) = ":" Then S2 = Left(S2, Len(S2) - 1)
        If Left(S2, 1) = ":" Then S2 = Mid(S2, 2)
        ' Each pass collapses runs and trims one end character, so the string shrinks until no
        ' colon is left at the end.
        Do While Right(S2, 1) = ":"
            S2 = Replace(S2, "::::", ":")
            S2 = Replace(S2, "::::", ":")
            S2 = Replace(S2, ":::", ":")
            S2 = Replace(S2, "::", ":")
            If Right(S2, 1) = ":" Then S2 = Left(S2, Len(S2) - 1)
            If Left(S2, 1) = ":" Then S2 = Mid(S2, 2)
        Loop
        ' Handles strings that still begin with a colon after the first trims, using the same
        ' collapse-and-trim pass.
        Do While Left(S2, 1) = ":"
            S2 = Replace(S2, "::::", ":")
            S2 = Replace(S2, "::::", ":")
            S2 = Replace(S2, ":::", ":")
            S2 = Replace(S2, "::", ":")
            If Right(S2, 1) = ":" Then S2 = Left(S2, Len(S2) - 1)
            If Left(S2, 1) = ":" Then S2 = Mid(S2, 2)
        Loop
        TrimChar = S2
    End Function

    ''' <summary>
    ''' Reads each named XML file whole and derives its folder and base name. Each file is converted
    ''' through XML2File, with pOpen True for index 0 and pClose True for the last index. Returns
    ''' False at the first missing file or failed conversion.
    ''' </summary>
    Public Function XMLNames2File(ByVal pNamesAR() As String, _
                                    ByVal pFFnOut As String, _
                                    Optional pPutIn1File As Boolean = False) As Boolean
        ' One file from many files

        On Error GoTo L0

        Dim i As Long, s As String, MyNum As Double

        For i = 0 To UBound(pNamesAR, 1)
            If pNamesAR(i) <> "" Then
                TheFFN = pNamesAR(i)
                ' A missing file sets Msg and returns False without showing a dialog.
                If Not My.Computer.FileSystem.FileExists(TheFFN) Then
                    Msg = "File not found " & TheFFN
                    Exit Function
                End If
                Dim MyFSO As Scripting.FileSystemObject, MyFF As Scripting.File
                Dim MyTS As Scripting.TextStream
                MyFF = SysFileObj.GetFile(TheFFN)
                MyTS = MyFF.OpenAsTextStream(Scripting.IOMode.ForReading, _
                                             Scripting.Tristate.TristateFalse)
                s = MyTS.ReadAll()
                MyTS.Close()

                ' Example: "D:\in\sales001.xml" gives the last segment "sales001.xml" and the name
                ' parts {"sales001","xml"}.
                sAR = Split(TheFFN, "\")
                sarCnt = UBound(sAR, 1)
                sAR2 = Split(sAR(sarCnt), ".")
                sar2Cnt = UBound(sAR2, 1)
                Dim MyL As String
                ' Takes the part just before the last dot, so "a.b.xml" gives "b". The name needs
                ' at least one dot.
                MyL = sAR2(sar2Cnt - 1)
                If pPutIn1File Then
                    ' When merging, a three-digit numeric suffix is dropped, so "sales001" becomes
                    ' "sales".
                    If IsNumeric(Right(MyL, 3)) Then MyL = Left(MyL, Len(MyL) - 3)
                End If
                ' Blanking the last segment makes Join return the folder with a trailing
                ' backslash, which XML2File needs for its input path.
                sAR(sarCnt) = ""
                Dim MyPath As String
                MyPath = Join(sAR, "\")
                ' The same flattening XML2File applies when it reads a file itself.
                s = Replace(Replace(Replace(s, vbCr, ""), vbLf, ""), vbTab, " ")
                ' The comparisons give Booleans: only the entry at index 0 opens the output, and
                ' only the entry at the last index closes it.
                If XML2File(MyPath, MyL, pFFnOut, s, i = 0, i = UBound(pNamesAR, 1)) = False Then
                    Exit Function
                End If

            End If
        Next i

        XMLNames2File = True

        Exit Function

' Outside testing, the error is reported as critical and the function returns False because its
' result was never set.
L0:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "XML Names 2 File Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & Msg, _
        "Click YES to continue, NO to terminate", 4, 7, False, False, True, 1, True, Nothing)

    End Function


End Module
