' Stand-in for the schema files that Mono's System.Data.Entity lacks: it holds no embedded
' resources, so the first context fails while reading the System.Data.Resources.*.xsd schemas.
' Mono then asks AppDomain.ResourceResolve for them; EF6's EntityFramework.dll (NuGet 6.4.4)
' carries the same files under the same names, so that assembly is handed in their place.

Friend Module EsquemasMono

    Private registrado As Boolean

    ''' <summary>
    ''' Registra una sola vez el manejador que busca los esquemas en EntityFramework.dll.
    ''' </summary>
    Sub Registrar()
        If Not registrado Then
            AddHandler AppDomain.CurrentDomain.ResourceResolve, AddressOf Resolver
            registrado = True
        End If
    End Sub

    Private Function Resolver(ByVal sender As Object, ByVal args As ResolveEventArgs) As System.Reflection.Assembly
        If args.Name.StartsWith("System.Data.Resources.") Then
            Return System.Reflection.Assembly.Load("EntityFramework, Version=6.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089")
        End If
        Return Nothing
    End Function

End Module
