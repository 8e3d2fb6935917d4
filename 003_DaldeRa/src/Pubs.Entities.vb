#If Not SILVERLIGHT Then
Imports System
Imports System.ComponentModel
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization

''' <summary>
''' Entity for one sale, identified by the three properties marked EntityKeyProperty:=True together:
''' ord_num, stor_id and title_id. Two objects with the same ord_num are therefore different
''' entities when either stor_id or title_id differs. DataContract IsReference:=True makes the
''' DataContract serializer write a shared instance once and refer back to it. Without that, the
''' two-way links between sales, stores and titles would form a cycle it cannot write.
''' </summary>
<Serializable(), _
 EdmEntityTypeAttribute(NamespaceName:="PubsModel", Name:="sales"), _
 DataContractAttribute(IsReference:=True)> _
Public Class sales
    Inherits EntityObject
    #Region "Factory Method"

    ''' <summary>
    ''' Create a new sales object.
    ''' </summary>
    ''' <param name="ord_date">Initial value of ord_date.</param>
    ''' <param name="ord_num">Initial value of ord_num.</param>
    ''' <param name="payterms">Initial value of payterms.</param>
    ''' <param name="qty">Initial value of qty.</param>
    ''' <param name="stor_id">Initial value of stor_id.</param>
    ''' <param name="title_id">Initial value of title_id.</param>
    Public Shared Function Createsales(ord_date As Date, ord_num As String, payterms As String, qty As Short, stor_id As String, title_id As String) As sales
        ' The object is filled through the property setters rather than the backing fields, so
        ' every non-null check runs. A Nothing for ord_num, payterms, stor_id or title_id makes
        ' that setter throw, and no object is returned. ord_date and qty are value types, so they
        ' always hold a value.
        Dim sales As New sales()
        sales.ord_date = ord_date
        sales.ord_num = ord_num
        sales.payterms = payterms
        sales.qty = qty
        sales.stor_id = stor_id
        sales.title_id = title_id
        Return sales
    End Function

    #End Region
    #Region "Primitive Properties"

    ''' <summary>
    ''' ord_date is a non-nullable Date. An instance made with New instead of Createsales holds
    ''' Date's default until it is assigned, not Nothing.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
     DataMemberAttribute()> _
    Public Property ord_date() As Date
        Get
            Return Me._ord_date
        End Get
        Set
            ' Every setter in these classes follows the same order: report the change as coming,
            ' assign the field, then report it as done. This lets the change tracker and any
            ' PropertyChanging/PropertyChanged listeners see the old value first and then the new
            ' one. The string passed must be the exact property name.
            Me.ReportPropertyChanging("ord_date")
            Me._ord_date = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("ord_date")
        End Set
    End Property
    Private _ord_date As Date

    ''' <summary>
    ''' First of the three key properties. Once the entity is attached to a context, these values
    ''' form its EntityKey. Changing one on a tracked entity is then refused by the tracker rather
    ''' than recorded as an update.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), _
     DataMemberAttribute()> _
    Public Property ord_num() As String
        Get
            Return Me._ord_num
        End Get
        Set
            Me.ReportPropertyChanging("ord_num")
            ' Passing False tells SetValidValue that Nothing is not allowed, so a Nothing throws
            ' here. At that point ReportPropertyChanging has already fired, but the field keeps
            ' its old value and no Changed report follows.
            Me._ord_num = StructuralObject.SetValidValue(value, False)
            Me.ReportPropertyChanged("ord_num")
        End Set
    End Property
    Private _ord_num As String

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
     DataMemberAttribute()> _
    Public Property payterms() As String
        Get
            Return Me._payterms
        End Get
        Set
            Me.ReportPropertyChanging("payterms")
            ' payterms is required like the key strings, even though it is not part of the key.
            ' Nothing is rejected the same way.
            Me._payterms = StructuralObject.SetValidValue(value, False)
            Me.ReportPropertyChanged("payterms")
        End Set
    End Property
    Private _payterms As String

    ''' <summary>
    ''' qty is a Short, so it holds -32768 to 32767. For example, an Integer 40000 from calling code
    ''' fails at the conversion to Short before this setter runs.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
     DataMemberAttribute()> _
    Public Property qty() As Short
        Get
            Return Me._qty
        End Get
        Set
            Me.ReportPropertyChanging("qty")
            Me._qty = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("qty")
        End Set
    End Property
    Private _qty As Short

    ''' <summary>
    ''' Second key property. A Nothing is rejected as for ord_num.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), _
     DataMemberAttribute()> _
    Public Property stor_id() As String
        Get
            Return Me._stor_id
        End Get
        Set
            Me.ReportPropertyChanging("stor_id")
            Me._stor_id = StructuralObject.SetValidValue(value, False)
            Me.ReportPropertyChanged("stor_id")
        End Set
    End Property
    Private _stor_id As String

    ''' <summary>
    ''' Third key property. Together with ord_num and stor_id it must be unique among sales tracked
    ''' by one context.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), _
     DataMemberAttribute()> _
    Public Property title_id() As String
        Get
            Return Me._title_id
        End Get
        Set
            Me.ReportPropertyChanging("title_id")
            Me._title_id = StructuralObject.SetValidValue(value, False)
            Me.ReportPropertyChanged("title_id")
        End Set
    End Property
    Private _title_id As String

    #End Region
    #Region "Navigation Properties"

    ''' <summary>
    ''' Navigation to the one store this sale belongs to. XmlIgnore and SoapIgnore keep XML and SOAP
    ''' serialization from following the link, while DataMember lets the DataContract serializer
    ''' include it. The relationship and role names in this attribute must match the strings used in
    ''' the getter and setter.
    ''' </summary>
    <XmlIgnoreAttribute(), _
     SoapIgnoreAttribute(), _
     DataMemberAttribute(), _
     EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__sales__stor_id__0AD2A005", "stores")> _
    Public Property stores() As stores
        Get
            ' The reference is looked up by the namespace-qualified relationship name and the
            ' target role "stores". Value is Nothing when no store is loaded or attached, for
            ' example when the sale was queried without Include and storesReference.Load has not
            ' been called.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of stores)("PubsModel.FK__sales__stor_id__0AD2A005", "stores").Value
        End Get
        Set
            ' Setting Value relinks the sale in the RelationshipManager. Because stores.sales
            ' names the same relationship, the sale also appears in the new store's sales
            ' collection and leaves the old one's. Assigning Nothing removes the link.
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of stores)("PubsModel.FK__sales__stor_id__0AD2A005", "stores").Value = value
        End Set
    End Property

    ''' <summary>
    ''' Exposes the EntityReference itself, which gives access to Load, IsLoaded and EntityKey for
    ''' the store. Browsable False hides it from designer property grids.
    ''' </summary>
    <BrowsableAttribute(False), _
     DataMemberAttribute()> _
    Public Property storesReference() As EntityReference(Of stores)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of stores)("PubsModel.FK__sales__stor_id__0AD2A005", "stores")
        End Get
        Set
            ' Only a supplied reference is handed to InitializeRelatedReference, as when a
            ' deserialized object brings its own reference. A Nothing is ignored, so the existing
            ' reference stays in place.
            If (value IsNot Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of stores)("PubsModel.FK__sales__stor_id__0AD2A005", "stores", value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Navigation to the sale's title. The other end of this relationship is titles.sales. As with
    ''' stores, it is Nothing until loaded, and setting it updates both ends.
    ''' </summary>
    <XmlIgnoreAttribute(), _
     SoapIgnoreAttribute(), _
     DataMemberAttribute(), _
     EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__sales__title_id__0BC6C43E", "titles")> _
    Public Property titles() As titles
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of titles)("PubsModel.FK__sales__title_id__0BC6C43E", "titles").Value
        End Get
        Set
            ' Assigning a title here also adds this sale to that title's sales collection, because
            ' both ends use the relationship FK__sales__title_id__0BC6C43E.
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of titles)("PubsModel.FK__sales__title_id__0BC6C43E", "titles").Value = value
        End Set
    End Property

    <BrowsableAttribute(False), _
     DataMemberAttribute()> _
    Public Property titlesReference() As EntityReference(Of titles)
        Get
            ' Returns the EntityReference for the title side, which is used to load the title on
            ' demand or to read its key.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of titles)("PubsModel.FK__sales__title_id__0BC6C43E", "titles")
        End Get
        Set
            If (value IsNot Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of titles)("PubsModel.FK__sales__title_id__0BC6C43E", "titles", value)
            End If
        End Set
    End Property

    #End Region
End Class

''' <summary>
''' Entity for a store, keyed by stor_id alone. Every other scalar is nullable, which is why the
''' factory takes only the key.
''' </summary>
<Serializable(), _
 EdmEntityTypeAttribute(NamespaceName:="PubsModel", Name:="stores"), _
 DataContractAttribute(IsReference:=True)> _
Public Class stores
    Inherits EntityObject
    #Region "Factory Method"

    ''' <summary>
    ''' Create a new stores object.
    ''' </summary>
    ''' <param name="stor_id">Initial value of stor_id.</param>
    Public Shared Function Createstores(stor_id As String) As stores
        ' Going through the setter means a Nothing stor_id throws here instead of producing a
        ' store without a key.
        Dim stores As New stores()
        stores.stor_id = stor_id
        Return stores
    End Function

    #End Region
    #Region "Primitive Properties"

    ''' <summary>
    ''' IsNullable:=True paired with SetValidValue(value, True) lets Nothing through. city, state,
    ''' stor_address, stor_name and zip may all be left unset.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), _
     DataMemberAttribute()> _
    Public Property city() As String
        Get
            Return Me._city
        End Get
        Set
            Me.ReportPropertyChanging("city")
            Me._city = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("city")
        End Set
    End Property
    Private _city As String

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), _
     DataMemberAttribute()> _
    Public Property state() As String
        Get
            Return Me._state
        End Get
        Set
            Me.ReportPropertyChanging("state")
            Me._state = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("state")
        End Set
    End Property
    Private _state As String

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), _
     DataMemberAttribute()> _
    Public Property stor_address() As String
        Get
            Return Me._stor_address
        End Get
        Set
            Me.ReportPropertyChanging("stor_address")
            Me._stor_address = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("stor_address")
        End Set
    End Property
    Private _stor_address As String

    ''' <summary>
    ''' The only key and the only required property of a store. Nothing is rejected.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), _
     DataMemberAttribute()> _
    Public Property stor_id() As String
        Get
            Return Me._stor_id
        End Get
        Set
            Me.ReportPropertyChanging("stor_id")
            Me._stor_id = StructuralObject.SetValidValue(value, False)
            Me.ReportPropertyChanged("stor_id")
        End Set
    End Property
    Private _stor_id As String

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), _
     DataMemberAttribute()> _
    Public Property stor_name() As String
        Get
            Return Me._stor_name
        End Get
        Set
            Me.ReportPropertyChanging("stor_name")
            Me._stor_name = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("stor_name")
        End Set
    End Property
    Private _stor_name As String

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), _
     DataMemberAttribute()> _
    Public Property zip() As String
        Get
            Return Me._zip
        End Get
        Set
            Me.ReportPropertyChanging("zip")
            Me._zip = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("zip")
        End Set
    End Property
    Private _zip As String

    #End Region
    #Region "Navigation Properties"

    ''' <summary>
    ''' Collection of discounts linked to this store. The getter hands back the
    ''' RelationshipManager's collection, so Add and Remove on it change the relationship itself.
    ''' Until it is loaded, the collection is empty rather than Nothing.
    ''' </summary>
    <XmlIgnoreAttribute(), _
     SoapIgnoreAttribute(), _
     DataMemberAttribute(), _
     EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__discounts__stor___0F975522", "discounts")> _
    Public Property discounts() As EntityCollection(Of discounts)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of discounts)("PubsModel.FK__discounts__stor___0F975522", "discounts")
        End Get
        Set
            ' Nothing is ignored so the current collection is kept. A supplied collection goes to
            ' InitializeRelatedCollection under the same relationship and role names as the
            ' getter.
            If (value IsNot Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of discounts)("PubsModel.FK__discounts__stor___0F975522", "discounts", value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Other end of sales.stores, sharing the same relationship name. For example, after
    ''' store.sales.Add(s), s.stores returns that store without any further call.
    ''' </summary>
    <XmlIgnoreAttribute(), _
     SoapIgnoreAttribute(), _
     DataMemberAttribute(), _
     EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__sales__stor_id__0AD2A005", "sales")> _
    Public Property sales() As EntityCollection(Of sales)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of sales)("PubsModel.FK__sales__stor_id__0AD2A005", "sales")
        End Get
        Set
            If (value IsNot Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of sales)("PubsModel.FK__sales__stor_id__0AD2A005", "sales", value)
            End If
        End Set
    End Property

    #End Region
End Class

''' <summary>
''' Entity for a diagram row, keyed by diagram_id. name and principal_id are required, while
''' definition and version may be Nothing. It has no navigation properties, so it stands apart from
''' the other entities here.
''' </summary>
<Serializable(), _
 EdmEntityTypeAttribute(NamespaceName:="PubsModel", Name:="sysdiagrams"), _
 DataContractAttribute(IsReference:=True)> _
