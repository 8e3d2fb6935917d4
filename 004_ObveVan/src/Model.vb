' Defines Entity Framework entity classes for the PubsModel schema: discounts, employee, jobs,
' pub_info, publishers and roysched, each deriving from EntityObject. Every scalar property setter
' runs the same three steps: announce the change, store the value through
' StructuralObject.SetValidValue, then confirm the change, so the object context's change tracker
' records edits. Navigation properties keep no fields of their own; each one asks the entity's
' RelationshipManager for the reference or collection named by a relationship string. Both ends of
' an association must use the identical relationship name, or the two sides will not see each
' other.
Imports System.Data.Objects.DataClasses
Imports System.Runtime.Serialization
Imports System.ComponentModel
Imports System.Xml.Serialization



''' <summary>
''' Entity for the discounts entity set. Its key is the pair discount plus discounttype, and it
''' holds an optional single link to a stores entity.
''' </summary>
<Serializable(),  _
 EdmEntityTypeAttribute(NamespaceName:="PubsModel", Name:="discounts"),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class discounts
    Inherits EntityObject
    
    #Region "Factory Method"
    
    '''<summary>
    '''Create a new discounts object.
    '''</summary>
    '''<param name="discount">Initial value of the discount property.</param>
    '''<param name="discounttype">Initial value of the discounttype property.</param>
    Public Shared Function Creatediscounts(ByVal discount As Decimal, ByVal discounttype As String) As discounts
        ' Values are assigned through the public properties rather than the fields, so the change
        ' notifications and null checks run even during construction. highqty, lowqty and the
        ' stores link stay at their defaults. Example: Creatediscounts(10.5D, "Volume") returns an
        ' entity whose key is (10.5, "Volume") and whose quantity bounds are Nothing.
        Dim discounts As New discounts()
        discounts.discount = discount
        discounts.discounttype = discounttype
        Return discounts
    End Function

    #End Region

    #Region "Primitive Properties"
    
    ''' <summary>
    ''' Both discount and discounttype are marked EntityKeyProperty, so the entity's identity is the
    ''' combination of the two. Two instances with the same pair count as the same entity to the
    ''' object context.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property discount() As Decimal
        Get
            Return Me._discount
        End Get
        Set
            ' The changing notice must come before the field write and the changed notice after
            ' it. The tracker uses the pair to bracket the edit, so reordering or dropping either
            ' call stops the edit from being recorded.
            Me.ReportPropertyChanging("discount")
            ' For a Decimal, SetValidValue takes only the value, because a value type has no
            ' Nothing case to reject.
            Me._discount = StructuralObject.SetValidValue(value)
            Me.ReportPropertyChanged("discount")
        End Set
    End Property
    Private _discount As Decimal
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property discounttype() As String
        Get
            Return Me._discounttype
        End Get
        Set
            Me.ReportPropertyChanging("discounttype")
            ' The False argument tells SetValidValue that this string is non-nullable, which
            ' matches IsNullable:=false on the attribute above. Passing True here would let a
            ' Nothing key part through to the context.
            Me._discounttype = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("discounttype")
        End Set
    End Property
    Private _discounttype As String
    
    ''' <summary>
    ''' highqty and lowqty are independent nullable Short values. Nothing in this class checks that
    ''' lowqty is no greater than highqty, so a caller can store reversed or half-empty bounds.
    ''' </summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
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
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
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
    ''' The XML and SOAP serializers skip this property, while DataMember keeps it for data contract
    ''' serialization. IsReference on the class lets linked entities that point back to each other
    ''' serialize as shared references.
    ''' </summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__discounts__stor___0F975522", "stores")>  _
    Public Property stores() As stores
        Get
            ' The getter asks the RelationshipManager for the stores reference each time it runs
            ' and returns its Value. The result is Nothing when no related entity has been set or
            ' loaded.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of stores)("PubsModel.FK__discounts__stor___0F975522", "stores").Value
        End Get
        Set
            ' Writing Value changes the association itself, so the context tracks it as a
            ' relationship change rather than as a scalar property change.
            CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of stores)("PubsModel.FK__discounts__stor___0F975522", "stores").Value = value
        End Set
    End Property
    
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property storesReference() As EntityReference(Of stores)
        Get
            ' Exposes the EntityReference wrapper so callers can work with the link directly, for
            ' example to load it or read its key. BrowsableAttribute(false) keeps it out of
            ' designer property grids.
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of stores)("PubsModel.FK__discounts__stor___0F975522", "stores")
        End Get
        Set
            ' A Nothing assignment is ignored and the current reference is left in place. A
            ' non-Nothing value is handed to InitializeRelatedReference, which attaches the
            ' supplied reference object instead of copying its Value.
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of stores)("PubsModel.FK__discounts__stor___0F975522", "stores", value)
            End If
        End Set
    End Property

    #End Region

End Class

''' <summary>
''' Entity for employees, keyed by emp_id. It holds optional single links to one jobs entity and one
''' publishers entity.
''' </summary>
<Serializable(),  _
 EdmEntityTypeAttribute(NamespaceName:="PubsModel", Name:="employee"),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class employee
    Inherits EntityObject
    
    #Region "Factory Method"
    
    '''<summary>
    '''Create a new employee object.
    '''</summary>
    '''<param name="emp_id">Initial value of the emp_id property.</param>
    '''<param name="fname">Initial value of the fname property.</param>
    '''<param name="hire_date">Initial value of the hire_date property.</param>
    '''<param name="lname">Initial value of the lname property.</param>
    Public Shared Function Createemployee(ByVal emp_id As String, ByVal fname As String, ByVal hire_date As Date, ByVal lname As String) As employee
        ' Only the four non-nullable properties are set, each through its property setter.
        ' job_lvl, minit and both links start empty. Example: Createemployee("E1", "Ann",
        ' hireDate, "Lee") gives an employee keyed "E1" with job_lvl equal to Nothing.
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
    ''' emp_id is the only key property, so two employees with the same emp_id collide in one object
    ''' context.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property emp_id() As String
        Get
            Return Me._emp_id
        End Get
        Set
            Me.ReportPropertyChanging("emp_id")
            ' With False, a Nothing emp_id is rejected because the property is declared
            ' non-nullable.
            Me._emp_id = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("emp_id")
        End Set
    End Property
    Private _emp_id As String
    
    <EdmScalarPropertyAttribute(IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property fname() As String
        Get
            Return Me._fname
        End Get
        Set
            Me.ReportPropertyChanging("fname")
            Me._fname = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("fname")
        End Set
    End Property
    Private _fname As String
    
    <EdmScalarPropertyAttribute(IsNullable:=false),  _
     DataMemberAttribute()>  _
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
    ''' job_lvl is an optional Byte, so it ranges from 0 to 255 or is Nothing. This class does not
    ''' compare it with the min_lvl and max_lvl of the linked jobs entity.
    ''' </summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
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
    
    <EdmScalarPropertyAttribute(IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property lname() As String
        Get
            Return Me._lname
        End Get
        Set
            Me.ReportPropertyChanging("lname")
            Me._lname = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("lname")
        End Set
    End Property
    Private _lname As String
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property minit() As String
        Get
            Return Me._minit
        End Get
        Set
            Me.ReportPropertyChanging("minit")
            ' Unlike fname and lname, minit passes True, so Nothing is an allowed value here.
            Me._minit = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("minit")
        End Set
    End Property
    Private _minit As String

    #End Region

    #Region "Navigation Properties"
    
    ''' <summary>
    ''' Uses the same relationship name as jobs.employee. Setting this reference and adding to that
    ''' collection update a single association.
    ''' </summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__employee__job_id__1BFD2C07", "jobs")>  _
    Public Property jobs() As jobs
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of jobs)("PubsModel.FK__employee__job_id__1BFD2C07", "jobs").Value
        End Get
        Set
            CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of jobs)("PubsModel.FK__employee__job_id__1BFD2C07", "jobs").Value = value
        End Set
    End Property
    
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property jobsReference() As EntityReference(Of jobs)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of jobs)("PubsModel.FK__employee__job_id__1BFD2C07", "jobs")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of jobs)("PubsModel.FK__employee__job_id__1BFD2C07", "jobs", value)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Paired with publishers.employee through the same relationship name, so an employee belongs
    ''' to at most one publishers entity through this link.
    ''' </summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__employee__pub_id__1ED998B2", "publishers")>  _
    Public Property publishers() As publishers
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of publishers)("PubsModel.FK__employee__pub_id__1ED998B2", "publishers").Value
        End Get
        Set
            CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of publishers)("PubsModel.FK__employee__pub_id__1ED998B2", "publishers").Value = value
        End Set
    End Property
    
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property publishersReference() As EntityReference(Of publishers)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of publishers)("PubsModel.FK__employee__pub_id__1ED998B2", "publishers")
        End Get
        Set
            ' As with the other reference setters, Nothing is skipped and the existing reference
            ' stays in place.
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of publishers)("PubsModel.FK__employee__pub_id__1ED998B2", "publishers", value)
            End If
        End Set
    End Property

    #End Region

End Class

''' <summary>
''' Entity for jobs, keyed by the Short job_id. It is the one end of the employee association and
''' owns the collection of employees linked to it.
''' </summary>
<Serializable(),  _
 EdmEntityTypeAttribute(NamespaceName:="PubsModel", Name:="jobs"),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class jobs
    Inherits EntityObject
    
    #Region "Factory Method"
    
    '''<summary>
    '''Create a new jobs object.
    '''</summary>
    '''<param name="job_desc">Initial value of the job_desc property.</param>
    '''<param name="job_id">Initial value of the job_id property.</param>
    '''<param name="max_lvl">Initial value of the max_lvl property.</param>
    '''<param name="min_lvl">Initial value of the min_lvl property.</param>
    Public Shared Function Createjobs(ByVal job_desc As String, ByVal job_id As Short, ByVal max_lvl As Byte, ByVal min_lvl As Byte) As jobs
        ' All four properties are non-nullable, so the factory takes all of them. Example:
        ' Createjobs("Editor", 5, 200, 25) yields job_id 5 with min_lvl 25 and max_lvl 200.
        Dim jobs As New jobs()
        jobs.job_desc = job_desc
        jobs.job_id = job_id
        jobs.max_lvl = max_lvl
        jobs.min_lvl = min_lvl
        Return jobs
    End Function

    #End Region

    #Region "Primitive Properties"
    
    <EdmScalarPropertyAttribute(IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property job_desc() As String
        Get
            Return Me._job_desc
        End Get
        Set
            Me.ReportPropertyChanging("job_desc")
            Me._job_desc = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("job_desc")
        End Set
    End Property
    Private _job_desc As String
    
    ''' <summary>
    ''' job_id is a Short, so keys range from -32768 to 32767. It is the entity key, and employee
    ''' entities reach it only through the relationship.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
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
    ''' max_lvl and min_lvl are separate Byte values. The setters do not check that min_lvl stays at
    ''' or below max_lvl.
    ''' </summary>
    <EdmScalarPropertyAttribute(IsNullable:=false),  _
     DataMemberAttribute()>  _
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
    
    <EdmScalarPropertyAttribute(IsNullable:=false),  _
     DataMemberAttribute()>  _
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
    ''' Returns the live EntityCollection from the RelationshipManager, so adding or removing items
    ''' here changes which employees point to this job.
    ''' </summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__employee__job_id__1BFD2C07", "employee")>  _
    Public Property employee() As EntityCollection(Of employee)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of employee)("PubsModel.FK__employee__job_id__1BFD2C07", "employee")
        End Get
        Set
            ' Nothing is skipped. Otherwise InitializeRelatedCollection attaches the given
            ' collection as this end of the association.
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of employee)("PubsModel.FK__employee__job_id__1BFD2C07", "employee", value)
            End If
        End Set
    End Property

    #End Region

End Class

''' <summary>
''' Entity for pub_info, keyed by pub_id. It holds optional logo bytes and text, plus a single link
''' to publishers.
''' </summary>
<Serializable(),  _
 EdmEntityTypeAttribute(NamespaceName:="PubsModel", Name:="pub_info"),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class pub_info
    Inherits EntityObject
    
    #Region "Factory Method"
    
    '''<summary>
    '''Create a new pub_info object.
    '''</summary>
    '''<param name="pub_id">Initial value of the pub_id property.</param>
    Public Shared Function Createpub_info(ByVal pub_id As String) As pub_info
        ' Only the key is required. logo and pr_info start as Nothing, which both allow.
        Dim pub_info As New pub_info()
        pub_info.pub_id = pub_id
        Return pub_info
    End Function

    #End Region

    #Region "Primitive Properties"
    
    ''' <summary>
    ''' This is the only getter in the file that returns its field through
    ''' StructuralObject.GetValidValue instead of returning the field directly, which is the
    ''' handling the library applies to byte array values.
    ''' </summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property logo() As Byte()
        Get
            Return StructuralObject.GetValidValue(Me._logo)
        End Get
        Set
            Me.ReportPropertyChanging("logo")
            ' True allows a Nothing logo, matching the attribute, which leaves IsNullable unset.
            Me._logo = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("logo")
        End Set
    End Property
    Private _logo() As Byte
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property pr_info() As String
        Get
            Return Me._pr_info
        End Get
        Set
            Me.ReportPropertyChanging("pr_info")
            Me._pr_info = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("pr_info")
        End Set
    End Property
    Private _pr_info As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property pub_id() As String
        Get
            Return Me._pub_id
        End Get
        Set
            Me.ReportPropertyChanging("pub_id")
            Me._pub_id = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("pub_id")
        End Set
    End Property
    Private _pub_id As String

    #End Region

    #Region "Navigation Properties"
    
    ''' <summary>
    ''' Each end of this relationship is a single reference: here pub_info points to one publishers
    ''' entity, and publishers.pub_info points back through the same name.
    ''' </summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__pub_info__pub_id__173876EA", "publishers")>  _
    Public Property publishers() As publishers
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of publishers)("PubsModel.FK__pub_info__pub_id__173876EA", "publishers").Value
        End Get
        Set
            CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of publishers)("PubsModel.FK__pub_info__pub_id__173876EA", "publishers").Value = value
        End Set
    End Property
    
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property publishersReference() As EntityReference(Of publishers)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of publishers)("PubsModel.FK__pub_info__pub_id__173876EA", "publishers")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of publishers)("PubsModel.FK__pub_info__pub_id__173876EA", "publishers", value)
            End If
        End Set
    End Property

    #End Region

