' Stand-in for ADO's Recordset, Fields and Field (ADODB): the rows of one statement, read forward.
Imports System.Data.Odbc
Namespace ADODB
    ''' <summary>
    ''' Movement is forward only: unlike ADO's Recordset, this one has no MovePrevious, MoveFirst or
    ''' BOF.
    ''' </summary>
    Public Class Recordset
        Private ReadOnly Names As New List(Of String)
        Private ReadOnly Rows As New List(Of Object())
        Private ReadOnly Counted As Boolean
        Private Position As Integer
        Public ReadOnly Property State As ObjectStateEnum
        Public ReadOnly Property Fields As Fields

        Public Sub New()
            Fields = New Fields(Me)
        End Sub

        ' The whole result is read at once, so several recordsets of one connection can be open together.
        ' A statement that returns no rows gives a closed recordset.
        Friend Sub New(Reader As OdbcDataReader, Counted As Boolean)
            Me.New()
            Me.Counted = Counted
            If Reader.FieldCount = 0 Then Return
            For i = 0 To Reader.FieldCount - 1
                Names.Add(Reader.GetName(i))
            Next
            While Reader.Read()
                Dim values(Reader.FieldCount - 1) As Object
                Reader.GetValues(values)
                Rows.Add(values)
            End While
            _State = ObjectStateEnum.adStateOpen
        End Sub

        Public ReadOnly Property EOF As Boolean
            Get
                Return Position >= Rows.Count
            End Get
        End Property

        ' -1 with the cursor on the server, as ADO gives.
        Public ReadOnly Property RecordCount As Integer
            Get
                Return If(Counted, Rows.Count, -1)
            End Get
        End Property

        Public Sub MoveNext()
            If EOF Then Throw New InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted.")
            Position += 1
        End Sub

        Public Sub Close()
            ' Only State changes here, so EOF, RecordCount and Fields still read the rows
            ' afterwards, whereas ADO raises an error on a closed recordset.
            _State = ObjectStateEnum.adStateClosed
        End Sub

        Friend ReadOnly Property ColumnNames As List(Of String)
            Get
                Return Names
            End Get
        End Property

        Friend Function Current(Column As Integer) As Object
            If EOF Then Throw New InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted.")
            Return Rows(Position)(Column)
        End Function
    End Class

    Public Class Fields
        Private ReadOnly Owner As Recordset

        Friend Sub New(Owner As Recordset)
            Me.Owner = Owner
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return Owner.ColumnNames.Count
            End Get
        End Property

        ' By position from 0, or by name in any case.
        Default Public ReadOnly Property Item(Index As Object) As Field
            Get
                Dim i As Integer
                If TypeOf Index Is String Then
                    i = Owner.ColumnNames.FindIndex(Function(n) String.Equals(n, CStr(Index), StringComparison.OrdinalIgnoreCase))
                Else
                    i = CInt(Index)
                End If
                If i < 0 OrElse i >= Count Then Throw New IndexOutOfRangeException("Item cannot be found in the collection corresponding to the requested name or ordinal.")
                Return New Field(Owner, i)
            End Get
        End Property
    End Class

    Public Class Field
        Private ReadOnly Owner As Recordset, Column As Integer

        Friend Sub New(Owner As Recordset, Column As Integer)
            Me.Owner = Owner
            Me.Column = Column
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return Owner.ColumnNames(Column)
            End Get
        End Property

        ' The value in the current row; DBNull for a NULL.
        Public ReadOnly Property Value As Object
            Get
                ' Read-only here, while ADO also lets Value be assigned to change the current row.
                Return Owner.Current(Column)
            End Get
        End Property
    End Class
End Namespace
