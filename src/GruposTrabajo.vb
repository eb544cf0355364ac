' GruposTrabajo maps an entity keyed by idGrupoTrabajo with a required Codigo, an optional
' Descripcion and an optional idTipoActuacion number. Each instance points to at most one
' Enumeraciones through FK_GruposTrabajo_Enumeraciones. The other end of that relationship is the
' GruposTrabajo collection on Enumeraciones, and the RelationshipManager holds the link rather
' than a field here. Scalar setters report changing before each write and changed after it, so the
' change tracker sees the old and new values.
Imports System
Imports System.Data.Objects.DataClasses

'''<summary>
''' No Metadocumentation available.
''' </summary>
<Serializable(),  _
 System.Data.Objects.DataClasses.EdmEntityTypeAttribute(NamespaceName:="LocalVDModel", Name:="GruposTrabajo"),  _
 System.Runtime.Serialization.DataContractAttribute(IsReference:=true)>  _
Public Class GruposTrabajo
    Inherits System.Data.Objects.DataClasses.EntityObject
    
    '''<summary>
    ''' Create a new GruposTrabajo object.
    '''</summary>
    '''<param name="idGrupoTrabajo">Initial value of the idGrupoTrabajo property.</param>
    '''<param name="codigo">Initial value of the Codigo property.</param>
    Public Shared Function CreateGruposTrabajo(idGrupoTrabajo As Integer, codigo As String) As GruposTrabajo
        Dim resultado As GruposTrabajo = New GruposTrabajo
        resultado.idGrupoTrabajo = idGrupoTrabajo
        ' Codigo is required, so a Nothing codigo throws at this assignment even though
        ' idGrupoTrabajo is already set; Descripcion and idTipoActuacion stay Nothing.
        resultado.Codigo = codigo
        Return resultado
    End Function


#Region "Primitive Properties"

    '''<summary>
    ''' No Metadocumentation available.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property idGrupoTrabajo() As Integer
        Get
            Return Me._idGrupoTrabajo
        End Get
        Set
            ' Key guard: only a different value, such as 5 replaced by 6, reports a change;
            ' assigning 5 again leaves the entity untouched.
            If (Me._idGrupoTrabajo <> value) Then
                Me.ReportPropertyChanging("idGrupoTrabajo")
                Me._idGrupoTrabajo = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("idGrupoTrabajo")
            End If
        End Set
    End Property
    Private _idGrupoTrabajo As Integer

    '''<summary>
    ''' No Metadocumentation available.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Codigo() As String
        Get
            Return Me._Codigo
        End Get
        Set
            Me.ReportPropertyChanging("Codigo")
            ' Unlike Codigo on Enumeraciones, Codigo here is non-nullable, so SetValidValue with
            ' False throws on Nothing.
            Me._Codigo = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("Codigo")
        End Set
    End Property
    Private _Codigo As String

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
            ' The True flag makes Nothing a valid Descripcion.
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
    Public Property idTipoActuacion() As Global.System.Nullable(Of Integer)
        Get
            Return Me._idTipoActuacion
        End Get
        Set
            ' There is no equality check here, so every assignment, even of the current value,
            ' raises both notifications.
            Me.ReportPropertyChanging("idTipoActuacion")
            ' Nothing is accepted and stored as an empty Nullable, meaning no value.
            Me._idTipoActuacion = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("idTipoActuacion")
        End Set
    End Property
    Private _idTipoActuacion As Global.System.Nullable(Of Integer)

#End Region

#Region "Navigation Properties"

    '''<summary>
    ''' No Metadocumentation available.
    '''</summary>
    <Global.System.Xml.Serialization.XmlIgnoreAttribute(),  _
     Global.System.Xml.Serialization.SoapIgnoreAttribute(),  _
     Global.System.Data.Objects.DataClasses.EdmRelationshipNavigationPropertyAttribute("LocalVDModel", "FK_GruposTrabajo_Enumeraciones", "Enumeraciones"),  _
     System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Enumeraciones() As Enumeraciones
        Get
            ' Reads the linked Enumeraciones through the reference's Value, which can be Nothing
            ' when no item is linked or the reference is not loaded; EnumeracionesReference allows
            ' loading it first.
            Return CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Enumeraciones)("LocalVDModel.FK_GruposTrabajo_Enumeraciones", "Enumeraciones").Value
        End Get
        Set
            ' Setting Value moves this group into the new item's GruposTrabajo collection and out
            ' of the previous one's; Nothing removes the link.
            CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Enumeraciones)("LocalVDModel.FK_GruposTrabajo_Enumeraciones", "Enumeraciones").Value = value
        End Set
    End Property

    '''<summary>
    ''' No Metadocumentation available.
    '''</summary>
    <Global.System.ComponentModel.BrowsableAttribute(false),  _
     System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property EnumeracionesReference() As Global.System.Data.Objects.DataClasses.EntityReference(Of Enumeraciones)
        Get
            ' Exposes the EntityReference so callers can test IsLoaded and call Load;
            ' BrowsableAttribute(False) hides it from designers.
            Return CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Enumeraciones)("LocalVDModel.FK_GruposTrabajo_Enumeraciones", "Enumeraciones")
        End Get
        Set
            ' Nothing is ignored; a non-null reference is attached with
            ' InitializeRelatedReference.
            If (Not (value) Is Nothing) Then
                CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Enumeraciones)("LocalVDModel.FK_GruposTrabajo_Enumeraciones", "Enumeraciones", value)
            End If
        End Set
    End Property

#End Region

End Class
