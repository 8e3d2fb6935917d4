' Defines the entity classes of the PubsModel conceptual model as EntityObject subclasses. Each
' scalar property keeps its value in a private field and reports every write to the change
' tracker. Navigation properties store nothing locally and forward each read and write to the
' RelationshipManager by relationship name and role. A caller builds a new entity through its
' Create factory, which sets the properties declared non-nullable, and the entity stays unattached
' until it is added to a context. Where both ends of a relationship are shown, they use the same
' relationship name string, so employee.jobs and jobs.employee are two views of one association.
Option Strict On
Option Explicit On

Imports System.Linq.Expressions
Imports System.ComponentModel
Imports System.Data.Objects
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.Xml.Serialization

<EdmEntityTypeAttribute(NamespaceName:="PubsModel", Name:="authors")> _
<Serializable()> _
<DataContractAttribute(IsReference:=true)> _
Partial Public Class authors
    Inherits EntityObject
    #Region "Factory Method"
    
    ''' <summary>
    ''' Create a new authors object.
    ''' </summary>
    ''' <param name="au_fname">Initial value of au_fname.</param>
    ''' <param name="au_id">Initial value of au_id.</param>
    ''' <param name="au_lname">Initial value of au_lname.</param>
    ''' <param name="contract">Initial value of contract.</param>
    ''' <param name="phone">Initial value of phone.</param>
    Public Shared Function Createauthors(au_fname As String, au_id As String, au_lname As String, contract As Boolean, phone As String) As authors
        ' The parameters are exactly the authors properties marked IsNullable:=false, listed in
        ' alphabetical order of column name, so a positional call passes au_fname before au_id.
        ' Each value goes through its property setter rather than the field, so SetValidValue and
        ' the change reports run. Example: Createauthors("f", "k1", "l", True, "p") returns an
        ' entity with au_id "k1" and contract True, while address, city, state and zip stay
        ' Nothing.
        Dim authors As New authors()
        authors.au_fname = au_fname
        authors.au_id = au_id
        authors.au_lname = au_lname
        authors.contract = contract
        authors.phone = phone
        Return authors
    End Function

    #End Region
    #Region "Primitive Properties"
    
    ''' <summary>
    ''' A nullable column, so SetValidValue gets True, which matches the attribute having no
    ''' IsNullable:=false. The properties of every class here are ordered alphabetically by column
    ''' name.
    ''' </summary>
    <EdmScalarPropertyAttribute()> _
    <DataMemberAttribute()> _
    Public Property address() As String
        Get
            Return Me._address
        End Get
        Set
            ' ReportPropertyChanging must run before the field changes so the change tracker can
            ' record the old value. ReportPropertyChanged must run after it so the property is
            ' marked modified. Without ReportPropertyChanged an attached entity leaves this column
            ' out of its next update; ReportPropertyChanged with no ReportPropertyChanging before it
            ' throws.
            Me.ReportPropertyChanging("address")
            Me._address = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("address")
        End Set
    End Property
    Private _address As String
    
    ''' <summary>
    ''' A required column. The False passed to SetValidValue mirrors IsNullable:=false, and for the
    ''' same reason Createauthors takes this value as a parameter. If the column's nullability
    ''' changes, change the attribute, the argument and the factory signature together.
    ''' </summary>
    <EdmScalarPropertyAttribute(IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property au_fname() As String
        Get
            Return Me._au_fname
        End Get
        Set
            Me.ReportPropertyChanging("au_fname")
            Me._au_fname = StructuralObject.SetValidValue(value, False)
            Me.ReportPropertyChanged("au_fname")
        End Set
    End Property
    ''' <summary>
    ''' Like every backing field here, write it only through the property. A direct assignment skips
    ''' ReportPropertyChanging and ReportPropertyChanged, so the change tracker never learns of the
    ''' new value.
    ''' </summary>
    Private _au_fname As String
    
    ''' <summary>
    ''' The single EntityKeyProperty of authors, so it alone identifies the entity. Two authors
    ''' objects with au_id "k1" stand for the same row in a context. The factory sets it before the
    ''' entity is attached anywhere.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false)> _
    <DataMemberAttribute()> _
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
    
    <EdmScalarPropertyAttribute(IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property au_lname() As String
        Get
            Return Me._au_lname
        End Get
        Set
            Me.ReportPropertyChanging("au_lname")
            Me._au_lname = StructuralObject.SetValidValue(value, False)
            Me.ReportPropertyChanged("au_lname")
        End Set
    End Property
    Private _au_lname As String
    
    <EdmScalarPropertyAttribute()> _
    <DataMemberAttribute()> _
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
    
    ''' <summary>
    ''' A value-type column. The one-argument SetValidValue overload takes no nullability flag
    ''' because a Boolean cannot be Nothing. An entity whose setter was never called reads False
    ''' here.
    ''' </summary>
    <EdmScalarPropertyAttribute(IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property contract() As Boolean
        Get
            Return Me._contract
        End Get
        Set
            Me.ReportPropertyChanging("contract")
            Me._contract = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("contract")
        End Set
    End Property
    Private _contract As Boolean
    
    ''' <summary>
    ''' Required like au_fname, and so it is the last parameter of Createauthors.
    ''' </summary>
    <EdmScalarPropertyAttribute(IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property phone() As String
        Get
            Return Me._phone
        End Get
        Set
            Me.ReportPropertyChanging("phone")
            Me._phone = StructuralObject.SetValidValue(value, False)
            Me.ReportPropertyChanged("phone")
        End Set
    End Property
    Private _phone As String
    
    ''' <summary>
    ''' Nullable, so Nothing is an ordinary value and SetValidValue gets True.
    ''' </summary>
    <EdmScalarPropertyAttribute()> _
    <DataMemberAttribute()> _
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
    
    ''' <summary>
    ''' Nullable, handled in the same way as state.
    ''' </summary>
    <EdmScalarPropertyAttribute()> _
    <DataMemberAttribute()> _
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
    ''' Returns the EntityCollection that the RelationshipManager keeps for relationship
    ''' "PubsModel.FK__titleauth__au_id__0519C6AF" and target role "titleauthor". The first string
    ''' must be the attribute's namespace and relationship name joined by a dot, and the role must
    ''' equal the attribute's third argument. XmlIgnore and SoapIgnore keep the collection out of
    ''' those serializers, while DataMember keeps it in data-contract serialization.
    ''' </summary>
    <XmlIgnoreAttribute()> _
    <SoapIgnoreAttribute()> _
    <DataMemberAttribute()> _
    <EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__titleauth__au_id__0519C6AF", "titleauthor")> _
    Public Property titleauthor() As EntityCollection(Of titleauthor)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of titleauthor)("PubsModel.FK__titleauth__au_id__0519C6AF", "titleauthor")
        End Get
        Set
            ' Assigning Nothing is ignored and leaves the current collection in place. Because of
            ' DataMember, data-contract deserialization sets this property, and a non-null
            ' collection is wired in through InitializeRelatedCollection.
            If (value IsNot Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of titleauthor)("PubsModel.FK__titleauth__au_id__0519C6AF", "titleauthor", value)
            End If
        End Set
    End Property

    #End Region
End Class

<EdmEntityTypeAttribute(NamespaceName:="PubsModel", Name:="discounts")> _
<Serializable()> _
<DataContractAttribute(IsReference:=true)> _
Partial Public Class discounts
    Inherits EntityObject
    #Region "Factory Method"
    
    ''' <summary>
    ''' Create a new discounts object.
    ''' </summary>
    ''' <param name="discount">Initial value of discount.</param>
    ''' <param name="discounttype">Initial value of discounttype.</param>
    Public Shared Function Creatediscounts(discount As Decimal, discounttype As String) As discounts
        ' Both parameters are key columns that together form a composite key. For example, (5.5D,
        ' "a") and (5.5D, "b") are different rows, while two objects holding the same pair are the
        ' same row. highqty, lowqty and the stores reference are left unset.
        Dim discounts As New discounts()
        discounts.discount = discount
        discounts.discounttype = discounttype
        Return discounts
    End Function

    #End Region
    #Region "Primitive Properties"
    
    ''' <summary>
    ''' Part of the composite key with discounttype. Decimal equality ignores scale, so 5.50D and
    ''' 5.5D compare equal as key values.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property discount() As Decimal
        Get
            Return Me._discount
        End Get
        Set
            Me.ReportPropertyChanging("discount")
            Me._discount = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("discount")
        End Set
    End Property
    Private _discount As Decimal
    
    ''' <summary>
    ''' The string half of the composite key, required, so SetValidValue gets False.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property discounttype() As String
        Get
            Return Me._discounttype
        End Get
        Set
            Me.ReportPropertyChanging("discounttype")
            Me._discounttype = StructuralObject.SetValidValue(value, False)
            Me.ReportPropertyChanged("discounttype")
        End Set
    End Property
    Private _discounttype As String
    
    ''' <summary>
    ''' A nullable column typed Nullable(Of Short). HasValue is False when the column holds no
    ''' value, and reading .Value in that state throws InvalidOperationException, so test HasValue
    ''' first.
    ''' </summary>
    <EdmScalarPropertyAttribute()> _
    <DataMemberAttribute()> _
    Public Property highqty() As Nullable(Of Short)
        Get
            Return Me._highqty
        End Get
        Set
            Me.ReportPropertyChanging("highqty")
            Me._highqty = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("highqty")
        End Set
    End Property
    Private _highqty As Nullable(Of Short)
    
    ''' <summary>
    ''' Nullable like highqty and set through the same overload of SetValidValue.
    ''' </summary>
    <EdmScalarPropertyAttribute()> _
    <DataMemberAttribute()> _
    Public Property lowqty() As Nullable(Of Short)
        Get
            Return Me._lowqty
        End Get
        Set
            Me.ReportPropertyChanging("lowqty")
            Me._lowqty = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("lowqty")
        End Set
    End Property
    Private _lowqty As Nullable(Of Short)

    #End Region
    #Region "Navigation Properties"
    
    ''' <summary>
    ''' Reads and writes the single related stores entity through the Value of an EntityReference.
    ''' Value is Nothing while no related entity is loaded into the context, so a Nothing result
    ''' does not by itself show that no related row exists. Use storesReference to reach the
    ''' reference object itself.
    ''' </summary>
    <XmlIgnoreAttribute()> _
    <SoapIgnoreAttribute()> _
    <DataMemberAttribute()> _
    <EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__discounts__stor___0F975522", "stores")> _
    Public Property stores() As stores
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of stores)("PubsModel.FK__discounts__stor___0F975522", "stores").Value
        End Get
        Set
            ' Unlike the collection setters, this setter has no Nothing check. Nothing is passed
            ' straight to Value, which removes the link to the currently related stores.
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of stores)("PubsModel.FK__discounts__stor___0F975522", "stores").Value = value
        End Set
    End Property
    
    ''' <summary>
    ''' Browsable(false) hides this property from designers and property grids, which show stores
    ''' instead. The getter returns the same EntityReference that stores reads, so stores and
    ''' storesReference.Value agree.
    ''' </summary>
    <BrowsableAttribute(false)> _
    <DataMemberAttribute()> _
    Public Property storesReference() As EntityReference(Of stores)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of stores)("PubsModel.FK__discounts__stor___0F975522", "stores")
        End Get
        Set
            ' Nothing is ignored. A non-null reference, such as one set by data-contract
            ' deserialization, is wired into this entity's RelationshipManager through
            ' InitializeRelatedReference.
            If (value IsNot Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of stores)("PubsModel.FK__discounts__stor___0F975522", "stores", value)
            End If
        End Set
    End Property

    #End Region
End Class

<EdmEntityTypeAttribute(NamespaceName:="PubsModel", Name:="employee")> _
<Serializable()> _
<DataContractAttribute(IsReference:=true)> _
Partial Public Class employee
    Inherits EntityObject
    #Region "Factory Method"
    
    ''' <summary>
    ''' Create a new employee object.
    ''' </summary>
    ''' <param name="emp_id">Initial value of emp_id.</param>
    ''' <param name="fname">Initial value of fname.</param>
    ''' <param name="hire_date">Initial value of hire_date.</param>
    ''' <param name="lname">Initial value of lname.</param>
    Public Shared Function Createemployee(emp_id As String, fname As String, hire_date As DateTime, lname As String) As employee
        ' Requires emp_id, fname, hire_date and lname, again in alphabetical order. job_lvl,
        ' minit, jobs and publishers stay unset. hire_date is a Date, not a Nullable, so the
        ' entity always holds some date, which is Date.MinValue if the caller passes the default.
        Dim employee As New employee()
        employee.emp_id = emp_id
        employee.fname = fname
        employee.hire_date = hire_date
        employee.lname = lname
        Return employee
    End Function

    #End Region
    #Region "Primitive Properties"
    
    ''' <summary>
    ''' The two attributes appear in the opposite order from most properties here, which has no
    ''' effect because attribute order does not matter. This is the single key of employee.
    ''' </summary>
    <DataMemberAttribute()> _
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false)> _
    Public Property emp_id() As String
        Get
            Return Me._emp_id
        End Get
        Set
            Me.ReportPropertyChanging("emp_id")
            Me._emp_id = StructuralObject.SetValidValue(value, False)
            Me.ReportPropertyChanged("emp_id")
        End Set
    End Property
    Private _emp_id As String
    
    <EdmScalarPropertyAttribute(IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property fname() As String
        Get
            Return Me._fname
        End Get
        Set
            Me.ReportPropertyChanging("fname")
            Me._fname = StructuralObject.SetValidValue(value, False)
            Me.ReportPropertyChanged("fname")
        End Set
    End Property
    Private _fname As String
    
    ''' <summary>
    ''' A required value-type column, so it uses the one-argument SetValidValue and is never
    ''' Nothing.
    ''' </summary>
    <EdmScalarPropertyAttribute(IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property hire_date() As Date
        Get
            Return Me._hire_date
        End Get
        Set
            Me.ReportPropertyChanging("hire_date")
            Me._hire_date = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("hire_date")
        End Set
    End Property
    Private _hire_date As Date
    
    ''' <summary>
    ''' Nullable(Of Byte), so the column is either absent or holds a value from 0 to 255.
    ''' </summary>
    <EdmScalarPropertyAttribute()> _
    <DataMemberAttribute()> _
    Public Property job_lvl() As Nullable(Of Byte)
        Get
            Return Me._job_lvl
        End Get
        Set
            Me.ReportPropertyChanging("job_lvl")
            Me._job_lvl = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("job_lvl")
        End Set
    End Property
    Private _job_lvl As Nullable(Of Byte)
    
    <EdmScalarPropertyAttribute(IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property lname() As String
        Get
            Return Me._lname
        End Get
        Set
            Me.ReportPropertyChanging("lname")
            Me._lname = StructuralObject.SetValidValue(value, False)
            Me.ReportPropertyChanged("lname")
        End Set
    End Property
    Private _lname As String
    
    ''' <summary>
    ''' A nullable string. It is absent from Createemployee, unlike fname and lname.
    ''' </summary>
    <EdmScalarPropertyAttribute()> _
    <DataMemberAttribute()> _
    Public Property minit() As String
        Get
            Return Me._minit
        End Get
        Set
            Me.ReportPropertyChanging("minit")
            Me._minit = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("minit")
        End Set
    End Property
    Private _minit As String

    #End Region
    #Region "Navigation Properties"
    
    ''' <summary>
    ''' Uses the same relationship name as jobs.employee, so this reference and that collection are
    ''' the two ends of one association in the RelationshipManager. Setting jobs here is reflected
    ''' in the job's employee collection, and the reverse also holds.
    ''' </summary>
    <XmlIgnoreAttribute()> _
    <SoapIgnoreAttribute()> _
    <DataMemberAttribute()> _
    <EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__employee__job_id__1BFD2C07", "jobs")> _
    Public Property jobs() As jobs
        Get
            ' Nothing when the related jobs entity has not been loaded; call jobsReference.Load to
            ' fetch it.
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of jobs)("PubsModel.FK__employee__job_id__1BFD2C07", "jobs").Value
        End Get
        Set
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of jobs)("PubsModel.FK__employee__job_id__1BFD2C07", "jobs").Value = value
        End Set
    End Property
    
    <BrowsableAttribute(false)> _
    <DataMemberAttribute()> _
    Public Property jobsReference() As EntityReference(Of jobs)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of jobs)("PubsModel.FK__employee__job_id__1BFD2C07", "jobs")
        End Get
        Set
            If (value IsNot Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of jobs)("PubsModel.FK__employee__job_id__1BFD2C07", "jobs", value)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Pairs with publishers.employee through the relationship name
    ''' "PubsModel.FK__employee__pub_id__1ED998B2". It follows the same reference pattern as jobs,
    ''' with its own EntityReference.
    ''' </summary>
    <XmlIgnoreAttribute()> _
    <SoapIgnoreAttribute()> _
    <DataMemberAttribute()> _
    <EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__employee__pub_id__1ED998B2", "publishers")> _
    Public Property publishers() As publishers
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of publishers)("PubsModel.FK__employee__pub_id__1ED998B2", "publishers").Value
        End Get
        Set
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of publishers)("PubsModel.FK__employee__pub_id__1ED998B2", "publishers").Value = value
        End Set
    End Property
    
    ''' <summary>
    ''' Hidden from designers, like jobsReference. Its getter returns the object whose Value the
    ''' publishers property reads and writes.
    ''' </summary>
    <BrowsableAttribute(false)> _
    <DataMemberAttribute()> _
    Public Property publishersReference() As EntityReference(Of publishers)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of publishers)("PubsModel.FK__employee__pub_id__1ED998B2", "publishers")
        End Get
        Set
            If (value IsNot Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of publishers)("PubsModel.FK__employee__pub_id__1ED998B2", "publishers", value)
            End If
        End Set
    End Property

    #End Region
End Class

<EdmEntityTypeAttribute(NamespaceName:="PubsModel", Name:="jobs")> _
<Serializable()> _
<DataContractAttribute(IsReference:=true)> _
Partial Public Class jobs
    Inherits EntityObject
    #Region "Factory Method"
    
    ''' <summary>
    ''' Create a new jobs object.
    ''' </summary>
    ''' <param name="job_desc">Initial value of job_desc.</param>
    ''' <param name="job_id">Initial value of job_id.</param>
    ''' <param name="max_lvl">Initial value of max_lvl.</param>
    ''' <param name="min_lvl">Initial value of min_lvl.</param>
    Public Shared Function Createjobs(job_desc As String, job_id As Short, max_lvl As Byte, min_lvl As Byte) As jobs
        ' All four columns are required. A constant such as 300 for max_lvl does not compile
        ' because it does not fit in Byte. A non-constant Integer needs an explicit conversion
        ' under Option Strict, and that conversion throws OverflowException when the value is out
        ' of range. Example: Createjobs("d", 3, 200, 10) compiles.
        Dim jobs As New jobs()
        jobs.job_desc = job_desc
        jobs.job_id = job_id
        jobs.max_lvl = max_lvl
        jobs.min_lvl = min_lvl
        Return jobs
    End Function

    #End Region
    #Region "Primitive Properties"
    
    <EdmScalarPropertyAttribute(IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property job_desc() As String
        Get
            Return Me._job_desc
        End Get
        Set
            Me.ReportPropertyChanging("job_desc")
            Me._job_desc = StructuralObject.SetValidValue(value, False)
            Me.ReportPropertyChanged("job_desc")
        End Set
    End Property
    Private _job_desc As String
    
    ''' <summary>
    ''' The Short key of jobs. The attribute order is reversed here as in emp_id, which has no
    ''' effect.
    ''' </summary>
    <DataMemberAttribute()> _
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false)> _
    Public Property job_id() As Short
        Get
            Return Me._job_id
        End Get
        Set
            Me.ReportPropertyChanging("job_id")
            Me._job_id = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("job_id")
        End Set
    End Property
    Private _job_id As Short
    
    ''' <summary>
    ''' A Byte column with values from 0 to 255, required and set through the value-type overload of
    ''' SetValidValue.
    ''' </summary>
    <EdmScalarPropertyAttribute(IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property max_lvl() As Byte
        Get
            Return Me._max_lvl
        End Get
        Set
            Me.ReportPropertyChanging("max_lvl")
            Me._max_lvl = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("max_lvl")
        End Set
    End Property
    Private _max_lvl As Byte
    
    <EdmScalarPropertyAttribute(IsNullable:=false)> _
    <DataMemberAttribute()> _
    Public Property min_lvl() As Byte
        Get
            Return Me._min_lvl
        End Get
        Set
            Me.ReportPropertyChanging("min_lvl")
            Me._min_lvl = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("min_lvl")
        End Set
    End Property
    Private _min_lvl As Byte

    #End Region
    #Region "Navigation Properties"
    
    ''' <summary>
    ''' The collection end of the association whose reference end is employee.jobs. Assigning
    ''' Nothing is ignored, as in the other collection setters.
    ''' </summary>
    <XmlIgnoreAttribute()> _
    <SoapIgnoreAttribute()> _
    <DataMemberAttribute()> _
    <EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__employee__job_id__1BFD2C07", "employee")> _
    Public Property employee() As EntityCollection(Of employee)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of employee)("PubsModel.FK__employee__job_id__1BFD2C07", "employee")
        End Get
        Set
            If (value IsNot Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of employee)("PubsModel.FK__employee__job_id__1BFD2C07", "employee", value)
            End If
        End Set
    End Property

    #End Region
