namespace ObveVan {
    
    #region Contexts
    
    /// <summary>
    /// No Metadata Documentation available.
    /// </summary>
    public partial class PubsEntities : global::System.Data.Objects.ObjectContext {
        private global::System.Data.Objects.ObjectQuery<authors> _authors;
        private global::System.Data.Objects.ObjectQuery<discounts> _discounts;
        private global::System.Data.Objects.ObjectQuery<employee> _employee;
        private global::System.Data.Objects.ObjectQuery<jobs> _jobs;
        private global::System.Data.Objects.ObjectQuery<pub_info> _pub_info;
        private global::System.Data.Objects.ObjectQuery<publishers> _publishers;
        private global::System.Data.Objects.ObjectQuery<roysched> _roysched;
        private global::System.Data.Objects.ObjectQuery<sales> _sales;
        private global::System.Data.Objects.ObjectQuery<stores> _stores;
        private global::System.Data.Objects.ObjectQuery<sysdiagrams> _sysdiagrams;
        private global::System.Data.Objects.ObjectQuery<titleauthor> _titleauthor;
        private global::System.Data.Objects.ObjectQuery<titles> _titles;
    
        #region Constructors
    
        /// <summary>
        /// Initializes a new PubsEntities object using the connection string found in the 'PubsEntities' section of the application configuration file.
        /// </summary>
        public PubsEntities() : 
                base("name=PubsEntities", "PubsEntities") {
            OnContextCreated();
        }
    
        /// <summary>
        /// Initialize a new PubsEntities object.
        /// </summary>
        public PubsEntities(string connectionString) : 
                base(connectionString, "PubsEntities") {
            OnContextCreated();
        }
    
        /// <summary>
        /// Initialize a new PubsEntities object.
        /// </summary>
        public PubsEntities(global::System.Data.EntityClient.EntityConnection connection) : 
                base(connection, "PubsEntities") {
            OnContextCreated();
        }
        #endregion
    
        #region Partial Methods
    
        partial void OnContextCreated();
        #endregion
    
        #region ObjectQuery Properties
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public global::System.Data.Objects.ObjectQuery<authors> authors
        {
            get
            {
                if ((this._authors == null))
                {
                    this._authors = base.CreateQuery<authors>("[authors]");
                }
                return this._authors;
            }
        }
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public global::System.Data.Objects.ObjectQuery<discounts> discounts
        {
            get
            {
                if ((this._discounts == null))
                {
                    this._discounts = base.CreateQuery<discounts>("[discounts]");
                }
                return this._discounts;
            }
        }
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public global::System.Data.Objects.ObjectQuery<employee> employee
        {
            get
            {
                if ((this._employee == null))
                {
                    this._employee = base.CreateQuery<employee>("[employee]");
                }
                return this._employee;
            }
        }
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public global::System.Data.Objects.ObjectQuery<jobs> jobs
        {
            get
            {
                if ((this._jobs == null))
                {
                    this._jobs = base.CreateQuery<jobs>("[jobs]");
                }
                return this._jobs;
            }
        }
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public global::System.Data.Objects.ObjectQuery<pub_info> pub_info
        {
            get
            {
                if ((this._pub_info == null))
                {
                    this._pub_info = base.CreateQuery<pub_info>("[pub_info]");
                }
                return this._pub_info;
            }
        }
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public global::System.Data.Objects.ObjectQuery<publishers> publishers
        {
            get
            {
                if ((this._publishers == null))
                {
                    this._publishers = base.CreateQuery<publishers>("[publishers]");
                }
                return this._publishers;
            }
        }
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public global::System.Data.Objects.ObjectQuery<roysched> roysched
        {
            get
            {
                if ((this._roysched == null))
                {
                    this._roysched = base.CreateQuery<roysched>("[roysched]");
                }
                return this._roysched;
            }
        }
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public global::System.Data.Objects.ObjectQuery<sales> sales
        {
            get
            {
                if ((this._sales == null))
                {
                    this._sales = base.CreateQuery<sales>("[sales]");
                }
                return this._sales;
            }
        }
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public global::System.Data.Objects.ObjectQuery<stores> stores
        {
            get
            {
                if ((this._stores == null))
                {
                    this._stores = base.CreateQuery<stores>("[stores]");
                }
                return this._stores;
            }
        }
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public global::System.Data.Objects.ObjectQuery<sysdiagrams> sysdiagrams
        {
            get
            {
                if ((this._sysdiagrams == null))
                {
                    this._sysdiagrams = base.CreateQuery<sysdiagrams>("[sysdiagrams]");
                }
                return this._sysdiagrams;
            }
        }
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public global::System.Data.Objects.ObjectQuery<titleauthor> titleauthor
        {
            get
            {
                if ((this._titleauthor == null))
                {
                    this._titleauthor = base.CreateQuery<titleauthor>("[titleauthor]");
                }
                return this._titleauthor;
            }
        }
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        public global::System.Data.Objects.ObjectQuery<titles> titles
        {
            get
            {
                if ((this._titles == null))
                {
                    this._titles = base.CreateQuery<titles>("[titles]");
                }
                return this._titles;
            }
        }
        #endregion

