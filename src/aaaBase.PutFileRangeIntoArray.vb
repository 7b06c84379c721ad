' Reads ID values from a delimited text file into an array, and stores a store's authorization
' code in a hidden file. PutFileRangeIntoArray resolves a bare file name against ProdPath and
' checks the first row's delimiter position. It then asks for the ID column and starting row, and
' fills pNoAR from that one column. PutFileRangeIntoArrayOld does the same with a fixed tab
' delimiter, first column and first line. DoAuthCodeValidate keeps the file as 21 fixed
' 3203-character blocks and rewrites only the block for the given interface index.
Imports System.IO
Imports Scripting
Imports QBPOSLib
Imports System.Security.AccessControl
Imports System.Security.Cryptography
Imports System.Net.Mail
Partial Module aaaBase
    ''' <summary>
    ''' Returns True only after the read loop finishes; a cancel, missing file, bad column or
    ''' declined format warning returns False. pNoAR gets one slot per file line, and found IDs are
    ''' packed from index 0 in file order, so slots past the last ID stay empty.
    ''' </summary>
    Public Function PutFileRangeIntoArray(ByRef pFn As String, ByRef pNoAR() As Object, Optional ByRef pCheckNum As Boolean = True, Optional ByVal pColumn As String = "A", Optional ByVal pStartRow As Short = 2, Optional ByVal pAsk As Boolean = True, Optional ByRef pOutReason As String = "") As Boolean
        Dim tabPos As Integer
        Dim whatColumn As String = pColumn
        Dim whatRow As String = ""
        Dim rString As String = ""
        Dim inString As String = ""
        Dim fld As String = ""
        Dim columnNo As Short = 0
        On Error GoTo Err_
        PutFileRangeIntoArray = False
        fnDebug("Put File Range Into Array Entered ", 5, False, True, True, False, False, 100000, 10000000)
        ReDim pNoAR(0)
        TheFN = pFn
        TheFFN = TheFN
        ExcelStuffM.RowStart = 0
        Dim delim As String = ""
        ' Only a csv file type switches to commas; every other type is read as tab-delimited, both
        ' for the format check and for parsing.
        If fType = "csv" Then delim = ","
        If pAsk Then
            Msg = "Enter the Column number of the ID or YES that the file is a normal import file for this store"
            whatColumn = UCase(InputBox(Msg, , pColumn))
        End If
        whatColumn = UCase(whatColumn)
        If whatColumn = "" Then Exit Function
        ' A name with no backslash splits into one element (UBound 0) and is taken as relative to
        ' ProdPath; anything with a backslash is used as given.
        sAR = Split(pFn, "\")
        sarCnt = UBound(sAR)
        If sarCnt = 0 Then
            TheFFN = ProdPath & TheFN
        End If
        If My.Computer.FileSystem.FileExists(TheFFN) = False Then
            Msg = "File not found " & TheFFN
            retB = MsgBox(Msg)
            Exit Function
        End If
        Dim ts As Scripting.TextStream
        ts = SysFileObj.GetFile(TheFFN).OpenAsTextStream(IOMode.ForReading, Tristate.TristateFalse)
        ' The whole file is read at once and split on CRLF, so a file with bare LF line ends comes
        ' through as a single line.
        Dim fileLines() As String = Split(ts.ReadAll(), vbCrLf)
        ts.Close()
        Dim fileLineCnt As Integer = UBound(fileLines)
        If fileLines.Length > 0 Then
            If delim <> "" Then
                tabPos = InStr(fileLines(0), delim)
            Else
                tabPos = InStr(fileLines(0), vbTab)
            End If
            ' The first line passes when it is at most 50000 characters and its first delimiter
            ' sits at positions 1 to 100. For example, "1001<tab>Widget" has the tab at 5 and
            ' passes, while a line with no delimiter gives 0 and raises the prompt, which
            ' continues only on Yes.
            If Len(fileLines(0)) > 50000 OrElse 1 > tabPos OrElse tabPos > 100 Then 'If the delimiter is past position 100 this is probably not the correct file format
                pOutReason = "File does not appear to be the correct format length of first row length > 50000 (" & Len(fileLines(0)) & ") or delimiter offset too large (" & tabPos & " )" & vbCrLf & vbCrLf &
                    "Please confirm to continue (YES) incorrect Data=" & vbCrLf &
                    Left(fileLines(0), 300)
                DoErrorsNoReturn(pOutReason, "WARNING", "", MsgBoxStyle.YesNo, CType(-5, MsgBoxResult), True, False, True, MsgBoxResult.Ok, True, Nothing)
                If retB <> MsgBoxResult.Yes Then
                    Exit Function
                End If
            End If
        End If
        ReDim pNoAR(fileLineCnt)
        If whatColumn = "YES" Then
            ' YES leaves columnNo at 0, so after the mapping check the first column is read.
            If MappingHouseKeeper("", False, pOutReason) = False Then
                pOutReason = "Mapping House Keeper failed "
                MsgBox(pOutReason)
                Exit Function
            End If
        Else
            If Len(whatColumn) > 2 Then
                pOutReason = "invalid column " & whatColumn
                MsgBox(pOutReason)
                Exit Function
            End If
            If Len(whatColumn) = 2 Then
                ' Column letters become a zero-based index: "A" is 0, "Z" is 25, and "AB" is
                ' (0+1)*26 + 1 = 27.
                columnNo = (Asc(Left(whatColumn, 1)) - 65 + 1) * 26 + Asc(Mid(whatColumn, 2, 1)) - 65
            Else
                If Len(whatColumn) = 1 Then
                    columnNo = Asc(whatColumn) - 65
                End If
            End If
        End If
        ' The row prompt repeats until the input is numeric or cancelled. The 1-based row entered
        ' becomes a 0-based line index, so the default 2 skips one heading line.
        If RowStart = 0 Then
again:
            whatRow = InputBox("What is the staring row #?  2 or more if there is a heading row", , "2")
            If whatRow = "" Then
                pOutReason = "Cancel Heading row"
                frmWebDownLoad.lblMsg.Text = pOutReason
                Exit Function
            End If
            If IsNumeric(whatRow) = False Then
                MsgBox("Not numeric " & whatRow)
                GoTo again
            End If
            RowStart = CShort(Val(whatRow) - 1)
        End If
        L2 = 0
        For InCnt = RowStart To fileLineCnt
            inString = fileLines(InCnt)
            ' Lines beginning with ";" and blank lines are skipped, as are rows whose chosen
            ' column is empty; L2 advances only when an ID is stored.
            If Left(inString, 1) <> ";" And inString <> "" Then
                ParseIt(inString, Flds, If(delim <> "", delim, vbTab), True, 30, True, 0, 0, "")
                If Flds(columnNo) = "" Then Continue For
                ' With pCheckNum the column is stored through Val, so "12ab" becomes 12 and
                ' non-numeric text becomes 0 rather than being skipped.
                If pCheckNum = False Then
                    pNoAR(L2) = Flds(columnNo)
                Else
                    pNoAR(L2) = Val(Flds(columnNo))
                End If
                L2 = L2 + 1
            End If
        Next
        PutFileRangeIntoArray = True
Exit_:
        Exit Function
Err_:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Put File Range Into Array  Err=" & Ern & " " & Erd
        ' In testing mode the debugger breaks and Resume re-runs the failing statement; otherwise
        ' the error is logged and shown, and the function returns False.
        If MyTesting = True Then
            Stop : Resume
        End If
        fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)
        MsgBox(Msg)
        Resume Exit_
    End Function
    ''' <summary>
    ''' Same file reading as PutFileRangeIntoArray but with no prompts: always tab-delimited, first
    ''' column, from the first line. Unlike the newer routine, pCheckNum drops non-numeric IDs
    ''' instead of converting them.
    ''' </summary>
    Public Function PutFileRangeIntoArrayOld(ByVal pFn As String, ByRef pNoAR() As String, Optional ByVal pCheckNum As Boolean = True) As Object
        Dim ts As Scripting.TextStream
        Dim L2 As Integer = 0
        Dim i As Integer = 0
        Dim inString As String = ""
        Dim rString As String = ""
        Dim fld As String = ""
        Dim startPos As String = ""
        Dim drive As String = ""

        On Error GoTo Err_
        fnDebug("Put File Range Into Array Entered ", 5, False, True, True, False, False, 100000, 10000000)
        ReDim pNoAR(0)
        TheFN = pFn
        TheFFN = TheFN
        sAR = Split(pFn, "\")
        sarCnt = UBound(sAR)
        If sarCnt = 0 Then
            TheFFN = ProdPath & TheFN
        End If
        If My.Computer.FileSystem.FileExists(TheFFN) = False Then
            Msg = "File not found " & TheFFN
            retB = MsgBox(Msg)
            Exit Function
        End If

        ts = SysFileObj.GetFile(TheFFN).OpenAsTextStream(IOMode.ForReading, Tristate.TristateFalse)
        sAR = Split(ts.ReadAll(), vbCrLf)
        ts.Close()
        sarCnt = UBound(sAR)
        ReDim pNoAR(sarCnt)
        i = 0
        For InCnt = 0 To sarCnt
            inString = sAR(InCnt)
            If Left(inString, 1) <> ";" AndAlso inString <> "" Then
                ParseIt(inString, Flds, vbTab, True, 30, True, 0, 0, "")
                If Flds(0) = "" Then Continue For
                If pCheckNum Then
                    If Not IsNumeric(Flds(0)) Then Continue For
                End If
                pNoAR(i) = Flds(0)
                i = i + 1
            End If
        Next
        Return True

Err_:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Put File Range Into Array  Err=" & Ern & " " & Erd
        If MyTesting = True Then
            Stop : Resume
        End If
        fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)
        MsgBox(Msg)
    End Function

    Public Function DoAuthCodeValidate(ByVal Index As Integer) As Boolean
        Dim i As Integer
        On Error GoTo Err_
        ' The code is trimmed first. An empty box, or one already masked with "**" as left after a
        ' save, returns without touching the file.
        FormStores.txtAuthCode(Index).Text = Trim(FormStores.txtAuthCode(Index).Text)
        If FormStores.txtAuthCode(Index).Text = "" Then Exit Function
        If Left(FormStores.txtAuthCode(Index).Text, 2) = "**" Then Exit Function
        AuthFFn = ProdPath & QBCompanyName & AuthFile
        If My.Computer.FileSystem.FileExists(AuthFFn) = False Then
            i = i
        Else
            i = i
        End If
        ' Twenty-one blocks of 3203 random characters are built, so a missing file still gets
        ' full-length filler around the stored code. Reseeding from Timer plus the position varies
        ' the seed for each character.
        Dim line As String = Space(3203)
        ReDim sAR(20)
        Dim cc As Integer
        Dim n As Integer
        Dim ch As String
        For cc = 0 To 20
            For i = 1 To Len(line)
                Randomize(DateAndTime.Timer + i)
                V = Rnd()
                ' n runs from 1 to the alphabet's length, and LCase folds its upper-case letters,
                ' so every filler character is a lower-case letter or a digit.
                n = CInt(Int(Len("ZYXWVUTSRQPONMLKJIHGFEDCBA9876543210abcdefghijklmnopqrstuvwxyz") * V + 1))
                ch = Mid("ZYXWVUTSRQPONMLKJIHGFEDCBA9876543210abcdefghijklmnopqrstuvwxyz", n, 1)
                Mid(line, i, 1) = LCase(ch)
            Next
            sAR(cc) = line
        Next

        Dim dest As Scripting.TextStream
        If My.Computer.FileSystem.FileExists(AuthFFn) Then
            dest = SysFileObj.GetFile(AuthFFn).OpenAsTextStream(IOMode.ForReading)
            line = dest.ReadAll
            dest.Close()
            ReDim sAR(20)
            ' An existing file replaces the random blocks. Block cc starts at character cc*3203+1,
            ' so block 2 starts at 6407.
            For cc = 0 To 20
                i = cc * 3203 + 1
                sAR(cc) = Mid(line, i, 3203)
            Next
        End If
        'now add changed data
        Dim RndSubChar As String = Space(3203)
        For i = 1 To Len(RndSubChar)
            Randomize(DateAndTime.Timer + i)
            V = Rnd()
            n = CInt(Int(Len("ZYXWVUTSRQPONMLKJIHGFEDCBA9876543210abcdefghijklmnopqrstuvwxyz") * V + 1))
            ch = Mid("ZYXWVUTSRQPONMLKJIHGFEDCBA9876543210abcdefghijklmnopqrstuvwxyz", n, 1)
            Mid(RndSubChar, i, 1) = LCase(ch)
        Next

        Dim L As Integer
        Dim afn As String
        Dim A2 As String
        Dim A1 As String
        afn = (FormStores.txtAuthCode(Index).Text)
        A1 = ""
        A2 = ""
        ' The code is stored reversed, starting at character 6 of its block, so "AB12" is written
        ' as "21BA".
        For L = Len(afn) To 1 Step -1
            A2 = A2 & Mid(afn, L, 1)
        Next
        Mid(sAR(Index), 6, Len(A2)) = A2
        'now modify the line length
        Dim x1 As String
        x1 = Format(Len(A2), "0000")
        L = Len(A2) : A2 = Format(L, "0000")
        ' The length is written as four digits spread over characters 2 to 5 out of order. For
        ' length 12, "0012" puts "2" at 3, "1" at 5, and "0" at 2 and 4.
        Mid(sAR(Index), 3, 1) = Mid(A2, 4, 1)
        Mid(sAR(Index), 5, 1) = Mid(A2, 3, 1)
        Mid(sAR(Index), 2, 1) = Mid(A2, 2, 1)
        Mid(sAR(Index), 4, 1) = Mid(A2, 1, 1)
        Dim u As Integer = UBound(sAR)
        For L = 0 To u
            If InStr(sAR(L), " ") > 0 Then
                L = L
            End If
        Next

        ' The hidden attribute is cleared before CreateTextFile overwrites the file. It is set
        ' again after the blocks are joined with no separators and written back.
        If My.Computer.FileSystem.FileExists(AuthFFn) Then
            SetAttr(AuthFFn, vbNormal)
        End If

        dest = SysFileObj.CreateTextFile(AuthFFn, True)
        x1 = Join(sAR, "")
        dest.Write(x1)
        dest.Close()
        SetAttr(AuthFFn, vbHidden)
        ' Masking the box with asterisks makes the next call return early at the "**" check.
        FormStores.txtAuthCode(Index).Text = (New String("*"c, 50))

Exit Function
Err_:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Auth Code Validate Err=" & Ern & " " & Erd & " Interface " & Index + 1
        Select Case Ern
            ' Error 70 asks the user what to do: Cancel returns, No calls CloseEnd, and Yes
            ' retries the failing statement.
            Case 70
                fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)
                retB = MsgBox("Unable to write file " + Msg, vbYesNoCancel)
                If retB = vbCancel Then Exit Function
                If retB = vbNo Then CloseEnd()
                Resume
            Case Else
                If MyTesting = True Then
                    Stop : Exit Function : Resume
                End If
                fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)
        End Select
    End Function

End Module
