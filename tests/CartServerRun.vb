Imports Newtonsoft.Json.Linq

''' <summary>
''' Starts the cart web API stand-in (stubs/CartServer, built by tests/run.sh) once for the test run, on
''' the port VELMELOR_CART_PORT (8123 unless set), with its data folder in the run's data folder. The
''' host names in VELMELOR_CART_HOSTS are the ones tests/run.sh mapped to this machine and made a
''' certificate for (stubs/CartServer/https.sh): the server answers them over http on the port and
''' over https on 443. Tests write the carts' records and read back what the program's calls changed.
''' </summary>
Public NotInheritable Class CartServerRun
    Public Shared ReadOnly Port As Integer = CInt(If(Environment.GetEnvironmentVariable("VELMELOR_CART_PORT"), "8123"))
    Public Shared ReadOnly DataDir As String = Path.Combine(ProgramRun.DataDir, "carts")
    Public Shared ReadOnly Hosts As String() = If(Environment.GetEnvironmentVariable("VELMELOR_CART_HOSTS"), "").Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
    Private Shared Server As Process

    ''' <summary>http://127.0.0.1:port/</summary>
    Public Shared ReadOnly Property BaseUrl As String
        Get
            Return "http://127.0.0.1:" & Port & "/"
        End Get
    End Property

    Public Shared Sub Start()
        If Server IsNot Nothing Then Return
        Directory.CreateDirectory(DataDir)
        Dim exe = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "CartServer", "bin", "Debug", "net48", "CartServer.exe"))
        Dim args = "--debug """ & exe & """ --port " & Port & " --data """ & DataDir & """"
        For Each h In Hosts
            args &= " --host " & h
        Next
        If Hosts.Length > 0 Then args &= " --https-port 443"
        Server = Process.Start(New ProcessStartInfo("mono", args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        AddHandler AppDomain.CurrentDomain.DomainUnload, Sub() If Not Server.HasExited Then Server.Kill()
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() If Not Server.HasExited Then Server.Kill()
        Dim line = Server.StandardOutput.ReadLine()
        If line Is Nothing OrElse Not line.StartsWith("CartServer listening") Then Throw New InvalidOperationException("CartServer did not start: " & line)
    End Sub

    ''' <summary>Replaces the cart's records of a collection (orders, items, ...) in its JSON file.</summary>
    Public Shared Sub Write(collection As String, cart As String, records As JArray)
        Dim file = Path.Combine(DataDir, collection & ".json")
        Dim root = If(IO.File.Exists(file), JObject.Parse(IO.File.ReadAllText(file)), New JObject)
        root(cart) = records
        IO.File.WriteAllText(file, root.ToString())
    End Sub

    ''' <summary>The cart's records of a collection as the server keeps them now.</summary>
    Public Shared Function Records(collection As String, cart As String) As JArray
        Dim file = Path.Combine(DataDir, collection & ".json")
        Return If(TryCast(JObject.Parse(IO.File.ReadAllText(file))(cart), JArray), New JArray)
    End Function

    ''' <summary>The calls the server has answered so far (requests.log).</summary>
    Public Shared Function Log() As String
        Dim file = Path.Combine(DataDir, "requests.log")
        Return If(IO.File.Exists(file), IO.File.ReadAllText(file), "")
    End Function
End Class
