' Stand-in for the maker's registration and update server (frmRegister, frmProductUpdate): a licence
' server stand-in, so it always refuses.
Namespace CartServer
    ''' <summary>
    ''' frmRegister.GetWebRegistration posts to https://www.vendor.example/ZenCart/LorveTorRegister.php
    ''' and frmProductUpdate.ProductUpdateRequestVer reads
    ''' https://www.lorvetor.com/ZenCart/LorveTorGetVerCtl4.php; a run maps those names to 127.0.0.1.
    ''' Registration is refused, and the version answer carries no status.
    ''' </summary>
    Module RegistrationServer
        Sub Register(pServer As Server)
            pServer.AddRoute("*", "/ZenCart/LorveTorRegister\.php$", Function(r) CartResponse.Text("Registration refused", 200, "text/html"))
            pServer.AddRoute("*", "/ZenCart/LorveTorGetVerCtl4\.php$", Function(r) CartResponse.Text("refused", 200, "text/html"))
        End Sub
    End Module
End Namespace