        #region AddTo Methods
    
        /// <summary>
        /// Method for adding a new object to the authors EntitySet.
        /// </summary>
        public void AddToauthors(authors authors) {
            base.AddObject("authors", authors);
        }
    
        /// <summary>
        /// Method for adding a new object to the discounts EntitySet.
        /// </summary>
        public void AddTodiscounts(discounts discounts) {
            base.AddObject("discounts", discounts);
        }
    
        /// <summary>
        /// Method for adding a new object to the employee EntitySet.
        /// </summary>
        public void AddToemployee(employee employee) {
            base.AddObject("employee", employee);
        }
    
        /// <summary>
        /// Method for adding a new object to the jobs EntitySet.
        /// </summary>
        public void AddTojobs(jobs jobs) {
            base.AddObject("jobs", jobs);
        }
    
        /// <summary>
        /// Method for adding a new object to the pub_info EntitySet.
        /// </summary>
        public void AddTopub_info(pub_info pub_info) {
            base.AddObject("pub_info", pub_info);
        }
    
        /// <summary>
        /// Method for adding a new object to the publishers EntitySet.
        /// </summary>
        public void AddTopublishers(publishers publishers) {
            base.AddObject("publishers", publishers);
        }
    
        /// <summary>
        /// Method for adding a new object to the roysched EntitySet.
        /// </summary>
        public void AddToroysched(roysched roysched) {
            base.AddObject("roysched", roysched);
        }
    
        /// <summary>
        /// Method for adding a new object to the sales EntitySet.
        /// </summary>
        public void AddTosales(sales sales) {
            base.AddObject("sales", sales);
        }
    
        /// <summary>
        /// Method for adding a new object to the stores EntitySet.
        /// </summary>
        public void AddTostores(stores stores) {
            base.AddObject("stores", stores);
        }
    
        /// <summary>
        /// Method for adding a new object to the sysdiagrams EntitySet.
        /// </summary>
        public void AddTosysdiagrams(sysdiagrams sysdiagrams) {
            base.AddObject("sysdiagrams", sysdiagrams);
        }
    
        /// <summary>
        /// Method for adding a new object to the titleauthor EntitySet.
        /// </summary>
        public void AddTotitleauthor(titleauthor titleauthor) {
            base.AddObject("titleauthor", titleauthor);
        }
    
        /// <summary>
        /// Method for adding a new object to the titles EntitySet.
        /// </summary>
        public void AddTotitles(titles titles) {
            base.AddObject("titles", titles);
        }
        #endregion
    }
    #endregion
    
    #region Entities
    
    /// <summary>
    /// No Metadata Documentation available.
    /// </summary>
    [global::System.Data.Objects.DataClasses.EdmEntityTypeAttribute(NamespaceName="PubsModel", Name="authors")]
    [global::System.Runtime.Serialization.DataContractAttribute(IsReference=true)]
    [global::System.Serializable()]
    public partial class authors : global::System.Data.Objects.DataClasses.EntityObject {
        #region Factory Method
    
