' Hace la parte del programa que aloja la biblioteca (App.config registra el proveedor Effort) y
' recorre el modelo de bdLocalVD: abre la BBDD, guarda unos datos y los vuelve a leer.
Module Ejemplo

    Sub Main()
        ' The second Using block reopens the store with these same server, file and database
        ' values, so it reads back what the first block saves.
        Dim bd As New BBDD With {.Servidor = "(localdb)\v11.0", .Fichero = "LocalVD.mdf", .DataBase = "LocalVD"}
        Using ctx As LocalVDEntities = Utilidades.NuevaConexion(bd)
            ' CreateDatabase runs only when the store is missing, so a store that already exists
            ' is not created a second time.
            If Not ctx.DatabaseExists() Then ctx.CreateDatabase()

            ' Territorio: una provincia con dos comarcas, sus municipios y sus códigos postales.
            Dim provincia As Provincias = Provincias.CreateProvincias("46")
            provincia.Nombre = "Valencia"
            Dim horta As Comarcas = Comarcas.CreateComarcas("11", "46")
            horta.Nombre = "L'Horta Nord"
            ' Safor gets its province from the navigation link on the next line; adding provincia
            ' later also brings in safor, because it is reachable through that link.
            Dim safor As Comarcas = Comarcas.CreateComarcas("12")
            safor.Nombre = "La Safor"
            safor.Provincias = provincia
            Dim burjassot As Municipios = Municipios.CreateMunicipios("46078")
            burjassot.Nombre = "Burjassot"
            ' Horta is not added to any object set; it reaches the context only through this link
            ' from burjassot.
            burjassot.Comarcas = horta
            provincia.Municipios.Add(burjassot)
            Dim gandia As Municipios = Municipios.CreateMunicipios("46131")
            gandia.Nombre = "Gandia"
            gandia.Comarcas = safor
            provincia.Municipios.Add(gandia)
            ' Each postal code starts with only its key set, and adding it to the collection is
            ' what ties it to its municipality.
            burjassot.CodigosPostales.Add(CodigosPostales.CreateCodigosPostales("46100"))
            gandia.CodigosPostales.Add(CodigosPostales.CreateCodigosPostales("46700"))
            gandia.CodigosPostales.Add(CodigosPostales.CreateCodigosPostales("46701"))
            ' AddObject adds every object reachable from provincia: 1 province, 2 comarcas, 2
            ' municipalities and 3 postal codes, 8 in all.
            ctx.CreateObjectSet(Of Provincias)().AddObject(provincia)

            ' Enumeraciones: un grupo con dos entradas; un grupo de trabajo ligado a una de ellas.
            Dim grupo As GruposEnumeraciones = GruposEnumeraciones.CreateGruposEnumeraciones(1, "TiposActuacion")
            Dim inspeccion As Enumeraciones = Enumeraciones.CreateEnumeraciones(1, "Inspección", False)
            inspeccion.Codigo = "INS"
            inspeccion.Orden = 1
            Dim peritaje As Enumeraciones = Enumeraciones.CreateEnumeraciones(2, "Peritaje", False)
            peritaje.Codigo = "PER"
            peritaje.ValorNumerico1 = 2.5
            peritaje.Orden = 2
            grupo.Enumeraciones.Add(inspeccion)
            grupo.Enumeraciones.Add(peritaje)
            Dim grupoTrabajo As GruposTrabajo = GruposTrabajo.CreateGruposTrabajo(1, "GT-01")
            grupoTrabajo.Descripcion = "Peritajes judiciales"
            grupoTrabajo.Enumeraciones = peritaje
            ' The work group hangs off peritaje by its navigation link, so it is added here too: 1
            ' group, 2 entries and 1 work group, 4 objects.
            ctx.CreateObjectSet(Of GruposEnumeraciones)().AddObject(grupo)

            ' Colegiados: uno con dos certificados.
            Dim colegiado As Colegiados = Colegiados.CreateColegiados("12345678Z", 1)
            colegiado.CertificadosColegiados.Add(New CertificadosColegiados With {.idCertificadoColegiado = 1})
            colegiado.CertificadosColegiados.Add(New CertificadosColegiados With {.idCertificadoColegiado = 2})
            ctx.CreateObjectSet(Of Colegiados)().AddObject(colegiado)

            ' All associations are declared as foreign-key ones, so only entities are counted: 8 +
            ' 4 + 3 = 15.
            Console.WriteLine("Guardados: {0}", ctx.SaveChanges())
        End Using

        ' A fresh context starts with nothing cached, so everything printed below comes from the
        ' store.
        Using ctx As LocalVDEntities = Utilidades.Conectar(bd.Servidor, bd.Fichero, bd.DataBase, Utilidades.IntegratedSecurity_Localdb)
            ' The two Include paths bring in municipalities with their comarca and postal codes in
            ' the same query, so the nested loop needs no Load call.
            For Each provincia As Provincias In ctx.CreateObjectSet(Of Provincias)().Include("Municipios.Comarcas").Include("Municipios.CodigosPostales")
                Console.WriteLine("Provincia {0} {1}", provincia.CodigoProvincia, provincia.Nombre)
                For Each municipio As Municipios In provincia.Municipios.OrderBy(Function(m) m.CodigoMunicipio)
                    ' For example, this prints "Municipio 46131 Gandia, comarca La Safor, códigos
                    ' postales 46700 46701".
                    Console.WriteLine("  Municipio {0} {1}, comarca {2}, códigos postales {3}", municipio.CodigoMunicipio, municipio.Nombre,
                                      municipio.Comarcas.Nombre, String.Join(" ", municipio.CodigosPostales.Select(Function(c) c.CodigoCPN5).OrderBy(Function(c) c)))
                Next
            Next
            For Each comarca As Comarcas In ctx.CreateObjectSet(Of Comarcas)().OrderBy(Function(c) c.CodigoComarca)
                ' The reference is not included in the query, so it is loaded explicitly.
                ' Provincias is ZeroOrOne in the model, so a comarca with no province would leave
                ' it Nothing on the next line.
                comarca.ProvinciasReference.Load()
                Console.WriteLine("Comarca {0} {1}, provincia {2}", comarca.CodigoComarca, comarca.Nombre, comarca.Provincias.Nombre)
            Next
            For Each grupo As GruposEnumeraciones In ctx.CreateObjectSet(Of GruposEnumeraciones)().Include("Enumeraciones")
                Console.WriteLine("Grupo de enumeraciones {0}", grupo.Grupo)
                For Each entrada As Enumeraciones In grupo.Enumeraciones.OrderBy(Function(e) e.Orden)
                    Console.WriteLine("  {0} {1} {2}, valor {3}", entrada.Orden, entrada.Codigo, entrada.Descripcion, entrada.ValorNumerico1)
                Next
            Next
            ' Enumeraciones is ZeroOrOne, so Include fetches at most one entry for each work
            ' group; for GT-01 it is Peritaje.
            For Each grupoTrabajo As GruposTrabajo In ctx.CreateObjectSet(Of GruposTrabajo)().Include("Enumeraciones")
                Console.WriteLine("Grupo de trabajo {0} {1}, tipo de actuación {2}", grupoTrabajo.Codigo, grupoTrabajo.Descripcion, grupoTrabajo.Enumeraciones.Descripcion)
            Next
            For Each colegiado As Colegiados In ctx.CreateObjectSet(Of Colegiados)().Include("CertificadosColegiados")
                Console.WriteLine("Colegiado {0} {1}, certificados {2}", colegiado.idColegiado, colegiado.NIF,
                                  String.Join(" ", colegiado.CertificadosColegiados.Select(Function(c) c.idCertificadoColegiado).OrderBy(Function(c) c)))
            Next
        End Using
    End Sub

End Module
