Imports VelmeLor

Public Class SnakeCaseTests
    <Fact>
    Public Sub WooCommerceFieldNamesBecomeSnakeCase()
        Assert.Equal("regular_price", SnakeCaseContractResolver.ToSnakeCase("RegularPrice"))
        Assert.Equal("http_server", SnakeCaseContractResolver.ToSnakeCase("HTTPServer"))
    End Sub
End Class
