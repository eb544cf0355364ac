Imports System
Imports System.Data.Objects.DataClasses

'''<summary>
''' No Metadocumentation available.
''' </summary>
<Serializable(),  _
 System.Data.Objects.DataClasses.EdmEntityTypeAttribute(NamespaceName:="LocalVDModel", Name:="CodigosPostales"),  _
 System.Runtime.Serialization.DataContractAttribute(IsReference:=true)>  _
Public Class CodigosPostales
    Inherits System.Data.Objects.DataClasses.EntityObject
    
    '''<summary>
    ''' Create a new CodigosPostales object.
    '''</summary>
    '''<param name="codigoPostal">Initial value of the CodigoPostal property.</param>
    Public Shared Function CreateCodigosPostales(codigoPostal As String) As CodigosPostales
        ' Only the key is required, so CodigoMunicipio and the Municipios link start empty. The
        ' new object belongs to no context yet, so setting the key here cannot trigger the
        ' key-change error described below.
        Dim resultado As CodigosPostales = New CodigosPostales
        resultado.CodigoPostal = codigoPostal
        Return resultado
    End Function


#Region "Primitive Properties"

    '''<summary>
    ''' No Metadocumentation available.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property CodigoPostal() As String
        Get
            Return Me._CodigoPostal
        End Get
        Set
            ' The key is reported only when it really changes. An attached entity throws if a key
            ' property is reported as changing, so assigning the same code again has to stay a
            ' no-op.
            If (Me._CodigoPostal <> value) Then
                ' Changing must come before the field write so the tracker captures the old value.
                ' Changed comes after it so the new value is recorded.
                Me.ReportPropertyChanging("CodigoPostal")
                ' With isNullable false, SetValidValue throws a ConstraintException for Nothing.
                Me._CodigoPostal = StructuralObject.SetValidValue(value, false)
                Me.ReportPropertyChanged("CodigoPostal")
            End If
        End Set
    End Property
    Private _CodigoPostal As String

    '''<summary>
    ''' No Metadocumentation available.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property CodigoMunicipio() As String
        Get
            Return Me._CodigoMunicipio
        End Get
        Set
            ' This setter has no equality check, so every assignment raises change notifications,
            ' even when the value is the same.
            Me.ReportPropertyChanging("CodigoMunicipio")
            Me._CodigoMunicipio = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("CodigoMunicipio")
        End Set
    End Property
    Private _CodigoMunicipio As String

#End Region

#Region "Navigation Properties"

    '''<summary>
    ''' No Metadocumentation available.
    '''</summary>
    <Global.System.Xml.Serialization.XmlIgnoreAttribute(),  _
     Global.System.Xml.Serialization.SoapIgnoreAttribute(),  _
     Global.System.Data.Objects.DataClasses.EdmRelationshipNavigationPropertyAttribute("LocalVDModel", "FK_CodigosPostales_Municipios", "Municipios"),  _
     System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Municipios() As Municipios
        Get
            ' The XML and SOAP serializers skip this property because of the ignore attributes.
            ' DataContract serialization keeps it, and IsReference on the class lets it handle the
            ' back-references. Returns Nothing when no municipality is related or the reference
            ' has not been loaded, and assigning Nothing removes the relationship.
            Return CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Municipios)("LocalVDModel.FK_CodigosPostales_Municipios", "Municipios").Value
        End Get
        Set
            CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Municipios)("LocalVDModel.FK_CodigosPostales_Municipios", "Municipios").Value = value
        End Set
    End Property

    '''<summary>
    ''' No Metadocumentation available.
    '''</summary>
    <Global.System.ComponentModel.BrowsableAttribute(false),  _
     System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property MunicipiosReference() As Global.System.Data.Objects.DataClasses.EntityReference(Of Municipios)
        Get
            Return CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Municipios)("LocalVDModel.FK_CodigosPostales_Municipios", "Municipios")
        End Get
        Set
            ' A Nothing value is ignored and the current reference stays. A non-null one is bound
            ' to this entity under the same relationship and role names as the getter, which is
            ' how a deserialized reference is restored.
            If (Not (value) Is Nothing) Then
                CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Municipios)("LocalVDModel.FK_CodigosPostales_Municipios", "Municipios", value)
            End If
        End Set
    End Property

#End Region

End Class
