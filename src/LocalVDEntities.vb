<Assembly: Global.System.Data.Objects.DataClasses.EdmSchemaAttribute()>
<Assembly: Global.System.Data.Objects.DataClasses.EdmRelationshipAttribute("LocalVDModel", "FK_Municipios_Provincias", "Provincias", Global.System.Data.Metadata.Edm.RelationshipMultiplicity.ZeroOrOne, GetType(Provincias), "Municipios", Global.System.Data.Metadata.Edm.RelationshipMultiplicity.Many, GetType(Municipios), True)>
<Assembly: Global.System.Data.Objects.DataClasses.EdmRelationshipAttribute("LocalVDModel", "FK_Municipios_Comarcas", "Comarcas", Global.System.Data.Metadata.Edm.RelationshipMultiplicity.ZeroOrOne, GetType(Comarcas), "Municipios", Global.System.Data.Metadata.Edm.RelationshipMultiplicity.Many, GetType(Municipios), True)>
<Assembly: Global.System.Data.Objects.DataClasses.EdmRelationshipAttribute("LocalVDModel", "FK_Comarcas_Provincias", "Provincias", Global.System.Data.Metadata.Edm.RelationshipMultiplicity.ZeroOrOne, GetType(Provincias), "Comarcas", Global.System.Data.Metadata.Edm.RelationshipMultiplicity.Many, GetType(Comarcas), True)>
<Assembly: Global.System.Data.Objects.DataClasses.EdmRelationshipAttribute("LocalVDModel", "FK_CodigosPostales_Municipios", "Municipios", Global.System.Data.Metadata.Edm.RelationshipMultiplicity.ZeroOrOne, GetType(Municipios), "CodigosPostales", Global.System.Data.Metadata.Edm.RelationshipMultiplicity.Many, GetType(CodigosPostales), True)>
<Assembly: Global.System.Data.Objects.DataClasses.EdmRelationshipAttribute("LocalVDModel", "FK_Enumeraciones_GruposEnumeraciones", "GruposEnumeraciones", Global.System.Data.Metadata.Edm.RelationshipMultiplicity.ZeroOrOne, GetType(GruposEnumeraciones), "Enumeraciones", Global.System.Data.Metadata.Edm.RelationshipMultiplicity.Many, GetType(Enumeraciones), True)>
<Assembly: Global.System.Data.Objects.DataClasses.EdmRelationshipAttribute("LocalVDModel", "FK_GruposTrabajo_Enumeraciones", "Enumeraciones", Global.System.Data.Metadata.Edm.RelationshipMultiplicity.ZeroOrOne, GetType(Enumeraciones), "GruposTrabajo", Global.System.Data.Metadata.Edm.RelationshipMultiplicity.Many, GetType(GruposTrabajo), True)>
<Assembly: Global.System.Data.Objects.DataClasses.EdmRelationshipAttribute("LocalVDModel", "CertificadosColegiados_Colegiados", "Colegiados", Global.System.Data.Metadata.Edm.RelationshipMultiplicity.One, GetType(Colegiados), "CertificadosColegiados", Global.System.Data.Metadata.Edm.RelationshipMultiplicity.Many, GetType(CertificadosColegiados), True)>

'''<summary>
''' No Metadocumentation available.
'''</summary>
Public Class LocalVDEntities
    Inherits Global.System.Data.Objects.ObjectContext

    '''<summary>
    ''' Initialize a new LocalVDEntities object.
    '''</summary>
    Public Sub New(ByVal connectionString As String)
        ' The second argument names the entity container in the metadata that object sets resolve
        ' against.
        MyBase.New(connectionString, "LocalVDEntities")
    End Sub

End Class
