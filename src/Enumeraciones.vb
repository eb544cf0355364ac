' Enumeraciones maps an entity row keyed by idEnumeracion with a required Descripcion and Oculto,
' plus optional code, text, numeric, order and group values. It sits in two relationships. Through
' FK_Enumeraciones_GruposEnumeraciones it points to at most one GruposEnumeraciones. Through
' FK_GruposTrabajo_Enumeraciones it is the single end for many GruposTrabajo. Scalar values live
' in private fields, and every setter reports the change to the entity's change tracker around the
' write. Related objects live only in the RelationshipManager, so both ends of each relationship
' read the same link state.
Imports System
Imports System.Data.Objects.DataClasses

'''<summary>
''' No Metadocumentation available.
''' </summary>
<Serializable(),  _
 System.Data.Objects.DataClasses.EdmEntityTypeAttribute(NamespaceName:="LocalVDModel", Name:="Enumeraciones"),  _
 System.Runtime.Serialization.DataContractAttribute(IsReference:=true)>  _
Public Class Enumeraciones
    Inherits System.Data.Objects.DataClasses.EntityObject
    
    '''<summary>
    ''' Create a new Enumeraciones object.
    '''</summary>
    '''<param name="idEnumeracion">Initial value of the idEnumeracion property.</param>
    '''<param name="descripcion">Initial value of the Descripcion property.</param>
    '''<param name="oculto">Initial value of the Oculto property.</param>
    Public Shared Function CreateEnumeraciones(idEnumeracion As Integer, descripcion As String, oculto As Boolean) As Enumeraciones
        ' Only the three required members are set here; idGrupoEnumeracion, Codigo, the Valor
        ' properties and Orden stay Nothing until assigned.
        Dim resultado As Enumeraciones = New Enumeraciones
        resultado.idEnumeracion = idEnumeracion
        ' Descripcion is non-nullable, so a Nothing descripcion throws here; Oculto is then left
        ' unset and no object is returned.
        resultado.Descripcion = descripcion
        resultado.Oculto = oculto
        Return resultado
    End Function


#Region "Primitive Properties"

    '''<summary>
    ''' No Metadocumentation available.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property idEnumeracion() As Integer
        Get
            Return Me._idEnumeracion
        End Get
        Set
            ' This is the key property, so the comparison turns a same-value assignment into a
            ' no-op. For example, changing 7 to 8 reports a change, but assigning 7 to a holder of
            ' 7 reports nothing.
            If (Me._idEnumeracion <> value) Then
                Me.ReportPropertyChanging("idEnumeracion")
                Me._idEnumeracion = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("idEnumeracion")
            End If
        End Set
    End Property
    Private _idEnumeracion As Integer

    '''<summary>
    ''' No Metadocumentation available.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property idGrupoEnumeracion() As Global.System.Nullable(Of Integer)
        Get
            Return Me._idGrupoEnumeracion
        End Get
        Set
            ' Non-key setters have no equality check, so even assigning the current value raises
            ' both notifications.
            Me.ReportPropertyChanging("idGrupoEnumeracion")
            ' SetValidValue accepts Nothing for a Nullable(Of Integer), so the group id can be
            ' cleared; this field and the GruposEnumeraciones reference are separate members in
            ' this class.
            Me._idGrupoEnumeracion = StructuralObject.SetValidValue(value)
            ' ReportPropertyChanged runs after the field is written, so a handler that reads
            ' idGrupoEnumeracion sees the new value.
            Me.ReportPropertyChanged("idGrupoEnumeracion")
        End Set
    End Property
    Private _idGrupoEnumeracion As Global.System.Nullable(Of Integer)

    '''<summary>
    ''' No Metadocumentation available.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Codigo() As String
        Get
            Return Me._Codigo
        End Get
        Set
            Me.ReportPropertyChanging("Codigo")
            ' The True argument lets Codigo be Nothing; the ValorAlfabetico and
            ' ValorAlfabeticoLargo setters below follow the same rule.
            Me._Codigo = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Codigo")
        End Set
    End Property
    Private _Codigo As String

    '''<summary>
    ''' No Metadocumentation available.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Descripcion() As String
        Get
            Return Me._Descripcion
        End Get
        Set
            Me.ReportPropertyChanging("Descripcion")
            ' Unlike Codigo, Descripcion passes False, so Nothing throws a ConstraintException
            ' before the field changes, after ReportPropertyChanging has already run.
            Me._Descripcion = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("Descripcion")
        End Set
    End Property
    Private _Descripcion As String

    '''<summary>
    ''' No Metadocumentation available.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property ValorAlfabetico1() As String
        Get
            Return Me._ValorAlfabetico1
        End Get
        Set
            Me.ReportPropertyChanging("ValorAlfabetico1")
            Me._ValorAlfabetico1 = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("ValorAlfabetico1")
        End Set
    End Property
    Private _ValorAlfabetico1 As String

    '''<summary>
    ''' No Metadocumentation available.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property ValorAlfabetico2() As String
        Get
            Return Me._ValorAlfabetico2
        End Get
        Set
            Me.ReportPropertyChanging("ValorAlfabetico2")
            Me._ValorAlfabetico2 = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("ValorAlfabetico2")
        End Set
    End Property
    Private _ValorAlfabetico2 As String

    '''<summary>
    ''' No Metadocumentation available.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property ValorNumerico1() As Global.System.Nullable(Of Double)
        Get
            Return Me._ValorNumerico1
        End Get
        Set
            Me.ReportPropertyChanging("ValorNumerico1")
            ' ValorNumerico1 and ValorNumerico2 hold Nullable(Of Double), so Nothing means no
            ' number is stored, which is distinct from 0.
            Me._ValorNumerico1 = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("ValorNumerico1")
        End Set
    End Property
    Private _ValorNumerico1 As Global.System.Nullable(Of Double)

    '''<summary>
    ''' No Metadocumentation available.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property ValorNumerico2() As Global.System.Nullable(Of Double)
        Get
            Return Me._ValorNumerico2
        End Get
        Set
            Me.ReportPropertyChanging("ValorNumerico2")
            Me._ValorNumerico2 = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("ValorNumerico2")
        End Set
    End Property
    Private _ValorNumerico2 As Global.System.Nullable(Of Double)

    '''<summary>
    ''' No Metadocumentation available.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property ValorAlfabetico3() As String
        Get
            Return Me._ValorAlfabetico3
        End Get
        Set
            Me.ReportPropertyChanging("ValorAlfabetico3")
            Me._ValorAlfabetico3 = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("ValorAlfabetico3")
        End Set
    End Property
    Private _ValorAlfabetico3 As String

    '''<summary>
    ''' No Metadocumentation available.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property ValorAlfabetico4() As String
        Get
            Return Me._ValorAlfabetico4
        End Get
        Set
            Me.ReportPropertyChanging("ValorAlfabetico4")
            Me._ValorAlfabetico4 = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("ValorAlfabetico4")
        End Set
    End Property
    Private _ValorAlfabetico4 As String

    '''<summary>
    ''' No Metadocumentation available.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property ValorAlfabeticoLargo() As String
        Get
            Return Me._ValorAlfabeticoLargo
        End Get
        Set
            Me.ReportPropertyChanging("ValorAlfabeticoLargo")
            ' SetValidValue here checks only for Nothing, so this setter places no limit on the
            ' length of ValorAlfabeticoLargo.
            Me._ValorAlfabeticoLargo = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("ValorAlfabeticoLargo")
        End Set
    End Property
    Private _ValorAlfabeticoLargo As String

    '''<summary>
    ''' No Metadocumentation available.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Orden() As Global.System.Nullable(Of Integer)
        Get
            Return Me._Orden
        End Get
        Set
            Me.ReportPropertyChanging("Orden")
            ' Orden is nullable, so Nothing is a valid value and is not the same as 0; code that
            ' sorts on it must decide where Nothing goes.
            Me._Orden = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("Orden")
        End Set
    End Property
    Private _Orden As Global.System.Nullable(Of Integer)

    '''<summary>
    ''' No Metadocumentation available.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Oculto() As Boolean
        Get
            Return Me._Oculto
        End Get
        Set
            Me.ReportPropertyChanging("Oculto")
            ' Oculto is a plain Boolean here, so it is never Nothing and a new object holds
            ' whatever the factory was given. GruposEnumeraciones stores its Oculto as Nullable(Of
            ' Boolean) instead.
            Me._Oculto = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("Oculto")
        End Set
    End Property
    Private _Oculto As Boolean

#End Region

#Region "Navigation Properties"

    '''<summary>
    ''' No Metadocumentation available.
    '''</summary>
    <Global.System.Xml.Serialization.XmlIgnoreAttribute(),  _
     Global.System.Xml.Serialization.SoapIgnoreAttribute(),  _
     Global.System.Data.Objects.DataClasses.EdmRelationshipNavigationPropertyAttribute("LocalVDModel", "FK_Enumeraciones_GruposEnumeraciones", "GruposEnumeraciones"),  _
     System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property GruposEnumeraciones() As GruposEnumeraciones
        Get
            ' The group is read through the EntityReference's Value, which can be Nothing when no
            ' group is linked or the reference has not been loaded.
            Return CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of GruposEnumeraciones)("LocalVDModel.FK_Enumeraciones_GruposEnumeraciones", "GruposEnumeraciones").Value
        End Get
        Set
            ' Assigning through Value rewrites the link in the RelationshipManager, so this entity
            ' also appears in the new group's Enumeraciones collection; assigning Nothing removes
            ' the link.
            CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of GruposEnumeraciones)("LocalVDModel.FK_Enumeraciones_GruposEnumeraciones", "GruposEnumeraciones").Value = value
        End Set
    End Property

    '''<summary>
    ''' No Metadocumentation available.
    '''</summary>
    <Global.System.ComponentModel.BrowsableAttribute(false),  _
     System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property GruposEnumeracionesReference() As Global.System.Data.Objects.DataClasses.EntityReference(Of GruposEnumeraciones)
        Get
            ' Returns the EntityReference itself rather than its Value, so callers can check
            ' IsLoaded or call Load before reading the group; BrowsableAttribute(False) hides it
            ' from property grids.
            Return CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of GruposEnumeraciones)("LocalVDModel.FK_Enumeraciones_GruposEnumeraciones", "GruposEnumeraciones")
        End Get
        Set
            ' Nothing is skipped; a non-null reference is passed to InitializeRelatedReference,
            ' which binds it to this entity's relationship end.
            If (Not (value) Is Nothing) Then
                CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of GruposEnumeraciones)("LocalVDModel.FK_Enumeraciones_GruposEnumeraciones", "GruposEnumeraciones", value)
            End If
        End Set
    End Property

    '''<summary>
    ''' No Metadocumentation available.
    '''</summary>
    <Global.System.Xml.Serialization.XmlIgnoreAttribute(),  _
     Global.System.Xml.Serialization.SoapIgnoreAttribute(),  _
     Global.System.Data.Objects.DataClasses.EdmRelationshipNavigationPropertyAttribute("LocalVDModel", "FK_GruposTrabajo_Enumeraciones", "GruposTrabajo"),  _
     System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property GruposTrabajo() As Global.System.Data.Objects.DataClasses.EntityCollection(Of GruposTrabajo)
        Get
            ' This is the many end of FK_GruposTrabajo_Enumeraciones. The getter returns a
            ' collection rather than Nothing, but that collection may be empty until its items are
            ' loaded or added.
            Return CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of GruposTrabajo)("LocalVDModel.FK_GruposTrabajo_Enumeraciones", "GruposTrabajo")
        End Get
        Set
            ' As with the group reference, Nothing is ignored and only a non-null collection
            ' reaches InitializeRelatedCollection.
            If (Not (value) Is Nothing) Then
                CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of GruposTrabajo)("LocalVDModel.FK_GruposTrabajo_Enumeraciones", "GruposTrabajo", value)
            End If
        End Set
    End Property

#End Region

End Class