Public Class sysdiagrams
    Inherits EntityObject
    #Region "Factory Method"

    ''' <summary>
    ''' Create a new sysdiagrams object.
    ''' </summary>
    ''' <param name="diagram_id">Initial value of diagram_id.</param>
    ''' <param name="name">Initial value of name.</param>
    ''' <param name="principal_id">Initial value of principal_id.</param>
    Public Shared Function Createsysdiagrams(diagram_id As Integer, name As String, principal_id As Integer) As sysdiagrams
        ' diagram_id and principal_id are Integers and always hold a value. Only a Nothing name
        ' can make this factory throw.
        Dim sysdiagrams As New sysdiagrams()
        sysdiagrams.diagram_id = diagram_id
        sysdiagrams.name = name
        sysdiagrams.principal_id = principal_id
        Return sysdiagrams
    End Function

    #End Region
    #Region "Primitive Properties"

    ''' <summary>
    ''' definition is stored as a Byte array and may be Nothing. Unlike every other getter here, it
    ''' passes the field through StructuralObject.GetValidValue instead of returning it directly.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), _
     DataMemberAttribute()> _
    Public Property definition() As Byte()
        Get
            Return StructuralObject.GetValidValue(Me._definition)
        End Get
        Set
            Me.ReportPropertyChanging("definition")
            Me._definition = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("definition")
        End Set
    End Property
    Private _definition As Byte()

    ''' <summary>
    ''' Integer key. An instance made with New holds 0 here until it is assigned.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), _
     DataMemberAttribute()> _
    Public Property diagram_id() As Integer
        Get
            Return Me._diagram_id
        End Get
        Set
            Me.ReportPropertyChanging("diagram_id")
            Me._diagram_id = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("diagram_id")
        End Set
    End Property
    Private _diagram_id As Integer

    ''' <summary>
    ''' Required name. SetValidValue with False rejects Nothing.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
     DataMemberAttribute()> _
    Public Property name() As String
        Get
            Return Me._name
        End Get
        Set
            Me.ReportPropertyChanging("name")
            Me._name = StructuralObject.SetValidValue(value, False)
            Me.ReportPropertyChanged("name")
        End Set
    End Property
    Private _name As String

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
     DataMemberAttribute()> _
    Public Property principal_id() As Integer
        Get
            Return Me._principal_id
        End Get
        Set
            Me.ReportPropertyChanging("principal_id")
            Me._principal_id = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("principal_id")
        End Set
    End Property
    Private _principal_id As Integer

    ''' <summary>
    ''' version is Nullable(Of Integer), so HasValue is False when the column is null. The
    ''' value-type overload of SetValidValue is used, without a nullability flag.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), _
     DataMemberAttribute()> _
    Public Property version() As Nullable(Of Integer)
        Get
            Return Me._version
        End Get
        Set
            Me.ReportPropertyChanging("version")
            Me._version = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("version")
        End Set
    End Property
    Private _version As Nullable(Of Integer)

    #End Region
