' Stand-in for the maker's tsl5 library, which no registry serves: only what bdLocalVD calls.
' The real library points the model at a SQL Server LocalDB database; LocalDB can't run here, so
' this one points it at Effort's in-memory store instead, one store per server, file and database.
' Integrated security and the timeout have nothing to act on there and are ignored.

Namespace Datos

    ''' <summary>
    ''' Datos necesarios para acceder a una BBDD.
    ''' </summary>
    Public Structure BBDD
        Public Servidor As String
        Public Fichero As String
        Public DataBase As String
    End Structure

End Namespace

Public Module bbdd

    ''' <summary>
    ''' Cadena de conexión de Entity Framework para el modelo indicado sobre la BBDD indicada.
    ''' </summary>
    Public Function ObtieneEntityConnectionStringLocalDB(ByVal servidor As String, ByVal fichero As String, ByVal database As String, ByVal modelo As String, ByVal integratedSecurity As Boolean, ByVal timeout As Integer) As String
        Dim almacen As New Effort.Provider.EffortConnectionStringBuilder()
        almacen.InstanceId = servidor & "|" & fichero & "|" & database
        Dim entidades As New System.Data.EntityClient.EntityConnectionStringBuilder()
        entidades.Metadata = String.Format("res://*/{0}.csdl|res://*/{0}.ssdl|res://*/{0}.msl", modelo)
        entidades.Provider = "Effort.Provider"
        entidades.ProviderConnectionString = almacen.ConnectionString
        EsquemasMono.Registrar()
        Return entidades.ConnectionString
    End Function

End Module
