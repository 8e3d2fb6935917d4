#If Not SILVERLIGHT Then
Imports System.Data.Services

Public Class PubsService
    Inherits DataService(Of PubsEntities)
    ''' <summary>
    ''' The "*" pattern opens every entity set to all read and write operations.
    ''' </summary>
    Public Shared Sub InitializeService(ByVal config As IDataServiceConfiguration)
        config.SetEntitySetAccessRule("*", EntitySetRights.All)
	End Sub
End Class
#End If
