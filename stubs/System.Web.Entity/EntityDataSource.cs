// Stand-in for System.Web.Entity's EntityDataSource, which Mono does not ship. It also does the
// Dynamic Data wiring that Mono's DynamicDataManager and DynamicValidator leave undone: the table
// from the route, DataKeyNames and Dynamic fields for the bound GridView/DetailsView, and a failed
// insert, update or delete that the page leaves unhandled is shown as a validation error while the
// bound control keeps its mode and input.
using System.Collections;
using System.Collections.Generic;
using System.Collections.Specialized;
using System.ComponentModel;
using System.Data;
using System.Data.Objects;
using System.Data.Objects.DataClasses;
using System.Globalization;
using System.Linq;
using System.Reflection;
using System.Web.DynamicData;

namespace System.Web.UI.WebControls
{
    [ParseChildren(true), PersistChildren(false)]
    public class EntityDataSource : DataSourceControl, IDynamicDataSource
    {
        EntityDataSourceView view;
        readonly List<DataBoundControl> boundControls = new List<DataBoundControl>();

        public string Include { get; set; }
        public Type ContextType { get; set; }
        public string EntitySetName { get; set; }
        /// <summary>
        /// AutoGenerateWhereClause is stored but never read, unlike the library's EntityDataSource,
        /// which builds equality conditions from the named WhereParameters when it is true. Here
        /// only ControlParameters in WhereParameters filter, and their Name is ignored.
        /// </summary>
        public bool AutoGenerateWhereClause { get; set; }
        public bool EnableDelete { get; set; }
        public bool EnableInsert { get; set; }
        public bool EnableUpdate { get; set; }
        /// <summary>
        /// Where is never read, unlike the library's EntityDataSource, which applies it as an
        /// Entity SQL predicate. Filtering comes only from GetFilters.
        /// </summary>
        public string Where { get; set; }
        [PersistenceMode(PersistenceMode.InnerProperty)]
        public ParameterCollection WhereParameters { get; } = new ParameterCollection();
        public event EventHandler<DynamicValidatorEventArgs> Exception;
        /// <summary>
        /// Unlike the library's EntityDataSource, this class declares no Selecting, Selected,
        /// Inserting, Updating or Deleting events. Handlers get only the after-the-fact Inserted,
        /// Updated and Deleted events, plus Exception.
        /// </summary>
        public event EventHandler<EntityDataSourceChangedEventArgs> Inserted;
        public event EventHandler<EntityDataSourceChangedEventArgs> Updated;
        public event EventHandler<EntityDataSourceChangedEventArgs> Deleted;

        protected override DataSourceView GetView(string viewName)
        {
            return view ?? (view = new EntityDataSourceView(this));
        }

        internal MetaTable Table { get { return this.GetTable(); } }

        // Mono's DynamicDataRouteHandler does not record the route's table for the request; record it.
        internal static MetaTable RequestTable(HttpContext context)
        {
            MetaTable table = DynamicDataRouteHandler.GetRequestMetaTable(context);
            if (table != null) return table;
            var route = Routing.RouteTable.Routes.GetRouteData(new HttpContextWrapper(context));
            var dynamicRoute = route == null ? null : route.Route as DynamicDataRoute;
            if (dynamicRoute == null) return null;
            table = dynamicRoute.GetTableFromRouteData(route);
            DynamicDataRouteHandler.SetRequestMetaTable(context, table);
            return table;
        }

        protected override void OnInit(EventArgs e)
        {
            base.OnInit(e);
            if (ContextType == null || string.IsNullOrEmpty(EntitySetName))
            {
                MetaTable table = RequestTable(Context);
                ContextType = table.DataContextType;
                EntitySetName = table.Name;
            }
            Page.InitComplete += (sender, args) => SetUpBoundControls(Page);
            Page.PreRender += (sender, args) =>
            {
                string filters = string.Join("|", GetFilters().Select(f => f.Key + "=" + f.Value).ToArray());
                if (filters != (string)ViewState["filters"])
                    ((EntityDataSourceView)GetView("")).RaiseChanged();
                ViewState["filters"] = filters;
            };
        }

