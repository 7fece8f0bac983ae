// Stand-in for DevExpress (DevExpress.Data, DevExpress.Data.Filtering): the data enums and filter criteria the grids use.
using System;

namespace DevExpress.Data
{
    public enum UnboundColumnType { Bound, Integer, Decimal, DateTime, String, Boolean, Object }
    public enum ColumnSortOrder { None, Ascending, Descending }
    public enum SummaryItemType { Sum, Min, Max, Count, Average, Custom, None }
}

namespace DevExpress.Data.Filtering
{
    /// <summary>A filter condition, kept as its text (the DataView RowFilter syntax the grid filters with).</summary>
    public class CriteriaOperator
    {
        readonly string text;
        protected CriteriaOperator(string text) { this.text = text ?? ""; }
        public static CriteriaOperator Parse(string criteria, params object[] parameters)
        {
            if (string.IsNullOrWhiteSpace(criteria)) return null;
            string s = criteria;
            if (parameters != null)
                foreach (object p in parameters)
                {
                    int i = s.IndexOf('?');
                    if (i < 0) break;
                    string v = p == null || p is DBNull ? "NULL" : p is string || p is DateTime ? "'" + Convert.ToString(p).Replace("'", "''") + "'" : Convert.ToString(p, System.Globalization.CultureInfo.InvariantCulture);
                    s = s.Substring(0, i) + v + s.Substring(i + 1);
                }
            return new CriteriaOperator(s);
        }
        public static string ToString(CriteriaOperator criteria) => criteria?.text ?? "";
        public override string ToString() => text;
    }
}
