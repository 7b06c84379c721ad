' Stand-in for the carts' web APIs and the maker's registration server: starts the local HTTP server.
Namespace CartServer
    ''' <summary>
    ''' mono CartServer.exe --port 8123 --data &lt;folder&gt; [--host &lt;name&gt;]... [--https-port 443]
    ''' Serves http://127.0.0.1:&lt;port&gt;/ from the data folder's JSON files until the process is
    ''' ended. Each --host adds a name that the run maps to 127.0.0.1 (e.g. in /etc/hosts), so that
    ''' calls to a fixed host name are answered too, and with --https-port also https://&lt;name&gt;/
    ''' on that port, with the certificate the run made for it (https.sh beside this file). Each cart
    ''' registers its calls below, one line a cart.
    ''' </summary>
    Module Program
        Function Main(args As String()) As Integer
            Dim Port As Integer = 8123
            Dim DataFolder As String = IO.Directory.GetCurrentDirectory
            Dim Hosts As New List(Of String) From {"127.0.0.1"}
            Dim HttpsPort As Integer = 0
            For i As Integer = 0 To args.Length - 2
                Select Case args(i).ToLowerInvariant
                    Case "--port" : Port = CInt(args(i + 1))
                    Case "--data" : DataFolder = IO.Path.GetFullPath(args(i + 1))
                    Case "--host" : Hosts.Add(args(i + 1))
                    Case "--https-port" : HttpsPort = CInt(args(i + 1))
                End Select
            Next
            Dim Srv As New Server(New DataStore(DataFolder))

            BigCommerceCart.Register(Srv)
            ShopifyCart.Register(Srv)
            WooCommerceCart.Register(Srv)
            VolusionCart.Register(Srv)
            ProductCartCart.Register(Srv)
            SureDoneCart.Register(Srv)
            MagentoCart.Register(Srv)
            ThreeDCartCart.Register(Srv)
            ChannelAdvisorCart.Register(Srv)
            NsCommerceCart.Register(Srv)
            ProStoresCart.Register(Srv)
            WeltaVioCart.Register(Srv)
            AmazonCart.Register(Srv)
            PayPalCart.Register(Srv)
            EBayCart.Register(Srv)
            RegistrationServer.Register(Srv)

            Srv.Run(Hosts, Port, HttpsPort)
            Return 0
        End Function
    End Module
End Namespace
