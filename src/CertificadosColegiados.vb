' Defines the Entity Framework entity for the CertificadosColegiados type of LocalVDModel, with
' idCertificadoColegiado as its integer key and a plain integer idColegiado. Each setter wraps the
' field write between ReportPropertyChanging and ReportPropertyChanged, so the owning context's
' change tracker sees the edit.
Imports System
Imports System.Data.Objects.DataClasses

'''<summary>
''' No Metadocumentation available.
''' </summary>
<Serializable(),  _
 System.Data.Objects.DataClasses.EdmEntityTypeAttribute(NamespaceName:="LocalVDModel", Name:="CertificadosColegiados"),  _
 System.Runtime.Serialization.DataContractAttribute(IsReference:=true)>  _
Public Class CertificadosColegiados
    Inherits System.Data.Objects.DataClasses.EntityObject

#Region "Primitive Properties"

    '''<summary>
    ''' No Metadocumentation available.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property idCertificadoColegiado() As Integer
        Get
            Return Me._idCertificadoColegiado
        End Get
        Set
            ' The equality guard skips both notifications when the key gets its current value, so
            ' assigning 5 over 5 leaves the entity's state untouched.
            If (Me._idCertificadoColegiado <> value) Then
                Me.ReportPropertyChanging("idCertificadoColegiado")
                Me._idCertificadoColegiado = StructuralObject.SetValidValue(value)
                Me.ReportPropertyChanged("idCertificadoColegiado")
            End If
        End Set
    End Property
    Private _idCertificadoColegiado As Integer

    '''<summary>
    ''' No Metadocumentation available.
    '''</summary>
    <Global.System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty:=false, IsNullable:=false),  _
     System.Runtime.Serialization.DataMemberAttribute()>  _
    Public Property idColegiado() As Integer
        Get
            Return Me._idColegiado
        End Get
        Set
            ' The colegiado that holds this certificate; filled from Colegiados.CertificadosColegiados
            ' when the certificate is added there.
            Me.ReportPropertyChanging("idColegiado")
            ' Unlike the key setter, nothing checks for an unchanged value here, so assigning the
            ' same number still raises both notifications.
            Me._idColegiado = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("idColegiado")
        End Set
    End Property
    Private _idColegiado As Integer

#End Region

End Class
