// Stand-in for DevExpress (printing and export engine): a plain document of titled tables that is
// paged for printing and preview and written to export files. No layout engine is rebuilt.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Drawing.Imaging;
using System.Drawing.Printing;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using System.Windows.Forms;

namespace DevExpress.XtraPrinting.Native
{
    /// <summary>One table of a plain document: a caption, column headers and rows of text.</summary>
    internal class DocTable
    {
        public string Caption = "";
        public List<string> Columns = new List<string>();
        public List<string[]> Rows = new List<string[]>();

        /// <summary>Reads the rows of any bindable source: DataTable, DataView, DataSet member, list.</summary>
        public static DocTable FromSource(object source, string member, string caption)
        {
            var t = new DocTable { Caption = caption ?? "" };
            if (source == null) return t;
            IList list = Bind.List(source, member);
            if (list == null) return t;
            PropertyDescriptorCollection props = Bind.Properties(list);
            var cols = props.Cast<PropertyDescriptor>().Where(p => !typeof(IList).IsAssignableFrom(p.PropertyType)).ToList();
            t.Columns.AddRange(cols.Select(p => p.DisplayName));
            foreach (object item in list)
                t.Rows.Add(cols.Select(p => Text(p.GetValue(item))).ToArray());
            return t;
        }

        public static string Text(object v) => v == null || v is DBNull ? "" : Convert.ToString(v);
    }

    /// <summary>Reads bindable sources (DataSet member, DataTable, list source, list) as a list of
    /// items with properties, as Windows Forms binding does.</summary>
    internal static class Bind
    {
        public static IList List(object source, string member)
        {
            if (source is DataSet ds)
            {
                if (!string.IsNullOrEmpty(member) && ds.Tables.Contains(member)) return ds.Tables[member].DefaultView;
                return ds.Tables.Count > 0 ? ds.Tables[0].DefaultView : null;
            }
            if (source is IListSource ls) return ls.GetList();
            if (source is IList l) return l;
            if (source is IEnumerable e && !(source is string)) return e.Cast<object>().ToList();
            return null;
        }

        public static PropertyDescriptorCollection Properties(IList list)
        {
            if (list is ITypedList tl) return tl.GetItemProperties(null);
            if (list.Count > 0 && list[0] != null) return TypeDescriptor.GetProperties(list[0]);
            var it = list.GetType().GetInterfaces().FirstOrDefault(i => i.IsGenericType && i.GetGenericTypeDefinition() == typeof(IList<>));
            return it != null ? TypeDescriptor.GetProperties(it.GetGenericArguments()[0]) : new PropertyDescriptorCollection(null);
        }
    }

    internal static class Xml
    {
        /// <summary>Loads a whole XML layout from a stream (from its start when it can seek), ignoring
        /// the zero bytes a MemoryStream.GetBuffer copy leaves after the document.</summary>
        public static System.Xml.Linq.XDocument Load(Stream stream)
        {
            if (stream.CanSeek) stream.Seek(0, SeekOrigin.Begin);
            var ms = new MemoryStream();
            stream.CopyTo(ms);
            byte[] b = ms.ToArray(); int n = b.Length;
            while (n > 0 && b[n - 1] == 0) n--;
            return System.Xml.Linq.XDocument.Load(new MemoryStream(b, 0, n));
        }
    }

    /// <summary>A document of free lines and tables, paged on demand.</summary>
    internal class PlainDocument
    {
        public string Title = "";
        public List<string> Lines = new List<string>();
        public List<DocTable> Tables = new List<DocTable>();
        public List<Image> Images = new List<Image>();
        public Font Font = new Font("Tahoma", 9f);
        public bool RightToLeft = true;

        public bool IsEmpty => Lines.Count == 0 && Images.Count == 0 && Tables.All(t => t.Rows.Count == 0 && t.Columns.Count == 0);

        /// <summary>Entries laid out one per printed row: text line, table header or table row.</summary>
        class Entry { public string Text; public string[] Cells; public bool Header; public Image Image; }

        List<Entry> Entries()
        {
            var e = new List<Entry>();
            if (!string.IsNullOrEmpty(Title)) e.Add(new Entry { Text = Title, Header = true });
            e.AddRange(Lines.Select(l => new Entry { Text = l }));
            foreach (var img in Images) e.Add(new Entry { Image = img });
            foreach (var t in Tables)
            {
                if (!string.IsNullOrEmpty(t.Caption)) e.Add(new Entry { Text = t.Caption, Header = true });
                if (t.Columns.Count > 0) e.Add(new Entry { Cells = t.Columns.ToArray(), Header = true });
                e.AddRange(t.Rows.Select(r => new Entry { Cells = r }));
            }
            return e;
        }