        void SetUpBoundControls(Control parent)
        {
            foreach (Control control in parent.Controls)
            {
                var bound = control as DataBoundControl;
                if (bound != null && bound.DataSourceID == ID)
                {
                    boundControls.Add(bound);
                    string[] keys = Table.PrimaryKeyColumns.Select(c => c.Name).ToArray();
                    var grid = bound as GridView;
                    var details = bound as DetailsView;
                    if (grid != null)
                    {
                        grid.DataKeyNames = keys;
                        grid.ColumnsGenerator = new FieldGenerator(Table);
                        grid.RowUpdated += (s, e) => { if (Failed(e.Exception, e.ExceptionHandled)) { e.ExceptionHandled = true; e.KeepInEditMode = true; } };
                        grid.RowDeleted += (s, e) => { if (Failed(e.Exception, e.ExceptionHandled)) e.ExceptionHandled = true; };
                    }
                    if (details != null)
                    {
                        details.DataKeyNames = keys;
                        details.RowsGenerator = new FieldGenerator(Table);
                        details.ItemInserted += (s, e) => { if (Failed(e.Exception, e.ExceptionHandled)) { e.ExceptionHandled = true; e.KeepInInsertMode = true; } };
                        details.ItemUpdated += (s, e) => { if (Failed(e.Exception, e.ExceptionHandled)) { e.ExceptionHandled = true; e.KeepInEditMode = true; } };
                        details.ItemDeleted += (s, e) => { if (Failed(e.Exception, e.ExceptionHandled)) e.ExceptionHandled = true; };
                    }
                }
                SetUpBoundControls(control);
            }
        }

        // Mono recreates no rows for a bound control that had no data item (an empty grid, a
        // DetailsView in insert mode); bind it again so its inputs and buttons take the post.
        protected override void OnLoad(EventArgs e)
        {
            base.OnLoad(e);
            if (Page.IsPostBack)
                foreach (DataBoundControl bound in boundControls)
                    if (bound.Controls.Count == 0) bound.DataBind();
        }

        // Runs after the page's own handlers: an exception they left unhandled becomes a validation error.
        bool Failed(Exception exception, bool handled)
        {
            if (exception == null || handled) return false;
            while (exception.InnerException != null) exception = exception.InnerException;
            var error = new ErrorValidator { ErrorMessage = exception.Message };
            Page.Validators.Add(error);
            return true;
        }

        class ErrorValidator : IValidator
        {
            public string ErrorMessage { get; set; }
            public bool IsValid { get { return false; } set { } }
            public void Validate() { }
        }

        // Equality filters (property path -> value): a ControlParameter (no Name) in WhereParameters
        // stands for the grid's selected key or a filter repeater's filters; and on the route's table
        // the primary key values in the query string filter too.
        internal List<KeyValuePair<string, object>> GetFilters()
        {
            var filters = new List<KeyValuePair<string, object>>();
            foreach (Parameter parameter in WhereParameters)
            {
                var control = parameter as ControlParameter;
                if (control == null) continue;
                Control target = FindTarget(control.ControlID);
                var grid = target as GridView;
                if (grid != null)
                {
                    if (grid.SelectedIndex < 0 || grid.SelectedDataKey == null)
                        filters.Add(new KeyValuePair<string, object>(null, null));
                    else
                        foreach (string key in grid.DataKeyNames)
                            filters.Add(new KeyValuePair<string, object>(key, grid.SelectedDataKey[key]));
                }
                var provider = target as IWhereParametersProvider;
                if (provider != null)
                    foreach (Parameter filter in provider.GetWhereParameters(this))
                        filters.Add(new KeyValuePair<string, object>(filter.Name, filter.DefaultValue));
            }
            MetaTable route = RequestTable(Context);
            if (route != null && route.Name == EntitySetName)
                foreach (MetaColumn key in route.PrimaryKeyColumns)
                    if (Page.Request.QueryString[key.Name] != null)
                        filters.Add(new KeyValuePair<string, object>(key.Name, Page.Request.QueryString[key.Name]));
            return filters;
        }

