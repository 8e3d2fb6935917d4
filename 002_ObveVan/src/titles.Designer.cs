namespace ObveVan {
    #region Entities
    /// <summary>
    /// No Metadata Documentation available.
    /// </summary>
    [global::System.Runtime.Serialization.DataContract(IsReference=true)]
    [global::System.Serializable()]
    [global::System.Data.Objects.DataClasses.EdmEntityTypeAttribute(NamespaceName="PubsModel", Name="titles")]
    public class titles : global::System.Data.Objects.DataClasses.EntityObject {
        /// <summary>
        /// Factory method for creating an instance of titles
        /// </summary>
        /// <param name="pubdate">Initial value of the pubdate property.</param>
        /// <param name="title">Initial value of the title property.</param>
        /// <param name="title_id">Initial value of the title_id property.</param>
        /// <param name="type">Initial value of the type property.</param>
        public static titles Createtitles(global::System.DateTime pubdate, string title, string title_id, string type) {
            titles titles = new titles();
            titles.pubdate = pubdate;
            titles.title = title;
            titles.title_id = title_id;
            titles.type = type;
            return titles;
        }
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Runtime.Serialization.DataMember()]
        [global::System.Data.Objects.DataClasses.EdmScalarPropertyAttribute()]
        public global::System.Nullable<decimal> advance {
            get {
                return _advance;
            }
            set {
                this.ReportPropertyChanging("advance");
                _advance = global::System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value);
                this.ReportPropertyChanged("advance");
            }
        }
        private global::System.Nullable<decimal> _advance;
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Runtime.Serialization.DataMember()]
        [global::System.Data.Objects.DataClasses.EdmScalarPropertyAttribute()]
        public string notes {
            get {
                return _notes;
            }
            set {
                this.ReportPropertyChanging("notes");
                _notes = global::System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, true);
                this.ReportPropertyChanged("notes");
            }
        }
        private string _notes;
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Runtime.Serialization.DataMember()]
        [global::System.Data.Objects.DataClasses.EdmScalarPropertyAttribute()]
        public global::System.Nullable<decimal> price {
            get {
                return _price;
            }
            set {
                this.ReportPropertyChanging("price");
                _price = global::System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value);
                this.ReportPropertyChanged("price");
            }
        }
        private global::System.Nullable<decimal> _price;
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Runtime.Serialization.DataMember()]
        [global::System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(IsNullable=false)]
        public global::System.DateTime pubdate {
            get {
                return _pubdate;
            }
            set {
                this.ReportPropertyChanging("pubdate");
                _pubdate = global::System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value);
                this.ReportPropertyChanged("pubdate");
            }
        }
        private global::System.DateTime _pubdate;
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Runtime.Serialization.DataMember()]
        [global::System.Data.Objects.DataClasses.EdmScalarPropertyAttribute()]
        public global::System.Nullable<int> royalty {
            get {
                return _royalty;
            }
            set {
                this.ReportPropertyChanging("royalty");
                _royalty = global::System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value);
                this.ReportPropertyChanged("royalty");
            }
        }
        private global::System.Nullable<int> _royalty;
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Runtime.Serialization.DataMember()]
        [global::System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(IsNullable=false)]
        public string title {
            get {
                return _title;
            }
            set {
                this.ReportPropertyChanging("title");
                _title = global::System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, false);
                this.ReportPropertyChanged("title");
            }
        }
        private string _title;
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Runtime.Serialization.DataMember()]
        [global::System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(EntityKeyProperty=true, IsNullable=false)]
        public string title_id {
            get {
                return _title_id;
            }
            set {
                this.ReportPropertyChanging("title_id");
                _title_id = global::System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, false);
                this.ReportPropertyChanged("title_id");
            }
        }
        private string _title_id;
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Runtime.Serialization.DataMember()]
        [global::System.Data.Objects.DataClasses.EdmScalarPropertyAttribute(IsNullable=false)]
        public string type {
            get {
                return _type;
            }
            set {
                this.ReportPropertyChanging("type");
                _type = global::System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value, false);
                this.ReportPropertyChanged("type");
            }
        }
        private string _type;
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Runtime.Serialization.DataMember()]
        [global::System.Data.Objects.DataClasses.EdmScalarPropertyAttribute()]
        public global::System.Nullable<int> ytd_sales {
            get {
                return _ytd_sales;
            }
            set {
                this.ReportPropertyChanging("ytd_sales");
                _ytd_sales = global::System.Data.Objects.DataClasses.StructuralObject.SetValidValue(value);
                this.ReportPropertyChanged("ytd_sales");
            }
        }
        private global::System.Nullable<int> _ytd_sales;
    
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Runtime.Serialization.DataMember()]
        [global::System.Xml.Serialization.XmlIgnoreAttribute()]
        [global::System.Xml.Serialization.SoapIgnoreAttribute()]
        [global::System.Data.Objects.DataClasses.EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__titles__pub_id__014935CB", "publishers")]
        public publishers publishers {
            get {
                return ((global::System.Data.Objects.DataClasses.IEntityWithRelationships)this).RelationshipManager.GetRelatedReference<publishers>("PubsModel.FK__titles__pub_id__014935CB", "publishers").Value;
            }
            set {
                ((global::System.Data.Objects.DataClasses.IEntityWithRelationships)this).RelationshipManager.GetRelatedReference<publishers>("PubsModel.FK__titles__pub_id__014935CB", "publishers").Value = value;
            }
        }
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        [global::System.ComponentModel.BrowsableAttribute(false)]
        public global::System.Data.Objects.DataClasses.EntityReference<publishers> publishersReference {
            get {
                return ((global::System.Data.Objects.DataClasses.IEntityWithRelationships)this).RelationshipManager.GetRelatedReference<publishers>("PubsModel.FK__titles__pub_id__014935CB", "publishers");
            }
            set {
                if ((value != null)) {
                    ((global::System.Data.Objects.DataClasses.IEntityWithRelationships)this).RelationshipManager.InitializeRelatedReference<publishers>("PubsModel.FK__titles__pub_id__014935CB", "publishers", value);
                }
            }
        }
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Runtime.Serialization.DataMember()]
        [global::System.Xml.Serialization.XmlIgnoreAttribute()]
        [global::System.Xml.Serialization.SoapIgnoreAttribute()]
        [global::System.Data.Objects.DataClasses.EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__roysched__title___0DAF0CB0", "roysched")]
        public roysched roysched {
            get {
                return ((global::System.Data.Objects.DataClasses.IEntityWithRelationships)this).RelationshipManager.GetRelatedReference<roysched>("PubsModel.FK__roysched__title___0DAF0CB0", "roysched").Value;
            }
            set {
                ((global::System.Data.Objects.DataClasses.IEntityWithRelationships)this).RelationshipManager.GetRelatedReference<roysched>("PubsModel.FK__roysched__title___0DAF0CB0", "roysched").Value = value;
            }
        }
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Runtime.Serialization.DataMemberAttribute()]
        [global::System.ComponentModel.BrowsableAttribute(false)]
        public global::System.Data.Objects.DataClasses.EntityReference<roysched> royschedReference {
            get {
                return ((global::System.Data.Objects.DataClasses.IEntityWithRelationships)this).RelationshipManager.GetRelatedReference<roysched>("PubsModel.FK__roysched__title___0DAF0CB0", "roysched");
            }
            set {
                if ((value != null)) {
                    ((global::System.Data.Objects.DataClasses.IEntityWithRelationships)this).RelationshipManager.InitializeRelatedReference<roysched>("PubsModel.FK__roysched__title___0DAF0CB0", "roysched", value);
                }
            }
        }
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Runtime.Serialization.DataMember()]
        [global::System.Xml.Serialization.XmlIgnoreAttribute()]
        [global::System.Xml.Serialization.SoapIgnoreAttribute()]
        [global::System.Data.Objects.DataClasses.EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__sales__title_id__0BC6C43E", "sales")]
        public global::System.Data.Objects.DataClasses.EntityCollection<sales> sales {
            get {
                return ((global::System.Data.Objects.DataClasses.IEntityWithRelationships)this).RelationshipManager.GetRelatedCollection<sales>("PubsModel.FK__sales__title_id__0BC6C43E", "sales");
            }
            set {
                if ((value != null)) {
                    ((global::System.Data.Objects.DataClasses.IEntityWithRelationships)this).RelationshipManager.InitializeRelatedCollection<sales>("PubsModel.FK__sales__title_id__0BC6C43E", "sales", value);
                }
            }
        }
        /// <summary>
        /// No Metadata Documentation available.
        /// </summary>
        [global::System.Runtime.Serialization.DataMember()]
        [global::System.Xml.Serialization.XmlIgnoreAttribute()]
        [global::System.Xml.Serialization.SoapIgnoreAttribute()]
        [global::System.Data.Objects.DataClasses.EdmRelationshipNavigationPropertyAttribute("PubsModel", "FK__titleauth__title__060DEAE8", "titleauthor")]
        public global::System.Data.Objects.DataClasses.EntityCollection<titleauthor> titleauthor {
            get {
                return ((global::System.Data.Objects.DataClasses.IEntityWithRelationships)this).RelationshipManager.GetRelatedCollection<titleauthor>("PubsModel.FK__titleauth__title__060DEAE8", "titleauthor");
            }
            set {
                if ((value != null)) {
                    ((global::System.Data.Objects.DataClasses.IEntityWithRelationships)this).RelationshipManager.InitializeRelatedCollection<titleauthor>("PubsModel.FK__titleauth__title__060DEAE8", "titleauthor", value);
                }
            }
        }
    }
    #endregion
}
