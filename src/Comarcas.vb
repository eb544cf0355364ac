Imports System
Imports System.Data.Objects.DataClasses

'''<summary>
''' No Metadocumentation available.
''' </summary>
Partial Public Class Comarcas
    Inherits System.Data.Objects.DataClasses.EntityObject
    
    '''<summary>
    ''' Create a new Comarcas object.
    '''</summary>
    '''<param name="codigoComarca">Initial value of the CodigoComarca property.</param>
    '''<param name="codigoProvincia">Initial value of the CodigoProvincia property.</param>
    Public Shared Function CreateComarcas(codigoComarca As String, codigoProvincia As String) As Comarcas
        ' Only CodigoComarca, the key, is non-nullable. Nombre is optional and stays Nothing.
        Dim resultado As Comarcas = New Comarcas
        resultado.CodigoComarca = codigoComarca
        resultado.CodigoProvincia = codigoProvincia
        Return resultado
    End Function


#Region "Primitive Properties"

    Private _CodigoComarca As String
    Private _CodigoProvincia As String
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
