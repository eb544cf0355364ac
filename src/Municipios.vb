' Defines the Municipios entity of the LocalVDModel model, the central entity of these
' associations: CodigosPostales refer to it as a collection, and it refers to one Comarcas and one
' Provincias. Scalar setters bracket SetValidValue with ReportPropertyChanging and
' ReportPropertyChanged so the change tracker records each edit; unlike the partial classes, there
' are no partial hooks. Each navigation property resolves its end through the RelationshipManager
' by association and role name, so a typed property and its Reference twin go through the same
' lookup. The direct Provincias link and the one reachable through Comarcas are separate
' associations, and nothing here keeps them consistent.
Imports System.Data.Objects.DataClasses
Imports System.Data.EntityClient
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports System.Runtime.Serialization

''' <summary>
''' IsReference:=True makes the data contract serializer write object references. A cycle such as
''' Municipios to CodigosPostales and back is therefore written once instead of recursing.
''' </summary>
<EdmEntityTypeAttribute(NamespaceName:="LocalVDModel", Name:="Municipios"), _
 Serializable(), _
 DataContractAttribute(IsReference:=True)> _
Public Class Municipios
    Inherits EntityObject

#Region "Factory Method"

    ''' <summary>
    ''' Create a new Municipios object.
    ''' </summary>
    ''' <param name="codigoMunicipio">Initial value of the CodigoMunicipio property.</param>
    Public Shared Function CreateMunicipios(codigoMunicipio As String) As Municipios
        Dim resultado As New Municipios()
        ' The key goes through its setter, so a Nothing code raises ConstraintException before the
        ' entity is returned.
        resultado.CodigoMunicipio = codigoMunicipio
        Return resultado
    End Function

#End Region

#Region "Primitive Properties"

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), _
     DataMemberAttribute()> _
    Public Property CodigoMunicipio() As String
        Get
            Return Me._CodigoMunicipio
        End Get
        Set(value As String)
            ' The equality check keeps an unchanged key from raising notifications; Nothing always goes
            ' on to be rejected. The other scalar setters report every assignment.
            If Not String.Equals(Me._CodigoMunicipio, value) OrElse value Is Nothing Then
                ' ReportPropertyChanging must come before the store so the tracker can capture the
                ' old key, and ReportPropertyChanged must come after it. If SetValidValue throws
                ' for Nothing, only the first report has run.
                Me.ReportPropertyChanging("CodigoMunicipio")
                Me._CodigoMunicipio = StructuralObject.SetValidValue(value, False)
                Me.ReportPropertyChanged("CodigoMunicipio")
            End If
        End Set
    End Property
    Private _CodigoMunicipio As String

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), _
     DataMemberAttribute()> _
    Public Property CodigoComarca() As String
        Get
            Return Me._CodigoComarca
        End Get
        Set(value As String)
            ' There is no equality check, so reassigning the same code still reports a change.
            ' Nothing is accepted because SetValidValue is called with True.
            Me.ReportPropertyChanging("CodigoComarca")
            Me._CodigoComarca = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("CodigoComarca")
        End Set
    End Property
    Private _CodigoComarca As String

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), _
     DataMemberAttribute()> _
    Public Property CodigoProvincia() As String
        Get
            Return Me._CodigoProvincia
        End Get
        Set(value As String)
            ' This value is stored independently of the Provincias navigation property. Changing
            ' this string does not move the link, and setting the link does not rewrite this value
            ' here.
            Me.ReportPropertyChanging("CodigoProvincia")
            Me._CodigoProvincia = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("CodigoProvincia")
        End Set
    End Property
    Private _CodigoProvincia As String

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), _
     DataMemberAttribute()> _
    Public Property Nombre() As String
        Get
            Return Me._Nombre
        End Get
        Set(value As String)
            Me.ReportPropertyChanging("Nombre")
            Me._Nombre = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("Nombre")
        End Set
    End Property
    Private _Nombre As String

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), _
     DataMemberAttribute()> _
    Public Property DC() As String
        Get
            Return Me._DC
        End Get
        Set(value As String)
            Me.ReportPropertyChanging("DC")
            Me._DC = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("DC")
        End Set
    End Property
    Private _DC As String