        /// <summary>Splits the entries into pages that fit the given printable height.</summary>
        List<List<Entry>> Paginate(Rectangle bounds)
        {
            var pages = new List<List<Entry>>();
            if (IsEmpty) return pages;
            var page = new List<Entry>(); int used = 0; int lh = Font.Height + 4;
            foreach (var en in Entries())
            {
                int h = en.Image != null ? Math.Min(bounds.Height, ImageHeight(en.Image, bounds)) : lh;
                if (used + h > bounds.Height && page.Count > 0) { pages.Add(page); page = new List<Entry>(); used = 0; }
                page.Add(en); used += h;
            }
            if (page.Count > 0) pages.Add(page);
            return pages;
        }

        static int ImageHeight(Image img, Rectangle b) => img.Width <= b.Width ? img.Height : (int)(img.Height * (double)b.Width / img.Width);

        public int PageCount(Rectangle bounds) => Paginate(bounds).Count;

        void DrawPage(Graphics g, Rectangle b, List<Entry> page)
        {
            int y = b.Top; int lh = Font.Height + 4;
            var sf = new StringFormat(StringFormatFlags.NoWrap) { Trimming = StringTrimming.EllipsisCharacter, LineAlignment = StringAlignment.Center };
            if (RightToLeft) sf.FormatFlags |= StringFormatFlags.DirectionRightToLeft;
            using (var bold = new Font(Font, FontStyle.Bold))
            foreach (var en in page)
            {
                if (en.Image != null)
                {
                    int h = Math.Min(b.Height, ImageHeight(en.Image, b));
                    int w = en.Image.Width <= b.Width ? en.Image.Width : b.Width;
                    g.DrawImage(en.Image, new Rectangle(b.Left, y, w, h)); y += h; continue;
                }
                var f = en.Header ? bold : Font;
                if (en.Cells == null)
                    g.DrawString(en.Text ?? "", f, Brushes.Black, new RectangleF(b.Left, y, b.Width, lh), sf);
                else
                {
                    int n = Math.Max(1, en.Cells.Length); float cw = (float)b.Width / n;
                    for (int i = 0; i < en.Cells.Length; i++)
                    {
                        float x = RightToLeft ? b.Right - (i + 1) * cw : b.Left + i * cw;
                        var r = new RectangleF(x, y, cw, lh);
                        g.DrawString(en.Cells[i] ?? "", f, Brushes.Black, r, sf);
                        g.DrawRectangle(Pens.Gray, r.X, r.Y, r.Width, r.Height);
                    }
                }
                y += lh;
            }
        }

        /// <summary>A PrintDocument that prints this document page by page.</summary>
        public PrintDocument CreatePrintDocument(string name)
        {
            var pd = new PrintDocument { DocumentName = string.IsNullOrEmpty(name) ? Title : name };
            List<List<Entry>> pages = null; int index = 0;
            pd.BeginPrint += (s, e) => { pages = null; index = 0; };
            pd.PrintPage += (s, e) =>
            {
                if (pages == null) pages = Paginate(e.MarginBounds);
                if (pages.Count > 0) DrawPage(e.Graphics, e.MarginBounds, pages[index]);
                index++;
                e.HasMorePages = index < pages.Count;
            };
            return pd;
        }

        /// <summary>Shows the rendered pages in a scrolling window with a print button; it needs no
        /// installed printer to show them.</summary>
        public void ShowPreview(string name, bool modal, Form owner = null, Size? pageSize = null, Action print = null)
        {
            var form = new Form { Text = string.IsNullOrEmpty(name) ? Title : name, Width = 900, Height = 700, StartPosition = FormStartPosition.CenterScreen };
            var pages = new FlowLayoutPanel { Dock = DockStyle.Fill, AutoScroll = true, FlowDirection = FlowDirection.TopDown, WrapContents = false, BackColor = Color.DimGray };
            var bar = new ToolStrip();
            var printButton = new ToolStripButton("Print");
            printButton.Click += (s, e) => { try { (print ?? (() => Print(null, true)))(); } catch (Exception ex) { MessageBox.Show(ex.Message, form.Text); } };
            var status = new ToolStripLabel();
            bar.Items.Add(printButton); bar.Items.Add(status);
            var rendered = RenderPages(pageSize ?? new Size(827, 1169));
            foreach (var bmp in rendered)
                pages.Controls.Add(new PictureBox { Image = bmp, SizeMode = PictureBoxSizeMode.AutoSize, Margin = new Padding(10) });
            status.Text = rendered.Count + " page(s)";
            form.Controls.Add(pages); form.Controls.Add(bar);
            if (modal) { using (form) form.ShowDialog(owner); } else form.Show(owner);
        }

