' GruposEnumeraciones maps an entity keyed by idGrupoEnumeracion with a required Grupo name, an
' optional Descripcion and a nullable Oculto flag. It is the single end of
' FK_Enumeraciones_GruposEnumeraciones. Its Enumeraciones collection and each member's
' GruposEnumeraciones reference come from the same RelationshipManager state, so a link made from
' either side shows on the other. Scalar setters wrap each field write in change notifications for
' the tracker.
Imports System
Imports System.Data.Objects.DataClasses

'''<summary>
''' No Metadocumentation available.
''' </summary>
<Serializable(),  _
 System.Data.Objects.DataClasses.EdmEntityTypeAttribute(NamespaceName:="LocalVDModel", Name:="GruposEnumeraciones"),  _
 System.Runtime.Serialization.DataContractAttribute(IsReference:=true)>  _
Public Class GruposEnumeraciones
    Inherits System.Data.Objects.DataClasses.EntityObject
    
    '''<summary>
    ''' Create a new GruposEnumeraciones object.
    '''</summary>
    '''<param name="idGrupoEnumeracion">Initial value of the idGrupoEnumeracion property.</param>
    '''<param name="grupo">Initial value of the Grupo property.</param>
    Public Shared Function CreateGruposEnumeraciones(idGrupoEnumeracion As Integer, grupo As String) As GruposEnumeraciones
        Dim resultado As GruposEnumeraciones = New GruposEnumeraciones
        resultado.idGrupoEnumeracion = idGrupoEnumeracion
        ' Grupo is non-nullable, so a Nothing grupo throws here after the key has already been
        ' set, and no object is returned.
        resultado.Grupo = grupo
        Return resultado
    End Function


#Region "Primitive Properties"

    '''<summary>
    ''' No Metadocumentation available.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property idGrupoEnumeracion() As Integer
        Get
            Return Me._idGrupoEnumeracion
        End Get
        Set
            ' As the key, idGrupoEnumeracion reports only a real change; assigning 3 to a group
            ' that already holds 3 reports nothing.
            If (Me._idGrupoEnumeracion <> value) Then
                Me.ReportPropertyChanging("idGrupoEnumeracion")
                Me._idGrupoEnumeracion = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("idGrupoEnumeracion")
            End If
        End Set
    End Property
    Private _idGrupoEnumeracion As Integer

    '''<summary>
    ''' No Metadocumentation available.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Grupo() As String
        Get
            Return Me._Grupo
        End Get
        Set
            Me.ReportPropertyChanging("Grupo")
            ' False makes Nothing an error, but an empty string is still accepted as a group name.
            Me._Grupo = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("Grupo")
        End Set
    End Property
    Private _Grupo As String

    '''<summary>
    ''' No Metadocumentation available.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Descripcion() As String
        Get
            Return Me._Descripcion
        End Get
        Set
            Me.ReportPropertyChanging("Descripcion")
            ' Descripcion passes True, so assigning Nothing clears it without error.
            Me._Descripcion = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Descripcion")
        End Set
    End Property
    Private _Descripcion As String

    '''<summary>
    ''' No Metadocumentation available.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Oculto() As Global.System.Nullable(Of Boolean)
        Get
            Return Me._Oculto
        End Get
        Set
            Me.ReportPropertyChanging("Oculto")
            ' Oculto here is Nullable(Of Boolean), so it has three states: True, False and Nothing
            ' for not set. Any test against False must handle Nothing separately.
            Me._Oculto = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("Oculto")
        End Set
    End Property
    Private _Oculto As Global.System.Nullable(Of Boolean)

#End Region

#Region "Navigation Properties"

    '''<summary>
    ''' No Metadocumentation available.
    '''</summary>
    <Global.System.Xml.Serialization.XmlIgnoreAttribute(),  _
     Global.System.Xml.Serialization.SoapIgnoreAttribute(),  _
     Global.System.Data.Objects.DataClasses.EdmRelationshipNavigationPropertyAttribute("LocalVDModel", "FK_Enumeraciones_GruposEnumeraciones", "Enumeraciones"),  _
     System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Enumeraciones() As Global.System.Data.Objects.DataClasses.EntityCollection(Of Enumeraciones)
        Get
            ' Adding an Enumeraciones here also makes that item's GruposEnumeraciones reference
            ' point to this group, because both ends come from one relationship.
            Return CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Enumeraciones)("LocalVDModel.FK_Enumeraciones_GruposEnumeraciones", "Enumeraciones")
        End Get
        Set
            ' Nothing is ignored, so this property cannot be cleared by assignment; members are
            ' removed through the collection itself.
            If (Not (value) Is Nothing) Then
                CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Enumeraciones)("LocalVDModel.FK_Enumeraciones_GruposEnumeraciones", "Enumeraciones", value)
            End If
        End Set
    End Property

#End Region

End Class
