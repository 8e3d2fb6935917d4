// Stand-in for the parts of Dynamic Data's FilterRepeater that Mono leaves unimplemented (its OnInit,
// DataBind and GetWhereParameters throw). One item per foreign key column of the route's table;
// the item's filter control (ID DynamicFilter) gets the column name as DataField. Its where
// parameters are property paths ("publishers.pub_id") with the chosen value.
using System.Collections.Generic;
using System.Web.DynamicData;

namespace System.Web.UI.WebControls
{
    public class EntityFilterRepeater : FilterRepeater
    {
        bool visible = true;

        public override bool Visible { get { return visible; } set { visible = value; } }

        string FilterId { get { return string.IsNullOrEmpty(DynamicFilterContainerId) ? "DynamicFilter" : DynamicFilterContainerId; } }

        protected override void OnInit(EventArgs e) { EnsureChildControls(); }

        protected override void OnItemCreated(RepeaterItemEventArgs e) { }

        public override void DataBind() { }

        protected override void CreateChildControls()
        {
            Controls.Clear();
            int index = 0;
            foreach (MetaColumn column in EntityDataSource.RequestTable(Context).Columns)
            {
                if (!(column is MetaForeignKeyColumn)) continue;
                var item = new RepeaterItem(index++, ListItemType.Item);
                ItemTemplate.InstantiateIn(item);
                ((FilterUserControlBase)item.FindControl(FilterId)).DataField = column.Name;
                Controls.Add(item);
            }
        }

        public override IEnumerable<Parameter> GetWhereParameters(IDynamicDataSource dataSource)
        {
            EnsureChildControls();
            MetaTable table = EntityDataSource.RequestTable(Context);
            var parameters = new List<Parameter>();
            foreach (Control item in Controls)
            {
                var filter = (FilterUserControlBase)item.FindControl(FilterId);
                if (!string.IsNullOrEmpty(filter.SelectedValue))
                    parameters.Add(new Parameter(table.GetColumn(filter.DataField).Provider.Association.ForeignKeyNames[0], TypeCode.String, filter.SelectedValue));
            }
            return parameters;
        }
    }
}