        public void Print(string printerName, bool withDialog)
        {
            var pd = CreatePrintDocument(Title);
            if (!string.IsNullOrEmpty(printerName)) pd.PrinterSettings.PrinterName = printerName;
            if (withDialog)
            {
                using (var dlg = new PrintDialog { Document = pd, UseEXDialog = true })
                    if (dlg.ShowDialog() != DialogResult.OK) return;
            }
            pd.Print();
        }

        /// <summary>Renders every page to a bitmap, one pixel a hundredth of an inch (A4 by default).</summary>
        public List<Bitmap> RenderPages() => RenderPages(new Size(827, 1169));

        public List<Bitmap> RenderPages(Size size)
        {
            var b = new Rectangle(60, 60, size.Width - 120, size.Height - 120);
            var result = new List<Bitmap>();
            foreach (var page in Paginate(b))
            {
                var bmp = new Bitmap(size.Width, size.Height);
                using (var g = Graphics.FromImage(bmp)) { g.Clear(Color.White); DrawPage(g, b, page); }
                result.Add(bmp);
            }
            return result;
        }

        // ---- export ----

        IEnumerable<DocTable> AllTables()
        {
            if (Lines.Count > 0 || !string.IsNullOrEmpty(Title))
            {
                var t = new DocTable { Caption = Title };
                t.Rows.AddRange(Lines.Select(l => new[] { l }));
                yield return t;
            }
            foreach (var t in Tables) yield return t;
        }

        public void Export(string path, string format)
        {
            switch (format.ToLowerInvariant())
            {
                case "xlsx": WriteXlsx(path); break;
                case "pdf": WritePdf(path); break;
                case "rtf": File.WriteAllText(path, Rtf(), Encoding.ASCII); break;
                case "mht": File.WriteAllText(path, Mht(), Encoding.UTF8); break;
                case "csv": case "txt": File.WriteAllText(path, Csv(format == "txt" ? "\t" : ","), Encoding.UTF8); break;
                case "docx": WriteDocx(path); break;
                default: File.WriteAllText(path, Html(), Encoding.UTF8); break; // html, xls (Excel reads an HTML table)
            }
        }

        public string Html()
        {
            var sb = new StringBuilder("<html><head><meta charset=\"utf-8\"><title>")
                .Append(WebUtility.HtmlEncode(Title)).Append("</title></head><body")
                .Append(RightToLeft ? " dir=\"rtl\"" : "").Append(">\n");
            foreach (var t in AllTables())
            {
                if (!string.IsNullOrEmpty(t.Caption)) sb.Append("<h3>").Append(WebUtility.HtmlEncode(t.Caption)).Append("</h3>\n");
                sb.Append("<table border=\"1\">\n");
                if (t.Columns.Count > 0) sb.Append("<tr>").Append(string.Concat(t.Columns.Select(c => "<th>" + WebUtility.HtmlEncode(c) + "</th>"))).Append("</tr>\n");
                foreach (var r in t.Rows) sb.Append("<tr>").Append(string.Concat(r.Select(c => "<td>" + WebUtility.HtmlEncode(c) + "</td>"))).Append("</tr>\n");
                sb.Append("</table>\n");
            }
            foreach (var img in Images)
            {
                using (var ms = new MemoryStream()) { img.Save(ms, ImageFormat.Png); sb.Append("<img src=\"data:image/png;base64,").Append(Convert.ToBase64String(ms.ToArray())).Append("\"/>\n"); }
            }
            return sb.Append("</body></html>\n").ToString();
        }