        Control FindTarget(string id)
        {
            for (Control container = NamingContainer; container != null; container = container.NamingContainer)
            {
                Control found = container.FindControl(id);
                if (found != null) return found;
            }
            return null;
        }

        internal void OnChanged(string operation, Exception exception)
        {
            var args = new EntityDataSourceChangedEventArgs(exception);
            EventHandler<EntityDataSourceChangedEventArgs> handler = operation == "Insert" ? Inserted : operation == "Update" ? Updated : Deleted;
            if (handler != null) handler(this, args);
            if (exception == null || args.ExceptionHandled) return;
            if (Exception != null)
                Exception(this, new DynamicValidatorEventArgs(exception, (DynamicDataSourceOperation)Enum.Parse(typeof(DynamicDataSourceOperation), operation)));
            throw exception;
        }
    }

    /// <summary>
    /// Unlike the library's EntityDataSourceChangedEventArgs, which also exposes the object context
    /// and the changed entity, these arguments carry only the exception and the handled flag.
    /// </summary>
    public class EntityDataSourceChangedEventArgs : EventArgs
    {
        public EntityDataSourceChangedEventArgs(Exception exception) { Exception = exception; }
        public Exception Exception { get; private set; }
        public bool ExceptionHandled { get; set; }
    }

    public class EntityDataSourceView : DataSourceView
    {
        readonly EntityDataSource owner;

        public EntityDataSourceView(EntityDataSource owner) : base(owner, "DefaultView") { this.owner = owner; }

        public override bool CanSort { get { return true; } }
        public override bool CanPage { get { return true; } }
        public override bool CanRetrieveTotalRowCount { get { return true; } }
        public override bool CanInsert { get { return owner.EnableInsert; } }
        public override bool CanUpdate { get { return owner.EnableUpdate; } }
        public override bool CanDelete { get { return owner.EnableDelete; } }

        internal void RaiseChanged() { OnDataSourceViewChanged(EventArgs.Empty); }

        ObjectContext NewContext() { return (ObjectContext)Activator.CreateInstance(owner.ContextType); }

        protected override IEnumerable ExecuteSelect(DataSourceSelectArguments arguments)
        {
            return (IEnumerable)GetType().GetMethod("Select", BindingFlags.NonPublic | BindingFlags.Instance)
                .MakeGenericMethod(owner.Table.EntityType).Invoke(this, new object[] { arguments });
        }

        IEnumerable Select<T>(DataSourceSelectArguments arguments)
        {
            ObjectQuery<T> query = NewContext().CreateQuery<T>("[" + owner.EntitySetName + "]");
            foreach (string path in (owner.Include ?? "").Split(','))
                if (path.Trim().Length > 0) query = query.Include(path.Trim());
            int n = 0;
            foreach (KeyValuePair<string, object> filter in owner.GetFilters())
            {
                if (filter.Key == null) { arguments.TotalRowCount = 0; return new T[0]; }
                query = query.Where("it." + filter.Key + " = @p" + n, new ObjectParameter("p" + n, ConvertTo(PathType(filter.Key), filter.Value)));
                n++;
            }
            string order = string.Join(", ", owner.Table.PrimaryKeyColumns.Select(c => "it." + c.Name).ToArray());
            if (!string.IsNullOrEmpty(arguments.SortExpression))
            {
                string[] parts = arguments.SortExpression.Split(' ');
                order = "it." + parts[0] + (parts.Length > 1 ? " " + parts[1] : "") + ", " + order;
            }
            if (arguments.RetrieveTotalRowCount)
                arguments.TotalRowCount = query.Count();
            if (arguments.MaximumRows > 0)
                return query.Skip(order, "@skip", new ObjectParameter("skip", arguments.StartRowIndex))
                    .Top("@top", new ObjectParameter("top", arguments.MaximumRows)).ToList();
            return query.OrderBy(order).ToList();
        }

