// Stand-in for System.Web.Entity's EntityDataSource, which Mono does not ship.
using System.Web.DynamicData;

namespace System.Web.UI.WebControls
{
    public class EntityDataSource : DataSourceControl, IDynamicDataSource
    {
        public string Include { get; set; }
        public Type ContextType { get; set; }
        public string EntitySetName { get; set; }
        public bool AutoGenerateWhereClause { get; set; }
        public bool EnableDelete { get; set; }
        public bool EnableInsert { get; set; }
        public bool EnableUpdate { get; set; }
        public string Where { get; set; }
        public ParameterCollection WhereParameters { get; } = new ParameterCollection();
        public event EventHandler<DynamicValidatorEventArgs> Exception;

        protected override DataSourceView GetView(string viewName) { throw new NotImplementedException(); }
    }
}
