Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Module CommonM
    ''' <summary>
    ''' A line priced above a positive PriceLimit is skipped by GetPrices; 0 means no limit.
    ''' </summary>
    Public PriceLimit As Double
    ''' <summary>
    ''' Set once ReadIni has shown its notice about the retired txtDBNameDateTime keyword.
    ''' </summary>
    Public ChkDBDtError As Boolean
    ''' <summary>
    ''' Set to -1 by the heading readers' error handlers once their message has been shown.
    ''' </summary>
    Public AfterMessageClear As Short
    ''' <summary>
    ''' Default for an index that was not given.
    ''' </summary>
    Public Const MinusNine As Short = -9

    ''' <summary>
    ''' Returns pPath with pSlash on its end, adding it only when it is not there already:
    ''' "C:\Data" and "C:\Data\" both give "C:\Data\".
    ''' </summary>
    Public Function SlashAdd(ByVal pPath As String, Optional ByVal pSlash As String = "\") As String
        If Right(pPath, Len(pSlash)) = pSlash Then Return pPath
        Return pPath & pSlash
    End Function

    ''' <summary>
    ''' Converts a local date and time to GMT (UTC) with this machine's time zone.
    ''' </summary>
    Public Function GetGMTTime(ByVal pLocalDtTm As Date) As Date
        Return DateTime.SpecifyKind(pLocalDtTm, DateTimeKind.Local).ToUniversalTime()
    End Function

    ''' <summary>
    ''' Sets INIFFn, the settings file, to VelmeLor.ini in the product folder, and returns it.
    ''' pCaller and pPPWasJustCreated only go to the debug log.
    ''' </summary>
    Public Function GetINIFFN(ByVal pCaller As String, Optional ByVal pPPWasJustCreated As Boolean = False, Optional ByRef pOutReason As String = "") As String
        pOutReason = ""
        INIFFn = SlashAdd(OSCommon.ProdPath, "\") & IniFN
        fnDebug("Get INI FFN " & pCaller & " new folder=" & pPPWasJustCreated & " " & INIFFn)
        Return INIFFn
    End Function

    ''' <summary>
    ''' Returns this machine's two-letter country, or the current Country when the system names
    ''' none (the invariant region).
    ''' </summary>
    Public Function DoCountries() As String
        On Error GoTo NoRegion
        Dim lRegion As String = Globalization.RegionInfo.CurrentRegion.TwoLetterISORegionName
        If Len(lRegion) = 2 AndAlso lRegion <> "IV" Then Return lRegion
NoRegion:
        Return Country
    End Function

    ''' <summary>
    ''' Lets a form that was shrunk to the screen scroll to every control it holds.
    ''' </summary>
    Public Sub DoSetResize(ByVal pForm As Form)
        pForm.AutoScroll = True
    End Sub

    ''' <summary>
    ''' Gives every frame of a per-store frame list frame 0's position and size, so each store's
    ''' frame sits where the first one was designed. pFraAR is a List(Of GroupBox) or a
    ''' GroupBoxArray.
    ''' </summary>
    Public Sub MakeFrameSameAs0(ByVal pFraAR As Object, Optional ByRef pOutReason As String = "")
        Dim lFra0 As Control = Nothing
        For Each lFra As Control In pFraAR
            If lFra Is Nothing Then Continue For
            If lFra0 Is Nothing Then lFra0 = lFra : Continue For
            lFra.SetBounds(lFra0.Left, lFra0.Top, lFra0.Width, lFra0.Height)
        Next
    End Sub

    ''' <summary>
    ''' Lines up every control of a per-store list with control 0, and with pDoText also copies
    ''' its text.
    ''' </summary>
    Public Sub MakeCtlSameAs0(ByVal pListOf As Object, Optional ByVal pDoText As Boolean = True)
        Dim lCtl0 As Control = Nothing
        For Each lCtl As Control In pListOf
            If lCtl Is Nothing Then Continue For
            If lCtl0 Is Nothing Then lCtl0 = lCtl : Continue For
            lCtl.Left = lCtl0.Left
            If pDoText Then lCtl.Text = lCtl0.Text
        Next
    End Sub

    ''' <summary>
    ''' Registers pForm for the settings file: its slot in FormsAR (the slot it already has, or
    ''' the next free one; the array always keeps one empty slot at its end) gets a collection
    ''' whose item 1 is the form itself followed by every control on it, nested ones included.
    ''' ReadIni, SetPVEnables and SaveSettingsDoIt walk that collection.
    ''' </summary>
    Public Sub CreateCtlCollection(ByVal pForm As Form, Optional ByVal pFrmNdx As Short = -3)
        Dim lCol As New Collection
        If FormsAR Is Nothing Then
            ReDim FormsAR(0) : ReDim CtlCollectionAR(0) : ReDim FormsNdxAR(0)
        End If
        If pFrmNdx < 0 Then
            pFrmNdx = 0
            Do While FormsAR(pFrmNdx) IsNot Nothing AndAlso FormsAR(pFrmNdx).Name <> pForm.Name
                pFrmNdx += 1
            Loop
        End If
        If pFrmNdx >= UBound(FormsAR) Then
            ReDim Preserve FormsAR(pFrmNdx + 1), CtlCollectionAR(pFrmNdx + 1), FormsNdxAR(pFrmNdx + 1)
        End If
        lCol.Add(pForm)
        AddCtlsToCollection(pForm, lCol)
        FormsAR(pFrmNdx) = pForm
        FormsNdxAR(pFrmNdx) = pFrmNdx
        CtlCollectionAR(pFrmNdx) = lCol
        fnDebug("Create Ctl Collection " & pForm.Name & " slot=" & pFrmNdx & " controls=" & lCol.Count - 1)
    End Sub

    Private Sub AddCtlsToCollection(ByVal pParent As Control, ByVal pCol As Collection)
        For Each lCtl As Control In pParent.Controls
            pCol.Add(lCtl)
            AddCtlsToCollection(lCtl, pCol)
        Next
    End Sub

    ''' <summary>
    ''' Adds pForm's settings to IniAR in the form ReadIni reads back: "[FormName]", one
    ''' "Tag=value" line per tagged control ("Tag(n)=value" for member n of a per-store array,
    ''' "Tag[item]=True" per item of a list), then "[]". pFirst puts the version line first, and
    ''' pLast writes all of IniAR to INIFFn. A form is only written while iniChanged is set, which
    ''' is then cleared. A form that was never registered keeps the section it has in the file.
    ''' </summary>
    Public Function SaveSettingsDoIt(ByVal pForm As Form, Optional ByVal pFirst As Boolean = False, Optional ByVal pLast As Boolean = False, Optional ByRef pOutReason As String = "") As Boolean
        Dim lCol As Collection = Nothing
        Dim i As Integer

        pOutReason = ""
        If pFirst Then IniAdd(iniVerCon & ThisVer)
        If iniChanged Then
            If FormsAR IsNot Nothing Then
                For i = 0 To UBound(FormsAR)
                    If FormsAR(i) IsNot Nothing AndAlso FormsAR(i).Name = pForm.Name Then lCol = CtlCollectionAR(i) : Exit For
                Next
            End If
            If lCol Is Nothing Then
                IniKeepSection(pForm.Name)
            Else
                IniAdd("[" & pForm.Name & "]")
                For i = 2 To lCol.Count
                    IniAddCtl(lCol(i))
                Next
                IniAdd("[]")
            End If
            iniChanged = False
        End If
        If pLast Then
            FileOpen(IniFileNo, INIFFn, OpenMode.Output)
            For i = 0 To iniNdx - 1
                PrintLine(IniFileNo, IniAR(i))
            Next
            FileClose(IniFileNo)
        End If
        fnDebug("Save Settings Do It " & pForm.Name & " lines=" & iniNdx)
        Return True
    End Function

    Private Sub IniAdd(ByVal pLine As String)
        If IniAR Is Nothing Then ReDim IniAR(500)
        If iniNdx >= UBound(IniAR) Then ReDim Preserve IniAR(iniNdx + 500)
        IniAR(iniNdx) = pLine
        iniNdx += 1
    End Sub

    Private Sub IniAddCtl(ByVal pCtl As Control)
        Dim lKey As String = CStr(pCtl.Tag)
        Dim lPos As Integer = InStr(lKey, "\")
        Dim i As Integer

        If lPos > 0 Then lKey = Left(lKey, lPos - 1)
        lKey = Trim(lKey)
        If lKey = "" Then Exit Sub
        ' ReadIni only applies a line for an "_name_n" control when it carries the index.
        If pCtl.Name.StartsWith("_") Then
            lPos = aaaBase.GetCTLIndex(pCtl)
            If lPos < 0 Then Exit Sub
            lKey &= "(" & lPos & ")"
        End If
        If TypeOf pCtl Is CheckBox Then
            IniAdd(lKey & "=" & CType(pCtl, CheckBox).Checked)
        ElseIf TypeOf pCtl Is RadioButton Then
            IniAdd(lKey & "=" & CType(pCtl, RadioButton).Checked)
        ElseIf TypeOf pCtl Is TextBox OrElse TypeOf pCtl Is Label OrElse TypeOf pCtl Is ComboBox Then
            IniAdd(lKey & "=" & pCtl.Text)
        ElseIf TypeOf pCtl Is VB6.DirListBox Then
            IniAdd(lKey & "=" & CType(pCtl, VB6.DirListBox).Path)
        ElseIf TypeOf pCtl Is VB6.FileListBox Then
            IniAdd(lKey & "=" & SlashAdd(CType(pCtl, VB6.FileListBox).Path, "\"))
        ElseIf TypeOf pCtl Is CheckedListBox Then
            Dim lClb As CheckedListBox = pCtl
            For i = 0 To lClb.Items.Count - 1
                IniAdd(lKey & "[" & Trim(lClb.Items(i).ToString) & "]=" & lClb.GetItemChecked(i))
            Next
        ElseIf TypeOf pCtl Is ListBox Then
            Dim lLst As ListBox = pCtl
            If lLst.SelectionMode <> SelectionMode.MultiExtended Then Exit Sub
            For i = 0 To lLst.Items.Count - 1
                IniAdd(lKey & "[" & Trim(lLst.Items(i).ToString) & "]=" & lLst.GetSelected(i))
            Next
        ElseIf TypeOf pCtl Is DateTimePicker Then
            Dim lDtp As DateTimePicker = pCtl
            If lDtp.Format = DateTimePickerFormat.Time Then
                IniAdd(lKey & "=" & lDtp.Value.ToString("HH:mm:ss"))
            Else
                IniAdd(lKey & "=" & CStr(lDtp.Value))
            End If
        ElseIf TypeOf pCtl Is NumericUpDown Then
            IniAdd(lKey & "=" & CType(pCtl, NumericUpDown).Value)
        End If
    End Sub

    ''' <summary>
    ''' Copies the "[pName]" section of the settings file as it stands into IniAR.
    ''' </summary>
    Private Sub IniKeepSection(ByVal pName As String)
        Dim lFNo As Integer, lLine As String, lIn As Boolean
        If Not My.Computer.FileSystem.FileExists(INIFFn) Then Exit Sub
        lFNo = FreeFile()
        FileOpen(lFNo, INIFFn, OpenMode.Input)
        Do While Not EOF(lFNo)
            lLine = LineInput(lFNo)
            If lLine.StartsWith("[") Then
                If lIn Then Exit Do
                lIn = (lLine = "[" & pName & "]")
            End If
            If lIn Then IniAdd(lLine)
        Loop
        FileClose(lFNo)
        If lIn Then IniAdd("[]")
    End Sub

    ''' <summary>
    ''' Writes the last-order control files: with pCompFile the company-wide file that
    ''' ReadLastOrderFile reads first (update-items and done-cleanup dates), with pStores each
    ''' store's own file through WriteLastOrderFileThisStore, passing pForce on. Returns False when
    ''' a store's file was not written, with the reasons in pOutReason.
    ''' </summary>
    Public Function WriteLastOrderFileAllStores(Optional ByVal pCompFile As Boolean = True, Optional ByVal pForce As Boolean = False, Optional ByVal pStores As Boolean = True, Optional ByRef pOutReason As String = "") As Boolean
        Dim lOK As Boolean = True, lReason As String = "", i As Short, lFNo As Integer

        pOutReason = ""
        If pCompFile Then
            TheFFN = CTLPath & "CompFile" & QBCompanyName & CTLLastOrderFn
            lFNo = FreeFile()
            FileOpen(lFNo, TheFFN, OpenMode.Output)
            PrintLine(lFNo, frmWebUpload.dtpFromUpdateItems.Name & "=" & frmWebUpload.dtpFromUpdateItems.Value)
            PrintLine(lFNo, frmSettingsBase.dtpDoneCtlCleanup.Name & "=" & frmSettingsBase.dtpDoneCtlCleanup.Value)
            FileClose(lFNo)
        End If
        ' The store files hold the download form's per-store fields, so they are only written
        ' once that form has built its lists (its settings were loaded).
        If pStores AndAlso frmWebDownLoad.txtLastOrder IsNot Nothing Then
            For i = 0 To frmMain.cboStoreCurrent.Items.Count - 1
                If Not WriteLastOrderFileThisStore(i, "", pForce, lReason) Then
                    lOK = False
                    pOutReason &= lReason & " "
                End If
            Next
        End If
        fnDebug("Write Last Order File All Stores Exit " & lOK & " " & pOutReason)
        Return lOK
    End Function
End Module