End Class

''' <summary>
''' Entity linking an author to a title. The pair au_id and title_id is the key, so a given author
''' and title can be linked by only one tracked titleauthor per context. The two navigation
''' properties below lead to each side of the pair.
''' </summary>
<Serializable(), _
 EdmEntityTypeAttribute(NamespaceName:="PubsModel", Name:="titleauthor"), _
 DataContractAttribute(IsReference:=True)> _
Public Class titleauthor
    Inherits EntityObject
    #Region "Factory Method"

    ''' <summary>
    ''' Create a new titleauthor object.
    ''' </summary>
    ''' <param name="au_id">Initial value of au_id.</param>
    ''' <param name="title_id">Initial value of title_id.</param>
    Public Shared Function Createtitleauthor(au_id As String, title_id As String) As titleauthor
        ' Both key parts are required, so a Nothing for either makes this factory throw.
        Dim titleauthor As New titleauthor()
        titleauthor.au_id = au_id
        titleauthor.title_id = title_id
        Return titleauthor
    End Function

    #End Region
    #Region "Primitive Properties"

    ''' <summary>
    ''' First key part. Nothing is rejected.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), _
     DataMemberAttribute()> _
    Public Property au_id() As String
        Get
            Return Me._au_id
        End Get
        Set
            Me.ReportPropertyChanging("au_id")
            Me._au_id = StructuralObject.SetValidValue(value, False)
            Me.ReportPropertyChanged("au_id")
        End Set
    End Property
    Private _au_id As String

    ''' <summary>
    ''' au_ord is Nullable(Of Byte), so it holds 0 to 255 or Nothing. For example, 300 cannot be
    ''' stored here.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), _
     DataMemberAttribute()> _
    Public Property au_ord() As Nullable(Of Byte)
        Get
            Return Me._au_ord
        End Get
        Set
            Me.ReportPropertyChanging("au_ord")
            Me._au_ord = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("au_ord")
        End Set
    End Property
    Private _au_ord As Nullable(Of Byte)

    ''' <summary>
    ''' royaltyper is Nullable(Of Integer) and may be left as Nothing.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), _
     DataMemberAttribute()> _
    Public Property royaltyper() As Nullable(Of Integer)
        Get
            Return Me._royaltyper
        End Get
        Set
            Me.ReportPropertyChanging("royaltyper")
            Me._royaltyper = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("royaltyper")
        End Set
    End Property
    Private _royaltyper As Nullable(Of Integer)

    ''' <summary>
    ''' Second key part. It is also one side of the titles navigation below.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), _
     DataMemberAttribute()> _
    Public Property title_id() As String
        Get
            Return Me._title_id
        End Get
        Set
            Me.ReportPropertyChanging("title_id")
            Me._title_id = StructuralObject.SetValidValue(value, False)
            Me.ReportPropertyChanged("title_id")
        End Set
    End Property
    Private _title_id As String

    #End Region
    #Region "Navigation Properties"

    ''' <summary>
    ''' Navigation to the author of this pairing over the relationship
    ''' FK__titleauth__au_id__0519C6AF. It is Nothing until the author is loaded or attached.
    ''' </summary>
    <XmlIgnoreAttribute(), _
     SoapIgnoreAttribute(), _
     DataMemberAttribute(), _
     EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__titleauth__au_id__0519C6AF", "authors")> _
    Public Property authors() As authors
        Get
            ' The relationship name carries the PubsModel namespace prefix, while the attribute
            ' above passes the namespace separately. Both forms must name the same relationship.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of authors)("PubsModel.FK__titleauth__au_id__0519C6AF", "authors").Value
        End Get
        Set
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of authors)("PubsModel.FK__titleauth__au_id__0519C6AF", "authors").Value = value
        End Set
    End Property

    <BrowsableAttribute(False), _
     DataMemberAttribute()> _
    Public Property authorsReference() As EntityReference(Of authors)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of authors)("PubsModel.FK__titleauth__au_id__0519C6AF", "authors")
        End Get
        Set
            If (value IsNot Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of authors)("PubsModel.FK__titleauth__au_id__0519C6AF", "authors", value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Navigation to the title side. It shares relationship FK__titleauth__title__060DEAE8 with
    ''' titles.titleauthor, so setting it also moves this row between those collections.
    ''' </summary>
    <XmlIgnoreAttribute(), _
     SoapIgnoreAttribute(), _
     DataMemberAttribute(), _
     EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__titleauth__title__060DEAE8", "titles")> _
    Public Property titles() As titles
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of titles)("PubsModel.FK__titleauth__title__060DEAE8", "titles").Value
        End Get
        Set
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of titles)("PubsModel.FK__titleauth__title__060DEAE8", "titles").Value = value
        End Set
    End Property

    <BrowsableAttribute(False), _
     DataMemberAttribute()> _
    Public Property titlesReference() As EntityReference(Of titles)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of titles)("PubsModel.FK__titleauth__title__060DEAE8", "titles")
        End Get
        Set
            If (value IsNot Nothing) Then
                ' A Nothing is skipped, leaving the existing titles reference untouched.
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of titles)("PubsModel.FK__titleauth__title__060DEAE8", "titles", value)
            End If
        End Set
    End Property

    #End Region
End Class

''' <summary>
''' Entity for a title, keyed by title_id. pubdate, title and type are required, and the remaining
''' scalars are nullable. It is the hub of the relationships here: it points to publishers and
''' roysched, and it collects sales and titleauthor rows.
''' </summary>
<Serializable(), _
 EdmEntityTypeAttribute(NamespaceName:="PubsModel", Name:="titles"), _
 DataContractAttribute(IsReference:=True)> _