        string Mht() => "MIME-Version: 1.0\r\nContent-Type: multipart/related; boundary=\"----=_NextPart\"\r\n\r\n------=_NextPart\r\n" +
                        "Content-Type: text/html; charset=\"utf-8\"\r\nContent-Transfer-Encoding: 8bit\r\n\r\n" + Html() + "\r\n------=_NextPart--\r\n";

        string Csv(string sep)
        {
            var sb = new StringBuilder();
            Func<string, string> q = s => sep == "," && (s.Contains(",") || s.Contains("\"") || s.Contains("\n")) ? "\"" + s.Replace("\"", "\"\"") + "\"" : s;
            foreach (var t in AllTables())
            {
                if (t.Columns.Count > 0) sb.AppendLine(string.Join(sep, t.Columns.Select(q)));
                foreach (var r in t.Rows) sb.AppendLine(string.Join(sep, r.Select(q)));
            }
            return sb.ToString();
        }

        static string RtfText(string s)
        {
            var sb = new StringBuilder();
            foreach (char c in s ?? "")
                if (c == '\\' || c == '{' || c == '}') sb.Append('\\').Append(c);
                else if (c > 127) sb.Append("\\u").Append((short)c).Append('?');
                else sb.Append(c);
            return sb.ToString();
        }

        string Rtf()
        {
            var sb = new StringBuilder("{\\rtf1\\ansi\\deff0{\\fonttbl{\\f0 Tahoma;}}\\f0\\fs18\n");
            foreach (var t in AllTables())
            {
                if (!string.IsNullOrEmpty(t.Caption)) sb.Append("{\\b ").Append(RtfText(t.Caption)).Append("}\\par\n");
                if (t.Columns.Count > 0) sb.Append("{\\b ").Append(RtfText(string.Join("\t", t.Columns))).Append("}\\par\n");
                foreach (var r in t.Rows) sb.Append(RtfText(string.Join("\t", r))).Append("\\par\n");
            }
            return sb.Append("}").ToString();
        }

        static string XmlText(string s) => WebUtility.HtmlEncode(s ?? "");

        static void Put(ZipWriter zip, string name, string text) => zip.Add(name, new UTF8Encoding(false).GetBytes(text));

        void WriteXlsx(string path)
        {
            if (File.Exists(path)) File.Delete(path);
            var tables = AllTables().ToList();
            if (tables.Count == 0) tables.Add(new DocTable());
            using (var zip = new ZipWriter(path))
            {
                var ct = new StringBuilder("<?xml version=\"1.0\" encoding=\"UTF-8\"?><Types xmlns=\"http://schemas.openxmlformats.org/package/2006/content-types\">" +
                    "<Default Extension=\"rels\" ContentType=\"application/vnd.openxmlformats-package.relationships+xml\"/><Default Extension=\"xml\" ContentType=\"application/xml\"/>" +
                    "<Override PartName=\"/xl/workbook.xml\" ContentType=\"application/vnd.openxmlformats-officedocument.spreadsheetml.sheet.main+xml\"/>");
                var sheets = new StringBuilder(); var rels = new StringBuilder();
                for (int i = 1; i <= tables.Count; i++)
                {
                    ct.Append("<Override PartName=\"/xl/worksheets/sheet" + i + ".xml\" ContentType=\"application/vnd.openxmlformats-officedocument.spreadsheetml.worksheet+xml\"/>");
                    sheets.Append("<sheet name=\"Sheet" + i + "\" sheetId=\"" + i + "\" r:id=\"rId" + i + "\"/>");
                    rels.Append("<Relationship Id=\"rId" + i + "\" Type=\"http://schemas.openxmlformats.org/officeDocument/2006/relationships/worksheet\" Target=\"worksheets/sheet" + i + ".xml\"/>");
                    var t = tables[i - 1]; var sd = new StringBuilder();
                    var all = new List<string[]>();
                    if (!string.IsNullOrEmpty(t.Caption)) all.Add(new[] { t.Caption });
                    if (t.Columns.Count > 0) all.Add(t.Columns.ToArray());
                    all.AddRange(t.Rows);
                    for (int r = 0; r < all.Count; r++)
                    {
                        sd.Append("<row r=\"" + (r + 1) + "\">");
                        foreach (var c in all[r])
                            sd.Append(double.TryParse(c, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, out var d)
                                ? "<c><v>" + d.ToString(System.Globalization.CultureInfo.InvariantCulture) + "</v></c>"
                                : "<c t=\"inlineStr\"><is><t>" + XmlText(c) + "</t></is></c>");
                        sd.Append("</row>");
                    }
                    Put(zip, "xl/worksheets/sheet" + i + ".xml", "<?xml version=\"1.0\" encoding=\"UTF-8\"?><worksheet xmlns=\"http://schemas.openxmlformats.org/spreadsheetml/2006/main\"><sheetData>" + sd + "</sheetData></worksheet>");
                }
                Put(zip, "[Content_Types].xml", ct.Append("</Types>").ToString());
                Put(zip, "_rels/.rels", "<?xml version=\"1.0\" encoding=\"UTF-8\"?><Relationships xmlns=\"http://schemas.openxmlformats.org/package/2006/relationships\"><Relationship Id=\"rId1\" Type=\"http://schemas.openxmlformats.org/officeDocument/2006/relationships/officeDocument\" Target=\"xl/workbook.xml\"/></Relationships>");
                Put(zip, "xl/workbook.xml", "<?xml version=\"1.0\" encoding=\"UTF-8\"?><workbook xmlns=\"http://schemas.openxmlformats.org/spreadsheetml/2006/main\" xmlns:r=\"http://schemas.openxmlformats.org/officeDocument/2006/relationships\"><sheets>" + sheets + "</sheets></workbook>");
                Put(zip, "xl/_rels/workbook.xml.rels", "<?xml version=\"1.0\" encoding=\"UTF-8\"?><Relationships xmlns=\"http://schemas.openxmlformats.org/package/2006/relationships\">" + rels + "</Relationships>");
            }
        }

