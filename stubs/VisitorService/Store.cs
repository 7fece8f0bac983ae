// Part of the stand-in for the visitor Android service (see Program.cs): what the service holds.
// Each collection is a table kept as one XML file (with its schema) in the data folder; every row
// carries the DongleCode of the company it belongs to. Rows the visitors' phones make (invoices,
// visits, GPS points, locations, new customers, shop users and orders) are the files of those names
// that the phones' side writes into the same folder; the service reads them on each request.
using System;
using System.Collections.Generic;
using System.Data;
using System.IO;
using System.Linq;

namespace VisitorService
{
    internal class Store
    {
        internal const string Company = "DongleCode";
        private readonly string folder;
        private readonly object sync = new object();

        internal Store(string folder)
        {
            this.folder = folder;
            Directory.CreateDirectory(folder);
        }

        internal string Folder => folder;

        private string FileOf(string name) => Path.Combine(folder, name + ".xml");

        internal T Use<T>(Func<T> work) { lock (sync) return work(); }

        // The collection as it lies on disk, with the company column.
        internal DataTable Load(string name)
        {
            var ds = new DataSet("Store");
            if (File.Exists(FileOf(name))) ds.ReadXml(FileOf(name));
            var t = ds.Tables.Contains(name) ? ds.Tables[name] : ds.Tables.Count > 0 ? ds.Tables[0] : new DataTable(name);
            if (t.DataSet != null) t.DataSet.Tables.Remove(t);
            t.TableName = name;
            if (!t.Columns.Contains(Company)) t.Columns.Add(Company, typeof(string));
            return t;
        }

        internal void Save(DataTable t)
        {
            var ds = new DataSet("Store");
            ds.Tables.Add(t);
            t.AcceptChanges();
            ds.WriteXml(FileOf(t.TableName), XmlWriteMode.WriteSchema);
            ds.Tables.Remove(t);
        }

        internal IEnumerable<DataRow> Rows(DataTable t, string dongle) =>
            t.Rows.Cast<DataRow>().Where(r => r.RowState != DataRowState.Deleted && Equals(r[Company] as string, dongle));

        // The company's rows of an upload replace what the collection held for it.
        internal void Replace(string name, string dongle, DataTable upload)
        {
            var t = Load(name);
            foreach (var r in Rows(t, dongle).ToList()) r.Delete();
            Add(t, dongle, upload);
            Save(t);
        }

        // Rows whose key the upload carries are replaced; the rest stay.
        internal void Upsert(string name, string dongle, DataTable upload, string key)
        {
            var t = Load(name);
            if (upload.Columns.Contains(key))
            {
                var keys = new HashSet<string>(upload.Rows.Cast<DataRow>().Select(r => Convert.ToString(r[key])));
                if (t.Columns.Contains(key))
                    foreach (var r in Rows(t, dongle).Where(r => keys.Contains(Convert.ToString(r[key]))).ToList()) r.Delete();
            }
            Add(t, dongle, upload);
            Save(t);
        }

        internal int Remove(string name, string dongle, string key, IEnumerable<string> values)
        {
            var t = Load(name);
            if (!t.Columns.Contains(key)) return 0;
            var set = new HashSet<string>(values);
            var gone = Rows(t, dongle).Where(r => set.Contains(Convert.ToString(r[key]))).ToList();
            foreach (var r in gone) r.Delete();
            Save(t);
            return gone.Count;
        }

        private static void Add(DataTable t, string dongle, DataTable upload)
        {
            foreach (DataColumn c in upload.Columns)
                if (!t.Columns.Contains(c.ColumnName)) t.Columns.Add(c.ColumnName, c.DataType);
            foreach (DataRow src in upload.Rows)
            {
                var r = t.NewRow();
                foreach (DataColumn c in upload.Columns)
                    r[c.ColumnName] = src[c] is DBNull ? DBNull.Value : ConvertTo(src[c], t.Columns[c.ColumnName].DataType);
                r[Company] = dongle;
                t.Rows.Add(r);
            }
        }

        private static object ConvertTo(object v, Type type) =>
            type == typeof(string) ? Convert.ToString(v, System.Globalization.CultureInfo.InvariantCulture)
            : type.IsInstanceOfType(v) ? v : Convert.ChangeType(v, type, System.Globalization.CultureInfo.InvariantCulture);
    }
}
