Imports tsl5.Datos

Public Class Utilidades
    ''' <summary>
    ''' Shared and mutable; it is read on every NuevaConexion call, so a change affects only
    ''' connections opened afterwards.
    ''' </summary>
    Public Shared IntegratedSecurity_Localdb As Boolean = True
    ''' <summary>
    ''' Se conecta a la BBDD definida en la estructura de datos. Si no existe la tabla y se indica NuevaBBDD=True, la crea.
    ''' </summary>
    ''' <param name="bd">Estructura de datos necesarios para acceder a la BBDD</param>
    ''' <returns>Entidades asociadas al contexto</returns>
    ''' <remarks>
    '''   08-06-2016 Añadido opcion de crear la BBDD.
    '''   08-06-2016 Modificada la path para coger la seleccionada por el usuario.
    '''   11-06-2016 Modificada toda la lógica de la función
    ''' </remarks>
    Shared Function NuevaConexion(ByVal bd As BBDD) As LocalVDEntities
        Try
            Return Conectar(bd.Servidor, bd.Fichero, bd.DataBase, IntegratedSecurity_Localdb)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Shared Function Conectar(ByVal Datasource As String, ByVal Fichero As String, ByVal Database As String, ByVal IntegratedSecurity As Boolean) As LocalVDEntities
        ' Each call builds a new context; the caller owns it and should dispose it.
        Return New LocalVDEntities(tsl5.bbdd.ObtieneEntityConnectionStringLocalDB(Datasource, Fichero, Database, "bdLocalVD", IntegratedSecurity, 60))
    End Function

End Class
