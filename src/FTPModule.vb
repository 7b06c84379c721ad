Imports Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.IO
Imports System.Net
''' <summary>
''' Uploads a local file to an FTP server and queries remote files for their timestamp, size or a
''' directory listing, all through FtpWebRequest with user and password credentials. FTPUpload
''' builds the target URL from the current store's FTP settings on the main form and hands off to
''' FtpUploadFile. FtpUploadFile checks LastFFn and LastTime before sending. Most helpers turn
''' backslashes into forward slashes before creating the request. Failures come back as pOutReason
''' text and debug-log lines, except in FTPGetFileDate, which lets exceptions reach its caller.
''' </summary>
Module FTPModule
    ''' <summary>
    ''' LastFFn and LastTime are read by FtpUploadFile for its 30-second repeat check.
    ''' </summary>
    Dim LastFFn As String = ""
    Dim LastTime As System.DateTime
    ''' <summary>
    ''' Reads the whole file into memory, sets ContentLength to its byte count, and writes it in one
    ''' STOR request; returns True only after the write. For example, a 1,200-byte file gives a
    ''' ContentLength of 1200 and a single 1,200-byte Write.
    ''' </summary>
    Private Function FtpUploadFile(ByVal pFFn As String, ByVal pURL As String, ByVal pUser As String, ByVal pPWD As String, Optional ByRef pOutReason As String = "") As Boolean
        On Error GoTo ErrorHandler
        pOutReason = ""

        fnDebug("FTP Upload File Entry " & pFFn & " url=" & pURL & " user=" & pUser, 5, False, True, True, False, False, 100000, 10000000)

        ' Once LastTime is more than 30 seconds old, LastFFn is cleared, so any file proceeds.
        ' Within 30 seconds, the same path returns False with "Already Done".
        Dim iRH As Long = DateDiff(DateInterval.Second, LastTime, Now()) ' seconds
        If iRH > 30 Then LastFFn = ""
        If LastFFn = pFFn Then pOutReason = "Already Done" : GoTo ProcessExit
        If pURL = "" Then pOutReason = "URL is blank" : GoTo ProcessExit
        pURL = pURL.Replace("\", "/")
        pURL = FTPFixURL(pURL)
        Dim u As FtpWebRequest = WebRequest.Create(pURL)
        u.Method = "STOR"
        u.Credentials = New NetworkCredential(pUser, pPWD)

        ' A missing or locked file raises an error here, which goes to the handler below.
        Dim FileData() As Byte = System.IO.File.ReadAllBytes(pFFn)
        u.ContentLength = FileData.Length

        fnDebug("FTP Upload File doing GetRequest size=" & FileData.Length, 5, False, True, True, False, False, 100000, 10000000)
        Using stream = u.GetRequestStream()
            stream.Write(FileData, 0, FileData.Length)
            stream.Close()
        End Using

        fnDebug("FTP Upload File done size=" & u.ContentLength, 5, False, True, True, False, False, 100000, 10000000)
        LastFFn = pFFn
        LastTime = Now()
        FtpUploadFile = True
ProcessExit:
        fnDebug("FTP Upload File exit " & FtpUploadFile & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000)
        Exit Function

' The handler sets pOutReason, logs it, shows the YES/NO prompt and returns False. In testing,
' ResumeMode is 0, so Resume retries the failing statement.
ErrorHandler:
        pOutReason = "FTP Upload File err=" & Err.Number & " " & Err.Description
        Dim ResumeMode As Integer
        If MyTesting Then
            Stop
            If ResumeMode = 0 Then Resume
            If ResumeMode = 1 Then Resume Next
        End If
        fnDebug(pOutReason, 5, False, True, True, False, False, 100000, 10000000)
        DoErrorsNoReturn(pOutReason, "ERROR" & vbTab & vbTab & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume ProcessExit
    End Function
    ' https://stackoverflow.com/questions/2246662/uploading-csv-file-to-ftp-server
    Public Function FTPUpload(ByVal pFFn As String, ByVal pNewFn As String, Optional ByRef pOutReason As String = "") As Boolean
        Dim ftpPassword = FormMain.txtFTPPW(ThisStoreNdx).Text
        If ftpPassword = "" OrElse FormMain.txtFTPUser(ThisStoreNdx).Text = "" OrElse pFFn = "" Then pOutReason = "Some Fields are blank" : Return False
        Dim myFFnAr() As String = pFFn.Split("\")
        If pNewFn = "" Then pNewFn = myFFnAr(myFFnAr.Length - 1)
        Return FtpUploadFile(pFFn, FormMain.txtFTPURL(ThisStoreNdx).Text & "/" & pNewFn, FormMain.txtFTPUser(ThisStoreNdx).Text, ftpPassword, pOutReason)
    End Function
    ''' <summary>
    ''' Sends an FTP timestamp request and returns the server's LastModified value. The URL is used
    ''' exactly as given, and errors are not caught here.
    ''' </summary>
    Public Function FTPGetFileDate(ByVal pURL As String, ftpUser As String, ftpPassword As String) As System.DateTime
        Dim request As FtpWebRequest = WebRequest.Create(pURL)
        request.Credentials = New NetworkCredential(ftpUser, ftpPassword)
        request.Method = WebRequestMethods.Ftp.GetDateTimestamp
        Using response As FtpWebResponse = request.GetResponse()
            Return response.LastModified
        End Using
    End Function
    ''' <summary>
    ''' Sends an FTP size request and returns True as soon as the server responds, with pOutFileSize
    ''' taken from ContentLength. Any WebException leaves the result False and fills pOutReason; a
    ''' file-unavailable status only leaves the Try block early with that same result.
    ''' </summary>
    Public Function CheckIfFtpFileExists(ByVal ftpAddress As String, ftpUser As String, ftpPassword As String,
                                     Optional ByRef pOutFileSize As Long = 0, Optional ByRef pOutReason As String = "") As Boolean
        Dim jsonResultStr As String = ""
        pOutReason = ""
        Try
            fnDebug("Creck if FTP File Exists Entered " & ftpAddress, 5, False, True, True, False, False, 100000, 10000000)
            ftpAddress = ftpAddress.Replace("\", "/")
            ftpAddress = FTPFixURL(ftpAddress)

            Dim ftpRequest As FtpWebRequest = WebRequest.Create(ftpAddress)
            ftpRequest.Credentials = New NetworkCredential(ftpUser, ftpPassword)
            ftpRequest.Method = WebRequestMethods.Ftp.GetFileSize
            ' The size is reset before the request, so a failed check reports 0.
            pOutFileSize = 0
            Dim ftpResponse As FtpWebResponse = ftpRequest.GetResponse()
            CheckIfFtpFileExists = True
            Dim reader As New StreamReader(ftpResponse.GetResponseStream())
            If reader IsNot Nothing Then
                jsonResultStr = reader.ReadLine()
            End If

            pOutFileSize = Val(ftpResponse.ContentLength)
            reader.Close()
            ftpResponse.Close()

        Catch ex As System.Net.WebException
            Dim ftpResponse As FtpWebResponse = ex.Response

            pOutReason = "Check if FTP File Exists Err=" & Err.Number & " " & ex.Message & " Url=" & ftpAddress
            If ex.InnerException IsNot Nothing Then
                pOutReason &= " " & ex.InnerException.Message
            End If
            If MyTesting Then Stop
            ' If response exists and says there's no file
            If ftpResponse IsNot Nothing AndAlso System.Net.FtpStatusCode.ActionNotTakenFileUnavailable = ftpResponse.StatusCode Then Exit Try
        End Try

        fnDebug("Creck if FTP File Exists Exit " & CheckIfFtpFileExists & " " & pOutReason & " URL=" & ftpAddress, 5, False, True, True, False, False, 100000, 10000000)
        Return CheckIfFtpFileExists
    End Function
    ''' <summary>
    ''' Sends a directory-listing request and adds each response line as one entry. If an exception
    ''' occurs, the entries read so far (possibly none) are returned and the exception is stored in
    ''' ExceptionInfo. ExceptionInfo is not reset on success.
    ''' </summary>
    Public Function ListRemoteFiles(ByVal ftpAddress As String, ByVal ftpUser As String, ByVal ftpPassword As String, ByRef ExceptionInfo As Exception,
                                    Optional ByRef pOutReason As String = "") As List(Of String)
        pOutReason = ""
        Dim retAr As New List(Of String)
        Dim ftpRequest As FtpWebRequest = Nothing
        Dim ftpResponse As FtpWebResponse = Nothing
        Dim reader As StreamReader = Nothing
        Dim s As String = ""
        Try

            ftpAddress = ftpAddress.Replace("\", "/")
            ftpAddress = FTPFixURL(ftpAddress)
            ftpRequest = WebRequest.Create(ftpAddress)

            With ftpRequest
                .Credentials = New NetworkCredential(ftpUser, ftpPassword)
                .Method = WebRequestMethods.Ftp.ListDirectory
            End With
            ftpResponse = ftpRequest.GetResponse()
            reader = New StreamReader(ftpResponse.GetResponseStream())

            If reader IsNot Nothing Then
                s = reader.ReadLine()
            End If

            Do Until s Is Nothing
                retAr.Add(s)
                s = reader.ReadLine()
            Loop
        Catch ex As Exception
            ExceptionInfo = ex
            pOutReason = "List Remote Files Err=" & ex.Message
            If ex.InnerException IsNot Nothing Then
                pOutReason &= " " & ex.InnerException.Message
            End If
            If MyTesting Then Stop
            Exit Try

        Finally
            ' Runs on both success and failure, so the response and reader are closed either way.
            If Not ftpResponse Is Nothing Then
                ftpResponse.Close()
                ftpResponse = Nothing
            End If
            If Not reader Is Nothing Then
                reader.Close()
                reader = Nothing
            End If
        End Try
        Return retAr
    End Function
    ''' <summary>
    ''' Only swaps backslashes for forward slashes, so applying it to an already converted URL
    ''' changes nothing.
    ''' </summary>
    Public Function FTPFixURL(ByVal pURL As String) As String
        pURL = pURL.Replace("\", "/")
        Return pURL
    End Function
End Module
