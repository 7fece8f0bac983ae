// Stand-in for DevExpress (DevExpress.DashboardCommon, DevExpress.DashboardWin, DevExpress.DataAccess):
// a dashboard is an XML file with a title and SQL data sources; the viewer lets the program set each
// source's connection, runs its queries and shows their rows in grids. No dashboard engine is rebuilt.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Data.SqlClient;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using System.Xml.Linq;
using DevExpress.XtraPrinting.Native;

namespace DevExpress.DataAccess.ConnectionParameters
{
    public enum MsSqlAuthorizationType { Windows, SqlServer }

    public abstract class DataConnectionParametersBase { }

    public class MsSqlConnectionParameters : DataConnectionParametersBase
    {
        public MsSqlConnectionParameters() { }
        public MsSqlConnectionParameters(string serverName, string databaseName, string userName, string password, MsSqlAuthorizationType authorizationType)
        {
            ServerName = serverName; DatabaseName = databaseName; UserName = userName; Password = password; AuthorizationType = authorizationType;
        }
        public string ServerName { get; set; } = "";
        public string DatabaseName { get; set; } = "";
        public string UserName { get; set; } = "";
        public string Password { get; set; } = "";
        public MsSqlAuthorizationType AuthorizationType { get; set; } = MsSqlAuthorizationType.Windows;

        internal string ConnectionString()
        {
            var b = new SqlConnectionStringBuilder { DataSource = ServerName ?? "", InitialCatalog = DatabaseName ?? "" };
            if (AuthorizationType == MsSqlAuthorizationType.SqlServer) { b.UserID = UserName ?? ""; b.Password = Password ?? ""; }
            else b.IntegratedSecurity = true;
            return b.ConnectionString;
        }
    }

    public class ExtractDataSourceConnectionParameters : DataConnectionParametersBase
    {
        public ExtractDataSourceConnectionParameters() { }
        public ExtractDataSourceConnectionParameters(string fileName) { FileName = fileName; }
        public string FileName { get; set; } = "";
    }
}

namespace DevExpress.DashboardCommon
{
    using DevExpress.DataAccess.ConnectionParameters;

    public class DashboardTitle { public string Text { get; set; } = ""; }

    /// <summary>A SQL data source of a dashboard: its connection and its named queries.</summary>
    internal class DashboardSqlDataSource
    {
        public string Name { get; set; } = "";
        public string ConnectionName { get; set; } = "";
        public DataConnectionParametersBase ConnectionParameters { get; set; }
        public List<KeyValuePair<string, string>> Queries { get; } = new List<KeyValuePair<string, string>>();
    }

    public class Dashboard : IDisposable
    {
        public DashboardTitle Title { get; } = new DashboardTitle();
        internal List<DashboardSqlDataSource> DataSources { get; } = new List<DashboardSqlDataSource>();

        /// <summary>
        /// Writes only the title and the SQL data sources, with server, database, user and
        /// authentication but no password, and takes only a stream; the DevExpress
        /// Dashboard.SaveToXml also saves the dashboard items and layout.
        /// </summary>
        public void SaveToXml(Stream stream)
        {
            var root = new XElement("Dashboard", new XElement("Title", new XAttribute("Text", Title.Text ?? "")),
                new XElement("DataSources", DataSources.Select(ds =>
                {
                    var p = ds.ConnectionParameters as MsSqlConnectionParameters;
                    return new XElement("SqlDataSource", new XAttribute("ComponentName", ds.Name ?? ""),
                        new XElement("Connection", new XAttribute("Name", ds.ConnectionName ?? ""),
                            p == null ? null : new XElement("Parameters",
                                Param("server", p.ServerName), Param("database", p.DatabaseName), Param("userid", p.UserName),
                                Param("authentication", p.AuthorizationType.ToString()))),
                        ds.Queries.Select(q => new XElement("Query", new XAttribute("Name", q.Key), new XElement("Sql", q.Value))));
                })));
            new XDocument(root).Save(stream);
        }

        static XElement Param(string name, string value) => new XElement("Parameter", new XAttribute("Name", name), new XAttribute("Value", value ?? ""));

