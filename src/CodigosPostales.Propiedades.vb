' Defines the CodigosPostales entity of the LocalVDModel Entity Framework model: a string key
' CodigoCPN5, a nullable CodigoMunicipio value and a many-to-one link to Municipios. Scalar
' setters wrap SetValidValue between ReportPropertyChanging and ReportPropertyChanged, so the
' change tracker records each edit, and partial hooks run before and after. Municipios and
' MunicipiosReference both resolve the FK_CodigosPostales_Municipios reference held by the
' RelationshipManager, and Municipios.CodigosPostales is the other end of that association.
Imports System.Data.Objects.DataClasses
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports System.Runtime.Serialization

'''<summary>
''' No Metadata Documentation available.
'''</summary>
<EdmEntityTypeAttribute(NamespaceName:="LocalVDModel", Name:="CodigosPostales"),
 Serializable(),
 DataContractAttribute(IsReference:=True)>
Partial Public Class CodigosPostales
    Inherits EntityObject
#Region "Factory Method"

    '''<summary>
    ''' Create a new CodigosPostales object.
    '''</summary>
    '''<param name="codigoCPN5">Initial value of the CodigoCPN5 property.</param>
    Public Shared Function CreateCodigosPostales(codigoCPN5 As String) As CodigosPostales
        ' The key is assigned through the property rather than the field, so the null check runs
        ' here: CreateCodigosPostales(Nothing) throws from SetValidValue and no object is
        ' returned.
        Dim resultado As New CodigosPostales()
        resultado.CodigoCPN5 = codigoCPN5
        Return resultado
    End Function

#End Region
#Region "Primitive Properties"

    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False),
    DataMemberAttribute()>
    Public Property CodigoCPN5() As String
        Get
            Return Me._CodigoCPN5
        End Get
        Set
            ' Skips notifications when the value is unchanged, except Nothing, which goes on to be
            ' rejected; CodigoMunicipio below reports every assignment, even of the same value.
            If Not String.Equals(Me._CodigoCPN5, value) OrElse value Is Nothing Then
                Me.OnCodigoCPN5Changing(value)
                Me.ReportPropertyChanging("CodigoCPN5")
                ' With isNullable False, SetValidValue throws ConstraintException for Nothing
                ' after the Changing hook and ReportPropertyChanging have already run, and the
                ' field keeps its old value. The String.Equals check above is ordinal, so "x1"
                ' replacing "X1" counts as a change.
                Me._CodigoCPN5 = StructuralObject.SetValidValue(value, False)
                Me.ReportPropertyChanged("CodigoCPN5")
                Me.OnCodigoCPN5Changed()
            End If
        End Set
    End Property
    Private _CodigoCPN5 As String
    Partial Private Sub OnCodigoCPN5Changing(value As String)
    End Sub
    Partial Private Sub OnCodigoCPN5Changed()
    End Sub

    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True),
    DataMemberAttribute()>
    Public Property CodigoMunicipio() As String
        Get
            Return Me._CodigoMunicipio
        End Get
        Set
            Me.OnCodigoMunicipioChanging(value)
            Me.ReportPropertyChanging("CodigoMunicipio")
            ' True lets Nothing through and clears the value. This string is stored on its own,
            ' and nothing here keeps it in step with MunicipiosReference.
            Me._CodigoMunicipio = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("CodigoMunicipio")
            Me.OnCodigoMunicipioChanged()
        End Set
    End Property
    Partial Private Sub OnCodigoMunicipioChanging(value As String)
    End Sub
    Partial Private Sub OnCodigoMunicipioChanged()
    End Sub

#End Region
#Region "Navigation Properties"

    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <XmlIgnore(),
    SoapIgnore(),
    DataMemberAttribute(),
    EdmRelationshipNavigationPropertyAttribute("LocalVDModel", "FK_CodigosPostales_Municipios", "Municipios")>
    Public Property Municipios() As Municipios
        Get
            ' Assigning Nothing removes the current link. A Municipios entity replaces any
            ' previous one, because the reference holds at most one.
            Return Me.MunicipiosReference.Value
        End Get
        Set
            Me.MunicipiosReference.Value = value
        End Set
    End Property

    '''<summary>
    ''' No Metadata Documentation available.
    '''</summary>
    <BrowsableAttribute(False),
    DataMemberAttribute()>
    Public Property MunicipiosReference() As EntityReference(Of Municipios)
        Get
            ' The relationship name, qualified with the model namespace, and the target role must
            ' match the association in the model metadata for the lookup to succeed.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of Municipios)("LocalVDModel.FK_CodigosPostales_Municipios", "Municipios")
        End Get
        Set
            ' Nothing is ignored, so the existing reference stays. A non-null value, such as one
            ' supplied by data contract deserialization, is attached with
            ' InitializeRelatedReference.
            If value IsNot Nothing Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of Municipios)("LocalVDModel.FK_CodigosPostales_Municipios", "Municipios", value)
            End If
        End Set
    End Property

#End Region
End Class
