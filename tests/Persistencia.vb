' Cada parte del modelo se guarda en su propia BBDD, abierta con Utilidades, y se vuelve a leer.
Public Class Persistencia

    ''' <summary>
    ''' Opens a context on a new, empty store named after the test, under a shared server name, and
    ''' creates its schema. The caller disposes the context.
    ''' </summary>
    Friend Shared Function Nueva(ByVal nombre As String) As LocalVDEntities
        Dim ctx As LocalVDEntities = Utilidades.NuevaConexion(New BBDD With {.Servidor = "(localdb)\pruebas", .Fichero = nombre & ".mdf", .DataBase = nombre})
        ' There is no DatabaseExists check, so each name must be unused within the run.
        ctx.CreateDatabase()
        Return ctx
    End Function

    ''' <summary>
    ''' Uses the same server, file and database values as Nueva. The new context has nothing cached,
    ''' so every assertion after a reopen reads from the store.
    ''' </summary>
    Friend Shared Function Reabre(ByVal nombre As String) As LocalVDEntities
        Return Utilidades.Conectar("(localdb)\pruebas", nombre & ".mdf", nombre, True)
    End Function

    <Fact>
    Public Sub DosContextosDeLaMismaBBDDVenLosMismosDatosYOtraBBDDEstaVacia()
        Using ctx As LocalVDEntities = Utilidades.NuevaConexion(New BBDD With {.Servidor = "(localdb)\pruebas", .Fichero = "Abrir.mdf", .DataBase = "Abrir"})
            ' The store must not exist yet, so no other test may use the name "Abrir".
            Assert.False(ctx.DatabaseExists())
            ctx.CreateDatabase()
            ctx.CreateObjectSet(Of Provincias)().AddObject(Provincias.CreateProvincias("28"))
            ctx.SaveChanges()
        End Using
        Using ctx As LocalVDEntities = Reabre("Abrir")
            ' Single fails on zero or several rows, so this also checks that exactly one province
            ' was saved.
            Assert.Equal("28", ctx.CreateObjectSet(Of Provincias)().Single().CodigoProvincia)
        End Using
        ' Only the database name differs from "Abrir", and that alone is enough to reach a
        ' different store, which has no database.
        Using otra As LocalVDEntities = Utilidades.Conectar("(localdb)\pruebas", "Abrir.mdf", "Otra", True)
            Assert.False(otra.DatabaseExists())
        End Using
    End Sub

    <Fact>
    Public Sub TerritorioSeGuardaYSeRecorrePorSusNavegaciones()
        Using ctx As LocalVDEntities = Nueva("Territorio")
            Dim provincia As Provincias = Provincias.CreateProvincias("46")
            ' No navigation links horta to provincia, yet loading horta's ProvinciasReference
            ' further down is expected to yield provincia.
            Dim horta As Comarcas = Comarcas.CreateComarcas("11", "46")
            Dim safor As Comarcas = Comarcas.CreateComarcas("12")
            safor.Provincias = provincia
            Dim burjassot As Municipios = Municipios.CreateMunicipios("46078")
            provincia.Municipios.Add(burjassot)
            ' The links are set from both sides of each relationship: collection Add here and
            ' reference assignment for gandia and cp.
            burjassot.Comarcas = horta
            burjassot.CodigosPostales.Add(CodigosPostales.CreateCodigosPostales("46100"))
            Dim gandia As Municipios = Municipios.CreateMunicipios("46131")
            gandia.Provincias = provincia
            safor.Municipios.Add(gandia)
            Dim cp As CodigosPostales = CodigosPostales.CreateCodigosPostales("46700")
            cp.Municipios = gandia
            ctx.CreateObjectSet(Of Provincias)().AddObject(provincia)
            ' Horta is already reachable from provincia through burjassot.
            ctx.CreateObjectSet(Of Comarcas)().AddObject(horta)
            ctx.SaveChanges()
        End Using
        Using ctx As LocalVDEntities = Reabre("Territorio")
            Dim provincia As Provincias = ctx.CreateObjectSet(Of Provincias)().Single()
            ' With no Include in this context, the collection starts unloaded, and Load fetches
            ' it.
            Assert.False(provincia.Municipios.IsLoaded)
            provincia.Municipios.Load()
            ' OrderBy makes the comparison independent of the order the store returns rows in.
            Assert.Equal({"46078", "46131"}, provincia.Municipios.Select(Function(m) m.CodigoMunicipio).OrderBy(Function(c) c))
            Dim gandia As Municipios = provincia.Municipios.Single(Function(m) m.CodigoMunicipio = "46131")
            ' Within one context each key maps to one tracked instance, so gandia's reference
            ' resolves to the provincia object already loaded.
            Assert.Same(provincia, gandia.Provincias)
            gandia.ComarcasReference.Load()
            Assert.True(gandia.ComarcasReference.IsLoaded)
            Assert.Equal("12", gandia.Comarcas.CodigoComarca)
            Dim horta As Comarcas = ctx.CreateObjectSet(Of Comarcas)().Where(Function(c) c.CodigoComarca = "11").Single()
            horta.ProvinciasReference.Load()
            Assert.Same(provincia, horta.Provincias)
            horta.Municipios.Load()
            Assert.Equal("46078", horta.Municipios.Single().CodigoMunicipio)
            Assert.Same(horta, horta.Municipios.Single().Comarcas)
            ' Safor's province was never loaded explicitly. It is filled in because its province
            ' key matches the provincia already tracked.
            Assert.Same(provincia, gandia.Comarcas.Provincias)
            gandia.CodigosPostales.Load()
            Dim cp As CodigosPostales = gandia.CodigosPostales.Single()
            Assert.Equal("46700", cp.CodigoCPN5)
            ' CodigoMunicipio was never assigned; the key value comes from the cp.Municipios link
            ' when the code is saved.
            Assert.Equal("46131", cp.CodigoMunicipio)
            Assert.Same(gandia, cp.Municipios)
            Dim otro As CodigosPostales = ctx.CreateObjectSet(Of CodigosPostales)().Where(Function(c) c.CodigoCPN5 = "46100").Single()
            otro.MunicipiosReference.Load()
            Assert.Equal("46078", otro.Municipios.CodigoMunicipio)
        End Using
    End Sub

    <Fact>
    Public Sub EnumeracionesGuardanCadaValorYSuGrupo()
        Using ctx As LocalVDEntities = Nueva("Enumeraciones")
            Dim grupo As GruposEnumeraciones = GruposEnumeraciones.CreateGruposEnumeraciones(1, "Tipos")
            grupo.Oculto = True
            Dim entrada As Enumeraciones = Enumeraciones.CreateEnumeraciones(7, "Peritaje", True)
            entrada.Codigo = "PER"
            entrada.ValorAlfabetico1 = "a1"
            entrada.ValorAlfabetico2 = "a2"
            entrada.ValorAlfabetico3 = "a3"
            entrada.ValorAlfabetico4 = "a4"
            entrada.ValorAlfabeticoLargo = "largo"
            entrada.ValorNumerico1 = 1.5
            entrada.ValorNumerico2 = -2
            entrada.Orden = 3
            grupo.Enumeraciones.Add(entrada)
            grupo.Enumeraciones.Add(Enumeraciones.CreateEnumeraciones(8, "Inspección", False))
            ctx.CreateObjectSet(Of GruposEnumeraciones)().AddObject(grupo)
            ctx.SaveChanges()
        End Using
        Using ctx As LocalVDEntities = Reabre("Enumeraciones")
            Dim entrada As Enumeraciones = ctx.CreateObjectSet(Of Enumeraciones)().Where(Function(e) e.Descripcion = "Peritaje").Single()
            Assert.Equal({"PER", "a1", "a2", "a3", "a4", "largo"}, {entrada.Codigo, entrada.ValorAlfabetico1, entrada.ValorAlfabetico2, entrada.ValorAlfabetico3, entrada.ValorAlfabetico4, entrada.ValorAlfabeticoLargo})
            Assert.Equal(1.5, entrada.ValorNumerico1)
            Assert.Equal(-2.0, entrada.ValorNumerico2)
            Assert.Equal(3, entrada.Orden)
            Assert.True(entrada.Oculto)
            ' idGrupoEnumeracion was never assigned; it gets 1 only through the link made by
            ' grupo.Enumeraciones.Add.
            Assert.Equal(1, entrada.idGrupoEnumeracion)
            entrada.GruposEnumeracionesReference.Load()
            Assert.Equal("Tipos", entrada.GruposEnumeraciones.Grupo)
            Assert.True(entrada.GruposEnumeraciones.Oculto)
            entrada.GruposEnumeraciones.Enumeraciones.Load()
            ' The count includes the second entry, which was created inline without any other
            ' field set.
            Assert.Equal(2, entrada.GruposEnumeraciones.Enumeraciones.Count)
        End Using
    End Sub

    <Fact>
    Public Sub GrupoDeTrabajoQuedaLigadoASuTipoDeActuacion()
        Using ctx As LocalVDEntities = Nueva("GruposTrabajo")
            Dim grupoTrabajo As GruposTrabajo = GruposTrabajo.CreateGruposTrabajo(1, "GT-01")
            ' The entry is saved with no group, which the ZeroOrOne side of its group relationship
            ' allows.
            grupoTrabajo.Enumeraciones = Enumeraciones.CreateEnumeraciones(5, "Peritaje", False)
            ctx.CreateObjectSet(Of GruposTrabajo)().AddObject(grupoTrabajo)
            ctx.SaveChanges()
            ' The key of the linked entry is copied into the work group during SaveChanges, and it
            ' is checked here in the same context.
            Assert.Equal(5, grupoTrabajo.idTipoActuacion)
        End Using
        Using ctx As LocalVDEntities = Reabre("GruposTrabajo")
            Dim entrada As Enumeraciones = ctx.CreateObjectSet(Of Enumeraciones)().Single()
            ' The relationship is walked from the entry's side to show that both directions are
            ' stored.
            entrada.GruposTrabajo.Load()
            Dim grupoTrabajo As GruposTrabajo = entrada.GruposTrabajo.Single()
            Assert.Equal("GT-01", grupoTrabajo.Codigo)
            Assert.Equal(5, grupoTrabajo.idTipoActuacion)
            Assert.Same(entrada, grupoTrabajo.Enumeraciones)
        End Using
    End Sub

    <Fact>
    Public Sub ColegiadoGuardaSusCertificados()
        Using ctx As LocalVDEntities = Nueva("Colegiados")
            Dim colegiado As Colegiados = Colegiados.CreateColegiados("12345678Z", 3)
            ' Only each certificate's key is set, and idColegiado is never assigned.
            colegiado.CertificadosColegiados.Add(New CertificadosColegiados With {.idCertificadoColegiado = 30})
            colegiado.CertificadosColegiados.Add(New CertificadosColegiados With {.idCertificadoColegiado = 31})
            ctx.CreateObjectSet(Of Colegiados)().AddObject(colegiado)
            ctx.SaveChanges()
        End Using
        Using ctx As LocalVDEntities = Reabre("Colegiados")
            ' Include loads the certificates in the same query, so no Load call follows.
            Dim colegiado As Colegiados = ctx.CreateObjectSet(Of Colegiados)().Include("CertificadosColegiados").Single()
            Assert.Equal("12345678Z", colegiado.NIF)
            Assert.Equal({30, 31}, colegiado.CertificadosColegiados.Select(Function(c) c.idCertificadoColegiado).OrderBy(Function(i) i))
            ' Each certificate must carry the colegiado value 3, which reached it only through the
            ' collection link.
            Assert.All(colegiado.CertificadosColegiados, Sub(c) Assert.Equal(3, c.idColegiado))
        End Using
    End Sub

End Class
