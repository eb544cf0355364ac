' Defines the Comarcas entity of the LocalVDModel model: a key CodigoComarca, nullable
' CodigoProvincia, Nombre and DC values, and a many-to-one link to Provincias through
' FK_Comarcas_Provincias. Each setter runs the same sequence: the partial Changing hook,
' ReportPropertyChanging, storage through SetValidValue, ReportPropertyChanged, then the Changed
' hook. This order lets the context capture the original value before the field moves. Provincias
' reads and writes the value of ProvinciasReference, which the RelationshipManager supplies, while
' Municipios points at Comarcas through its own association.
Imports System.Data.Objects.DataClasses
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports System.Runtime.Serialization

'''<summary>
''' No Metadata Documentation available.
'''</summary>
<EdmEntityTypeAttribute(NamespaceName:="LocalVDModel", Name:="Comarcas"),
 Serializable(),
 DataContractAttribute(IsReference:=True)>
Partial Public Class Comarcas
    Inherits EntityObject
#Region "Factory Method"

    '''<summary>
    ''' Create a new Comarcas object.
    '''</summary>
    '''<param name="codigoComarca">Initial value of the CodigoComarca property.</param>
    Public Shared Function CreateComarcas(codigoComarca As String) As Comarcas
        Dim resultado As New Comarcas()
        ' The key goes through the CodigoComarca setter rather than the field, so a Nothing key
        ' fails here with ConstraintException instead of producing an entity without a key.
        resultado.CodigoComarca = codigoComarca
        Return resultado
    End Function

#End Region
#Region "Primitive Properties"

    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False),
    DataMemberAttribute()>
    Public Property CodigoComarca() As String
        Get
            Return Me._CodigoComarca
        End Get
        Set
            ' Only a real change raises notifications, so reassigning the same key leaves the
            ' change tracker untouched; Nothing always goes on to be rejected. The non-key setters
            ' below have no such check and report every assignment.
            If Not String.Equals(Me._CodigoComarca, value) OrElse value Is Nothing Then
                Me.OnCodigoComarcaChanging(value)
                Me.ReportPropertyChanging("CodigoComarca")
                ' False makes SetValidValue reject Nothing with ConstraintException, after the
                ' Changing hook and ReportPropertyChanging have already run. The comparison is
                ' ordinal: changing "ab" to "AB" counts as a change and raises both notifications.
                Me._CodigoComarca = StructuralObject.SetValidValue(value, False)
                Me.ReportPropertyChanged("CodigoComarca")
                Me.OnCodigoComarcaChanged()
            End If
        End Set
    End Property
    Partial Private Sub OnCodigoComarcaChanging(value As String)
    End Sub
    Partial Private Sub OnCodigoComarcaChanged()
    End Sub

    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True),
    DataMemberAttribute()>
    Public Property CodigoProvincia() As String
        Get
            Return Me._CodigoProvincia
        End Get
        Set
            Me.OnCodigoProvinciaChanging(value)
            Me.ReportPropertyChanging("CodigoProvincia")
            ' This is a plain nullable value. Nothing in this class keeps it in step with the
            ' related Provincias entity, so setting one does not change the other.
            Me._CodigoProvincia = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("CodigoProvincia")
            Me.OnCodigoProvinciaChanged()
        End Set
    End Property
    Partial Private Sub OnCodigoProvinciaChanging(value As String)
    End Sub
    Partial Private Sub OnCodigoProvinciaChanged()
    End Sub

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
            Me.OnNombreChanging(value)
            Me.ReportPropertyChanging("Nombre")
            ' SetValidValue with True stores Nothing as is, so Nombre can be cleared. Reassigning
            ' the same text still reports a change to the tracker.
            Me._Nombre = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("Nombre")
            Me.OnNombreChanged()
        End Set
    End Property
    Partial Private Sub OnNombreChanging(value As String)
    End Sub
    Partial Private Sub OnNombreChanged()
    End Sub

    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True),
    DataMemberAttribute()>
    Public Property DC() As String
        Get
            Return Me._DC
        End Get
        Set
            Me.OnDCChanging(value)
            Me.ReportPropertyChanging("DC")
            ' The hooks are partial methods. Without an implementation the compiler drops their
            ' calls, leaving only the two reports around the store.
            Me._DC = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("DC")
            Me.OnDCChanged()
        End Set
    End Property
    Private _DC As String
    Partial Private Sub OnDCChanging(value As String)
    End Sub
    Partial Private Sub OnDCChanged()
    End Sub

#End Region
#Region "Navigation Properties"

    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <XmlIgnore(),
    SoapIgnore(),
    DataMemberAttribute(),
    EdmRelationshipNavigationPropertyAttribute("LocalVDModel", "FK_Comarcas_Provincias", "Provincias")>
    Public Property Provincias() As Provincias
        Get
            ' Assigning Nothing removes the current link. A Provincias entity replaces any
            ' previous one, because the reference holds at most one.
            Return Me.ProvinciasReference.Value
        End Get
        Set
            Me.ProvinciasReference.Value = value
        End Set
    End Property

    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <BrowsableAttribute(False),
    DataMemberAttribute()>
    Public Property ProvinciasReference() As EntityReference(Of Provincias)
        Get
            ' The name LocalVDModel.FK_Comarcas_Provincias and the role Provincias must match the
            ' model metadata for the RelationshipManager to find the reference.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Provincias)("LocalVDModel.FK_Comarcas_Provincias", "Provincias")
        End Get
        Set
            ' A Nothing assignment leaves the existing reference in place. A real one, for example
            ' from data contract deserialization, is wired in by InitializeRelatedReference.
            If value IsNot Nothing Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Provincias)("LocalVDModel.FK_Comarcas_Provincias", "Provincias", value)
            End If
        End Set
    End Property

#End Region
End Class
