Imports System.Web
Imports System.Web.SessionState
Imports System.Web.Routing
Imports System.Web.DynamicData

Public Class Global_asax
    Inherits System.Web.HttpApplication

    Public Shared Sub RegisterRoutes(ByVal routes As RouteCollection)
        ' The model is built only once, when the application starts, and is shared by every
        ' request.
        Dim model As New MetaModel()

        ' Register the Entity Framework context class
        model.RegisterContext(New System.Web.UI.WebControls.EntityDataModelProvider(GetType(ObveVan.PubsEntities)), New ContextConfiguration() With {.ScaffoldAllTables = True})

        ' The following routes define the URLs of the web site.
        ' These routes make the URLs easier to read and have support for List/Details/Insert/Edit features.
        ' Several items can be customized by modifying the URL:
        '     Table  -  Can be changed to any table in the Entity Framework context
        '     Action -  List: Displays a GridView to show the contents of the table.
        '               Details: Displays a DetailsView to show an item in the table.
        '               Edit:    Displays a DetailsView to edit an item in the table.
        '               Insert:  Displays a DetailsView to insert a new item in the table.
        ' Default values for the Action and Table parts of the URL can be specified.
        routes.Add(New DynamicDataRoute("{table}/{action}.aspx") With { _
            .Constraints = New RouteValueDictionary(New With {.action = "List|Details|Edit|Insert"}), _
            .Model = model _
        })
    End Sub

    Private Sub Application_Start(ByVal sender As Object, ByVal e As EventArgs)
        ' Routes are added once per application start. Adding them again would register the same
        ' route twice.
        RegisterRoutes(RouteTable.Routes)
    End Sub

End Class