End Class

<EdmEntityTypeAttribute(NamespaceName:="PubsModel", Name:="pub_info")> _
<Serializable()> _
<DataContractAttribute(IsReference:=true)> _
Partial Public Class pub_info
    Inherits EntityObject
    #Region "Factory Method"
    
    ''' <summary>
    ''' Create a new pub_info object.
    ''' </summary>
    ''' <param name="pub_id">Initial value of pub_id.</param>
    Public Shared Function Createpub_info(pub_id As String) As pub_info
        ' Only the key pub_id is required. logo, pr_info and the publishers reference stay unset.
        Dim pub_info As New pub_info()
        pub_info.pub_id = pub_id
        Return pub_info
    End Function

    #End Region
    #Region "Primitive Properties"
    
    ''' <summary>
    ''' The only property whose getter also passes through StructuralObject, via GetValidValue,
    ''' because Byte() is a mutable reference type. Changing the array's contents in place never
    ''' runs this setter and so is not reported, so assign a new array to record a change.
    ''' </summary>
    <EdmScalarPropertyAttribute()> _
    <DataMemberAttribute()> _
    Public Property logo() As Byte()
        Get
            Return StructuralObject.GetValidValue(Me._logo)
        End Get
        Set
            Me.ReportPropertyChanging("logo")
            Me._logo = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("logo")
        End Set
    End Property
    ''' <summary>
    ''' Global.System.Byte() is the same type as Byte(). The Global prefix keeps the name resolving
    ''' to the framework type even if the project declares something named System.
    ''' </summary>
    Private _logo As Global.System.Byte()
    
    <EdmScalarPropertyAttribute()> _
    <DataMemberAttribute()> _
    Public Property pr_info() As String
        Get
            Return Me._pr_info
        End Get
        Set
            Me.ReportPropertyChanging("pr_info")
            Me._pr_info = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("pr_info")
        End Set
    End Property
    Private _pr_info As String
    
    ''' <summary>
    ''' The single key of pub_info. The relationship "PubsModel.FK__pub_info__pub_id__173876EA" also
    ''' joins this entity to publishers.
    ''' </summary>
    <DataMemberAttribute()> _
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false)> _
    Public Property pub_id() As String
        Get
            Return Me._pub_id
        End Get
        Set
            Me.ReportPropertyChanging("pub_id")
            Me._pub_id = StructuralObject.SetValidValue(value, False)
            Me.ReportPropertyChanged("pub_id")
        End Set
    End Property
    Private _pub_id As String

    #End Region
    #Region "Navigation Properties"
    
    ''' <summary>
    ''' Both ends of this relationship are single references, since publishers.pub_info is an
    ''' EntityReference too. The employee relationships instead pair a reference with a collection.
    ''' </summary>
    <XmlIgnoreAttribute()> _
    <SoapIgnoreAttribute()> _
    <DataMemberAttribute()> _
    <EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__pub_info__pub_id__173876EA", "publishers")> _
    Public Property publishers() As publishers
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of publishers)("PubsModel.FK__pub_info__pub_id__173876EA", "publishers").Value
        End Get
        Set
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of publishers)("PubsModel.FK__pub_info__pub_id__173876EA", "publishers").Value = value
        End Set
    End Property
    
    ''' <summary>
    ''' Nothing is ignored. A non-null reference is handed to InitializeRelatedReference under the
    ''' same relationship and role strings that the getter uses.
    ''' </summary>
    <BrowsableAttribute(false)> _
    <DataMemberAttribute()> _
    Public Property publishersReference() As EntityReference(Of publishers)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of publishers)("PubsModel.FK__pub_info__pub_id__173876EA", "publishers")
        End Get
        Set
            If (value IsNot Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of publishers)("PubsModel.FK__pub_info__pub_id__173876EA", "publishers", value)
            End If
        End Set
    End Property

    #End Region
End Class

<EdmEntityTypeAttribute(NamespaceName:="PubsModel", Name:="publishers")> _
<Serializable()> _
<DataContractAttribute(IsReference:=true)> _
Partial Public Class publishers
    Inherits EntityObject
    #Region "Factory Method"
    
    ''' <summary>
    ''' Create a new publishers object.
    ''' </summary>
    ''' <param name="pub_id">Initial value of pub_id.</param>
    Public Shared Function Createpublishers(pub_id As String) As publishers
        ' Only pub_id is required. city, country, pub_name and state are nullable and stay
        ' Nothing.
        Dim publishers As New publishers()
        publishers.pub_id = pub_id
        Return publishers
    End Function

    #End Region
    #Region "Primitive Properties"
    
    <EdmScalarPropertyAttribute()> _
    <DataMemberAttribute()> _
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
    
    <EdmScalarPropertyAttribute()> _
    <DataMemberAttribute()> _
    Public Property country() As String
        Get
            Return Me._country
        End Get
        Set
            Me.ReportPropertyChanging("country")
            Me._country = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("country")
        End Set
    End Property
    Private _country As String
    
    ''' <summary>
    ''' The single key of publishers, which is set by Createpublishers.
    ''' </summary>
    <DataMemberAttribute()> _
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false)> _
    Public Property pub_id() As String
        Get
            Return Me._pub_id
        End Get
        Set
            Me.ReportPropertyChanging("pub_id")
            Me._pub_id = StructuralObject.SetValidValue(value, False)
            Me.ReportPropertyChanged("pub_id")
        End Set
    End Property
    Private _pub_id As String
    
    <EdmScalarPropertyAttribute()> _
    <DataMemberAttribute()> _
    Public Property pub_name() As String
        Get
            Return Me._pub_name
        End Get
        Set
            Me.ReportPropertyChanging("pub_name")
            Me._pub_name = StructuralObject.SetValidValue(value, True)
            Me.ReportPropertyChanged("pub_name")
        End Set
    End Property
    Private _pub_name As String
    
    <EdmScalarPropertyAttribute()> _
    <DataMemberAttribute()> _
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

    #End Region
    #Region "Navigation Properties"
    
    ''' <summary>
    ''' The collection end of the association whose reference end is employee.publishers. The two
    ''' ends use the same relationship name string, so keep them identical if either changes.
    ''' </summary>
    <XmlIgnoreAttribute()> _
    <SoapIgnoreAttribute()> _
    <DataMemberAttribute()> _
    <EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__employee__pub_id__1ED998B2", "employee")> _
    Public Property employee() As EntityCollection(Of employee)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of employee)("PubsModel.FK__employee__pub_id__1ED998B2", "employee")
        End Get
        Set
            If (value IsNot Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of employee)("PubsModel.FK__employee__pub_id__1ED998B2", "employee", value)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The other single-reference end of the pub_info relationship. Assigning Nothing is passed to
    ''' Value as in the other reference setters.
    ''' </summary>
    <XmlIgnoreAttribute()> _
    <SoapIgnoreAttribute()> _
    <DataMemberAttribute()> _
    <EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__pub_info__pub_id__173876EA", "pub_info")> _
    Public Property pub_info() As pub_info
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of pub_info)("PubsModel.FK__pub_info__pub_id__173876EA", "pub_info").Value
        End Get
        Set
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of pub_info)("PubsModel.FK__pub_info__pub_id__173876EA", "pub_info").Value = value
        End Set
    End Property
    
    <BrowsableAttribute(false)> _
    <DataMemberAttribute()> _
    Public Property pub_infoReference() As EntityReference(Of pub_info)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of pub_info)("PubsModel.FK__pub_info__pub_id__173876EA", "pub_info")
        End Get
        Set
            If (value IsNot Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of pub_info)("PubsModel.FK__pub_info__pub_id__173876EA", "pub_info", value)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Holds the titles of the relationship "PubsModel.FK__titles__pub_id__014935CB". Assigning
    ''' Nothing is ignored, and a non-null collection is wired in through
    ''' InitializeRelatedCollection.
    ''' </summary>
    <XmlIgnoreAttribute()> _
    <SoapIgnoreAttribute()> _
    <DataMemberAttribute()> _
    <EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__titles__pub_id__014935CB", "titles")> _
    Public Property titles() As EntityCollection(Of titles)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of titles)("PubsModel.FK__titles__pub_id__014935CB", "titles")
        End Get
        Set
            If (value IsNot Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of titles)("PubsModel.FK__titles__pub_id__014935CB", "titles", value)
            End If
        End Set
    End Property

    #End Region
End Class

<EdmEntityTypeAttribute(NamespaceName:="PubsModel", Name:="roysched")> _
<Serializable()> _
<DataContractAttribute(IsReference:=true)> _
Partial Public Class roysched
    Inherits EntityObject
    #Region "Factory Method"
    
    ''' <summary>
    ''' Create a new roysched object.
    ''' </summary>
    ''' <param name="title_id">Initial value of title_id.</param>
    Public Shared Function Createroysched(title_id As String) As roysched
        ' title_id is the only required column and the whole key. A context therefore holds at
        ' most one roysched entity per title_id value. hirange, lorange and royalty are left
        ' Nothing.
        Dim roysched As New roysched()
        roysched.title_id = title_id
        Return roysched
    End Function

    #End Region
    #Region "Primitive Properties"
    
    ''' <summary>
    ''' Nullable(Of Integer). Like the other nullable value types here, it uses the one-argument
    ''' SetValidValue.
    ''' </summary>
    <EdmScalarPropertyAttribute()> _
    <DataMemberAttribute()> _
    Public Property hirange() As Nullable(Of Integer)
        Get
            Return Me._hirange
        End Get
        Set
            Me.ReportPropertyChanging("hirange")
            Me._hirange = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("hirange")
        End Set
    End Property
    Private _hirange As Nullable(Of Integer)
    
    <EdmScalarPropertyAttribute()> _
    <DataMemberAttribute()> _
    Public Property lorange() As Nullable(Of Integer)
        Get
            Return Me._lorange
        End Get
        Set
            Me.ReportPropertyChanging("lorange")
            Me._lorange = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("lorange")
        End Set
    End Property
    Private _lorange As Nullable(Of Integer)
    
    <EdmScalarPropertyAttribute()> _
    <DataMemberAttribute()> _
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
    ''' The key of roysched, and also the column named in the relationship to titles. SetValidValue
    ''' gets False because the attribute marks it non-nullable.
    ''' </summary>
    <DataMemberAttribute()> _
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false)> _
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
    ''' The single related titles entity, read through EntityReference.Value. It is Nothing until
    ''' that entity is loaded, for example by calling titlesReference.Load.
    ''' </summary>
    <XmlIgnoreAttribute()> _
    <SoapIgnoreAttribute()> _
    <DataMemberAttribute()> _
    <EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__roysched__title___0DAF0CB0", "titles")> _
    Public Property titles() As titles
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of titles)("PubsModel.FK__roysched__title___0DAF0CB0", "titles").Value
        End Get
        Set
            CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of titles)("PubsModel.FK__roysched__title___0DAF0CB0", "titles").Value = value
        End Set
    End Property
    
    ''' <summary>
    ''' Hidden from designers. It returns the same EntityReference that titles uses, and the setter
    ''' ignores Nothing as in the other reference properties.
    ''' </summary>
    <BrowsableAttribute(false)> _
    <DataMemberAttribute()> _
    Public Property titlesReference() As EntityReference(Of titles)
        Get
            Return CType(Me, IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of titles)("PubsModel.FK__roysched__title___0DAF0CB0", "titles")
        End Get
        Set
            If (value IsNot Nothing) Then
                CType(Me, IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of titles)("PubsModel.FK__roysched__title___0DAF0CB0", "titles", value)
            End If
        End Set
    End Property

    #End Region
End Class
