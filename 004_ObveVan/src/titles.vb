' Represents a book as an Entity Framework entity keyed on title_id, with required pubdate, title
' and type and optional advance, price, royalty, notes and ytd_sales. Setters bracket each field
' write with change notifications for the object context, and the non-nullable string setters
' reject Nothing. The publisher and royalty schedule are single EntityReference links. The sales
' and titleauthor properties are EntityCollections that form the other ends of sales.titles and
' titleauthor.titles under the same relationship names.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data.EntityClient
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization


''' <summary>
''' A book record keyed on title_id. With IsReference, the data contract serializer writes the
''' links to sales, titleauthor, publishers and roysched without looping back through this title.
''' </summary>
<Serializable(),  _
 DataContractAttribute(IsReference:=True), _
 EdmEntityTypeAttribute(NamespaceName:="PubsModel", Name:="titles")>  _
Public Class titles
    Inherits EntityObject
    #Region "Factory Method"
    '''<summary>
    '''Create a new titles object.
    '''</summary>
    '''<param name="pubdate">Initial value of pubdate.</param>
    '''<param name="title">Initial value of title.</param>
    '''<param name="title_id">Initial value of title_id.</param>
    '''<param name="type">Initial value of type.</param>
    Public Shared Function Createtitles(pubdate As Date, title As String, title_id As String, type As String) As titles
        ' Only the four required values are set; a Nothing title or type throws
        ' ConstraintException at its line, after pubdate has already been assigned.
        Dim titles As titles = New titles()
        titles.pubdate = pubdate
        titles.title = title
        titles.title_id = title_id
        titles.type = type
        Return titles
    End Function
    #End Region
    #Region "Primitive Properties"

    <EdmScalarPropertyAttribute(), DataMemberAttribute()>  _
    Public Property advance As Global.System.Nullable(Of Decimal)
        Get
            Return _advance
        End Get
        Set
            Call ReportPropertyChanging("advance")
            _advance = StructuralObject.SetValidValue(value)
            Call ReportPropertyChanged("advance")
        End Set
    End Property
    Private _advance As Global.System.Nullable(Of Decimal)

    <EdmScalarPropertyAttribute(), DataMemberAttribute()>  _
    Public Property notes As String
        Get
            Return _notes
        End Get
        Set
            Call ReportPropertyChanging("notes")
            ' Passing true accepts Nothing, so notes may be absent.
            _notes = StructuralObject.SetValidValue(value, true)
            Call ReportPropertyChanged("notes")
        End Set
    End Property
    Private _notes As String

    <EdmScalarPropertyAttribute(), DataMemberAttribute()>  _
    Public Property price As Global.System.Nullable(Of Decimal)
        Get
            Return _price
        End Get
        Set
            ' price = 0 gives HasValue True and price = Nothing gives HasValue False, so callers
            ' must check before reading Value.
            Call ReportPropertyChanging("price")
            _price = StructuralObject.SetValidValue(value)
            Call ReportPropertyChanged("price")
        End Set
    End Property
    Private _price As Global.System.Nullable(Of Decimal)

    <EdmScalarPropertyAttribute(IsNullable:=False), DataMemberAttribute()>  _
    Public Property pubdate As Date
        Get
            ' pubdate is a non-nullable Date, so a titles built with New and never assigned holds
            ' the default Date value; the factory requires a real one.
            Return _pubdate
        End Get
        Set
            Call ReportPropertyChanging("pubdate")
            ' Date is a value type, so assigning Nothing in VB yields the default Date here rather
            ' than an error.
            _pubdate = StructuralObject.SetValidValue(value)
            Call ReportPropertyChanged("pubdate")
        End Set
    End Property
    Private _pubdate As Date

    <EdmScalarPropertyAttribute(), DataMemberAttribute()>  _
    Public Property royalty As Global.System.Nullable(Of Integer)
        Get
            Return _royalty
        End Get
        Set
            ' Nothing here maps to a database null.
            Call ReportPropertyChanging("royalty")
            _royalty = StructuralObject.SetValidValue(value)
            Call ReportPropertyChanged("royalty")
        End Set
    End Property
    Private _royalty As Global.System.Nullable(Of Integer)

    <EdmScalarPropertyAttribute(IsNullable:=False), DataMemberAttribute()>  _
    Public Property title As String
        Get
            Return _title
        End Get
        Set
            Call ReportPropertyChanging("title")
            ' Passing false makes a Nothing title throw ConstraintException.
            _title = StructuralObject.SetValidValue(value, false)
            Call ReportPropertyChanged("title")
        End Set
    End Property
    Private _title As String

    ''' <summary>
    ''' title_id is the sole key, so two titles with the same title_id are the same entity to the
    ''' context.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), DataMemberAttribute()>  _
    Public Property title_id As String
        Get
            Return _title_id
        End Get
        Set
            ' The tracker refuses this once the title is attached and unchanged, since title_id is
            ' the key.
            Call ReportPropertyChanging("title_id")
            _title_id = StructuralObject.SetValidValue(value, false)
            Call ReportPropertyChanged("title_id")
        End Set
    End Property
    Private _title_id As String

    <EdmScalarPropertyAttribute(IsNullable:=False), DataMemberAttribute()>  _
    Public Property type As String
        Get
            Return _type
        End Get
        Set
            Call ReportPropertyChanging("type")
            _type = StructuralObject.SetValidValue(value, false)
            Call ReportPropertyChanged("type")
        End Set
    End Property
    Private _type As String

    <EdmScalarPropertyAttribute(), DataMemberAttribute()>  _
    Public Property ytd_sales As Global.System.Nullable(Of Integer)
        Get
            ' ytd_sales is stored as given; nothing in this class totals it from the sales
            ' collection.
            Return _ytd_sales
        End Get
        Set
            Call ReportPropertyChanging("ytd_sales")
            _ytd_sales = StructuralObject.SetValidValue(value)
            Call ReportPropertyChanged("ytd_sales")
        End Set
    End Property
    Private _ytd_sales As Global.System.Nullable(Of Integer)

    #End Region
    #Region "Navigation Properties"

    <XmlIgnoreAttribute(), SoapIgnoreAttribute(), DataMemberAttribute(), EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__titles__pub_id__014935CB", "publishers")>  _
    Public Property publishers As publishers
        Get
            ' Value may be Nothing until the publisher is loaded or attached; publishersReference
            ' exposes the reference itself.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of publishers)("PubsModel.FK__titles__pub_id__014935CB", "publishers").Value
        End Get
        Set
            ' Assigning Nothing clears the publisher link.
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of publishers)("PubsModel.FK__titles__pub_id__014935CB", "publishers").Value = value
        End Set
    End Property

    <BrowsableAttribute(False), DataMemberAttribute()>  _
    Public Property publishersReference As EntityReference(Of publishers)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of publishers)("PubsModel.FK__titles__pub_id__014935CB", "publishers")
        End Get
        Set
            ' Nothing is ignored; a non-null reference goes to InitializeRelatedReference, as
            ' during deserialization.
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of publishers)("PubsModel.FK__titles__pub_id__014935CB", "publishers", value)
            End If
        End Set
    End Property

    <XmlIgnoreAttribute(), SoapIgnoreAttribute(), DataMemberAttribute(), EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__roysched__title___0DAF0CB0", "roysched")>  _
    Public Property roysched As roysched
        Get
            ' Because this is an EntityReference, this end holds at most one royalty schedule per
            ' title.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of roysched)("PubsModel.FK__roysched__title___0DAF0CB0", "roysched").Value
        End Get
        Set
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of roysched)("PubsModel.FK__roysched__title___0DAF0CB0", "roysched").Value = value
        End Set
    End Property

    <BrowsableAttribute(False), DataMemberAttribute()>  _
    Public Property royschedReference As EntityReference(Of roysched)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of roysched)("PubsModel.FK__roysched__title___0DAF0CB0", "roysched")
        End Get
        Set
            ' Same null guard as publishersReference.
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of roysched)("PubsModel.FK__roysched__title___0DAF0CB0", "roysched", value)
            End If
        End Set
    End Property

    <XmlIgnoreAttribute(), SoapIgnoreAttribute(), DataMemberAttribute(), EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__sales__title_id__0BC6C43E", "sales")>  _
    Public Property sales As EntityCollection(Of sales)
        Get
            ' Returns the live collection, so adding a sale here sets that sale's titles end. It
            ' fills from the database only when loaded, for example through Load or an Include.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of sales)("PubsModel.FK__sales__title_id__0BC6C43E", "sales")
        End Get
        Set
            ' Nothing is ignored, keeping the existing collection.
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of sales)("PubsModel.FK__sales__title_id__0BC6C43E", "sales", value)
            End If
        End Set
    End Property

    <XmlIgnoreAttribute(), SoapIgnoreAttribute(), DataMemberAttribute(), EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__titleauth__title__060DEAE8", "titleauthor")>  _
    Public Property titleauthor As EntityCollection(Of titleauthor)
        Get
            ' Lists this title's author links; each item's titles property names the same
            ' relationship.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of titleauthor)("PubsModel.FK__titleauth__title__060DEAE8", "titleauthor")
        End Get
        Set
            ' Same null guard as sales.
            If (Not (value) Is Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of titleauthor)("PubsModel.FK__titleauth__title__060DEAE8", "titleauthor", value)
            End If
        End Set
    End Property
    #End Region
End Class