        void WriteDocx(string path)
        {
            if (File.Exists(path)) File.Delete(path);
            var body = new StringBuilder();
            Action<string, bool> para = (s, bold) => body.Append("<w:p>" + (RightToLeft ? "<w:pPr><w:bidi/></w:pPr>" : "") + "<w:r>" + (bold ? "<w:rPr><w:b/></w:rPr>" : "") + "<w:t xml:space=\"preserve\">" + XmlText(s) + "</w:t></w:r></w:p>");
            foreach (var t in AllTables())
            {
                if (!string.IsNullOrEmpty(t.Caption)) para(t.Caption, true);
                if (t.Columns.Count > 0) para(string.Join("\t", t.Columns), true);
                foreach (var r in t.Rows) para(string.Join("\t", r), false);
            }
            using (var zip = new ZipWriter(path))
            {
                Put(zip, "[Content_Types].xml", "<?xml version=\"1.0\" encoding=\"UTF-8\"?><Types xmlns=\"http://schemas.openxmlformats.org/package/2006/content-types\"><Default Extension=\"rels\" ContentType=\"application/vnd.openxmlformats-package.relationships+xml\"/><Default Extension=\"xml\" ContentType=\"application/xml\"/><Override PartName=\"/word/document.xml\" ContentType=\"application/vnd.openxmlformats-officedocument.wordprocessingml.document.main+xml\"/></Types>");
                Put(zip, "_rels/.rels", "<?xml version=\"1.0\" encoding=\"UTF-8\"?><Relationships xmlns=\"http://schemas.openxmlformats.org/package/2006/relationships\"><Relationship Id=\"rId1\" Type=\"http://schemas.openxmlformats.org/officeDocument/2006/relationships/officeDocument\" Target=\"word/document.xml\"/></Relationships>");
                Put(zip, "word/document.xml", "<?xml version=\"1.0\" encoding=\"UTF-8\"?><w:document xmlns:w=\"http://schemas.openxmlformats.org/wordprocessingml/2006/main\"><w:body>" + body + "</w:body></w:document>");
            }
        }

