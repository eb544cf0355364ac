Imports System
Imports System.Data.Objects.DataClasses

'''<summary>
''' No Metadocumentation available.
''' </summary>
<Serializable(),  _
 System.Data.Objects.DataClasses.EdmEntityTypeAttribute(NamespaceName:="LocalVDModel", Name:="Comarcas"),  _
 System.Runtime.Serialization.DataContractAttribute(IsReference:=true)>  _
Public Class Comarcas
    Inherits System.Data.Objects.DataClasses.EntityObject
    
    '''<summary>
    ''' Create a new Comarcas object.
    '''</summary>
    '''<param name="codigoComarca">Initial value of the CodigoComarca property.</param>
    '''<param name="codigoProvincia">Initial value of the CodigoProvincia property.</param>
    Public Shared Function CreateComarcas(codigoComarca As String, codigoProvincia As String) As Comarcas
        ' Both codes are non-nullable. Nombre is optional and stays Nothing.
        Dim resultado As Comarcas = New Comarcas
        resultado.CodigoComarca = codigoComarca
        resultado.CodigoProvincia = codigoProvincia
        Return resultado
    End Function


#Region "Primitive Properties"

    '''<summary>
    ''' No Metadocumentation available.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property CodigoComarca() As String
        Get
            Return Me._CodigoComarca
        End Get
        Set
            ' Only the key setter compares first, because reporting a change to a key property of
            ' an attached entity throws.
            If (Me._CodigoComarca <> value) Then
                Me.ReportPropertyChanging("CodigoComarca")
                ' Throws a ConstraintException if value is Nothing.
                Me._CodigoComarca = StructuralObject.SetValidValue(value, false)
                Me.ReportPropertyChanged("CodigoComarca")
            End If
        End Set
    End Property
    Private _CodigoComarca As String

    '''<summary>
    ''' No Metadocumentation available.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property CodigoProvincia() As String
        Get
            Return Me._CodigoProvincia
        End Get
        Set
            ' CodigoProvincia is required but is not part of the key, so it may change on an
            ' attached entity. Every assignment is reported, even one that leaves the value
            ' unchanged.
            Me.ReportPropertyChanging("CodigoProvincia")
            Me._CodigoProvincia = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("CodigoProvincia")
        End Set
    End Property
    Private _CodigoProvincia As String

    '''<summary>
    ''' No Metadocumentation available.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=true),  _
     System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Nombre() As String
        Get
            Return Me._Nombre
        End Get
        Set
            Me.ReportPropertyChanging("Nombre")
            ' Passing true lets Nothing through, since the column is nullable.
            Me._Nombre = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("Nombre")
        End Set
    End Property
    Private _Nombre As String

#End Region

#Region "Navigation Properties"

    '''<summary>
    ''' No Metadocumentation available.
    '''</summary>
    <Global.System.Xml.Serialization.XmlIgnoreAttribute(),  _
     Global.System.Xml.Serialization.SoapIgnoreAttribute(),  _
     Global.System.Data.Objects.DataClasses.EdmRelationshipNavigationPropertyAttribute("LocalVDModel", "FK_Municipios_Comarcas", "Municipios"),  _
     System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property Municipios() As Global.System.Data.Objects.DataClasses.EntityCollection(Of Municipios)
        Get
            ' Returns an empty collection, never Nothing, when no municipalities are related or
            ' loaded.
            Return CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of Municipios)("LocalVDModel.FK_Municipios_Comarcas", "Municipios")
        End Get
        Set
            ' Nothing is ignored so the existing collection stays bound. A non-null collection is
            ' attached under the same relationship and role names as the getter.
            If (Not (value) Is Nothing) Then
                CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of Municipios)("LocalVDModel.FK_Municipios_Comarcas", "Municipios", value)
            End If
        End Set
    End Property

#End Region

End Class