        Type PathType(string path)
        {
            Type type = owner.Table.EntityType;
            foreach (string name in path.Split('.'))
                type = type.GetProperty(name).PropertyType;
            return type;
        }

        protected override int ExecuteInsert(IDictionary values)
        {
            return Save("Insert", context =>
            {
                object entity = Activator.CreateInstance(owner.Table.EntityType);
                Apply(context, entity, values, true);
                context.AddObject(owner.EntitySetName, entity);
            });
        }

        protected override int ExecuteUpdate(IDictionary keys, IDictionary values, IDictionary oldValues)
        {
            return Save("Update", context => Apply(context, Find(context, keys), values, false));
        }

        protected override int ExecuteDelete(IDictionary keys, IDictionary oldValues)
        {
            return Save("Delete", context => context.DeleteObject(Find(context, keys)));
        }

        int Save(string operation, Action<ObjectContext> change)
        {
            try
            {
                ObjectContext context = NewContext();
                change(context);
                context.SaveChanges();
            }
            catch (Exception exception)
            {
                owner.OnChanged(operation, exception);
                return 0;
            }
            owner.OnChanged(operation, null);
            return 1;
        }

        object Find(ObjectContext context, IDictionary keys)
        {
            context.MetadataWorkspace.LoadFromAssembly(owner.Table.EntityType.Assembly);
            var values = new List<KeyValuePair<string, object>>();
            foreach (MetaColumn key in owner.Table.PrimaryKeyColumns)
                values.Add(new KeyValuePair<string, object>(key.Name, ConvertTo(key.EntityTypeProperty.PropertyType, keys[key.Name])));
            return context.GetObjectByKey(new EntityKey(context.DefaultContainerName + "." + owner.EntitySetName, values));
        }

        // Scalar values go to their properties; a foreign key value (the parent's key) goes to the
        // reference's EntityKey. A reference whose key is also a scalar property here (sales.stor_id)
        // follows that property when no parent was chosen.
        void Apply(ObjectContext context, object entity, IDictionary values, bool insert)
        {
            MetaTable table = owner.Table;
            foreach (MetaColumn column in table.Columns)
            {
                if (!values.Contains(column.Name) || column is MetaChildrenColumn) continue;
                object value = values[column.Name];
                if (column is MetaForeignKeyColumn)
                {
                    string path = column.Provider.Association.ForeignKeyNames[0];
                    SetReference(context, entity, column, value == null || value.ToString().Length == 0 ? null : ConvertTo(PathType(path), value));
                }
                else if (!column.IsGenerated && (insert || !column.IsPrimaryKey))
                    column.EntityTypeProperty.SetValue(entity, ConvertTo(column.EntityTypeProperty.PropertyType, value), null);
            }
            foreach (MetaColumn column in table.Columns.OfType<MetaForeignKeyColumn>())
            {
                string key = column.Provider.Association.ForeignKeyNames[0].Split('.')[1];
                PropertyInfo scalar = table.EntityType.GetProperty(key);
                EntityReference reference = Reference(entity, column);
                if (scalar == null) continue;
                if (reference.EntityKey == null && scalar.GetValue(entity, null) != null)
                    SetReference(context, entity, column, scalar.GetValue(entity, null));
                else if (reference.EntityKey != null && insert)
                    scalar.SetValue(entity, reference.EntityKey.EntityKeyValues[0].Value, null);
            }
        }

        static EntityReference Reference(object entity, MetaColumn column)
        {
            return (EntityReference)entity.GetType().GetProperty(column.Name + "Reference").GetValue(entity, null);
        }

