'''<summary>
''' No Metadocumentation available.
'''</summary>
Public Class LocalVDEntities
    Inherits Global.System.Data.Objects.ObjectContext

    '''<summary>
    ''' Initialize a new LocalVDEntities object.
    '''</summary>
    Public Sub New(ByVal connectionString As String)
        MyBase.New(connectionString, "LocalVDEntities")
    End Sub

End Class
