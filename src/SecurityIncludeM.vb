Imports Microsoft.Win32

''' <summary>
''' The trial check. DoAntiPiracy keeps the first run of a product id in two records, the file
''' AntiPirFilePath &amp; AntiPirFilePrefix &amp; id &amp; ".sys" and the value Control of the registry key
''' HKEY_LOCAL_MACHINE\Software\LORVETOR\id (the places frmRegister deletes), and answers the days
''' the trial has left. It grants no activation: AntiPCustAR, the activated companies, stays
''' Nothing, the activation file ActRegFn is written by nothing here, and no installation key
''' (sKey62Coded, xJJJ, xYY) is made.
''' </summary>
Module SecurityIncludeM

    ''' <summary>
    ''' Folder of the trial file, with a trailing backslash. OSServerChecks sets it to the working
    ''' folder in server mode; otherwise DoAntiPiracy fills it with SafePath, or ProdPath when
    ''' SafePath is empty, both built from environment variables by DoEnviron.
    ''' </summary>
    Public AntiPirFilePath As String = ""
    Public Const AntiPirFilePrefix As String = "LorveTor"
    ''' <summary>
    ''' The company names an activation covers. Nothing here fills it, so it stays Nothing.
    ''' </summary>
    Public AntiPCustAR() As String
    ''' <summary>
    ''' Name of the activation file in CTLPath, which only an activation would write.
    ''' </summary>
    Public Const ActRegFn As String = "ActReg.ctl"
    ''' <summary>
    ''' Days a new trial runs when the caller gives none.
    ''' </summary>
    Public Const AntiPirTrialDays As Short = 15
    ''' <summary>
    ''' The installation key frmRegister shows, and the day-of-year and year stamps a registration
    ''' code must repeat. No key is made, so they stay empty.
    ''' </summary>
    Public sKey62Coded As String = ""
    Public xJJJ As String = ""
    Public xYY As String = ""
    ''' <summary>
    ''' The code last typed into frmRegister.
    ''' </summary>
    Public sRegistrationCode As String = ""
    ''' <summary>
    ''' Set when frmRegister is closed.
    ''' </summary>
    Public pvChangeEnd As Boolean

    ''' <summary>
    ''' Records the first run of pProdID when neither record holds it, then answers the packed
    ''' trial value -(10000 + days left * 10 + level), with the level from pLevel; -10157 is 15 days
    ''' at level 7. When the days have run out, when the clock stands before the first run, when a
    ''' record can't be read, or on an error, it answers -9990, which the callers read as expired.
    ''' The earlier of the two records wins and both are rewritten, so deleting one does not restart
    ''' the trial. pTrialDays (0 for AntiPirTrialDays) counts only for a new record. pTrial, pNew,
    ''' pRegIDs and the flags and texts the callers pass as False or "" change nothing: no answer
    ''' is an activation, pOutCustAR is left as it is and pOutMC is False.
    ''' </summary>
    Public Function DoAntiPiracy(ByVal pProdID As String, ByVal pTrial As String, ByVal pLevel As String, ByVal pNew As String,
                                 ByVal pFlag5 As Boolean, ByVal pRegistering As Boolean, ByVal pText7 As String, ByVal pText8 As String,
                                 ByVal pTrialDays As Short, ByVal pRegIDs() As String, ByRef pOutCustAR() As String,
                                 ByVal pFlag12 As Boolean, ByVal pFlag13 As Boolean, ByVal pFlag14 As Boolean, ByVal pText15 As String,
                                 ByVal pMC As Boolean, ByRef pOutMC As Boolean, ByRef pOutReason As String) As Short
        Dim FFN As String
        Dim RegKey As String = "Software\LORVETOR\" & pProdID
        Dim Record As String
        Dim FirstRun As Date = Date.MaxValue
        Dim Days As Short
        Dim DaysLeft As Integer

        pOutReason = ""
        pOutMC = False
        Try
            If AntiPirFilePath = "" Then AntiPirFilePath = If(SafePath <> "", SafePath, ProdPath)
            FFN = AntiPirFilePath & AntiPirFilePrefix & pProdID & ".sys"
            If My.Computer.FileSystem.FileExists(FFN) Then
                ReadTrialRecord(My.Computer.FileSystem.ReadAllText(FFN), FirstRun, Days)
            End If
            ReadTrialRecord(regQuery_A_Key(&H80000002, RegKey, "Control", True), FirstRun, Days)
            If FirstRun = Date.MaxValue Then
                FirstRun = Today
                Days = If(pTrialDays > 0, pTrialDays, AntiPirTrialDays)
            End If

            Record = FirstRun.ToString("yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture) & "|" & Days
            If AntiPirFilePath <> "" Then My.Computer.FileSystem.CreateDirectory(AntiPirFilePath)
            My.Computer.FileSystem.WriteAllText(FFN, Record, False)
            Try
                Using Key As RegistryKey = Registry.LocalMachine.CreateSubKey(RegKey)
                    Key.SetValue("Control", Record)
                End Using
            Catch ex As Exception
                ' HKEY_LOCAL_MACHINE may be closed to this user; the file then keeps the trial.
            End Try

            DaysLeft = Days - DateDiff(DateInterval.Day, FirstRun, Today)
            If DaysLeft < 1 OrElse DaysLeft > Days Then
                pOutReason = "Trial expired, first run " & Record
                Return -9990
            End If
            Return -(10000 + DaysLeft * 10 + CInt(Val(pLevel)))
        Catch ex As Exception
            pOutReason = "Do Anti Piracy Err=" & Err.Number & " " & ex.Message
            Return -9990
        End Try
    End Function

    ''' <summary>
    ''' Reads a "yyyy-MM-dd|days" record into pFirstRun and pDays when its date is earlier than
    ''' pFirstRun. An empty record is skipped; one that can't be read counts as a first run at
    ''' Date.MinValue, which is expired.
    ''' </summary>
    Private Sub ReadTrialRecord(ByVal pRecord As String, ByRef pFirstRun As Date, ByRef pDays As Short)
        Dim Parts() As String
        Dim RecordDate As Date
        If pRecord = "" Then Exit Sub
        Parts = Split(pRecord, "|")
        If UBound(Parts) <> 1 OrElse Not IsNumeric(Parts(1)) OrElse
           Not Date.TryParseExact(Parts(0), "yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, RecordDate) Then
            pFirstRun = Date.MinValue
            pDays = 0
        ElseIf RecordDate < pFirstRun Then
            pFirstRun = RecordDate
            pDays = CShort(Val(Parts(1)))
        End If
    End Sub

    ''' <summary>
    ''' Keeps the company name, phone and postal code given at registration in CTLPath's
    ''' RegInfo.ctl, one line separated by "|". False when the file can't be written.
    ''' </summary>
    Public Function DoSaveRegistrationInfo(ByVal pCompanyName As String, ByVal pPhone As String, ByVal pPostalCode As String, ByVal pOther As String) As Boolean
        Try
            My.Computer.FileSystem.WriteAllText(CTLPath & "RegInfo.ctl", pCompanyName & "|" & pPhone & "|" & pPostalCode & "|" & pOther, False)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
End Module