        /// <summary>
        /// Create a new authors object.
        /// </summary>
        /// <param name="au_fname">Initial value of the au_fname property.</param>
        /// <param name="au_id">Initial value of the au_id property.</param>
        /// <param name="au_lname">Initial value of the au_lname property.</param>
        /// <param name="contract">Initial value of the contract property.</param>
        /// <param name="phone">Initial value of the phone property.</param>
        public static authors Createauthors(global::System.String au_fname, global::System.String au_id, global::System.String au_lname, global::System.Boolean contract, global::System.String phone) {
            authors authors = new authors();
            authors.au_fname = au_fname;
            authors.au_id = au_id;
            authors.au_lname = au_lname;
            authors.contract = contract;
            authors.phone = phone;
            return authors;
        }
        #endregion
        #region Primitive Properties
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty=false, IsNullable=true)]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public global::System.String address
        {
            get
            {
                return _address;
            }
            set
            {
                OnaddressChanging(value);
                ReportPropertyChanging("address");
                _address = global::System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true);
                ReportPropertyChanged("address");
                OnaddressChanged();
            }
        }
        private global::System.String _address;
        partial void OnaddressChanging(global::System.String value);
        partial void OnaddressChanged();
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty=false, IsNullable=false)]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public global::System.String au_fname
        {
            get
            {
                return _au_fname;
            }
            set
            {
                Onau_fnameChanging(value);
                ReportPropertyChanging("au_fname");
                _au_fname = global::System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, false);
                ReportPropertyChanged("au_fname");
                Onau_fnameChanged();
            }
        }
        private global::System.String _au_fname;
        partial void Onau_fnameChanging(global::System.String value);
        partial void Onau_fnameChanged();
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty=true, IsNullable=false)]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public global::System.String au_id
        {
            get
            {
                return _au_id;
            }
            set
            {
                Onau_idChanging(value);
                ReportPropertyChanging("au_id");
                _au_id = global::System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, false);
                ReportPropertyChanged("au_id");
                Onau_idChanged();
            }
        }
        private global::System.String _au_id;
        partial void Onau_idChanging(global::System.String value);
        partial void Onau_idChanged();
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty=false, IsNullable=false)]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public global::System.String au_lname
        {
            get
            {
                return _au_lname;
            }
            set
            {
                Onau_lnameChanging(value);
                ReportPropertyChanging("au_lname");
                _au_lname = global::System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, false);
                ReportPropertyChanged("au_lname");
                Onau_lnameChanged();
            }
        }
        private global::System.String _au_lname;
        partial void Onau_lnameChanging(global::System.String value);
        partial void Onau_lnameChanged();
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty=false, IsNullable=true)]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public global::System.String city
        {
            get
            {
                return _city;
            }
            set
            {
                OncityChanging(value);
                ReportPropertyChanging("city");
                _city = global::System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true);
                ReportPropertyChanged("city");
                OncityChanged();
            }
        }
        private global::System.String _city;
        partial void OncityChanging(global::System.String value);
        partial void OncityChanged();
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty=false, IsNullable=false)]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public global::System.Boolean contract
        {
            get
            {
                return _contract;
            }
            set
            {
                OncontractChanging(value);
                ReportPropertyChanging("contract");
                _contract = global::System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value);
                ReportPropertyChanged("contract");
                OncontractChanged();
            }
        }
        private global::System.Boolean _contract;
        partial void OncontractChanging(global::System.Boolean value);
        partial void OncontractChanged();
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty=false, IsNullable=false)]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public global::System.String phone
        {
            get
            {
                return _phone;
            }
            set
            {
                OnphoneChanging(value);
                ReportPropertyChanging("phone");
                _phone = global::System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, false);
                ReportPropertyChanged("phone");
                OnphoneChanged();
            }
        }
        private global::System.String _phone;
        partial void OnphoneChanging(global::System.String value);
        partial void OnphoneChanged();
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty=false, IsNullable=true)]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public global::System.String state
        {
            get
            {
                return _state;
            }
            set
            {
                OnstateChanging(value);
                ReportPropertyChanging("state");
                _state = global::System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true);
                ReportPropertyChanged("state");
                OnstateChanged();
            }
        }
        private global::System.String _state;
        partial void OnstateChanging(global::System.String value);
        partial void OnstateChanged();
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty=false, IsNullable=true)]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public global::System.String zip
        {
            get
            {
                return _zip;
            }
            set
            {
                OnzipChanging(value);
                ReportPropertyChanging("zip");
                _zip = global::System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true);
                ReportPropertyChanged("zip");
                OnzipChanged();
            }
        }
        private global::System.String _zip;
        partial void OnzipChanging(global::System.String value);
        partial void OnzipChanged();
        #endregion

        #region Navigation Properties
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Data.Objects.DataClasses.EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__titleauth__au_id__0519C6AF", "titleauthor")]
        [global::System.Xml.Serialization.XmlIgnoreAttribute()]
        [global::System.Xml.Serialization.SoapIgnoreAttribute()]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public global::System.Data.Objects.DataClasses.EntityCollection<titleauthor> titleauthor
        {
            get
            {
                return ((global::System.Data.Objects.DataClasses.IEntityWithRelationships)this).RelationshipManager.GetRelatedCollection<titleauthor>("PubsModel.FK__titleauth__au_id__0519C6AF", "titleauthor");
            }
            set
            {
                if ((value != null))
                {
                    ((global::System.Data.Objects.DataClasses.IEntityWithRelationships)this).RelationshipManager.InitializeRelatedCollection<titleauthor>("PubsModel.FK__titleauth__au_id__0519C6AF", "titleauthor", value);
                }
            }
        }
        #endregion
    
    }
    
    /// <summary>
    /// No Metadata Documentation available.
    /// </summary>
    [global::System.Data.Objects.DataClasses.EdmEntityTypeAttribute(NamespaceName="PubsModel", Name="discounts")]
    [global::System.Runtime.Serialization.DataContractAttribute(IsReference=true)]
    [global::System.Serializable()]
    public partial class discounts : global::System.Data.Objects.DataClasses.EntityObject {
        #region Factory Method
    
        /// <summary>
        /// Create a new discounts object.
        /// </summary>
        /// <param name="discount">Initial value of the discount property.</param>
        /// <param name="discounttype">Initial value of the discounttype property.</param>
        public static discounts Creatediscounts(global::System.Decimal discount, global::System.String discounttype) {
            discounts discounts = new discounts();
            discounts.discount = discount;
            discounts.discounttype = discounttype;
            return discounts;
        }
        #endregion
        #region Primitive Properties
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty=true, IsNullable=false)]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public global::System.Decimal discount
        {
            get
            {
                return _discount;
            }
            set
            {
                OndiscountChanging(value);
                ReportPropertyChanging("discount");
                _discount = global::System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value);
                ReportPropertyChanged("discount");
                OndiscountChanged();
            }
        }
        private global::System.Decimal _discount;
        partial void OndiscountChanging(global::System.Decimal value);
        partial void OndiscountChanged();
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty=true, IsNullable=false)]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public global::System.String discounttype
        {
            get
            {
                return _discounttype;
            }
            set
            {
                OndiscounttypeChanging(value);
                ReportPropertyChanging("discounttype");
                _discounttype = global::System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, false);
                ReportPropertyChanged("discounttype");
                OndiscounttypeChanged();
            }
        }
        private global::System.String _discounttype;
        partial void OndiscounttypeChanging(global::System.String value);
        partial void OndiscounttypeChanged();
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty=false, IsNullable=true)]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public global::System.Nullable<global::System.Int16> highqty
        {
            get
            {
                return _highqty;
            }
            set
            {
                OnhighqtyChanging(value);
                ReportPropertyChanging("highqty");
                _highqty = global::System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value);
                ReportPropertyChanged("highqty");
                OnhighqtyChanged();
            }
        }
        private global::System.Nullable<global::System.Int16> _highqty;
        partial void OnhighqtyChanging(global::System.Nullable<global::System.Int16> value);
        partial void OnhighqtyChanged();
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty=false, IsNullable=true)]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public global::System.Nullable<global::System.Int16> lowqty
        {
            get
            {
                return _lowqty;
            }
            set
            {
                OnlowqtyChanging(value);
                ReportPropertyChanging("lowqty");
                _lowqty = global::System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value);
                ReportPropertyChanged("lowqty");
                OnlowqtyChanged();
            }
        }
        private global::System.Nullable<global::System.Int16> _lowqty;
        partial void OnlowqtyChanging(global::System.Nullable<global::System.Int16> value);
        partial void OnlowqtyChanged();
        #endregion

        #region Navigation Properties
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Data.Objects.DataClasses.EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__discounts__stor___0F975522", "stores")]
        [global::System.Xml.Serialization.XmlIgnoreAttribute()]
        [global::System.Xml.Serialization.SoapIgnoreAttribute()]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public stores stores
        {
            get
            {
                return ((global::System.Data.Objects.DataClasses.IEntityWithRelationships)this).RelationshipManager.GetRelatedReference<stores>("PubsModel.FK__discounts__stor___0F975522", "stores").Value;
            }
            set
            {
                ((global::System.Data.Objects.DataClasses.IEntityWithRelationships)this).RelationshipManager.GetRelatedReference<stores>("PubsModel.FK__discounts__stor___0F975522", "stores").Value = value;
            }
        }
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        [global::System.ComponentModel.Browsable(false)]
        public global::System.Data.Objects.DataClasses.EntityReference<stores> storesReference
        {
            get
            {
                return ((global::System.Data.Objects.DataClasses.IEntityWithRelationships)this).RelationshipManager.GetRelatedReference<stores>("PubsModel.FK__discounts__stor___0F975522", "stores");
            }
            set
            {
                if ((value != null))
                {
                    ((global::System.Data.Objects.DataClasses.IEntityWithRelationships)this).RelationshipManager.InitializeRelatedReference<stores>("PubsModel.FK__discounts__stor___0F975522", "stores", value);
                }
            }
        }
        #endregion
    
    }
    
    /// <summary>
    /// No Metadata Documentation available.
    /// </summary>
    [global::System.Data.Objects.DataClasses.EdmEntityTypeAttribute(NamespaceName="PubsModel", Name="employee")]
    [global::System.Runtime.Serialization.DataContractAttribute(IsReference=true)]
    [global::System.Serializable()]
    public partial class employee : global::System.Data.Objects.DataClasses.EntityObject {
        #region Factory Method
    
        /// <summary>
        /// Create a new employee object.
        /// </summary>
        /// <param name="emp_id">Initial value of the emp_id property.</param>
        /// <param name="fname">Initial value of the fname property.</param>
        /// <param name="hire_date">Initial value of the hire_date property.</param>
        /// <param name="lname">Initial value of the lname property.</param>
        public static employee Createemployee(global::System.String emp_id, global::System.String fname, global::System.DateTime hire_date, global::System.String lname) {
            employee employee = new employee();
            employee.emp_id = emp_id;
            employee.fname = fname;
            employee.hire_date = hire_date;
            employee.lname = lname;
            return employee;
        }
        #endregion
        #region Primitive Properties
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty=true, IsNullable=false)]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public global::System.String emp_id
        {
            get
            {
                return _emp_id;
            }
            set
            {
                Onemp_idChanging(value);
                ReportPropertyChanging("emp_id");
                _emp_id = global::System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, false);
                ReportPropertyChanged("emp_id");
                Onemp_idChanged();
            }
        }
        private global::System.String _emp_id;
        partial void Onemp_idChanging(global::System.String value);
        partial void Onemp_idChanged();
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty=false, IsNullable=false)]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public global::System.String fname
        {
            get
            {
                return _fname;
            }
            set
            {
                OnfnameChanging(value);
                ReportPropertyChanging("fname");
                _fname = global::System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, false);
                ReportPropertyChanged("fname");
                OnfnameChanged();
            }
        }
        private global::System.String _fname;
        partial void OnfnameChanging(global::System.String value);
        partial void OnfnameChanged();
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty=false, IsNullable=false)]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public global::System.DateTime hire_date
        {
            get
            {
                return _hire_date;
            }
            set
            {
                Onhire_dateChanging(value);
                ReportPropertyChanging("hire_date");
                _hire_date = global::System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value);
                ReportPropertyChanged("hire_date");
                Onhire_dateChanged();
            }
        }
        private global::System.DateTime _hire_date;
        partial void Onhire_dateChanging(global::System.DateTime value);
        partial void Onhire_dateChanged();
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty=false, IsNullable=true)]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public global::System.Nullable<global::System.Byte> job_lvl
        {
            get
            {
                return _job_lvl;
            }
            set
            {
                Onjob_lvlChanging(value);
                ReportPropertyChanging("job_lvl");
                _job_lvl = global::System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value);
                ReportPropertyChanged("job_lvl");
                Onjob_lvlChanged();
            }
        }
        private global::System.Nullable<global::System.Byte> _job_lvl;
        partial void Onjob_lvlChanging(global::System.Nullable<global::System.Byte> value);
        partial void Onjob_lvlChanged();
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty=false, IsNullable=false)]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public global::System.String lname
        {
            get
            {
                return _lname;
            }
            set
            {
                OnlnameChanging(value);
                ReportPropertyChanging("lname");
                _lname = global::System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, false);
                ReportPropertyChanged("lname");
                OnlnameChanged();
            }
        }
        private global::System.String _lname;
        partial void OnlnameChanging(global::System.String value);
        partial void OnlnameChanged();
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty=false, IsNullable=true)]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public global::System.String minit
        {
            get
            {
                return _minit;
            }
            set
            {
                OnminitChanging(value);
                ReportPropertyChanging("minit");
                _minit = global::System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true);
                ReportPropertyChanged("minit");
                OnminitChanged();
            }
        }
        private global::System.String _minit;
        partial void OnminitChanging(global::System.String value);
        partial void OnminitChanged();
        #endregion

        #region Navigation Properties
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Data.Objects.DataClasses.EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__employee__job_id__1BFD2C07", "jobs")]
        [global::System.Xml.Serialization.XmlIgnoreAttribute()]
        [global::System.Xml.Serialization.SoapIgnoreAttribute()]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public jobs jobs
        {
            get
            {
                return ((global::System.Data.Objects.DataClasses.IEntityWithRelationships)this).RelationshipManager.GetRelatedReference<jobs>("PubsModel.FK__employee__job_id__1BFD2C07", "jobs").Value;
            }
            set
            {
                ((global::System.Data.Objects.DataClasses.IEntityWithRelationships)this).RelationshipManager.GetRelatedReference<jobs>("PubsModel.FK__employee__job_id__1BFD2C07", "jobs").Value = value;
            }
        }
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        [global::System.ComponentModel.Browsable(false)]
        public global::System.Data.Objects.DataClasses.EntityReference<jobs> jobsReference
        {
            get
            {
                return ((global::System.Data.Objects.DataClasses.IEntityWithRelationships)this).RelationshipManager.GetRelatedReference<jobs>("PubsModel.FK__employee__job_id__1BFD2C07", "jobs");
            }
            set
            {
                if ((value != null))
                {
                    ((global::System.Data.Objects.DataClasses.IEntityWithRelationships)this).RelationshipManager.InitializeRelatedReference<jobs>("PubsModel.FK__employee__job_id__1BFD2C07", "jobs", value);
                }
            }
        }
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Data.Objects.DataClasses.EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__employee__pub_id__1ED998B2", "publishers")]
        [global::System.Xml.Serialization.XmlIgnoreAttribute()]
        [global::System.Xml.Serialization.SoapIgnoreAttribute()]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public publishers publishers
        {
            get
            {
                return ((global::System.Data.Objects.DataClasses.IEntityWithRelationships)this).RelationshipManager.GetRelatedReference<publishers>("PubsModel.FK__employee__pub_id__1ED998B2", "publishers").Value;
            }
            set
            {
                ((global::System.Data.Objects.DataClasses.IEntityWithRelationships)this).RelationshipManager.GetRelatedReference<publishers>("PubsModel.FK__employee__pub_id__1ED998B2", "publishers").Value = value;
            }
        }
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        [global::System.ComponentModel.Browsable(false)]
        public global::System.Data.Objects.DataClasses.EntityReference<publishers> publishersReference
        {
            get
            {
                return ((global::System.Data.Objects.DataClasses.IEntityWithRelationships)this).RelationshipManager.GetRelatedReference<publishers>("PubsModel.FK__employee__pub_id__1ED998B2", "publishers");
            }
            set
            {
                if ((value != null))
                {
                    ((global::System.Data.Objects.DataClasses.IEntityWithRelationships)this).RelationshipManager.InitializeRelatedReference<publishers>("PubsModel.FK__employee__pub_id__1ED998B2", "publishers", value);
                }
            }
        }
        #endregion
    
    }
    
    /// <summary>
    /// No Metadata Documentation available.
    /// </summary>
    [global::System.Data.Objects.DataClasses.EdmEntityTypeAttribute(NamespaceName="PubsModel", Name="jobs")]
    [global::System.Runtime.Serialization.DataContractAttribute(IsReference=true)]
    [global::System.Serializable()]
    public partial class jobs : global::System.Data.Objects.DataClasses.EntityObject {
        #region Factory Method
    
        /// <summary>
        /// Create a new jobs object.
        /// </summary>
        /// <param name="job_desc">Initial value of the job_desc property.</param>
        /// <param name="job_id">Initial value of the job_id property.</param>
        /// <param name="max_lvl">Initial value of the max_lvl property.</param>
        /// <param name="min_lvl">Initial value of the min_lvl property.</param>
        public static jobs Createjobs(global::System.String job_desc, global::System.Int16 job_id, global::System.Byte max_lvl, global::System.Byte min_lvl) {
            jobs jobs = new jobs();
            jobs.job_desc = job_desc;
            jobs.job_id = job_id;
            jobs.max_lvl = max_lvl;
            jobs.min_lvl = min_lvl;
            return jobs;
        }
        #endregion
        #region Primitive Properties
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty=false, IsNullable=false)]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public global::System.String job_desc
        {
            get
            {
                return _job_desc;
            }
            set
            {
                Onjob_descChanging(value);
                ReportPropertyChanging("job_desc");
                _job_desc = global::System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, false);
                ReportPropertyChanged("job_desc");
                Onjob_descChanged();
            }
        }
        private global::System.String _job_desc;
        partial void Onjob_descChanging(global::System.String value);
        partial void Onjob_descChanged();
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty=true, IsNullable=false)]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public global::System.Int16 job_id
        {
            get
            {
                return _job_id;
            }
            set
            {
                Onjob_idChanging(value);
                ReportPropertyChanging("job_id");
                _job_id = global::System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value);
                ReportPropertyChanged("job_id");
                Onjob_idChanged();
            }
        }
        private global::System.Int16 _job_id;
        partial void Onjob_idChanging(global::System.Int16 value);
        partial void Onjob_idChanged();
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty=false, IsNullable=false)]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public global::System.Byte max_lvl
        {
            get
            {
                return _max_lvl;
            }
            set
            {
                Onmax_lvlChanging(value);
                ReportPropertyChanging("max_lvl");
                _max_lvl = global::System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value);
                ReportPropertyChanged("max_lvl");
                Onmax_lvlChanged();
            }
        }
        private global::System.Byte _max_lvl;
        partial void Onmax_lvlChanging(global::System.Byte value);
        partial void Onmax_lvlChanged();
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty=false, IsNullable=false)]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public global::System.Byte min_lvl
        {
            get
            {
                return _min_lvl;
            }
            set
            {
                Onmin_lvlChanging(value);
                ReportPropertyChanging("min_lvl");
                _min_lvl = global::System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value);
                ReportPropertyChanged("min_lvl");
                Onmin_lvlChanged();
            }
        }
        private global::System.Byte _min_lvl;
        partial void Onmin_lvlChanging(global::System.Byte value);
        partial void Onmin_lvlChanged();
        #endregion

        #region Navigation Properties
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Data.Objects.DataClasses.EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__employee__job_id__1BFD2C07", "employee")]
        [global::System.Xml.Serialization.XmlIgnoreAttribute()]
        [global::System.Xml.Serialization.SoapIgnoreAttribute()]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public global::System.Data.Objects.DataClasses.EntityCollection<employee> employee
        {
            get
            {
                return ((global::System.Data.Objects.DataClasses.IEntityWithRelationships)this).RelationshipManager.GetRelatedCollection<employee>("PubsModel.FK__employee__job_id__1BFD2C07", "employee");
            }
            set
            {
                if ((value != null))
                {
                    ((global::System.Data.Objects.DataClasses.IEntityWithRelationships)this).RelationshipManager.InitializeRelatedCollection<employee>("PubsModel.FK__employee__job_id__1BFD2C07", "employee", value);
                }
            }
        }
        #endregion
    
    }
    
    /// <summary>
    /// No Metadata Documentation available.
    /// </summary>
    [global::System.Data.Objects.DataClasses.EdmEntityTypeAttribute(NamespaceName="PubsModel", Name="pub_info")]
    [global::System.Runtime.Serialization.DataContractAttribute(IsReference=true)]
    [global::System.Serializable()]
    public partial class pub_info : global::System.Data.Objects.DataClasses.EntityObject {
        #region Factory Method
    
        /// <summary>
        /// Create a new pub_info object.
        /// </summary>
        /// <param name="pub_id">Initial value of the pub_id property.</param>
        public static pub_info Createpub_info(global::System.String pub_id) {
            pub_info pub_info = new pub_info();
            pub_info.pub_id = pub_id;
            return pub_info;
        }
        #endregion
        #region Primitive Properties
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty=false, IsNullable=true)]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public global::System.Byte[] logo
        {
            get
            {
                return global::System.Data.Objects.DataClasses.StructuralObject.GetValidValue(_logo);
            }
            set
            {
                OnlogoChanging(value);
                ReportPropertyChanging("logo");
                _logo = global::System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true);
                ReportPropertyChanged("logo");
                OnlogoChanged();
            }
        }
        private global::System.Byte[] _logo;
        partial void OnlogoChanging(global::System.Byte[] value);
        partial void OnlogoChanged();
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty=false, IsNullable=true)]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public global::System.String pr_info
        {
            get
            {
                return _pr_info;
            }
            set
            {
                Onpr_infoChanging(value);
                ReportPropertyChanging("pr_info");
                _pr_info = global::System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true);
                ReportPropertyChanged("pr_info");
                Onpr_infoChanged();
            }
        }
        private global::System.String _pr_info;
        partial void Onpr_infoChanging(global::System.String value);
        partial void Onpr_infoChanged();
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty=true, IsNullable=false)]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public global::System.String pub_id
        {
            get
            {
                return _pub_id;
            }
            set
            {
                Onpub_idChanging(value);
                ReportPropertyChanging("pub_id");
                _pub_id = global::System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, false);
                ReportPropertyChanged("pub_id");
                Onpub_idChanged();
            }
        }
        private global::System.String _pub_id;
        partial void Onpub_idChanging(global::System.String value);
        partial void Onpub_idChanged();
        #endregion

        #region Navigation Properties
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Data.Objects.DataClasses.EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__pub_info__pub_id__173876EA", "publishers")]
        [global::System.Xml.Serialization.XmlIgnoreAttribute()]
        [global::System.Xml.Serialization.SoapIgnoreAttribute()]
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        public publishers publishers
        {
            get
            {
                return ((global::System.Data.Objects.DataClasses.IEntityWithRelationships)this).RelationshipManager.GetRelatedReference<publishers>("PubsModel.FK__pub_info__pub_id__173876EA", "publishers").Value;
            }
            set
            {
                ((global::System.Data.Objects.DataClasses.IEntityWithRelationships)this).RelationshipManager.GetRelatedReference<publishers>("PubsModel.FK__pub_info__pub_id__173876EA", "publishers").Value = value;
            }
        }
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        [global::System.ComponentModel.Browsable(false)]
        public global::System.Data.Objects.DataClasses.EntityReference<publishers> publishersReference
        {
            get
            {
                return ((global::System.Data.Objects.DataClasses.IEntityWithRelationships)this).RelationshipManager.GetRelatedReference<publishers>("PubsModel.FK__pub_info__pub_id__173876EA", "publishers");
            }
            set
            {
                if ((value != null))
                {
                    ((global::System.Data.Objects.DataClasses.IEntityWithRelationships)this).RelationshipManager.InitializeRelatedReference<publishers>("PubsModel.FK__pub_info__pub_id__173876EA", "publishers", value);
                }
            }
        }
        #endregion
    
    }
    #endregion
    
}
