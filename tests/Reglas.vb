' Las reglas de las propias entidades.
Public Class Reglas

    ''' <summary>
    ''' Required keys and names are checked in the entity setters and factory methods, which throw
    ''' ConstraintException on Nothing, while nullable members take Nothing.
    ''' </summary>
    <Fact>
    Public Sub UnValorRequeridoRechazaNothingYUnoNulableLoAcepta()
        Dim provincia As Provincias = Provincias.CreateProvincias("46")
        Assert.Throws(Of ConstraintException)(Sub() provincia.CodigoProvincia = Nothing)
        Dim comarca As Comarcas = Comarcas.CreateComarcas("11", "46")
        Assert.Throws(Of ConstraintException)(Sub() comarca.CodigoComarca = Nothing)
        Assert.Throws(Of ConstraintException)(Sub() Municipios.CreateMunicipios("46078").CodigoMunicipio = Nothing)
        Assert.Throws(Of ConstraintException)(Sub() CodigosPostales.CreateCodigosPostales("46100").CodigoCPN5 = Nothing)
        ' Here Nothing goes to the factory itself, so the check fires while the entity is being
        ' built, not on a later assignment.
        Assert.Throws(Of ConstraintException)(Sub() Colegiados.CreateColegiados(Nothing, 1))
        Assert.Throws(Of ConstraintException)(Sub() GruposTrabajo.CreateGruposTrabajo(1, Nothing))
        Assert.Throws(Of ConstraintException)(Sub() GruposEnumeraciones.CreateGruposEnumeraciones(1, Nothing))
        Assert.Throws(Of ConstraintException)(Sub() Enumeraciones.CreateEnumeraciones(1, Nothing, False))

        ' CodigoProvincia, Nombre, Codigo and Orden are nullable, so these assignments do not
        ' throw and the getters then return Nothing.
        comarca.CodigoProvincia = Nothing
        comarca.Nombre = Nothing
        provincia.Nombre = Nothing
        Dim entrada As Enumeraciones = Enumeraciones.CreateEnumeraciones(1, "Peritaje", False)
        entrada.Codigo = Nothing
        entrada.Orden = Nothing
        Assert.Null(comarca.CodigoProvincia)
        Assert.Null(entrada.Orden)
    End Sub

    <Fact>
    Public Sub UnaClaveSoloSeNotificaCuandoCambiaDeVerdad()
        Using ctx As LocalVDEntities = Persistencia.Nueva("Claves")
            Dim comarca As Comarcas = Comarcas.CreateComarcas("11")
            Dim cp As CodigosPostales = CodigosPostales.CreateCodigosPostales("46100")
            ctx.CreateObjectSet(Of Comarcas)().AddObject(comarca)
            ctx.CreateObjectSet(Of CodigosPostales)().AddObject(cp)
            ' After SaveChanges both entities are Unchanged, which is the baseline the assertions
            ' below compare against.
            ctx.SaveChanges()

            ' Re-assigning the same key value leaves the state Unchanged, whereas a different
            ' value on a tracked entity throws InvalidOperationException.
            comarca.CodigoComarca = "11"
            cp.CodigoCPN5 = "46100"
            Assert.Equal(EntityState.Unchanged, comarca.EntityState)
            Assert.Equal(EntityState.Unchanged, cp.EntityState)
            Assert.Throws(Of InvalidOperationException)(Sub() comarca.CodigoComarca = "12")

            ' A non-key change, even to Nothing, moves the entity to Modified.
            comarca.Nombre = Nothing
            Assert.Equal(EntityState.Modified, comarca.EntityState)
        End Using
    End Sub

End Class
