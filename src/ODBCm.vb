Imports ADODB
Imports Newtonsoft.Json
Imports Microsoft.Office.Interop
Imports System.Management
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.Logging

Partial Module ODBCm
    ''' <summary>
    ''' Public, so any code in the namespace can read or replace this SQL text. It starts as an
    ''' empty string rather than Nothing.
    ''' </summary>
    Public DOsqlString As String = ""
    Public TheODBCServer As String = ""
#Region "Var Globals"
    Private sSaveORd As String = ""
    Private Rec As String = ""
    Private SQLString2 As String = ""
    ''' <summary>
    ''' Arrays declared without bounds stay Nothing until a ReDim sizes them, so indexing them
    ''' before that throws.
    ''' </summary>
    Public SQLCNar() As ADODB.Connection
    Private FndOptsAR() As String
    Private ResultOptsAR() As String
    Public iAffectedRows As Integer
    Dim ExtrasCol As Integer
    Dim ExtrasHdr As String
    Dim sMapOrderNoNamePtr As Short
    Dim StringProductsPtr As Short
    Dim StringValuesPtr As Short
    Dim StringQuantityPtr As Short
    Dim StringPricePtr As Short
    ''' <summary>
    ''' Created once, when the module is first used. Every caller shares this one connection object,
    ''' so opening or closing it affects all of them.
    ''' </summary>
    Public ODBCCon As New ADODB.Connection
    ''' <summary>
    ''' A late-bound Object: members called on it resolve only at run time, so a misspelt member
    ''' fails only when that call runs.
    ''' </summary>
    Private Sock As Object
    Private RSDataAR() As Object
    Private RS2DataAR() As Object

    Public ODBCConnStringCoded As String
#End Region
#Region "Config Option Consts"
    Private iRecordsAffected As Integer
    Private FldsInSQLAR() As Integer
    Private ConfigColAR() As Short

    Private iRecordsAffected2 As Integer
    Private ConnString As String = ""
    Private Hdr As String = ""
    Private iFldNdx As Integer
    Private StringProductsAR() As String
    Private StringPriceAR() As String
    Private StringQtyAR() As String
    Private StringValuesAR() As String
    Private ConfigPtr As Short
    Private Hdr2 As String
    Private sTots As String = ""
    Private sOrd As String = ""
    Private ConfigPrice As String
    Private ConfigProdId As String
    Private ConfigQty As String
    Private ConfigID As String
    Private ConfigIDLng As Long
    Private NameOfQty As String
    Private NameOfDesc As String
    Private NameOfItem As String
    Private NameOfPrice As String
    Private NameOfLineAmt As String
    ''' <summary>
    ''' Positions 0 through 11 of the configuration columns, numbered without gaps.
    ''' </summary>
    Private Const ColPOStartEn As Short = 0
    Private Const ColPOLastEn As Short = 1
    Private Const ColPOItemEn As Short = 2
    Private Const ColPOQtyEn As Short = 3
    Private Const ColPOUnitPriceEn As Short = 4
    Private Const ColPODescEn As Short = 5
    Private Const ColPOidConfigEn As Short = 6
    ''' <summary>
    ''' Has the same value as ColPOidConfigEn (6), so it marks the last of the first seven positions
    ''' (0 to 6), before the String columns at 7 to 10.
    ''' </summary>
    Private Const ColConfigPreConfigMaxEn As Short = 6
    Private Const ColStringProductsEn As Short = 7
    Private Const ColStringValuesEn As Short = 8
    Private Const ColStringPriceEn As Short = 9
    Private Const ColStringQtyEn As Short = 10
    Private Const ColPOLineAmtEn As Short = 11
    ''' <summary>
    ''' Has the same value as ColPOLineAmtEn (11), the highest position, so an array covering every
    ''' position needs an upper bound of 11, which in VB gives 12 elements.
    ''' </summary>
    Private Const ColConfigMaxEn As Short = 11
    Private iBadFldsAR() As Short
    Private iBadNdx As Short

    Private ConfigAmtDbl As Double


    Private SQLOrigAR() As String
    Private iRs As Object
    Private iRs2 As Object
    Public ODBCRS2 As Recordset
    Public ODBCRS As ADODB.Recordset
    Public ODBCRS3 As ADODB.Recordset
    Private ODBCRSAR() As Recordset
    Private SQLModAR() As String
    ''' <summary>
    ''' These connection settings are all late-bound Objects, so they can hold any type, and their
    ''' use is checked only at run time.
    ''' </summary>
    Private Db As Object
    Private User As Object
    Private Srvr As Object
    Private PortNO As Object
    Private Password As Object
    Private OPT As Object
    Private FunRC As Object
    Private Const SQL2 As String = "SQL2"
    Private mSQLAR() As String
    Private bRetry As Boolean
    Private MyOrderPrefix As String
    Private MyOrderTableName As String
    Private MyOrderTableWithDot As String
    Private MyOrderTable As String
    Private ConfigRecsAR() As String
    Private ConfigRecsNdx As Short
    Private ConfigMaxCols As Short

    ''' <summary>
    ''' Declared as Object so each can hold a number, a date or Nothing; comparisons and arithmetic
    ''' on them are resolved at run time.
    ''' </summary>
    Private FromNum As Object
    Private LastNum As Object
    Private FromDate As Object
    Private ToDate As Object
    Private ToNum As Object
    Private FromID As String
    Private ToID As String
    Private strAddToSQL As String
    Private OrdersID As String
    Private DatePurchased As String
    Private OrdersNo As String
    ''' <summary>
    ''' The leading and trailing spaces let these be appended directly to SQL text without adding
    ''' separators.
    ''' </summary>
    Private Const WhereCon As String = " WHERE "
    Private Const AndCon As String = " AND "
    Private AndOrWhere As String
#End Region
End Module