        /// <summary>Reads the title and the SQL data sources (connection parameters and query texts).</summary>
        internal void LoadFromXml(Stream stream)
        {
            // DevExpress exposes Dashboard.LoadFromXml publicly, with a file-path overload as
            // well; this stub keeps it internal, takes only a stream, and reads back only the
            // title and the SQL data sources, so items and layout in the file are not kept.
            var root = Xml.Load(stream).Root;
            Title.Text = (string)root.Element("Title")?.Attribute("Text") ?? "";
            DataSources.Clear();
            foreach (var x in root.Descendants("SqlDataSource"))
            {
                var ds = new DashboardSqlDataSource { Name = (string)x.Attribute("ComponentName") ?? (string)x.Attribute("Name") ?? "" };
                var cn = x.Element("Connection");
                ds.ConnectionName = (string)cn?.Attribute("Name") ?? "";
                var prm = (cn?.Descendants("Parameter") ?? Enumerable.Empty<XElement>())
                    .ToDictionary(p => ((string)p.Attribute("Name") ?? "").ToLowerInvariant(), p => (string)p.Attribute("Value") ?? "");
                string v;
                // Every data source here gets SQL Server parameters, whatever provider its XML
                // names.
                var cp = new MsSqlConnectionParameters(prm.TryGetValue("server", out v) ? v : "", prm.TryGetValue("database", out v) ? v : "",
                    prm.TryGetValue("userid", out v) ? v : "", prm.TryGetValue("password", out v) ? v : "",
                    prm.TryGetValue("authentication", out v) && v.IndexOf("sql", StringComparison.OrdinalIgnoreCase) >= 0 ? MsSqlAuthorizationType.SqlServer : MsSqlAuthorizationType.Windows);
                ds.ConnectionParameters = cp;
                foreach (var q in x.Descendants("Query"))
                {
                    string sql = (string)q.Element("Sql") ?? SelectText(q);
                    if (!string.IsNullOrWhiteSpace(sql)) ds.Queries.Add(new KeyValuePair<string, string>((string)q.Attribute("Name") ?? "Query", sql));
                }
                DataSources.Add(ds);
            }
        }

        /// <summary>A query kept as a table and its columns reads those columns of that table.</summary>
        static string SelectText(XElement q)
        {
            Func<string, string> id = n => "[" + (n ?? "").Replace("]", "]]") + "]";
            var t = q.Descendants("Table").FirstOrDefault();
            string table = (string)t?.Attribute("Name"), alias = (string)t?.Attribute("Alias") ?? table;
            if (string.IsNullOrEmpty(table)) return null;
            var cols = q.Descendants("Column").Where(c => (string)c.Attribute("Table") == null || (string)c.Attribute("Table") == alias)
                        .Select(c => (string)c.Attribute("Name")).Where(n => !string.IsNullOrEmpty(n)).ToList();
            return "select " + (cols.Count == 0 ? "*" : string.Join(", ", cols.Select(id))) + " from " + id(table);
        }

        /// <summary>
        /// Does nothing in this stub; the DevExpress Dashboard releases its data sources and items
        /// when disposed.
        /// </summary>
        public void Dispose() { }
    }

    public class DashboardConfigureDataConnectionEventArgs : EventArgs
    {
        public DashboardConfigureDataConnectionEventArgs(string connectionName, string dataSourceName, DataConnectionParametersBase parameters)
        {
            ConnectionName = connectionName; DataSourceName = dataSourceName; ConnectionParameters = parameters;
        }
        public string ConnectionName { get; }
        public string DataSourceName { get; }
        public DataConnectionParametersBase ConnectionParameters { get; set; }
    }

    public delegate void DashboardConfigureDataConnectionEventHandler(object sender, DashboardConfigureDataConnectionEventArgs e);
}

namespace DevExpress.DashboardWin
{
    using DevExpress.DashboardCommon;
    using DevExpress.DataAccess.ConnectionParameters;