End Class

''' <summary>
''' Entity for publishers, keyed by pub_id. It holds optional address and name fields, collections
''' of employee and titles, and a single pub_info reference.
''' </summary>
<Serializable(),  _
 EdmEntityTypeAttribute(NamespaceName:="PubsModel", Name:="publishers"),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class publishers
    Inherits EntityObject
    
    #Region "Factory Method"
    
    '''<summary>
    '''Create a new publishers object.
    '''</summary>
    '''<param name="pub_id">Initial value of the pub_id property.</param>
    Public Shared Function Createpublishers(ByVal pub_id As String) As publishers
        ' Only pub_id is assigned. Every other scalar property is nullable and stays Nothing until
        ' it is set.
        Dim publishers As New publishers()
        publishers.pub_id = pub_id
        Return publishers
    End Function

    #End Region

    #Region "Primitive Properties"
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property city() As String
        Get
            Return Me._city
        End Get
        Set
            ' city, country, pub_name and state all pass True, so each of them accepts Nothing.
            Me.ReportPropertyChanging("city")
            Me._city = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("city")
        End Set
    End Property
    Private _city As String
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property country() As String
        Get
            Return Me._country
        End Get
        Set
            Me.ReportPropertyChanging("country")
            Me._country = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("country")
        End Set
    End Property
    Private _country As String
    
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property pub_id() As String
        Get
            Return Me._pub_id
        End Get
        Set
            ' Here pub_id passes False, which makes it the only scalar on publishers that rejects
            ' Nothing.
            Me.ReportPropertyChanging("pub_id")
            Me._pub_id = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("pub_id")
        End Set
    End Property
    Private _pub_id As String
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property pub_name() As String
        Get
            Return Me._pub_name
        End Get
        Set
            Me.ReportPropertyChanging("pub_name")
            Me._pub_name = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("pub_name")
        End Set
    End Property
    Private _pub_name As String
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
    Public Property state() As String
        Get
            Return Me._state
        End Get
        Set
            Me.ReportPropertyChanging("state")
            Me._state = StructuralObject.SetValidValue(value, true)
            Me.ReportPropertyChanged("state")
        End Set
    End Property
    Private _state As String

    #End Region

    #Region "Navigation Properties"
    
    ''' <summary>
    ''' This is the collection end of the same association that employee.publishers uses as its
    ''' reference end.
    ''' </summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__employee__pub_id__1ED998B2", "employee")>  _
    Public Property employee() As EntityCollection(Of employee)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of employee)("PubsModel.FK__employee__pub_id__1ED998B2", "employee")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of employee)("PubsModel.FK__employee__pub_id__1ED998B2", "employee", value)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Reads the pub_info end of the association whose other end is pub_info.publishers. The result
    ''' is Nothing when none is linked.
    ''' </summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__pub_info__pub_id__173876EA", "pub_info")>  _
    Public Property pub_info() As pub_info
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of pub_info)("PubsModel.FK__pub_info__pub_id__173876EA", "pub_info").Value
        End Get
        Set
            CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of pub_info)("PubsModel.FK__pub_info__pub_id__173876EA", "pub_info").Value = value
        End Set
    End Property
    
    ''' <summary>
    ''' The setter follows the same pattern as the other reference setters: Nothing is skipped and
    ''' any other value is attached through InitializeRelatedReference.
    ''' </summary>
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property pub_infoReference() As EntityReference(Of pub_info)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of pub_info)("PubsModel.FK__pub_info__pub_id__173876EA", "pub_info")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of pub_info)("PubsModel.FK__pub_info__pub_id__173876EA", "pub_info", value)
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Gives the titles linked to this publisher through the titles relationship. The collection
    ''' comes from the RelationshipManager on each read.
    ''' </summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__titles__pub_id__014935CB", "titles")>  _
    Public Property titles() As EntityCollection(Of titles)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedCollection(Of titles)("PubsModel.FK__titles__pub_id__014935CB", "titles")
        End Get
        Set
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedCollection(Of titles)("PubsModel.FK__titles__pub_id__014935CB", "titles", value)
            End If
        End Set
    End Property

    #End Region

