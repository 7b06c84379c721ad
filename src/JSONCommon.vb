Imports System
Imports System.Collections.Generic
Imports System.Linq
Imports System.Text
Imports System.Diagnostics
Imports System.Windows.Forms
Imports System.Web.UI
Imports System.Web
Imports System.Xml
Imports System.Data
Imports System.Xml.Linq
Imports System.IO
Imports System.Runtime.Serialization.Json

Module JSONCommon
    ''' <summary>
    ''' Every non-empty JSON string in the list is appended into one shared DataTable, so rows from
    ''' all downloads end up in a single TDT file. Processing stops at the first string that fails,
    ''' and later strings are not read. The function returns True only when every step succeeds.
    ''' pOutReason then holds the failure text.
    ''' </summary>
    Public Function JSON2TDT(ByVal pJSONsLO As List(Of String), Optional ByRef pOutReason As String = "") As Boolean
        Dim Success As Boolean
        Dim ts1 As String = ""
        ' Initialize
        Dim dt As New DataTable
        Dim fbd As New FolderBrowserDialog
        pOutReason = ""
        Try
            CommonM.fnDebug("JSON 2 TDT Entered ", 5, False, True, True, False, False, 100000, 10000000L)
            ' dt is passed by value, but it is a reference type, so rows and columns that
            ' JsonToDatatable adds stay in this table across iterations.
            For Each jsonString As String In pJSONsLO
                If jsonString = "" Then Continue For
                ' Convert JSON to Datatable.
                If (JsonToDatatable(jsonString, dt, pOutReason:=pOutReason) = False) Then
                    ' When CommonM.retB is 2, the function leaves without logging again or
                    ' changing pOutReason.
                    If CommonM.retB = 2 Then
                        GoTo lExit
                    End If
                    pOutReason = "JSON 2 TDT = Json to DataTable failed " & pOutReason
                    ErrorLogHandling.DoErrorsNoReturn(pOutReason, "ERROR" & vbTab & vbTab & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                    GoTo lExit
                End If
            Next
            ' Export from DataTable to TDT file.
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                If (ExportToTDT(dtData:=dt) = False) Then
                    If CommonM.retB = 2 Then
                        GoTo lExit
                    End If
                    ' ExportToTDT's own reason is not passed back here, so pOutReason only gets
                    ' this prefix added to it.
                    pOutReason = "Export To TDT = Json to DataTable failed " & pOutReason
                    GoTo lExit
                End If
            End If
            Success = True
        Catch ex As Exception
            pOutReason = "JSON 2 TDT Err=" & CommonM.Ern & " " & ex.Message
            If Not ex.InnerException Is Nothing Then pOutReason = pOutReason & " " & ex.InnerException.Message
            ' Show Error
            If CommonM.MyTesting Then Debugger.Break()
            ErrorLogHandling.DoErrorsNoReturn(pOutReason, "ERROR" & vbTab & vbTab & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        End Try
' Every failure path jumps here with Success still False.
lExit:
        ts1 = " none"
        If Not dt Is Nothing Then
            ts1 = " cnt=" & dt.Rows.Count
        End If

        CommonM.fnDebug("JSON 2 TDT Exit " & Success & " Reason=" & pOutReason, 5, False, True, True, False, False, 100000, 10000000L)
        Return Success
    End Function
    ''' <summary>
    ''' Columns are created only from the first document unless isCreateHeader is set. Each later
    ''' document must use the same field names, or the write to a missing column throws. Rows are
    ''' appended after any rows already in dtOrderList.
    ''' </summary>
    Private Function JsonToDatatable(ByVal json As String, ByVal dtOrderList As DataTable, Optional ByVal isCreateHeader As Boolean = False, Optional ByVal skipItemError As Boolean = True, Optional ByRef pOutReason As String = "") As Boolean
        Dim Success As Boolean
        Dim ts1 As String = ""
        Dim xDoc As XDocument
        ' Initialize
        Dim i As Integer
        Try
            ' An empty string returns False, but JSON2TDT skips empty strings before calling this.
            If json = "" Then
                pOutReason = "JSON is empty "
                GoTo lExit
            End If
            ' XDoc for converting from JSON to DataTable.
            xDoc = JsonToXml(json)
            If xDoc Is Nothing Then
                pOutReason = "XDoc is nothing"
                GoTo lExit
            End If
            ' Create column if needed.
            If isCreateHeader Or dtOrderList.Columns.Count = 0 Then
                ' BuildHeaderColumn only reports failure, so this logs and shows the prompt on its
                ' behalf.
                If Not BuildHeaderColumn(xDoc, dtOrderList, pOutReason:=pOutReason) Then
                    pOutReason = "JSON to DataTable - build header column failed " & pOutReason
                    ErrorLogHandling.DoErrorsNoReturn(pOutReason, "ERROR" & vbTab & vbTab & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                    GoTo lExit
                End If
            End If

            ' i tracks the index of the row being filled. Starting at the current count lets a
            ' second JSON string continue below the rows of the first.
            i = dtOrderList.Rows.Count
            ' Populate data from JSON.
            For Each element As XElement In xDoc.Root.Nodes()
                ' The JSON reader maps each object or array entry under the root to an element.
                ' Only entries with child elements become rows.
                If element.Elements.Count > 0 Then
                    Try
                        dtOrderList.Rows.Add(dtOrderList.NewRow)
                        ' Populate single values
                        For Each childElement As XElement In element.Elements
                            ' Check element contains value
                            If element.Elements(childElement.Name).Elements.Count = 0 AndAlso childElement.@type <> "array" Then
                                ' Scalar fields, that is elements with no children that are not
                                ' an empty array, are written once into the entry's first row.
                                dtOrderList.Rows(i)(childElement.Name.ToString()) = element.Element(childElement.Name.ToString()).Value
                            End If
                        Next
                        ' Populate array values
                        For Each childElement As XElement In element.Elements
                            ' A child with sub-elements is treated as an array. Each array item
                            ' produces one row. Example: an order with id 7 and an Items array of
                            ' three entries yields three rows, each with id 7 and one item's
                            ' fields.
                            If element.Elements(childElement.Name).Elements.Count > 0 Then
                                Dim j As Integer = 0
                                For Each childEle As XElement In element.Elements(childElement.Name).Elements
                                    ' The first array item fills the row already added. Each
                                    ' further item adds a new row that starts as a copy of the
                                    ' previous row, so order-level values repeat on every line.
                                    If j > 0 Then
                                        dtOrderList.Rows.Add(dtOrderList.NewRow)
                                        i += 1
                                        ' Copy all value from prev previous row.
                                        For Each dc As DataColumn In dtOrderList.Columns
                                            dtOrderList.Rows(i)(dc.ColumnName) = dtOrderList.Rows(i - 1)(dc.ColumnName)
                                        Next
                                    End If
                                    ' Copy only value for array
                                    For Each ele As XElement In childEle.Elements
                                        ' Only the item's own fields are overwritten. Values
                                        ' copied from the previous row stay wherever the current
                                        ' item lacks a field.
                                        dtOrderList.Rows(i)(ele.Name.ToString()) = childEle.Element(ele.Name.ToString()).Value
                                    Next
                                    j += 1
                                Next
                            End If
                        Next
                        ' This moves i past the last row written for this entry, so the next entry
                        ' starts on a fresh row.
                        i += 1
                        Success = True
                    Catch ex As Exception
                        pOutReason = "JSON to Datatable Err=" & CommonM.Ern & " " & ex.Message
                        If Not ex.InnerException Is Nothing Then pOutReason = pOutReason & " " & ex.InnerException.Message
                        If CommonM.MyTesting Then Debugger.Break()
                        ErrorLogHandling.DoErrorsNoReturn(pOutReason, "ERROR" & vbTab & vbTab & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                        ' Both branches leave the loop, so the remaining entries in this document
                        ' are not added. With the default skipItemError, the return value is
                        ' whatever Success held from earlier entries.
                        If Not skipItemError Then
                            Success = False
                            GoTo lExit
                        End If
                        GoTo lExit
                    End Try
                End If
            Next
            Success = True
        Catch ex As Exception
            pOutReason = "JSON 2 TDT Err=" & CommonM.Ern & " " & ex.Message
            If Not ex.InnerException Is Nothing Then pOutReason = pOutReason & " " & ex.InnerException.Message
            ' Show Error
            If CommonM.MyTesting Then Debugger.Break()
            ErrorLogHandling.DoErrorsNoReturn(pOutReason, "ERROR" & vbTab & vbTab & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        End Try
lExit:
        Return Success
    End Function
    ''' <summary>
    ''' The columns come from the first entry that has child elements. Scalar fields are added
    ''' first, then the fields of the first item of the first array-valued child. Any exception
    ''' returns False. For example, an array item field with the same name as an order-level field
    ''' raises a duplicate-column error.
    ''' </summary>
    Private Function BuildHeaderColumn(ByVal XDoc As XDocument, ByRef dtOrderList As DataTable, Optional ByRef pOutReason As String = "") As Boolean
        BuildHeaderColumn = True
        Try
            ' Populate empty datatable with header if not created.
            For Each element As XElement In XDoc.Root.Nodes()
                If element.Elements.Count > 0 Then
                    ' Populate single values column
                    For Each childElement As XElement In element.Elements
                        ' Check element contains value
                        If element.Elements(childElement.Name).Elements.Count = 0 Then
                            dtOrderList.Columns.Add(New DataColumn(childElement.Name.ToString()))
                        End If
                    Next
                    ' Populate array values column.
                    For Each childElement As XElement In element.Elements
                        If element.Elements(childElement.Name).Elements.Count > 0 Then
                            ' Only the first array item is inspected. Its field names are assumed
                            ' to cover every item.
                            For Each childEle As XElement In element.Elements(childElement.Name).Elements
                                For Each ele As XElement In childEle.Elements
                                    dtOrderList.Columns.Add(New DataColumn(ele.Name.ToString()))
                                Next
                                Exit For
                            Next
                            ' Only the first array-valued child contributes columns. A second
                            ' array's fields would have no column when rows are filled.
                            Exit For
                        End If
                    Next
                    ' After one entry has supplied the columns, the rest of the document is not
                    ' scanned.
                    Exit For
                End If
            Next
        Catch ex As Exception
            BuildHeaderColumn = False
        End Try
    End Function
    Private Function JsonToXml(ByVal jsonString As String) As XDocument
        Try
            ' Convert JSON to XML.
            Using ms As New MemoryStream(Encoding.UTF8.GetBytes(jsonString))
                ' With these quota settings, input that exceeds the reader's size or depth limits
                ' throws. That exception lands in the catch below.
                Dim quotas As New XmlDictionaryReaderQuotas()
                Return XDocument.Load(JsonReaderWriterFactory.CreateJsonReader(ms, quotas))
            End Using
        Catch ex As Exception
            ' Any parse failure returns Nothing instead of throwing. The caller reports this as
            ' "XDoc is nothing".
            Return Nothing
        End Try
    End Function
    Private Function ExportToTDT(ByVal dtData As DataTable, Optional ByRef pOutReason As String = "") As Boolean
        Dim Success As Boolean
        Dim ts1 As String = ""
        ' Save To TDT.
        Dim tdtData As String = ""
        ' A Nothing table fails without a prompt. JSON2TDT only calls this with a non-empty table.
        If dtData Is Nothing Then
            pOutReason = "Export to tdt - No Data download from server."
            GoTo lExit
        End If

        Try
            Dim sfd As SaveFileDialog
            sfd = New SaveFileDialog
            sfd.Filter = "TDT Files (*.tdt*)|*.tdt"

            ' The call uses tab-separated, unquoted output. DataTableToTDT reports failure through
            ' its return text rather than by throwing.
            tdtData = DataTableToTDT(datatable:=dtData, seperator:=ControlChars.Tab, WithQuote:=False)
            ' The string begins with "Error" only when DataTableToTDT caught an exception.
            If tdtData.StartsWith("Error") Then
                pOutReason = "Failed to create tdt file " & tdtData
                ErrorLogHandling.DoErrorsNoReturn(pOutReason, "ERROR" & vbTab & vbTab & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                GoTo lExit
            End If

            ' Passing False overwrites any existing file at aaaBase.FileToImport rather than
            ' appending to it.
            My.Computer.FileSystem.WriteAllText(aaaBase.FileToImport, tdtData, False)
            Success = True
        Catch ex As Exception
            pOutReason = "Failed to create tdt Err " & Err.Number & " " & ex.Message
            If Not ex.InnerException Is Nothing Then pOutReason = pOutReason & ex.InnerException.Message
            If CommonM.MyTesting Then Debugger.Break()
            ErrorLogHandling.DoErrorsNoReturn(pOutReason, "ERROR" & vbTab & vbTab & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        End Try

lExit:

        ts1 = "Export To TDT Exit " & Success & " Reason=" & pOutReason
        CommonM.fnDebug(ts1, 5, False, True, True, False, False, 100000, 10000000L)
        Return Success
    End Function
    ''' <summary>
    ''' The output is a header line of column names, then one line per row. Fields are joined by the
    ''' separator with none after the last field, and each line ends with the system newline.
    ''' Example: columns id and sku with one row holding 7 and A1 give "id&lt;tab&gt;sku", newline,
    ''' "7&lt;tab&gt;A1", newline.
    ''' </summary>
    Public Function DataTableToTDT(ByVal datatable As DataTable, ByVal seperator As Char, Optional ByVal WithQuote As Boolean = False, Optional ByRef pOutReason As String = "") As String
        Dim ts1 As String = ""
        Dim ts2 As String = ""
        Dim i As Integer
        Try

            Dim TDTstringBuilder As New StringBuilder()
            For i = 0 To datatable.Columns.Count - 1
                ' The header uses the same separator rule as the data lines, so every line has one
                ' field fewer separators than columns.
                TDTstringBuilder.Append(datatable.Columns(i).ToString())
                If i < datatable.Columns.Count - 1 Then
                    TDTstringBuilder.Append(seperator)
                End If
            Next
            TDTstringBuilder.AppendLine()
            For Each datarow As DataRow In datatable.Rows
                For i = 0 To datatable.Columns.Count - 1

                    If WithQuote Then
                        ' Quoting only wraps each value in double quotes. DBNull values become
                        ' empty strings, so they appear as "".
                        TDTstringBuilder.Append("""" + datarow(i).ToString() + """")
                    Else
                        TDTstringBuilder.Append(datarow(i).ToString())
                    End If
                    If i < datatable.Columns.Count - 1 Then
                        TDTstringBuilder.Append(seperator)
                    End If


                Next
                TDTstringBuilder.AppendLine()


            Next

            ts2 = TDTstringBuilder.ToString
            Return ts2

        Catch ex As Exception
            ' Failures return the message as text with an "Error:" prefix, which ExportToTDT
            ' checks for.
            Return "Error:" + ex.Message.ToString
        End Try
    End Function
End Module
