' Stand-in for Microsoft ActiveX Data Objects (ADODB: Connection, Command, Recordset, Fields...), over System.Data.Odbc.
Imports System.Data.Odbc
Namespace ADODB
    Public Enum ObjectStateEnum
        adStateClosed = 0
        adStateOpen = 1
    End Enum

    Public Enum ExecuteOptionEnum
        adOptionUnspecified = -1
    End Enum

    Public Enum CommandTypeEnum
        adCmdText = 1
    End Enum

    Public Enum DataTypeEnum
        adVarWChar = 202
    End Enum

    Public Enum ParameterDirectionEnum
        adParamInput = 1
    End Enum

    ' The connection string goes to the ODBC driver manager as it is (a DSN or a Driver={...} string).
    Public Class Connection
        Private Odbc As OdbcConnection
        ' 2 keeps the cursor on the server (no record count), 3 on the client.
        Public Property CursorLocation As Integer = 2
        Public ReadOnly Property Errors As New Errors

        Public ReadOnly Property State As ObjectStateEnum
            Get
                Return If(Odbc IsNot Nothing AndAlso Odbc.State = ConnectionState.Open, ObjectStateEnum.adStateOpen, ObjectStateEnum.adStateClosed)
            End Get
        End Property

        ''' <summary>
        ''' Read-only here, and it fails with a null reference before Open, whereas ADO also lets a
        ''' caller set DefaultDatabase.
        ''' </summary>
        Public ReadOnly Property DefaultDatabase As String
            Get
                Return Odbc.Database
            End Get
        End Property

        ''' <summary>
        ''' Options is ignored here, unlike ADO, where it can ask for an asynchronous open.
        ''' </summary>
        Public Sub Open(Optional ConnectionString As String = "", Optional UserID As String = "", Optional Password As String = "", Optional Options As Integer = -1)
            If UserID <> "" Then ConnectionString &= ";UID=" & UserID
            If Password <> "" Then ConnectionString &= ";PWD=" & Password
            Odbc = New OdbcConnection(ConnectionString)
            Run(Sub() Odbc.Open())
        End Sub

        Public Sub Close()
            Odbc.Close()
        End Sub

        ' Rows come back in a Recordset; RecordsAffected gets the count of rows an UPDATE, INSERT or DELETE touched.
        Public Function Execute(CommandText As String, Optional ByRef RecordsAffected As Object = Nothing, Optional Options As Integer = -1) As Recordset
            ' Options is ignored, so ADO flags such as adExecuteNoRecords change nothing here.
            Return ExecuteWith(CommandText, Nothing, RecordsAffected)
        End Function

        Friend Function ExecuteWith(CommandText As String, Parameters As List(Of Parameter), ByRef RecordsAffected As Object) As Recordset
            Dim rs As Recordset = Nothing, affected As Integer
            Run(Sub()
                    Using cmd As New OdbcCommand(CommandText, Odbc)
                        If Parameters IsNot Nothing Then
                            For Each p In Parameters
                                cmd.Parameters.Add(New OdbcParameter(p.Name, OdbcType.NVarChar, p.Size) With {.Value = p.Value})
                            Next
                        End If
                        Using reader = cmd.ExecuteReader()
                            rs = New Recordset(reader, CursorLocation = 3)
                            affected = reader.RecordsAffected
                        End Using
                    End Using
                End Sub)
            RecordsAffected = affected
            Return rs
        End Function

        ' A driver error fills Errors before it is raised, as ADO does.
        Private Sub Run(Work As Action)
            Try
                Work()
            Catch ex As OdbcException
                Errors.Fill(ex)
                Throw
            End Try
        End Sub
    End Class

    Public Class [Error]
        Public ReadOnly Property Description As String

        Friend Sub New(Description As String)
            Me.Description = Description
        End Sub
    End Class

    Public Class Errors
        Private ReadOnly List As New List(Of [Error])

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(Index As Object) As [Error]
            Get
                Return List(CInt(Index))
            End Get
        End Property

        Friend Sub Fill(ex As OdbcException)
            List.Clear()
            For Each e As OdbcError In ex.Errors
                List.Add(New [Error](e.Message))
            Next
        End Sub
    End Class

    Public Class Command
        Public Property ActiveConnection As Connection
        Public Property CommandType As CommandTypeEnum = CommandTypeEnum.adCmdText
        Public Property CommandText As String
        Public ReadOnly Property Parameters As New Parameters

        ''' <summary>
        ''' Type and Direction are dropped, so every parameter goes to the driver as an NVarChar
        ''' input, whereas ADO honours both.
        ''' </summary>
        Public Function CreateParameter(Optional Name As String = "", Optional Type As DataTypeEnum = DataTypeEnum.adVarWChar, Optional Direction As ParameterDirectionEnum = ParameterDirectionEnum.adParamInput, Optional Size As Integer = 0, Optional Value As Object = Nothing) As Parameter
            Return New Parameter With {.Name = Name, .Size = Size, .Value = Value}
        End Function

        ' The ? marks in CommandText take the appended parameters in order.
        Public Function Execute() As Recordset
            ' CommandType is never read, so every command runs as plain text, unlike ADO.
            Return ActiveConnection.ExecuteWith(CommandText, Parameters.List, Nothing)
        End Function
    End Class

    Public Class Parameter
        Public Property Name As String
        Public Property Size As Integer
        Public Property Value As Object
    End Class

    Public Class Parameters
        Friend ReadOnly List As New List(Of Parameter)

        Public Sub Append(Item As Parameter)
            List.Add(Item)
        End Sub
    End Class
End Namespace