End Class

''' <summary>
''' Entity for roysched, keyed by title_id alone. It carries optional range and royalty integers and
''' a single link to titles.
''' </summary>
<Serializable(),  _
 EdmEntityTypeAttribute(NamespaceName:="PubsModel", Name:="roysched"),  _
 DataContractAttribute(IsReference:=true)>  _
Public Class roysched
    Inherits EntityObject
    
    #Region "Factory Method"
    
    '''<summary>
    '''Create a new roysched object.
    '''</summary>
    '''<param name="title_id">Initial value of the title_id property.</param>
    Public Shared Function Createroysched(ByVal title_id As String) As roysched
        ' Only title_id is set. hirange, lorange and royalty stay Nothing. Example:
        ' Createroysched("T1") yields all three as Nothing.
        Dim roysched As New roysched()
        roysched.title_id = title_id
        Return roysched
    End Function

    #End Region

    #Region "Primitive Properties"
    
    ''' <summary>
    ''' hirange and lorange are separate nullable integers. No check here keeps lorange at or below
    ''' hirange, or stops ranges from overlapping.
    ''' </summary>
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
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
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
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
    
    <EdmScalarPropertyAttribute(),  _
     DataMemberAttribute()>  _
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
    ''' title_id is the whole key, so within one object context only one roysched entity can exist
    ''' for a given title_id.
    ''' </summary>
    <EdmScalarPropertyAttribute(EntityKeyProperty:=true, IsNullable:=false),  _
     DataMemberAttribute()>  _
    Public Property title_id() As String
        Get
            Return Me._title_id
        End Get
        Set
            Me.ReportPropertyChanging("title_id")
            Me._title_id = StructuralObject.SetValidValue(value, false)
            Me.ReportPropertyChanged("title_id")
        End Set
    End Property
    Private _title_id As String

    #End Region

    #Region "Navigation Properties"
    
    ''' <summary>
    ''' Resolves the single titles entity for this row through the named relationship. Value is
    ''' Nothing when nothing is linked or loaded.
    ''' </summary>
    <XmlIgnoreAttribute(),  _
     SoapIgnoreAttribute(),  _
     DataMemberAttribute(),  _
     EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__roysched__title___0DAF0CB0", "titles")>  _
    Public Property titles() As titles
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of titles)("PubsModel.FK__roysched__title___0DAF0CB0", "titles").Value
        End Get
        Set
            CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of titles)("PubsModel.FK__roysched__title___0DAF0CB0", "titles").Value = value
        End Set
    End Property
    
    <BrowsableAttribute(false),  _
     DataMemberAttribute()>  _
    Public Property titlesReference() As EntityReference(Of titles)
        Get
            Return CType(Me,IEntityWithRelationships).RelationshipManager.GetRelatedReference(Of titles)("PubsModel.FK__roysched__title___0DAF0CB0", "titles")
        End Get
        Set
            ' Nothing is skipped. Any other value replaces the reference object used for this end
            ' of the relationship.
            If (Not (value) Is Nothing) Then
                CType(Me,IEntityWithRelationships).RelationshipManager.InitializeRelatedReference(Of titles)("PubsModel.FK__roysched__title___0DAF0CB0", "titles", value)
            End If
        End Set
    End Property

    #End Region

End Class