        static void SetReference(ObjectContext context, object entity, MetaColumn column, object key)
        {
            string[] path = column.Provider.Association.ForeignKeyNames[0].Split('.');
            Reference(entity, column).EntityKey = key == null ? null
                : new EntityKey(context.DefaultContainerName + "." + column.Provider.Association.ToTable.Name, path[1], key);
        }

        internal static object ConvertTo(Type type, object value)
        {
            if (value == null) return null;
            Type target = Nullable.GetUnderlyingType(type) ?? type;
            if (target.IsInstanceOfType(value)) return value;
            string text = value.ToString();
            if (text.Length == 0) return null;
            return TypeDescriptor.GetConverter(target).ConvertFromString(null, CultureInfo.CurrentCulture, text);
        }
    }

    // Dynamic fields for every scaffolded column, plus what GridView/DetailsView would generate
    // themselves (the command buttons, a DetailsView's declared fields), which a generator replaces.
    class FieldGenerator : IAutoFieldGenerator
    {
        readonly MetaTable table;

        public FieldGenerator(MetaTable table) { this.table = table; }

        public ICollection GenerateFields(Control control)
        {
            var fields = new List<DataControlField>();
            var grid = control as GridView;
            var details = control as DetailsView;
            if (grid != null && (grid.AutoGenerateEditButton || grid.AutoGenerateDeleteButton || grid.AutoGenerateSelectButton))
                fields.Add(new CommandField { ShowEditButton = grid.AutoGenerateEditButton, ShowDeleteButton = grid.AutoGenerateDeleteButton, ShowSelectButton = grid.AutoGenerateSelectButton });
            foreach (MetaColumn column in table.Columns)
                if (column.Scaffold)
                    fields.Add(new EntityDynamicField { DataField = column.Name });
            if (details != null)
            {
                foreach (DataControlField field in details.Fields)
                    fields.Add(field);
                if (details.AutoGenerateEditButton || details.AutoGenerateDeleteButton || details.AutoGenerateInsertButton)
                    fields.Add(new CommandField { ShowEditButton = details.AutoGenerateEditButton, ShowDeleteButton = details.AutoGenerateDeleteButton, ShowInsertButton = details.AutoGenerateInsertButton });
            }
            return fields;
        }
    }

    // Mono's DynamicField cannot extract values (ExtractValuesFromCell throws), and the DynamicControl
    // it makes gets its Column set beforehand, so it never loads a field template. This one leaves the
    // column to the DynamicControl and asks the cell's field template (IBindableControl) for values.
    class EntityDynamicField : DynamicField
    {
        public override void InitializeCell(DataControlFieldCell cell, DataControlCellType cellType, DataControlRowState rowState, int rowIndex)
        {
            if (cellType != DataControlCellType.DataCell)
            {
                base.InitializeCell(cell, cellType, rowState, rowIndex);
                return;
            }
            DataBoundControlMode mode = (rowState & DataControlRowState.Edit) != 0 ? DataBoundControlMode.Edit
                : (rowState & DataControlRowState.Insert) != 0 ? DataBoundControlMode.Insert : DataBoundControlMode.ReadOnly;
            cell.Controls.Add(new DynamicControl(mode) { DataField = DataField });
        }

        public override void ExtractValuesFromCell(IOrderedDictionary dictionary, DataControlFieldCell cell, DataControlRowState rowState, bool includeReadOnly)
        {
            Extract(cell, dictionary);
        }

        static void Extract(Control control, IOrderedDictionary dictionary)
        {
            var bindable = control as IBindableControl;
            if (bindable != null) { bindable.ExtractValues(dictionary); return; }
            foreach (Control child in control.Controls) Extract(child, dictionary);
        }

        protected override DataControlField CreateField() { return new EntityDynamicField(); }

        protected override void CopyProperties(DataControlField newField) { ((DynamicField)newField).DataField = DataField; }
    }
}