        /// <summary>A PDF with one JPEG image per rendered page, so any script prints as drawn.</summary>
        void WritePdf(string path)
        {
            var pages = RenderPages();
            if (pages.Count == 0) pages.Add(new Bitmap(827, 1169));
            using (var fs = new FileStream(path, FileMode.Create))
            {
                var offsets = new List<long>();
                Action<string> w = s => { var b = Encoding.ASCII.GetBytes(s); fs.Write(b, 0, b.Length); };
                w("%PDF-1.4\n");
                int n = pages.Count; // objects: 1 catalog, 2 pages, then per page: page, content, image
                var kids = string.Join(" ", Enumerable.Range(0, n).Select(i => (3 + i * 3) + " 0 R"));
                offsets.Add(fs.Position); w("1 0 obj<</Type/Catalog/Pages 2 0 R>>endobj\n");
                offsets.Add(fs.Position); w("2 0 obj<</Type/Pages/Kids[" + kids + "]/Count " + n + ">>endobj\n");
                for (int i = 0; i < n; i++)
                {
                    int p = 3 + i * 3; var bmp = pages[i];
                    byte[] jpg; using (var ms = new MemoryStream()) { bmp.Save(ms, ImageFormat.Jpeg); jpg = ms.ToArray(); }
                    string content = "q 595 0 0 842 0 0 cm /Im0 Do Q";
                    offsets.Add(fs.Position); w(p + " 0 obj<</Type/Page/Parent 2 0 R/MediaBox[0 0 595 842]/Resources<</XObject<</Im0 " + (p + 2) + " 0 R>>>>/Contents " + (p + 1) + " 0 R>>endobj\n");
                    offsets.Add(fs.Position); w((p + 1) + " 0 obj<</Length " + content.Length + ">>stream\n" + content + "\nendstream endobj\n");
                    offsets.Add(fs.Position); w((p + 2) + " 0 obj<</Type/XObject/Subtype/Image/Width " + bmp.Width + "/Height " + bmp.Height + "/ColorSpace/DeviceRGB/BitsPerComponent 8/Filter/DCTDecode/Length " + jpg.Length + ">>stream\n");
                    fs.Write(jpg, 0, jpg.Length); w("\nendstream endobj\n");
                }
                long xref = fs.Position;
                w("xref\n0 " + (offsets.Count + 1) + "\n0000000000 65535 f \n");
                foreach (var o in offsets) w(o.ToString("D10") + " 00000 n \n");
                w("trailer<</Size " + (offsets.Count + 1) + "/Root 1 0 R>>\nstartxref\n" + xref + "\n%%EOF\n");
            }
        }
    }

    /// <summary>Writes a zip package with stored (uncompressed) entries, enough for OOXML files.</summary>
    internal sealed class ZipWriter : IDisposable
    {
        readonly FileStream fs; readonly MemoryStream central = new MemoryStream(); int count;
        static readonly uint[] crcTable = Enumerable.Range(0, 256).Select(n =>
        {
            uint c = (uint)n;
            for (int k = 0; k < 8; k++) c = (c & 1) != 0 ? 0xEDB88320u ^ (c >> 1) : c >> 1;
            return c;
        }).ToArray();

        public ZipWriter(string path) { fs = new FileStream(path, FileMode.Create); }

        static uint Crc(byte[] data)
        {
            uint c = 0xFFFFFFFFu;
            foreach (byte b in data) c = crcTable[(c ^ b) & 0xFF] ^ (c >> 8);
            return c ^ 0xFFFFFFFFu;
        }

        public void Add(string name, byte[] data)
        {
            byte[] n = Encoding.UTF8.GetBytes(name); uint crc = Crc(data); uint offset = (uint)fs.Position;
            var h = new BinaryWriter(fs);
            h.Write(0x04034b50u); h.Write((ushort)20); h.Write((ushort)0x0800); h.Write((ushort)0); h.Write(0u);
            h.Write(crc); h.Write((uint)data.Length); h.Write((uint)data.Length); h.Write((ushort)n.Length); h.Write((ushort)0);
            h.Write(n); h.Write(data); h.Flush();
            var c = new BinaryWriter(central);
            c.Write(0x02014b50u); c.Write((ushort)20); c.Write((ushort)20); c.Write((ushort)0x0800); c.Write((ushort)0); c.Write(0u);
            c.Write(crc); c.Write((uint)data.Length); c.Write((uint)data.Length); c.Write((ushort)n.Length); c.Write((ushort)0); c.Write((ushort)0);
            c.Write((ushort)0); c.Write((ushort)0); c.Write(0u); c.Write(offset); c.Write(n); c.Flush();
            count++;
        }

        public void Dispose()
        {
            uint start = (uint)fs.Position; byte[] cd = central.ToArray(); fs.Write(cd, 0, cd.Length);
            var e = new BinaryWriter(fs);
            e.Write(0x06054b50u); e.Write((ushort)0); e.Write((ushort)0); e.Write((ushort)count); e.Write((ushort)count);
            e.Write((uint)cd.Length); e.Write(start); e.Write((ushort)0); e.Flush();
            fs.Dispose();
        }
    }
}
