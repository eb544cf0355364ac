' Colegiados maps one Entity Framework entity with a NIF string and an integer key, idColegiado,
' and links to many CertificadosColegiados through the CertificadosColegiados_Colegiados
' relationship. Each scalar setter places its field write between ReportPropertyChanging and
' ReportPropertyChanged, so the object context's change tracker records the old and new values.
' The certificate collection is not kept in a field. It is read on demand from the entity's
' RelationshipManager, which holds the link state for both ends.
Imports System
Imports System.Data.Objects.DataClasses

'''<summary>
''' No Metadocumentation available.
''' </summary>
<Serializable(),  _
 System.Data.Objects.DataClasses.EdmEntityTypeAttribute(NamespaceName:="LocalVDModel", Name:="Colegiados"),  _
 System.Runtime.Serialization.DataContractAttribute(IsReference:=true)>  _
Public Class Colegiados
    Inherits System.Data.Objects.DataClasses.EntityObject
    
    '''<summary>
    ''' Create a new Colegiados object.
    '''</summary>
    '''<param name="nIF">Initial value of the NIF property.</param>
    '''<param name="idColegiado">Initial value of the idColegiado property.</param>
    Public Shared Function CreateColegiados(nIF As String, idColegiado As Integer) As Colegiados
        Dim resultado As Colegiados = New Colegiados
        ' NIF is assigned first and is non-nullable, so a Nothing nIF throws here; idColegiado is
        ' then never set and no object is returned.
        resultado.NIF = nIF
        resultado.idColegiado = idColegiado
        Return resultado
    End Function


#Region "Primitive Properties"

    '''<summary>
    ''' No Metadocumentation available.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property NIF() As String
        Get
            Return Me._NIF
        End Get
        Set
            Me.ReportPropertyChanging("NIF")
            ' SetValidValue with False throws a ConstraintException on Nothing but accepts an
            ' empty string. When it throws, _NIF keeps its old value and ReportPropertyChanged is
            ' skipped, although ReportPropertyChanging has already run.
            Me._NIF = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("NIF")
        End Set
    End Property
    Private _NIF As String

    '''<summary>
    ''' No Metadocumentation available.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property idColegiado() As Integer
        Get
            Return Me._idColegiado
        End Get
        Set
            ' idColegiado is the entity key, so the setter reports only when the value differs.
            ' Assigning the value it already holds raises no notifications.
            If (Me._idColegiado <> value) Then
                Me.ReportPropertyChanging("idColegiado")
                Me._idColegiado = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("idColegiado")
            End If
        End Set
    End Property
    Private _idColegiado As Integer

#End Region

#Region "Navigation Properties"

    '''<summary>
    ''' No Metadocumentation available.
    '''</summary>
    <Global.System.Xml.Serialization.XmlIgnoreAttribute(),  _
     Global.System.Xml.Serialization.SoapIgnoreAttribute(),  _
     Global.System.Data.Objects.DataClasses.EdmRelationshipNavigationPropertyAttribute("LocalVDModel", "CertificadosColegiados_Colegiados", "CertificadosColegiados"),  _
     System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property CertificadosColegiados() As Global.System.Data.Objects.DataClasses.EntityCollection(Of CertificadosColegiados)
        Get
            ' The getter reads from the RelationshipManager each time, so it shows links made from
            ' either end; the collection can be empty until certificates are loaded.
            Return CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of CertificadosColegiados)("LocalVDModel.CertificadosColegiados_Colegiados", "CertificadosColegiados")
        End Get
        Set
            ' Nothing is ignored, so only a non-null EntityCollection reaches
            ' InitializeRelatedCollection.
            If (Not (value) Is Nothing) Then
                CType(Me, Global.System.Data.Objects.DataClasses.IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of CertificadosColegiados)("LocalVDModel.CertificadosColegiados_Colegiados", "CertificadosColegiados", value)
            End If
        End Set
    End Property

#End Region

End Class
