Imports System
Imports System.Data.Objects.DataClasses

'''<summary>
''' No Metadocumentation available.
''' </summary>
Partial Public Class CodigosPostales
    Inherits System.Data.Objects.DataClasses.EntityObject

#Region "Primitive Properties"

    '''<summary>
    ''' No Metadocumentation available.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property CodigoPostal() As String
        Get
            Return Me._CodigoPostal
        End Get
        Set
            ' Reported only when it really changes; the key of the model is CodigoCPN5, not this
            ' code.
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

    Private _CodigoMunicipio As String

#End Region

End Class