#End Region

#Region "Navigation Properties"

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <XmlIgnoreAttribute(), _
     SoapIgnoreAttribute(), _
     DataMemberAttribute(), _
     EdmRelationshipNavigationPropertyAttribute("LocalVDModel", "FK_CodigosPostales_Municipios", "CodigosPostales")> _
    Public Property CodigosPostales() As EntityCollection(Of CodigosPostales)
        Get
            ' This is the same association as CodigosPostales.MunicipiosReference, seen from the
            ' many end. Adding a CodigosPostales here and setting its Municipios both update the
            ' same relationship.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of CodigosPostales)("LocalVDModel.FK_CodigosPostales_Municipios", "CodigosPostales")
        End Get
        Set(value As EntityCollection(Of CodigosPostales))
            ' Nothing is ignored, keeping the current collection. A non-null one, as produced when
            ' a data contract is deserialized, is attached by InitializeRelatedCollection.
            If value IsNot Nothing Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of CodigosPostales)("LocalVDModel.FK_CodigosPostales_Municipios", "CodigosPostales", value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <XmlIgnoreAttribute(), _
     SoapIgnoreAttribute(), _
     DataMemberAttribute(), _
     EdmRelationshipNavigationPropertyAttribute("LocalVDModel", "FK_Municipios_Comarcas", "Comarcas")> _
    Public Property Comarcas() As Comarcas
        Get
            ' This looks the reference up directly instead of through ComarcasReference. Both use
            ' the same association and role, so they read the same value.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Comarcas)("LocalVDModel.FK_Municipios_Comarcas", "Comarcas").Value
        End Get
        Set(value As Comarcas)
            ' Assigning Nothing detaches the current Comarcas. A new entity replaces it, because
            ' this end holds at most one.
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Comarcas)("LocalVDModel.FK_Municipios_Comarcas", "Comarcas").Value = value
        End Set
    End Property

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <BrowsableAttribute(False), _
     DataMemberAttribute()> _
    Public Property ComarcasReference() As EntityReference(Of Comarcas)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Comarcas)("LocalVDModel.FK_Municipios_Comarcas", "Comarcas")
        End Get
        Set(value As EntityReference(Of Comarcas))
            If value IsNot Nothing Then
                ' Null assignments leave the reference untouched, so a serializer that pushes
                ' Nothing cannot drop an initialized reference.
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Comarcas)("LocalVDModel.FK_Municipios_Comarcas", "Comarcas", value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <XmlIgnoreAttribute(), _
     SoapIgnoreAttribute(), _
     DataMemberAttribute(), _
     EdmRelationshipNavigationPropertyAttribute("LocalVDModel", "FK_Municipios_Provincias", "Provincias")> _
    Public Property Provincias() As Provincias
        Get
            ' This link is separate from Comarcas.Provincias. A Municipios can point at a
            ' different Provincias than its Comarcas does, because no code here compares the two.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Provincias)("LocalVDModel.FK_Municipios_Provincias", "Provincias").Value
        End Get
        Set(value As Provincias)
            ' Nothing clears this association only. The Comarcas link and that Comarcas' own
            ' Provincias are unaffected.
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Provincias)("LocalVDModel.FK_Municipios_Provincias", "Provincias").Value = value
        End Set
    End Property

    ''' <summary>
    ''' No Metadata Documentation available.
    ''' </summary>
    <BrowsableAttribute(False), _
     DataMemberAttribute()> _
    Public Property ProvinciasReference() As EntityReference(Of Provincias)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Provincias)("LocalVDModel.FK_Municipios_Provincias", "Provincias")
        End Get
        Set(value As EntityReference(Of Provincias))
            If value IsNot Nothing Then
                ' This wires in a reference supplied from outside, such as one from
                ' deserialization. Nothing is skipped, as in the other Reference setters.
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Provincias)("LocalVDModel.FK_Municipios_Provincias", "Provincias", value)
            End If
        End Set
    End Property

#End Region

End Class
