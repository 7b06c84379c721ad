Imports System.Runtime.InteropServices
Partial Module CommonM

    ''' <summary>
    ''' MySuffix, MyOutCnt and myOutSize are Private to the module, so only code inside CommonM can
    ''' change them, and all three start at zero.
    ''' </summary>
    Private MySuffix As Integer
    Private MyOutCnt As Integer
    Private myOutSize As Long
    Private FnDeBugOpen As Boolean
    Private FnDebugStopIt As Boolean
    Private FnDebugLastTime As Double
    Private FnDebugBtestDid As Boolean
    ''' <summary>
    ''' FnDebugCantWriteLO is declared without New, so it stays Nothing until some routine assigns a
    ''' list to it.
    ''' </summary>
    Private FnDebugCantWriteLO As List(Of String)
    ''' <summary>
    ''' The retry count starts at 0 and is measured against a ceiling of 15. Module fields last for
    ''' the whole process, so the count carries over from one call to the next unless code resets
    ''' it.
    ''' </summary>
    Private FnDebugStaticRetryCnt As Integer = 0
    Private FnDebugStaticRetryMax As Integer = 15
    ''' <summary>
    ''' Starting at Date.MinValue makes any real moment compare as later than the stored value.
    ''' </summary>
    Private FndebugStopLastDateTime As Date = Date.MinValue
    Private TheDebugFN As String = ""
    Private FnDeBugsDT As String = ""

    ''' <summary>
    ''' As a compile-time literal, Date2000Con can be used where a constant is required, such as the
    ''' default of an Optional parameter.
    ''' </summary>
    Public Const Date2000Con As Date = #1/1/2000#
    ''' <summary>
    ''' A midnight time literal with no date part equals Date.MinValue, the default of every unset
    ''' Date. DateNilCon and DateNullCon are the same value, and an uninitialised Date variable
    ''' compares equal to both.
    ''' </summary>
    Public Const DateNilCon As Date = #12:00:00 AM#
    Public ThisWorkStationsIPNo As String = ""
    ''' <summary>
    ''' The trailing backslash lets a file name be appended directly: Ztemp &amp; "a.txt" gives
    ''' Z:\Temp\a.txt.
    ''' </summary>
    Public Ztemp As String = "Z:\Temp\"
    Public PriceDecimals As Short = 5
    Public TheDebugFFN As String = ""
    Public Const DateNullCon As Date = #12:00:00 AM#

    Public iNop As Short
    ''' <summary>
    ''' Holds only a file name with no folder part.
    ''' </summary>
    Public Const CTLLastOrderFn As String = "LastInfo.ctl"
    Public DT, DT1, DT2, DT3 As Date
    Public DateNull As Date
    Public PPWasJustCreated As Boolean
    ''' <summary>
    ''' The leading space and trailing equals sign let it sit between a message and its cause:
    ''' "Failed" &amp; ReasonCon &amp; "timeout" gives "Failed Reason=timeout".
    ''' </summary>
    Public Const ReasonCon As String = " Reason="
    Public FormStoresIsFrmStores As Boolean

    ''' <summary>
    ''' The final 0 placeholder forces at least one digit, so 1234567 formats as 1,234,567 and 0 as
    ''' 0.
    ''' </summary>
    Public Const FormatLarge = "#,###,##0"
    Public Const FormatTime = "HH:mm:ss"
    Public Const FormatDateTimeyyyy = "yyyy-MM-dd HH:mm:ss"
    ''' <summary>
    ''' Contains no colons, slashes or spaces, so the result is legal in a Windows file name. It
    ''' always yields 15 characters: eight date digits, an underscore and six time digits.
    ''' </summary>
    Public Const FormatDateTimeyyyyForFFN As String = "yyyyMMdd_HHmmss"

    ''' <summary>
    ''' Compared against Err.Number from VB runtime file operations. 70 is the runtime's
    ''' permission-denied number, which is raised when another process holds the file open.
    ''' </summary>
    Public Const ErrFileLockedEn As Short = 70               'File locked error number
    ''' <summary>
    ''' 53 is the number the VB runtime raises when a named file does not exist.
    ''' </summary>
    Public Const ErrFillNotFound As Short = 53               'New Build Two defines file not found error

    ''' <summary>
    ''' 36 characters: the 26 lowercase letters, then the digits from 9 down to 0. InStr therefore
    ''' gives 1 for "a", 27 for "9" and 36 for "0".
    ''' </summary>
    Public Const Alfa As String = "abcdefghijklmnopqrstuvwxyz9876543210"
    Public Const SkipCon As String = "!~!!SKIP!!~!"
    Public Const CreditMemoC As String = "CreditMemo"


    ''' <summary>
    ''' Fills the supplied structure with the machine's time-zone settings. It returns
    ''' TIME_ZONE_ID_INVALID (-1) on failure, otherwise one of the TIME_ZONE_ID values below.
    ''' </summary>
    Public Declare Function GetTimeZoneInformation Lib "Kernel32" (ByRef lpTimeZoneInformation As [TIME_ZONE_INFORMATION]) As Integer
    ''' <summary>
    ''' Blocks the calling thread for the given number of milliseconds. Called on the UI thread, it
    ''' freezes every form for that time.
    ''' </summary>
    Public Sub Sleep(ByVal dwMilliseconds As Integer)
        System.Threading.Thread.Sleep(dwMilliseconds)
    End Sub
    ''' <summary>
    ''' Hands a file or address to the system's opener. A return above 32 means success; 32 or less
    ''' is an error code (2, not found). nShowCmd takes values such as SW_SHOWNORMAL.
    ''' </summary>
    Public Function ShellExecute(ByVal hwnd As Integer, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer
        Try
            Process.Start(New ProcessStartInfo(lpFile, lpParameters) With {.UseShellExecute = True, .WorkingDirectory = lpDirectory})
            Return 33
        Catch ex As Exception
            Return 2
        End Try
    End Function


    Public Const TIME_ZONE_ID_UNKNOWN As Integer = 0
    Public Const TIME_ZONE_ID_STANDARD As Integer = 1
    Public Const TIME_ZONE_ID_DAYLIGHT As Integer = 2
    Public Const TIME_ZONE_ID_INVALID As Integer = -1

    Public GMTITmeDif As Short
    Public DateNil As Date

    ''' <summary>
    ''' ChrW(174) is the registered-trademark sign, and TradeMarkRepChars holds the single space
    ''' paired with it.
    ''' </summary>
    Public Const TradeMarkChar = "" & ChrW(174)
    Public Const TradeMarkRepChars = " "

    Public TheItem As String

    ''' <summary>
    ''' A Scripting runtime stream shared by every caller. It is Nothing until opened, and it can
    ''' point at only one file at a time.
    ''' </summary>
    Public PubTextStream As Scripting.TextStream


    Public Const PHParSimpleCon As String = "PARSEPHPARSIMPLE"
    Public Const PHParComplexCon As String = "PHPARCOMPLEX"


    Public Const ParseCon As String = "P("
    Public Const ParseSimpleCon As String = "Parse"
    Public Const ParseMultiCon As String = "ParseMulti"
    Public Const ParseWdCon As String = "ParseWd"
    Public Const ParseWithinCon As String = "ParseWithin"
    Public Const ParseInMiddleCon As String = "ParseInMiddle"

    Public MyTesting As Boolean

    Public Const READYSTATE_UNINITIALIZED As Short = 0
    Public Const READYSTATE_COMPLETE As Short = 4
    Public Const READYSTATE_INTERACTIVE As Short = 3


    Public IniAR() As String
    Public IniSkipNewBol As Boolean
    ''' <summary>
    ''' Literal form of the "&amp;copy;" entry in SpecCharRepAR; it includes a trailing space.
    ''' </summary>
    Public Const CR As String = ChrW(169) & " " 'copy rights
    ''' <summary>
    ''' Literal form of the "&amp;reg;" entry in SpecCharRepAR; ReplaceSpecChars also rewrites it to
    ''' "TM ".
    ''' </summary>
    Public Const TM As String = "" & ChrW(174)

    Public SpecCharNdx As Integer           'Number of Special Characters to replace
    Public SpecCharRepAR() As String

    ''' <summary>
    ''' Each of these holds one backslash. VB string literals do not treat the backslash as an
    ''' escape, so "\" is a single character.
    ''' </summary>
    Public Const ToolTipSep As String = "\"
    Public Const SlashBack = "\"
    Public Const BackSlash = "\"
    Public Const Slash = "\"
    Public Const BrackSQOp = "["
    Public Const BrackSQCL = "]"
    Public Const BrackCurlyOp = "{"
    Public Const BrackCurlyCl = "}"
    Public Const ParenOp = "("
    Public Const ParenCl = ")"
    Public Const Pipe = "|"

    Public Const SemiColon = ";"
    Public Const [DOT] = "."
    Public Const Comma As String = ","
    Public Const Tilde As String = "~"
    Public Const ExclamationPt As String = "!"
    Public Const Dash = "-"

    Public Const Hyphen = "-"

    'this is VBA paramater.  Makes {yyyy} and [yyyy] same

    Public Const rBracket As String = "{"
    Public Const lBracket As String = "}"


    ''' <summary>
    ''' Truncates at the first null character, as left in fixed-size API buffers: "ABC" &amp; Chr(0)
    ''' &amp; "xyz" gives "ABC". pStr is ByRef, so the caller's variable is cut as well. A string
    ''' with no null, or an empty one, comes back unchanged because InStr returns 0.
    ''' </summary>
    Public Function StripNulls(ByRef pStr As String) As String

        If InStr(pStr, Chr(0)) > 0 Then pStr = Left$(pStr, InStr(pStr, Chr(0)) - 1)
        StripNulls = pStr

    End Function

    Public cJunk As Collection
    Public CtlCollectionAR() As Collection
    Public FormsAR() As Form
    Public FormsNdxAR() As Short    'Form Index for CLBItms Counts
    Public GenTextStr As Scripting.TextStream

    'Addr arrays
    Public Const AddrNoteEn As Short = 11 'Misc. Note Test
    ''' <summary>
    ''' Indexes into an address field array. An array declared with upper bound AddrMaxEn (16) has
    ''' slots 0 to 16, so AddrCountryEn names its last slot.
    ''' </summary>
    Public Const AddrCountyEn As Short = 12
    Public Const AddrCityEn As Short = 13
    Public Const AddrStateEn As Short = 14
    Public Const AddrZipEn As Short = 15
    Public Const AddrCountryEn As Short = 16
    Public Const AddrMaxEn As Short = 16 'Max index for dlCust_Addr

    '************************************************************************************************************************************
    Public SysFileOpenTF As Boolean
    Public SysFileNoMoreData As Boolean
    Public bPVItFree As Boolean

    ''' <summary>
    ''' These are declared As Object, so they are late-bound and can hold an array or a Collection
    ''' assigned at run time. Only CountriesAR and CountryAbrAR are typed String arrays.
    ''' </summary>
    Public CountriesOfficialCodesAR, cCountries, CountriesAndCodesAR, CountryAR As Object
    Public CountryNdx As Short
    Public CountriesAliasAR As Object
    Public CountriesAR(), CountryAbrAR() As String


    Public ThisCountryNdx As Short
    Public LogAllCntsDone As Boolean

    'To IGNORE the code after "?" put IGNORE in this array.  End the value to be Ignored with a ";"
    Public iniDefaultNamesAR(), iniDefaultFormAR(), iniDefaultValAR() As String '.. locations
    Public IniIgnoreKWAR(), IniIgnoreKWFormAR() As String 'WIth # is comment out
    Public IniRepKWAR(), IniRepKWFormAR(), IniIgnoreKWValAR(), IniRepValAR(), IniFndValAR() As String
    Public ProductEndDate As Date
    Public ProductUpdateEndDate As Date
    Public ProductEndGraceDateEnd As Date
    Public ProductStatus As Integer
    Public SystemServiceRunningAs As Boolean
    Public Const FileSrcInd As String = "FILE:"

    ''' <summary>
    ''' Being a Double, the grace length can be passed straight to Date.AddDays, adding 45 days to
    ''' an end date.
    ''' </summary>
    Public ProductEndGraceDays As Double = 45
    Public ProductMsgDate As String = ""
    ''' <summary>
    ''' -9999 lies outside every pv level below, so it stands apart from any real level read.
    ''' </summary>
    Public ProductDBPV As Integer = -9999

    ''' <summary>
    ''' The licence levels form an ordered numeric scale, so a gate can test thisPV &gt;= pvGold.
    ''' The values 2, 4 and 6 have no name here.
    ''' </summary>
    Public Const pvFree As Short = 0

    Public Const pvTrialExpired As Short = 0
    Public Const pvLE As Short = 1
    Public Const pvStandard As Short = 3
    Public Const pvSilver As Short = 5
    Public Const pvGold As Short = 7
    Public Const pvPlatinum As Short = 8
    Public Const pvDiamond As Short = 9
    Public Const pvDiamondUnattended As Short = 10

    Public TheMarketPlace As String = ""
    Public TheSpNum As String = ""
    Public TheAmt As String = ""
    Public TheName As String = ""
    Public TheRefNo As String = ""
    Public TheDate As String = ""
    Public TheDBProductID As String = ""
    Public TheItemName As String = ""
    Public TheQBRefNo As String = ""
    Public TheQBDate As String = ""
    Public TheItemUPC As String = ""
    Public TheItemDesc1 As String = ""
    Public TheItemNo As String = ""
    Public TheColor As String = ""
    Public TheCatName As String = ""
    Public TheCatID As String = ""
    Public TheOPTs As String = ""
    Public TheSlug As String = ""
    Public TheReportID As String = ""
    Public TheAmtDbl As Double = 0

    Public TheItemNoLng As Long
    Public TheCatIDInt As Integer
    Public TheDateDt As Date
    Public bTrialExpired As Boolean                             'set true if trial has expired
    Public pvTrial As Boolean                                    'if true is pvTrial ELSE pvLicensed
    ''' <summary>
    ''' Starts at -3, below every named level, until a level is assigned.
    ''' </summary>
    Public thisPV As Short = -3
    ''' <summary>
    ''' An upper bound of 10 gives slots 0 to 10, one for each level value up to
    ''' pvDiamondUnattended.
    ''' </summary>
    Public pvLevelsAR(10) As String

    Public theCustomerId As String = ""
    Public theCustomerEmail As String = ""
    ''' <summary>
    ''' Upper bounds of 12 and 7 give 13 and 8 slots, so months 1 to 12 and days 1 to 7 can index
    ''' directly, leaving slot 0 unused.
    ''' </summary>
    Public MonthsAR(12) As String
    Public DaysAR(7) As String
    Public DebugLevel As Short = 5

    Public DoingForIntuitBol As Boolean

    ''' <summary>
    ''' MyTestingPvLevel has the same value as pvDiamond, so any test against a level treats it as
    ''' Diamond.
    ''' </summary>
    Public Const pvTrialMax As Short = 25
    Public Const MyTestingPvLevel As Short = 9

    Public bProdPathInUserAppData As Boolean
    Public bIniInUserAppData As Boolean
    Public ReDoIniSwt As Boolean
    Public bStop As Boolean
    Public bStopIgnore As Boolean

    ''' <summary>
    ''' Begins with a semicolon, which INI files use to mark comment lines.
    ''' </summary>
    Public Const iniVerCon As String = ";Ver="
    Public Bar() As Boolean
    Public Bar2() As Boolean

    ''' <summary>
    ''' Three distinct values, 0 to 2, so each fits a radio group or a combo box index.
    ''' </summary>
    Public Const optItemQueryAlwaysEn As Short = 0
    Public Const optItemQueryNeverEn As Short = 1
    Public Const optItemQueryIfBypassEn As Short = 2

    Public IniVerNo As String
    Public INIVer As String
    Public ThisVer As String
    Public ThisVerNo As String
    Public iniNdx As Short = 0

    'Toggled TF enabling and disabling code in development for debug or testing
    Public TestingDontUpdate As Boolean = True
    ''' <summary>
    ''' Scratch variables shared by the whole program. Any routine may overwrite them, so a value
    ''' held in one is not kept across a call into other code.
    ''' </summary>
    Public L4 As Long
    Public L2 As Long
    Public L As Long 'This var is set by mgf code and is zero based in calls
    Public L1 As Long
    Public L3 As Long
    Public L5 As Long


    Public Const SW_SHOWNORMAL As Short = 1


    ''' <summary>
    ''' In a VB string literal a double quote is written twice, so DQ holds one quote character and
    ''' DDQ holds two.
    ''' </summary>
    Public Const DQ As String = """"   'Double Quote
    Public Const DDQ As String = """"""  'Double Quote twice
    Public Const SQ As String = "'"

    ''' <summary>
    ''' Doubling a single quote keeps it inside an SQL string literal: O'Brien is written as
    ''' 'O''Brien'.
    ''' </summary>
    Public Const SQ2 As String = "''" 'Single Quote twice - (quote escape code for sql and others)
    Public Const Apostrophe As String = "'" 'early code called this "Ticks"
    Public Const EscapeChr As String = "\"


    'Tilde                  ` And ~ in QB. Special Vars
    '1/2 char               + ½
    '1/4 char               + ¼
    '3/4 char               + ¾
    Public Char12 As String = "1/2"
    ''' <summary>
    ''' Plain ASCII text, three characters each, for the fractions named in the comment above.
    ''' </summary>
    Public Char13 As String = "1/3"
    Public Char23 As String = "2/3"
    Public Char14 As String = "1/4"
    Public Char34 As String = "3/4"

    Public D4 As Double
    Public D2 As Double
    Public D As Double
    Public D1 As Double
    Public D3 As Double
    Public D5 As Double


    Public TheFnNoExt As String
    Public TheFN As String
    Public TheFFN As String
    Public ThePath As String
    Public TheFtype As String
    Public MyDate As String

    ''' <summary>
    ''' Shared control references that point at whatever was last assigned, so a routine must set
    ''' one before reading through it.
    ''' </summary>
    Public CTL As Control
    Public TABPage As TabPage
    Public CBO, CBO2 As ComboBox
    Public OPT As RadioButton
    Public CMD As Button
    Public fraCtl As GroupBox
    Public FRA As GroupBox
    Public CHK As CheckBox
    Public FRM As Form
    Public TXT As TextBox
    Public LST As ListBox
    Public CLST As CheckedListBox
    Public MNU As ToolStripMenuItem
    Public FIL As Microsoft.VisualBasic.Compatibility.VB6.FileListBox
    Public DIR As Microsoft.VisualBasic.Compatibility.VB6.DirListBox
    Public LblCtl As Label

    Public TestStr As String = ""
    Public oJunk As Object = Nothing
    Public sJunk As String = ""
    Public ARJunk As String() = Nothing
    Public sAR() As String
    Public sAR2() As String
    Public sAR3() As String
    Public sarCnt, sar2Cnt, sar3Cnt As Short
    Public s2AR(,) As String

    Public CBOIndex As Short = 0
    Public SAR1() As String
    Public sar1Cnt As Short
    Public iThreshIsErr As Short
    Public Const NIL As String = ""
    Public Const SP As String = " "
    Public Const SP2 As String = "  "
    Public Const SP3 As String = "   "
    Public Const SP4 As String = "    "


    'Vars made just so I do not have to declare them in all routines calling GetIniInfo
    Public V2, V, V1, V3 As Object
    Public B2, B, B1, B3 As Boolean

    ''' <summary>
    ''' vbNewLine is a carriage return plus a line feed, so NL adds two characters, NL2 four and NL3
    ''' six.
    ''' </summary>
    Public Const NL As String = vbNewLine
    Public Const NL2 As String = vbNewLine & vbNewLine
    Public Const NL3 As String = vbNewLine & vbNewLine & vbNewLine
    ''' <summary>
    ''' t is one tab character; Ts2 to TS5 and TS10 repeat it the number of times in their names.
    ''' </summary>
    Public Const t As String = vbTab
    Public Const Ts2 As String = vbTab & vbTab
    Public Const Ts3 As String = vbTab & vbTab & vbTab
    Public Const Ts4 As String = vbTab & vbTab & vbTab & vbTab
    Public Const TS5 As String = vbTab & vbTab & vbTab & vbTab & vbTab
    Public Const TS10 As String = vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab


    ''' <summary>
    ''' The wording names the dialog buttons, so it must match the buttons the MessageBox actually
    ''' shows.
    ''' </summary>
    Public Const MsgYesNo As String = "Click YES to continue, NO to terminate"
    Public Const MsgYesNoCancelStop As String = "Click YES to continue, NO to terminate, Cancel to STOP "
    Public Const MsgYesNoReturn As String = "Clist Yes to Return, No to Terminate"
    Public Const MsgYesToRetry As String = "Click Yes to Retry, No to TERMINATE"
    Public Const MsgYesToRetryCancel As String = "Click Yes to Retry, No to TERMINATE, Cancel to cancel QB connection"
    Public Const MsgYesNoNoTerm As String = "Click YES to continue, No to stop"

    Public iCurrYY As Short
    Public iCurrMM As Short
    Public iCurrDD As Short
    Public iCurrYYYY As Short
    Public sCurrYY As String
    Public sCurrMM As String
    Public sCurrDD As String
    Public sCurrYYYY As String
    Public ErrLogOpened As Boolean
    Public ErrorB4LogOpen As Boolean


    ''' <summary>
    ''' File numbers for VB FileOpen must be unique among the files open at one time and lie within
    ''' 1 to 511. The numbers here (111 and 122 to 124), together with IniFileNo 59, do not clash.
    ''' </summary>
    Public Const iErrLogFno As Short = 122
    Public Const iErrAllLogFno As Short = 123
    Public Const iErrTrnsLogFno As Short = 124
    Public Const iFnDebugFileNo As Short = 111
    Public StartingDateTimeString As String
    Public TheErrFN As String
    Public TheErrFFN As String
    Public TheErrAllFn As String
    Public TheErrAllFFn As String
    Public TheErrTrnsFn As String
    Public TheErrTrnsFFn As String
    Public FileObj As Scripting.File
    Public Pth As String
    Public retB As Integer

    Public ModName As String

    Public SysFileObj As Scripting.FileSystemObject
    Public File As Scripting.File

    Public MapPath As String
    Public SQLPath As String
    Public DLPath As String
    Public DataPath As String
    Public XMLPath As String
    Public CTLPath As String
    Public CMDPath As String
    Public CachePath As String
    Public LogPath As String
    Public bRet As Boolean
    Public MyComputer As Boolean
    Public WBiniChanged As Boolean
    Public iniChanged As Boolean

    '// The INI File Name
    Public iniFFnInPgmfiles As String
    Public Const IniFileNo As Short = 59  '// The Ini file number the database is connected

    '****************Upload Vars

    Public HdrFlds() As String          'Values or Formats of values in first (header line) of input files not obsolete and not add'l to MPG
    ''' <summary>
    ''' Holding the current and the next input line split into fields lets a line be compared with
    ''' the one that follows it.
    ''' </summary>
    Public Flds() As String             'Values of fields in input line
    Public nxtFlds() As String          'Next input line to be read used in comparison to current line
    Public iFlds As Short               'Number of columns (Fields) in input file
    Public FldsEndCol As Short          'Total number of col in Header row of *.csv and *.txt files when different from iFields
    Public FldsB4NewCol As Short        'Fld to insert Additional Col after
    Public splashSwt As Boolean
    Public OrigFlds() As String
    Public OrigNxtFlds() As String
    ''' <summary>
    ''' The short names have no spaces, while the Full set adds spaces for display. Only Invoice and
    ''' Estimate read the same in both sets.
    ''' </summary>
    Public Const InvoiceC = "Invoice"
    Public Const EstimateC = "Estimate"
    Public Const SalesOrderC = "SalesOrder"
    Public Const PurchaseOrderC = "PurchaseOrder"
    Public Const SalesReceiptC = "SalesReceipt"

    Public Const InvoiceFullC = "Invoice"
    Public Const EstimateFullC = "Estimate"
    Public Const SalesOrderFullC = "Sales Order"
    Public Const PurchaseOrderFullC = "Purchase Order"
    Public Const SalesReceiptFullC = "Sales Receipt"
    '********************

    Public Const NoneInd As String = "--None--"

    'Final Counts
    Public Const ErrCntEn As Short = 0

    ''' <summary>
    ''' Indexes into count arrays such as TheCountsAR. All named indexes fall between 0 and 30,
    ''' below TCCntMaxEn (50), and 2 to 4, 8, 9 and 18 have no name.
    ''' </summary>
    Public Const WarnCntEn As Short = 1
    Public Const TCItemsAddedEn As Short = 5
    Public Const TCItemsModedEn As Short = 6
    Public Const TrnsDelEn As Short = 7
    Public Const TCCustomersAddedEn As Short = 10
    Public Const CustomersModedEn As Short = 11
    Public Const TCTrnsAddedEn As Short = 12
    Public Const TrnsInvoiceAddedEn As Short = 13 'TrnsSalesAddedEn change to Trans Added List and add TrnsSalesOrderAddedEn
    Public Const SalesReceiptAddedEn As Short = 14
    Public Const TCSalesOrderAddedEn As Short = 15 'TrnsSalesOrderAddedEn ' Formerly TrnsSalesOrderAddedEn was TrnsListAddedEn
    Public Const EstimatesAddedEn As Short = 16
    Public Const TrnsReceivePaymentAddedEn As Short = 17
    Public Const TCPurchaseOrdersAddedEn As Short = 19
    Public Const TCDupItemsEn As Short = 20
    Public Const TermsAddedEn As Short = 21
    Public Const ShipMethodAddedEn As Short = 22
    Public Const PaymentMethodAddedEn As Short = 23 ' (Custom Field List Also)
    Public Const UploadedEn As Short = 24
    Public Const TCItemsQtyUpdateFailedEn As Short = 25
    Public Const TCItemsQtyUpdatedEn As Short = 26
    Public Const TCItemsQtyReqBlocksSentEn As Short = 27
    Public Const TCItemsQtyReqBlocksResponedEn As Short = 30
    Public Const TCItemsQtyItemsSentEn As Short = 28
    Public Const TCUpLoadFailsEn As Short = 29
    Public Const TCCntMaxEn As Short = 50
    Public TheCountsAR() As Integer
    Public TheCountsUploadAR() As Integer

    Public dTotalOrderAmtThisRun As Double
    Public dTotalOrderAmtThisRunAR() As Double

    Public TheAmtsAR() As Double
    ''' <summary>
    ''' Indexes into TheAmtsAR. Only 0 and 1 are named, while AmtMaxEn sets 5 as the top index.
    ''' </summary>
    Public Const AmtSalesEn As Short = 0
    Public Const AmtPurchaseEn As Short = 1
    Public Const AmtMaxEn As Short = 5

    Public MainWebUPComplete As Boolean
    Public MainComplete As Boolean      'To be used by POSeDriver to "wrap up" before end it main is finihsed

    Public MainLoaded As Boolean
    Public InMax As Integer
    Public InCntWorkingOn As Integer    'Loop cntr in UploadInvoices adjusted for Treturn stepbacks
    Public Ern As Integer

    Public KeyWord As String
    Public Erd As String
    Public KeyVal As String
    ''' <summary>
    ''' ErrorC and ErrorCon, Info and InfoCon, and Crit and CritCon hold equal text, so either name
    ''' of a pair matches the same severity label.
    ''' </summary>
    Public Const ErrorC As String = "ERROR"
    Public Const ErrorCon As String = "ERROR"
    Public Const Warning As String = "WARNING"
    Public Const Info As String = "INFO"
    Public Const InfoCon As String = "INFO"
    Public Const Crit As String = "CRITICAL"
    Public Const CritCon As String = "CRITICAL"


    Public Const CopyRightChar As String = "" & ChrW(174)


    ''' <summary>
    ''' Module-wide buffers for the file search and time conversion calls below. Because they are
    ''' shared, two searches running at once overwrite each other's results.
    ''' </summary>
    Public WFD As WIN32_FIND_DATA, FT As FILETIME, ST As SYSTEMTIME
    ''' <summary>
    ''' 260 is the classic Windows path limit, counting the terminating null.
    ''' </summary>
    Public Const MAX_PATH As Short = 260

    ''' <summary>
    ''' The layout of the ANSI find-data record that FindFirstFile and FindNextFile fill. Field
    ''' order and sizes must stay as they are, or the native call writes into the wrong fields.
    ''' </summary>
    Public Structure WIN32_FIND_DATA
        Dim dwFileAttributes As Integer
        Dim ftCreationTime As FILETIME
        Dim ftLastAccessTime As FILETIME
        Dim ftLastWriteTime As FILETIME
        ''' <summary>
        ''' File size is split into two 32-bit halves: size = high × 4,294,967,296 + low, with low
        ''' read as unsigned. High 1 and low 0 mean 4,294,967,296 bytes.
        ''' </summary>
        Dim nFileSizeHigh As Integer
        Dim nFileSizeLow As Integer
        Dim dwReserved0 As Integer
        Dim dwReserved1 As Integer
        ''' <summary>
        ''' In-place arrays of 260 and 14 characters. A shorter name ends at the first null, which
        ''' StripNulls trims once the array becomes a string.
        ''' </summary>
        <VBFixedString(MAX_PATH), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=MAX_PATH)> Public cFileName() As Char
        <VBFixedString(14), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=14)> Public cAlternate() As Char
    End Structure

    ''' <summary>
    ''' A 64-bit count of 100-nanosecond intervals since 1601 UTC, split into low and high 32-bit
    ''' halves.
    ''' </summary>
    Public Structure FILETIME
        Dim dwLowDateTime As Integer
        Dim dwHighDateTime As Integer
    End Structure

    ''' <summary>
    ''' A date and time broken into fields, where wDayOfWeek counts from 0 for Sunday.
    ''' </summary>
    Public Structure SYSTEMTIME
        Dim wYear As Short
        Dim wMonth As Short
        Dim wDayOfWeek As Short
        Dim wDay As Short
        Dim wHour As Short
        Dim wMinute As Short
        Dim wSecond As Short
        Dim wMilliseconds As Short
    End Structure
    ''' <summary>
    ''' FindFirstFile returns a search handle or INVALID_HANDLE_VALUE, and FindNextFile returns 0
    ''' when no files remain. Each valid handle must be released with FindClose.
    ''' </summary>
    Public Declare Function FindFirstFile Lib "Kernel32" Alias "FindFirstFileA" (ByVal lpFileName As String, ByRef lpFindFileData As WIN32_FIND_DATA) As Integer
    Public Declare Function FindNextFile Lib "Kernel32" Alias "FindNextFileA" (ByVal hFindFile As Integer, ByRef lpFindFileData As WIN32_FIND_DATA) As Integer
    ''' <summary>
    ''' Returns the attribute bit mask, or -1 if the path cannot be read. -1 has every bit set, so
    ''' check for it before masking with the flags below.
    ''' </summary>
    Public Declare Function GetFileAttributes Lib "Kernel32" Alias "GetFileAttributesA" (ByVal lpFileName As String) As Integer
    Public Declare Function FindClose Lib "Kernel32" (ByVal hFindFile As Integer) As Integer

    ''' <summary>
    ''' File times come in UTC. For a local clock reading, convert with FileTimeToLocalFileTime
    ''' first, then split into fields with FileTimeToSystemTime.
    ''' </summary>
    Public Declare Function FileTimeToLocalFileTime Lib "Kernel32" (ByRef lpFileTime As FILETIME, ByRef lpLocalFileTime As FILETIME) As Integer
    Public Declare Function FileTimeToSystemTime Lib "Kernel32" (ByRef lpFileTime As FILETIME, ByRef lpSystemTime As SYSTEMTIME) As Integer

    ''' <summary>
    ''' Stored as a Short, -1 widens to Integer -1, the all-bits-set pattern the API returns, so
    ''' comparisons with Integer results still match.
    ''' </summary>
    Public Const MAXDWORD As Short = -1
    Public Const INVALID_HANDLE_VALUE As Short = -1
    ''' <summary>
    ''' These are bit flags tested with And: attributes of 48 are 32 + 16, a directory with the
    ''' archive bit set. NORMAL is reported only when no other bit applies.
    ''' </summary>
    Public Const FILE_ATTRIBUTE_ARCHIVE As Short = 32
    Public Const FILE_ATTRIBUTE_DIRECTORY As Short = 16
    Public Const FILE_ATTRIBUTE_HIDDEN As Short = 2
    Public Const FILE_ATTRIBUTE_NORMAL As Short = 128
    Public Const FILE_ATTRIBUTE_READONLY As Short = 1
    Public Const FILE_ATTRIBUTE_SYSTEM As Short = 4
    Public Const FILE_ATTRIBUTE_TEMPORARY As Short = 256

End Module