    /// <summary>Shows a dashboard: its title and, for every query of its SQL sources, the rows it returns.</summary>
    public class DashboardViewer : UserControl, ISupportInitialize
    {
        readonly Label title = new Label { Dock = DockStyle.Top, Height = 32, TextAlign = ContentAlignment.MiddleCenter, Font = new Font("Tahoma", 12f, FontStyle.Bold) };
        readonly TabControl tabs = new TabControl { Dock = DockStyle.Fill };

        public DashboardViewer() { Controls.Add(tabs); Controls.Add(title); }
        public DashboardViewer(IContainer container) : this() { container?.Add(this); }

        public Dashboard Dashboard { get; private set; }
        public event DashboardConfigureDataConnectionEventHandler ConfigureDataConnection;

        public void BeginInit() { }
        public void EndInit() { }

        public void LoadDashboard(string filePath) { using (var fs = File.OpenRead(filePath)) LoadDashboard(fs); }

        public void LoadDashboard(Stream stream)
        {
            var d = new Dashboard();
            d.LoadFromXml(stream);
            Dashboard = d;
            title.Text = d.Title.Text;
            tabs.TabPages.Clear();
            foreach (var ds in d.DataSources)
            {
                var e = new DashboardConfigureDataConnectionEventArgs(ds.ConnectionName, ds.Name, ds.ConnectionParameters);
                ConfigureDataConnection?.Invoke(this, e);
                ds.ConnectionParameters = e.ConnectionParameters;
                foreach (var q in ds.Queries)
                {
                    var page = new TabPage(string.IsNullOrEmpty(ds.Name) ? q.Key : ds.Name + " - " + q.Key);
                    try
                    {
                        // Only SQL Server parameters are queried here, each query on its own grid
                        // tab, with any failure shown as text on that tab; the DevExpress viewer
                        // also reads other kinds of data sources, such as extract files.
                        var p = ds.ConnectionParameters as MsSqlConnectionParameters
                                ?? throw new NotSupportedException("Only SQL Server data sources can be shown.");
                        var table = new DataTable(q.Key);
                        using (var cn = new SqlConnection(p.ConnectionString()))
                        using (var da = new SqlDataAdapter(q.Value, cn)) da.Fill(table);
                        page.Controls.Add(new DataGridView { Dock = DockStyle.Fill, DataSource = table, ReadOnly = true, AllowUserToAddRows = false });
                    }
                    catch (Exception ex)
                    {
                        page.Controls.Add(new Label { Dock = DockStyle.Fill, Text = ex.Message });
                    }
                    tabs.TabPages.Add(page);
                }
            }
        }
    }
}

namespace DevExpress.DashboardWin.Bars
{
    using DevExpress.XtraBars.Ribbon;

    /// <summary>The backstage view of a dashboard designer; its commands act through ServiceProvider
    /// (the designer), which the program leaves unset.</summary>
    public class DashboardBackstageViewControl : BackstageViewControl
    {
        public DashboardBackstageRecentTab DashboardRecentTab { get; set; }
    }

    public class DashboardBackstageRecentTab : BackstageViewTabItem
    {
        public DashboardBackstageRecentTab() { Caption = "Recent"; }
        public RecentDashboardsControl RecentDashboardsControl { get; set; }
    }

    public class DashboardBackstageButtonBase : BackstageViewButtonItem
    {
        public IServiceProvider ServiceProvider { get; set; }
    }

    public class DashboardBackstageNewButton : DashboardBackstageButtonBase { public DashboardBackstageNewButton() { Caption = "New"; } }
    public class DashboardBackstageOpenButton : DashboardBackstageButtonBase { public DashboardBackstageOpenButton() { Caption = "Open"; } }
    public class DashboardBackstageSaveButton : DashboardBackstageButtonBase { public DashboardBackstageSaveButton() { Caption = "Save"; } }
    public class DashboardBackstageSaveAsButton : DashboardBackstageButtonBase { public DashboardBackstageSaveAsButton() { Caption = "Save As"; } }

    /// <summary>The list of recently opened dashboards of a designer; empty without one.</summary>
    public class RecentDashboardsControl : DevExpress.XtraEditors.XtraUserControl
    {
        public IServiceProvider ServiceProvider { get; set; }
    }
}
