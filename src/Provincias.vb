Imports System.Data.Objects.DataClasses
Imports System.Xml.Serialization
Imports System.Runtime.Serialization

'''<summary>
''' No Metadata Documentation available.
'''</summary>
<EdmEntityTypeAttribute(NamespaceName:="LocalVDModel", Name:="Provincias"),
 Serializable(),
 DataContractAttribute(IsReference:=True)>
Public Class Provincias
    Inherits EntityObject
#Region "Factory Method"

    '''<summary>
    ''' Create a new Provincias object.
    '''</summary>
    '''<param name="codigoProvincia">Initial value of the CodigoProvincia property.</param>
    Public Shared Function CreateProvincias(codigoProvincia As String) As Provincias
        ' Only the key is set; the name is empty and the Municipios collection starts with no
        ' items.
        Dim resultado As New Provincias()
        resultado.CodigoProvincia = codigoProvincia
        Return resultado
    End Function

#End Region
#Region "Primitive Properties"

    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False),
    DataMemberAttribute()>
    Public Property CodigoProvincia() As String
        Get
            Return Me._CodigoProvincia
        End Get
        Set
            ' Notifications only fire on a real change, or for Nothing, which SetValidValue rejects;
            ' Nombre below reports every assignment.
            If Not String.Equals(Me._CodigoProvincia, value) OrElse value Is Nothing Then
                Me.ReportPropertyChanging("CodigoProvincia")
                ' False makes SetValidValue reject Nothing, since the key is non-nullable.
                Me._CodigoProvincia = StructuralObject.SetValidValue(value, False)
                Me.ReportPropertyChanged("CodigoProvincia")
            End If
        End Set
    End Property
    Private _CodigoProvincia As String

    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True),
    DataMemberAttribute()>
    Public Property Nombre() As String
        Get
            Return Me._Nombre
        End Get
        Set
            Me.ReportPropertyChanging("Nombre")
            ' Nothing is accepted for the name.
            Me._Nombre = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("Nombre")
        End Set
    End Property
    Private _Nombre As String

#End Region
#Region "Navigation Properties"

    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <XmlIgnore(),
    SoapIgnore(),
    DataMemberAttribute(),
    EdmRelationshipNavigationPropertyAttribute("LocalVDModel", "FK_Municipios_Provincias", "Municipios")>
    Public Property Municipios() As EntityCollection(Of Municipios)
        Get
            ' This is the other end of Municipios.Provincias. Both sides must use
            ' FK_Municipios_Provincias with matching role names, or they stop seeing each other.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Municipios)("LocalVDModel.FK_Municipios_Provincias", "Municipios")
        End Get
        Set
            ' Nothing is ignored, so the current collection stays.
            If value IsNot Nothing Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Municipios)("LocalVDModel.FK_Municipios_Provincias", "Municipios", value)
            End If
        End Set
    End Property

#End Region
End Class