Public Class titles
    Inherits EntityObject
    #Region "Factory Method"

    ''' <summary>
    ''' Create a new titles object.
    ''' </summary>
    ''' <param name="pubdate">Initial value of pubdate.</param>
    ''' <param name="title">Initial value of title.</param>
    ''' <param name="title_id">Initial value of title_id.</param>
    ''' <param name="type">Initial value of type.</param>
    Public Shared Function Createtitles(pubdate As Date, title As String, title_id As String, type As String) As titles
        ' Sets the four non-nullable properties through their setters. A Nothing title, title_id
        ' or type throws before the object is returned.
        Dim titles As New titles()
        titles.pubdate = pubdate
        titles.title = title
        titles.title_id = title_id
        titles.type = type
        Return titles
    End Function

    #End Region
    #Region "Primitive Properties"

    ''' <summary>
    ''' advance is Nullable(Of Decimal), so a title with no advance holds Nothing rather than 0.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), _
     DataMemberAttribute()> _
    Public Property advance() As Nullable(Of Decimal)
        Get
            Return Me._advance
        End Get
        Set
            Me.ReportPropertyChanging("advance")
            Me._advance = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("advance")
        End Set
    End Property
    Private _advance As Nullable(Of Decimal)

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), _
     DataMemberAttribute()> _
    Public Property notes() As String
        Get
            Return Me._notes
        End Get
        Set
            Me.ReportPropertyChanging("notes")
            Me._notes = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("notes")
        End Set
    End Property
    Private _notes As String

    ''' <summary>
    ''' price is Nullable(Of Decimal), handled the same way as advance.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), _
     DataMemberAttribute()> _
    Public Property price() As Nullable(Of Decimal)
        Get
            Return Me._price
        End Get
        Set
            Me.ReportPropertyChanging("price")
            Me._price = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("price")
        End Set
    End Property
    Private _price As Nullable(Of Decimal)

    ''' <summary>
    ''' pubdate is a non-nullable Date, so an instance made with New holds Date's default until it
    ''' is assigned.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
     DataMemberAttribute()> _
    Public Property pubdate() As Date
        Get
            Return Me._pubdate
        End Get
        Set
            Me.ReportPropertyChanging("pubdate")
            Me._pubdate = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("pubdate")
        End Set
    End Property
    Private _pubdate As Date

    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), _
     DataMemberAttribute()> _
    Public Property royalty() As Nullable(Of Integer)
        Get
            Return Me._royalty
        End Get
        Set
            Me.ReportPropertyChanging("royalty")
            Me._royalty = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("royalty")
        End Set
    End Property
    Private _royalty As Nullable(Of Integer)

    ''' <summary>
    ''' Required title text. SetValidValue with False rejects Nothing.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
     DataMemberAttribute()> _
    Public Property title() As String
        Get
            Return Me._title
        End Get
        Set
            Me.ReportPropertyChanging("title")
            Me._title = StructuralObject.SetValidValue(value, False)
            Me.ReportPropertyChanged("title")
        End Set
    End Property
    Private _title As String

    ''' <summary>
    ''' The only key of a title. The sales and titleauthor rows that point at this title carry the
    ''' same value in their own title_id.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=True, IsNullable:=False), _
     DataMemberAttribute()> _
    Public Property title_id() As String
        Get
            Return Me._title_id
        End Get
        Set
            Me.ReportPropertyChanging("title_id")
            Me._title_id = StructuralObject.SetValidValue(value, False)
            Me.ReportPropertyChanged("title_id")
        End Set
    End Property
    Private _title_id As String

    ''' <summary>
    ''' type is required, with Nothing rejected like title.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=False), _
     DataMemberAttribute()> _
    Public Property type() As String
        Get
            Return Me._type
        End Get
        Set
            Me.ReportPropertyChanging("type")
            Me._type = StructuralObject.SetValidValue(value, False)
            Me.ReportPropertyChanged("type")
        End Set
    End Property
    Private _type As String

    ''' <summary>
    ''' ytd_sales is Nullable(Of Integer) and is not computed here from the sales collection. Any
    ''' relation between the two is not kept by this class.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=False, IsNullable:=True), _
     DataMemberAttribute()> _
    Public Property ytd_sales() As Nullable(Of Integer)
        Get
            Return Me._ytd_sales
        End Get
        Set
            Me.ReportPropertyChanging("ytd_sales")
            Me._ytd_sales = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("ytd_sales")
        End Set
    End Property
    Private _ytd_sales As Nullable(Of Integer)

    #End Region
    #Region "Navigation Properties"

    ''' <summary>
    ''' Navigation to the single publisher of this title. It is Nothing until that publisher is
    ''' loaded or attached.
    ''' </summary>
    <XmlIgnoreAttribute(), _
     SoapIgnoreAttribute(), _
     DataMemberAttribute(), _
     EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__titles__pub_id__014935CB", "publishers")> _
    Public Property publishers() As publishers
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of publishers)("PubsModel.FK__titles__pub_id__014935CB", "publishers").Value
        End Get
        Set
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of publishers)("PubsModel.FK__titles__pub_id__014935CB", "publishers").Value = value
        End Set
    End Property

    <BrowsableAttribute(False), _
     DataMemberAttribute()> _
    Public Property publishersReference() As EntityReference(Of publishers)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of publishers)("PubsModel.FK__titles__pub_id__014935CB", "publishers")
        End Get
        Set
            If (value IsNot Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of publishers)("PubsModel.FK__titles__pub_id__014935CB", "publishers", value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' roysched is typed as a single EntityReference rather than a collection, so from this side a
    ''' title reaches at most one roysched object.
    ''' </summary>
    <XmlIgnoreAttribute(), _
     SoapIgnoreAttribute(), _
     DataMemberAttribute(), _
     EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__roysched__title___0DAF0CB0", "roysched")> _
    Public Property roysched() As roysched
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of roysched)("PubsModel.FK__roysched__title___0DAF0CB0", "roysched").Value
        End Get
        Set
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of roysched)("PubsModel.FK__roysched__title___0DAF0CB0", "roysched").Value = value
        End Set
    End Property

    <BrowsableAttribute(False), _
     DataMemberAttribute()> _
    Public Property royschedReference() As EntityReference(Of roysched)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of roysched)("PubsModel.FK__roysched__title___0DAF0CB0", "roysched")
        End Get
        Set
            If (value IsNot Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of roysched)("PubsModel.FK__roysched__title___0DAF0CB0", "roysched", value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Collection of this title's sales, the other end of sales.titles. Adding a sale here sets
    ''' that sale's titles to this title.
    ''' </summary>
    <XmlIgnoreAttribute(), _
     SoapIgnoreAttribute(), _
     DataMemberAttribute(), _
     EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__sales__title_id__0BC6C43E", "sales")> _
    Public Property sales() As EntityCollection(Of sales)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of sales)("PubsModel.FK__sales__title_id__0BC6C43E", "sales")
        End Get
        Set
            If (value IsNot Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of sales)("PubsModel.FK__sales__title_id__0BC6C43E", "sales", value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Collection of author links for this title, the other end of titleauthor.titles. It is empty
    ''' until loaded, not Nothing.
    ''' </summary>
    <XmlIgnoreAttribute(), _
     SoapIgnoreAttribute(), _
     DataMemberAttribute(), _
     EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__titleauth__title__060DEAE8", "titleauthor")> _
    Public Property titleauthor() As EntityCollection(Of titleauthor)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of titleauthor)("PubsModel.FK__titleauth__title__060DEAE8", "titleauthor")
        End Get
        Set
            If (value IsNot Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of titleauthor)("PubsModel.FK__titleauth__title__060DEAE8", "titleauthor", value)
            End If
        End Set
    End Property

    #End Region
End Class
#End If
