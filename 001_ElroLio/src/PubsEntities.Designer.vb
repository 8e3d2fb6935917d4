Option Strict On
Option Explicit On

Partial Public Class PubsEntities
    Inherits Global.System.Data.Objects.ObjectContext

#Region "Context"

    ''' <summary>
    ''' Initializes a new PubsEntities object using the connection string found in the 'PubsEntities' section of the application configuration file.
    ''' </summary>
    Public Sub New()
        MyBase.New("name=PubsEntities", "PubsEntities")
        Me.OnContextCreated()
    End Sub

    ''' <summary>
    ''' Initializes a new PubsEntities object.
    ''' </summary>
    Public Sub New(ByVal connectionString As String)
        MyBase.New(connectionString, "PubsEntities")
        Me.OnContextCreated()
    End Sub

    ''' <summary>
    ''' Initializes a new PubsEntities object.
    ''' </summary>
    Public Sub New(ByVal connection As Global.System.Data.EntityClient.EntityConnection)
        MyBase.New(connection, "PubsEntities")
        Me.OnContextCreated()
    End Sub

    Partial Private Sub OnContextCreated()
    End Sub

#End Region

#Region "ObjectQuery Properties"

    Private _authors As Global.System.Data.Objects.ObjectQuery(Of authors)
    ''' <summary>
    ''' There are no comments for authors in the schema.
    ''' </summary>
    Public ReadOnly Property authors() As Global.System.Data.Objects.ObjectQuery(Of authors)
        Get
            If (Me._authors Is Nothing) Then
                Me._authors = MyBase.CreateQuery(Of authors)("[authors]")
            End If
            Return Me._authors
        End Get
    End Property

    Private _discounts As Global.System.Data.Objects.ObjectQuery(Of discounts)
    ''' <summary>
    ''' There are no comments for discounts in the schema.
    ''' </summary>
    Public ReadOnly Property discounts() As Global.System.Data.Objects.ObjectQuery(Of discounts)
        Get
            If (Me._discounts Is Nothing) Then
                Me._discounts = MyBase.CreateQuery(Of discounts)("[discounts]")
            End If
            Return Me._discounts
        End Get
    End Property

    Private _employee As Global.System.Data.Objects.ObjectQuery(Of employee)
    ''' <summary>
    ''' There are no comments for employee in the schema.
    ''' </summary>
    Public ReadOnly Property employee() As Global.System.Data.Objects.ObjectQuery(Of employee)
        Get
            If (Me._employee Is Nothing) Then
                Me._employee = MyBase.CreateQuery(Of employee)("[employee]")
            End If
            Return Me._employee
        End Get
    End Property

    Private _jobs As Global.System.Data.Objects.ObjectQuery(Of jobs)
    ''' <summary>
    ''' There are no comments for jobs in the schema.
    ''' </summary>
    Public ReadOnly Property jobs() As Global.System.Data.Objects.ObjectQuery(Of jobs)
        Get
            If (Me._jobs Is Nothing) Then
                Me._jobs = MyBase.CreateQuery(Of jobs)("[jobs]")
            End If
            Return Me._jobs
        End Get
    End Property

    Private _pub_info As Global.System.Data.Objects.ObjectQuery(Of pub_info)
    ''' <summary>
    ''' There are no comments for pub_info in the schema.
    ''' </summary>
    Public ReadOnly Property pub_info() As Global.System.Data.Objects.ObjectQuery(Of pub_info)
        Get
            If (Me._pub_info Is Nothing) Then
                Me._pub_info = MyBase.CreateQuery(Of pub_info)("[pub_info]")
            End If
            Return Me._pub_info
        End Get
    End Property

    Private _publishers As Global.System.Data.Objects.ObjectQuery(Of publishers)
    ''' <summary>
    ''' There are no comments for publishers in the schema.
    ''' </summary>
    Public ReadOnly Property publishers() As Global.System.Data.Objects.ObjectQuery(Of publishers)
        Get
            If (Me._publishers Is Nothing) Then
                Me._publishers = MyBase.CreateQuery(Of publishers)("[publishers]")
            End If
            Return Me._publishers
        End Get
    End Property

    Private _roysched As Global.System.Data.Objects.ObjectQuery(Of roysched)
    ''' <summary>
    ''' There are no comments for roysched in the schema.
    ''' </summary>
    Public ReadOnly Property roysched() As Global.System.Data.Objects.ObjectQuery(Of roysched)
        Get
            If (Me._roysched Is Nothing) Then
                Me._roysched = MyBase.CreateQuery(Of roysched)("[roysched]")
            End If
            Return Me._roysched
        End Get
    End Property

    Private _sales As Global.System.Data.Objects.ObjectQuery(Of sales)
    ''' <summary>
    ''' There are no comments for sales in the schema.
    ''' </summary>
    Public ReadOnly Property sales() As Global.System.Data.Objects.ObjectQuery(Of sales)
        Get
            If (Me._sales Is Nothing) Then
                Me._sales = MyBase.CreateQuery(Of sales)("[sales]")
            End If
            Return Me._sales
        End Get
    End Property

    Private _stores As Global.System.Data.Objects.ObjectQuery(Of stores)
    ''' <summary>
    ''' There are no comments for stores in the schema.
    ''' </summary>
    Public ReadOnly Property stores() As Global.System.Data.Objects.ObjectQuery(Of stores)
        Get
            If (Me._stores Is Nothing) Then
                Me._stores = MyBase.CreateQuery(Of stores)("[stores]")
            End If
            Return Me._stores
        End Get
    End Property

    Private _sysdiagrams As Global.System.Data.Objects.ObjectQuery(Of sysdiagrams)
    ''' <summary>
    ''' There are no comments for sysdiagrams in the schema.
    ''' </summary>
    Public ReadOnly Property sysdiagrams() As Global.System.Data.Objects.ObjectQuery(Of sysdiagrams)
        Get
            If (Me._sysdiagrams Is Nothing) Then
                Me._sysdiagrams = MyBase.CreateQuery(Of sysdiagrams)("[sysdiagrams]")
            End If
            Return Me._sysdiagrams
        End Get
    End Property

    Private _titleauthor As Global.System.Data.Objects.ObjectQuery(Of titleauthor)
    ''' <summary>
    ''' There are no comments for titleauthor in the schema.
    ''' </summary>
    Public ReadOnly Property titleauthor() As Global.System.Data.Objects.ObjectQuery(Of titleauthor)
        Get
            If (Me._titleauthor Is Nothing) Then
                Me._titleauthor = MyBase.CreateQuery(Of titleauthor)("[titleauthor]")
            End If
            Return Me._titleauthor
        End Get
    End Property

    Private _titles As Global.System.Data.Objects.ObjectQuery(Of titles)
    ''' <summary>
    ''' There are no comments for titles in the schema.
    ''' </summary>
    Public ReadOnly Property titles() As Global.System.Data.Objects.ObjectQuery(Of titles)
        Get
            If (Me._titles Is Nothing) Then
                Me._titles = MyBase.CreateQuery(Of titles)("[titles]")
            End If
            Return Me._titles
        End Get
    End Property

#End Region

#Region "AddTo Methods"

    ''' <summary>
    ''' Method for adding a new object to the authors EntitySet.
    ''' </summary>
    Public Sub AddToauthors(ByVal authors As authors)
        MyBase.AddObject("authors", authors)
    End Sub

    ''' <summary>
    ''' Method for adding a new object to the discounts EntitySet.
    ''' </summary>
    Public Sub AddTodiscounts(ByVal discounts As discounts)
        MyBase.AddObject("discounts", discounts)
    End Sub

    ''' <summary>
    ''' Method for adding a new object to the employee EntitySet.
    ''' </summary>
    Public Sub AddToemployee(ByVal employee As employee)
        MyBase.AddObject("employee", employee)
    End Sub

    ''' <summary>
    ''' Method for adding a new object to the jobs EntitySet.
    ''' </summary>
    Public Sub AddTojobs(ByVal jobs As jobs)
        MyBase.AddObject("jobs", jobs)
    End Sub

    ''' <summary>
    ''' Method for adding a new object to the pub_info EntitySet.
    ''' </summary>
    Public Sub AddTopub_info(ByVal pub_info As pub_info)
        MyBase.AddObject("pub_info", pub_info)
    End Sub

    ''' <summary>
    ''' Method for adding a new object to the publishers EntitySet.
    ''' </summary>
    Public Sub AddTopublishers(ByVal publishers As publishers)
        MyBase.AddObject("publishers", publishers)
    End Sub

    ''' <summary>
    ''' Method for adding a new object to the roysched EntitySet.
    ''' </summary>
    Public Sub AddToroysched(ByVal roysched As roysched)
        MyBase.AddObject("roysched", roysched)
    End Sub

    ''' <summary>
    ''' Method for adding a new object to the sales EntitySet.
    ''' </summary>
    Public Sub AddTosales(ByVal sales As sales)
        MyBase.AddObject("sales", sales)
    End Sub

    ''' <summary>
    ''' Method for adding a new object to the stores EntitySet.
    ''' </summary>
    Public Sub AddTostores(ByVal stores As stores)
        MyBase.AddObject("stores", stores)
    End Sub

    ''' <summary>
    ''' Method for adding a new object to the sysdiagrams EntitySet.
    ''' </summary>
    Public Sub AddTosysdiagrams(ByVal sysdiagrams As sysdiagrams)
        MyBase.AddObject("sysdiagrams", sysdiagrams)
    End Sub

    ''' <summary>
    ''' Method for adding a new object to the titleauthor EntitySet.
    ''' </summary>
    Public Sub AddTotitleauthor(ByVal titleauthor As titleauthor)
        MyBase.AddObject("titleauthor", titleauthor)
    End Sub

    ''' <summary>
    ''' Method for adding a new object to the titles EntitySet.
    ''' </summary>
    Public Sub AddTotitles(ByVal titles As titles)
        MyBase.AddObject("titles", titles)
    End Sub

#End Region

End Class
