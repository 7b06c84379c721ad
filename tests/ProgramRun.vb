Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports VelmeLor

''' <summary>
''' Runs the program once for the whole test run, from its own Sub Main (aaaBase.Main), on a UI thread of
''' its own, in a data folder of the run (the environment variables src/OSCommon.vb reads, Mono's
''' registry and the QuickBooks POS stand-in's company file). The message boxes it shows are answered:
''' by the first rule of Answers whose text the message contains, else with the box's default button.
''' The program's forms belong to the UI thread: tests reach them through OnUi.
''' </summary>
Public NotInheritable Class ProgramRun
    Public Shared ReadOnly DataDir As String = Path.Combine(Path.GetTempPath(), "velmelor-tests-" & Process.GetCurrentProcess().Id)
    ''' <summary>Message text (part) to the button to press, e.g. ("different edition", "No"), or "=text" to type into an input box.</summary>
    Public Shared ReadOnly Answers As New List(Of KeyValuePair(Of String, String)) From {
        New KeyValuePair(Of String, String)("run as a different edition", "No")}
    ''' <summary>Every message the program showed, in order.</summary>
    Public Shared ReadOnly Messages As New List(Of String)
    ''' <summary>The main window's status line when the start-up has completed (later jobs change it).</summary>
    Public Shared StartMessage As String
    ''' <summary>When the start-up counts as completed: MainComplete, unless a class whose start-up stops short sets another.</summary>
    Public Shared Started As Func(Of Boolean) = Function() CommonM.MainComplete
    Private Shared UiThread As Thread
    Private Shared ReadOnly Gate As New Object

    ''' <summary>Starts the program once and waits until its start-up has completed (Started).</summary>
    Public Shared Sub Start()
        SyncLock Gate
            If UiThread IsNot Nothing Then Return
            Directory.CreateDirectory(DataDir)
            For Each v In {"ALLUSERSPROFILE", "PUBLIC", "ProgramData", "QBPOS_DATA_DIR"}
                Environment.SetEnvironmentVariable(v, DataDir)
            Next
            Environment.SetEnvironmentVariable("APPDATA", Path.Combine(DataDir, "AppData"))
            Environment.SetEnvironmentVariable("USERPROFILE", Path.Combine(DataDir, "User"))
            Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", Path.Combine(DataDir, "registry"))
            ' The program files folder, where the Amazon support module's installer puts it (as start.sh does).
            Environment.SetEnvironmentVariable("ProgramFiles", Path.Combine(DataDir, "Program Files"))
            Dim amz = Directory.CreateDirectory(Path.Combine(DataDir, "Program Files", "LorveTor", "LorveTor Amazon Support")).FullName
            IO.File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "LorveTorAmazonSupportClass.dll"), Path.Combine(amz, "LorveTorAmazonSupportClass.dll"), True)
            ' What start.sh gives a run: the framework version where Windows keeps it, and a settings file
            ' that skips the update check (it waits two minutes for a page that no browser engine loads).
            Dim key = Path.Combine(DataDir, "registry", "LocalMachine", "software", "microsoft", "net framework setup", "ndp", "v4", "full")
            Directory.CreateDirectory(key)
            IO.File.WriteAllText(Path.Combine(key, "values.xml"), "<values><value name=""Version"" type=""string"">4.8.04084</value></values>")
            Dim prod = Path.Combine(DataDir, "Documents", "LorveTor", "VelmeLor")
            Directory.CreateDirectory(prod)
            IO.File.WriteAllText(Path.Combine(prod, "VelmeLor.ini"), "[frmSettings]" & vbCrLf & "chkDontCheckUpdates=True" & vbCrLf & "[]" & vbCrLf)
            ' And what it installs: the map and SQL files beside the program, in the working folder.
            For Each folderName In {"MAPs", "SQL"}
                Directory.CreateDirectory(Path.Combine(prod, folderName))
                For Each fileName In Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, folderName))
                    IO.File.Copy(fileName, Path.Combine(prod, folderName, Path.GetFileName(fileName)), True)
                Next
            Next

            ' An exception left unhandled on the program's UI thread is recorded: Mono's default ends the
            ' application, whose close (CloseEnd) would end the test process, or hang the unload of the
            ' test domain when the abort of the UI thread comes during a paint.
            AddHandler Application.ThreadException, Sub(s, e)
                                                        SyncLock Messages
                                                            Messages.Add("Unhandled: " & e.Exception.Message)
                                                        End SyncLock
                                                    End Sub
            Dim ownCommand = Interaction.Command()
            ' The cart downloads' XSLT files likewise go into its XMLs folder.
            Directory.CreateDirectory(Path.Combine(prod, "XMLs"))
            For Each fileName In Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "XMLs"))
                IO.File.Copy(fileName, Path.Combine(prod, "XMLs", Path.GetFileName(fileName)), True)
            Next
            UiThread = New Thread(AddressOf aaaBase.Main) With {.IsBackground = True}
            UiThread.SetApartmentState(ApartmentState.STA)
            UiThread.Start()
            Dim answerer As New Thread(AddressOf AnswerDialogs) With {.IsBackground = True}
            answerer.Start()
            ' Sub Main copies the command line into MyCommand; this process's is the test runner's, not
            ' the program's, so it is taken back before the start-up reads it.
            Dim limit = Date.Now.AddMinutes(3)
            While aaaBase.MyCommand <> ownCommand AndAlso ownCommand <> "" AndAlso Date.Now < limit
                Thread.Sleep(1)
            End While
            aaaBase.MyCommand = ""
            While Not Started() AndAlso Date.Now < limit
                Thread.Sleep(100)
            End While
            StartMessage = OnUi(Function() aaaBase.FormMain.lblMsg.Text)
        End SyncLock
    End Sub

    ''' <summary>Runs f on the program's UI thread and returns its result.</summary>
    Public Shared Function OnUi(Of T)(f As Func(Of T)) As T
        Return CType(aaaBase.FormMain.Invoke(f), T)
    End Function

    ''' <summary>
    ''' Items put into QuickBooks POS through the host's session, as a user adds them there: "ALU", "ALU=quantity
    ''' on hand", or "ALU=quantity;description;size;color" for the items of one product in several sizes or
    ''' colors (department APP).
    ''' </summary>
    Public Shared Sub AddItems(ParamArray items As String())
        OnUi(Sub()
                 For Each item In items
                     Dim f = (If(item.Contains("="), item, item & "=0") & ";;;").Split("="c, ";"c)
                     QBPOSCommon.QBPOSSessionManager.DoRequestsFromXMLString("<QBPOSXML><QBPOSXMLMsgsRq><ItemInventoryAddRq><ItemInventoryAdd>" &
                         "<ItemType t=""ENItemType"">itInventory</ItemType><ALU>" & f(0) & "</ALU><Desc1>" & If(f(2) = "", f(0), f(2)) & "</Desc1><Price1>1.00</Price1>" &
                         "<QuantityOnHand>" & f(1) & "</QuantityOnHand><Size>" & f(3) & "</Size><Attribute>" & f(4) & "</Attribute>" &
                         If(f(3) = "", "", "<DepartmentCode>APP</DepartmentCode>") &
                         "</ItemInventoryAdd></ItemInventoryAddRq></QBPOSXMLMsgsRq></QBPOSXML>")
                 Next
             End Sub)
    End Sub

    Public Shared Sub OnUi(a As Action)
        aaaBase.FormMain.Invoke(a)
    End Sub

    Private Shared Sub AnswerDialogs()
        Do
            Thread.Sleep(200)
            Try
                For Each f In Application.OpenForms.Cast(Of Form)().ToArray()
                    ' A message box, or an input box (a plain Form with a text box, as Mono's InputBox builds it).
                    If (f.GetType().Name = "MessageBoxForm" OrElse (f.GetType() Is GetType(Form) AndAlso f.Controls.OfType(Of TextBox)().Any())) AndAlso f.IsHandleCreated AndAlso f.Visible Then
                        f.Invoke(Sub() Answer(f))
                    End If
                Next
            Catch ex As InvalidOperationException
            End Try
        Loop
    End Sub

    Private Shared Sub Answer(box As Form)
        If box.IsDisposed OrElse Not box.Visible Then Return
        Dim textField = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim text = If(textField Is Nothing, String.Join(" ", box.Controls.OfType(Of Label)().Select(Function(l) l.Text)), CStr(textField.GetValue(box)))
        Dim buttons = box.Controls.OfType(Of Button)().ToList()
        Dim pick As Button = Nothing
        SyncLock Messages
            Messages.Add(text)
            For Each rule In Answers
                If Not text.Contains(rule.Key) Then Continue For
                If rule.Value.StartsWith("=") Then
                    box.Controls.OfType(Of TextBox)().First().Text = rule.Value.Substring(1)
                Else
                    pick = buttons.FirstOrDefault(Function(b) b.Text.Replace("&", "") = rule.Value)
                End If
                Exit For
            Next
        End SyncLock
        If pick Is Nothing Then pick = If(TryCast(box.AcceptButton, Button), buttons.FirstOrDefault())
        pick?.PerformClick()
    End Sub
End Class

''' <summary>All tests share the one running program, so they run one after another.</summary>
<CollectionDefinition("Program")>
Public Class ProgramCollection
End Class
