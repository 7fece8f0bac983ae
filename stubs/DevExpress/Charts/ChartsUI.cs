// Stand-in for DevExpress (DevExpress.XtraCharts.UI): the chart ribbon's pages, groups, buttons and
// gallery items. A ChartBarController binds them to one chart: gallery items change the series' view,
// the buttons run a plain designer, save or load a template, preview, print and export the chart.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing.Imaging;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using DevExpress.XtraBars;
using DevExpress.XtraBars.Commands;
using DevExpress.XtraBars.Ribbon;

namespace DevExpress.XtraCharts.UI
{
    /// <summary>Binds the chart ribbon items to a chart: they are enabled only while it is set.</summary>
    public class ChartBarController : Component, ISupportInitialize
    {
        ChartControl control;
        public ChartBarController() { }
        public ChartBarController(IContainer container) { container?.Add(this); }
        public List<BarItem> BarItems { get; } = new List<BarItem>();
        public void BeginInit() { }
        public void EndInit() { Bind(); }

        public ChartControl Control { get => control; set { control = value; Bind(); } }

        /// <summary>
        /// Here an item is enabled only by whether a chart is set. DevExpress's controller also
        /// updates each item from the state of its command.
        /// </summary>
        void Bind()
        {
            foreach (var item in BarItems)
            {
                if (item is IChartCommandItem c) c.Chart = control;
                item.Enabled = control != null;
                var galleries = new List<DevExpress.XtraBars.Ribbon.Gallery.BaseGallery>();
                if (item is BarButtonItem b && b.DropDownControl is CommandBarGalleryDropDown dd) galleries.Add(dd.Gallery);
                if (item is RibbonGalleryBarItem rg) galleries.Add(rg.Gallery);
                // The stub fills the palette gallery only while the gallery has no groups, and
                // each palette appears only as a caption from PaletteNames. DevExpress's palette
                // gallery shows each palette's colors.
                if (item is ChangePaletteGalleryBaseItem && galleries.Count > 0 && galleries[0].Groups.Count == 0)
                {
                    var g = new GalleryItemGroup { Caption = "Palettes" };
                    g.Items.AddRange(ChartControl.PaletteNames.Select(n => (GalleryItem)new ChangePaletteGalleryItem(n)));
                    galleries[0].Groups.Add(g);
                }
                foreach (var gi in galleries.SelectMany(g => g.Groups).SelectMany(g => g.Items).OfType<IChartCommandItem>()) gi.Chart = control;
            }
        }
    }

    internal interface IChartCommandItem { ChartControl Chart { get; set; } }

    /// <summary>A gallery item that turns every series of the chart into one view type.</summary>
    public class ChartCommandGalleryItem : GalleryItem, IChartCommandItem
    {
        readonly ViewType viewType;
        /// <summary>
        /// These stub items set no caption or image, so they show only what is assigned to them
        /// from outside. DevExpress's chart-type gallery items come with their own caption and
        /// picture.
        /// </summary>
        protected ChartCommandGalleryItem(ViewType viewType) { this.viewType = viewType; }
        public ChartControl Chart { get; set; }
        protected internal override void OnItemClick()
        {
            if (Chart != null)
            {
                foreach (var s in Chart.Series) s.View = SeriesViewBase.Create(viewType);
                Chart.Invalidate();
            }
            base.OnItemClick();
        }
    }

    internal class ChangePaletteGalleryItem : GalleryItem, IChartCommandItem
    {
        public ChangePaletteGalleryItem(string palette) { Caption = palette; }
        public ChartControl Chart { get; set; }
        protected internal override void OnItemClick()
        {
            if (Chart != null) { Chart.PaletteName = Caption; Chart.Invalidate(); }
            base.OnItemClick();
        }
    }

    /// <summary>A chart ribbon button; a click runs its command on the bound chart.</summary>
    public class ChartCommandBarItem : BarButtonItem, IChartCommandItem
    {
        public ChartControl Chart { get; set; }
        protected virtual void Run(ChartControl chart) { }
        protected override void OnClick(BarItemLink link)
        {
            if (Chart != null) Run(Chart);
            base.OnClick(link);
        }

        internal static string AskPath(string filter, bool save)
        {
            using (FileDialog d = save ? (FileDialog)new SaveFileDialog() : new OpenFileDialog())
            {
                d.Filter = filter;
                return d.ShowDialog() == DialogResult.OK ? d.FileName : null;
            }
        }
    }

    /// <summary>Writes the chart to a file the user picks.</summary>
    public class ExportChartItemBase : ChartCommandBarItem
    {
        readonly string filter; readonly Action<ChartControl, string> export;
        protected ExportChartItemBase(string caption, string filter, Action<ChartControl, string> export) { Caption = caption; this.filter = filter; this.export = export; }
        protected override void Run(ChartControl chart)
        {
            string path = AskPath(filter, true);
            if (path != null) export(chart, path);
        }
    }

    public class RunDesignerChartItem : ChartCommandBarItem
    {
        public RunDesignerChartItem() { Caption = "Run Designer"; }
        protected override void Run(ChartControl chart) => chart.ShowDesigner();
    }

    public class SaveAsTemplateChartItem : ChartCommandBarItem
    {
        public SaveAsTemplateChartItem() { Caption = "Save as Template"; }
        protected override void Run(ChartControl chart)
        {
            string path = AskPath("Chart template (*.xml)|*.xml", true);
            if (path != null) using (var fs = File.Create(path)) chart.SaveToStream(fs);
        }
    }

    public class LoadTemplateChartItem : ChartCommandBarItem
    {
        public LoadTemplateChartItem() { Caption = "Load Template"; }
        protected override void Run(ChartControl chart)
        {
            string path = AskPath("Chart template (*.xml)|*.xml", false);
            if (path != null) using (var fs = File.OpenRead(path)) chart.LoadFromStream(fs);
        }
    }

    public class PrintPreviewChartItem : ChartCommandBarItem
    {
        public PrintPreviewChartItem() { Caption = "Print Preview"; }
        protected override void Run(ChartControl chart) => chart.ShowPrintPreview();
    }

    public class PrintChartItem : ChartCommandBarItem
    {
        public PrintChartItem() { Caption = "Print"; }
        protected override void Run(ChartControl chart) => chart.PrintWithDialog();
    }

    public class ExportToPDFChartItem : ExportChartItemBase { public ExportToPDFChartItem() : base("PDF", "PDF (*.pdf)|*.pdf", (c, p) => c.ExportToPdf(p)) { } }
    public class ExportToHTMLChartItem : ExportChartItemBase { public ExportToHTMLChartItem() : base("HTML", "HTML (*.html)|*.html", (c, p) => c.ExportToHtml(p)) { } }
    public class ExportToMHTChartItem : ExportChartItemBase { public ExportToMHTChartItem() : base("MHT", "MHT (*.mht)|*.mht", (c, p) => c.ExportToMht(p)) { } }
    public class ExportToXLSChartItem : ExportChartItemBase { public ExportToXLSChartItem() : base("XLS", "Excel (*.xls)|*.xls", (c, p) => c.ExportToXls(p)) { } }
    public class ExportToXLSXChartItem : ExportChartItemBase { public ExportToXLSXChartItem() : base("XLSX", "Excel (*.xlsx)|*.xlsx", (c, p) => c.ExportToXlsx(p)) { } }
    public class ExportToRTFChartItem : ExportChartItemBase { public ExportToRTFChartItem() : base("RTF", "RTF (*.rtf)|*.rtf", (c, p) => c.ExportToRtf(p)) { } }
    public class ExportToBMPChartItem : ExportChartItemBase { public ExportToBMPChartItem() : base("BMP", "BMP (*.bmp)|*.bmp", (c, p) => c.ExportToImage(p, ImageFormat.Bmp)) { } }
    public class ExportToGIFChartItem : ExportChartItemBase { public ExportToGIFChartItem() : base("GIF", "GIF (*.gif)|*.gif", (c, p) => c.ExportToImage(p, ImageFormat.Gif)) { } }
    public class ExportToJPEGChartItem : ExportChartItemBase { public ExportToJPEGChartItem() : base("JPEG", "JPEG (*.jpg)|*.jpg", (c, p) => c.ExportToImage(p, ImageFormat.Jpeg)) { } }
    public class ExportToPNGChartItem : ExportChartItemBase { public ExportToPNGChartItem() : base("PNG", "PNG (*.png)|*.png", (c, p) => c.ExportToImage(p, ImageFormat.Png)) { } }
    public class ExportToTIFFChartItem : ExportChartItemBase { public ExportToTIFFChartItem() : base("TIFF", "TIFF (*.tif)|*.tif", (c, p) => c.ExportToImage(p, ImageFormat.Tiff)) { } }

    // Buttons that open a gallery or a sub-menu of the commands above.
    public class CreateBarBaseItem : BarButtonItem { }
    /// <summary>
    /// Like CreateBarBaseItem, these stub buttons get no caption, image or drop-down of their own.
    /// In DevExpress each opens its own gallery of chart types.
    /// </summary>
    public class CreateLineBaseItem : BarButtonItem { }
    public class CreatePieBaseItem : BarButtonItem { }
    public class CreateRotatedBarBaseItem : BarButtonItem { }
    public class CreateAreaBaseItem : BarButtonItem { }
    public class CreateOtherSeriesTypesBaseItem : BarButtonItem { }
    public class ChangePaletteGalleryBaseItem : BarButtonItem { }
    public class ChangeAppearanceGalleryBaseItem : RibbonGalleryBarItem { }
    public class CreateExportBaseItem : BarSubItem { public CreateExportBaseItem() { Caption = "Export"; } }
    public class CreateExportToImageBaseItem : BarSubItem { public CreateExportToImageBaseItem() { Caption = "Export to Image"; } }

    // The chart ribbon's category, pages and groups.
    public class ChartRibbonPageCategory : RibbonPageCategory { public ChartControl Control { get; set; } }
    public class CreateChartRibbonPage : RibbonPage { }
    public class CreateChartOtherRibbonPage : RibbonPage { }
    public class ChartTypeRibbonPageGroup : RibbonPageGroup { }
    public class ChartAppearanceRibbonPageGroup : RibbonPageGroup { }
    public class ChartWizardRibbonPageGroup : RibbonPageGroup { }
    public class ChartTemplatesRibbonPageGroup : RibbonPageGroup { }
    public class ChartPrintExportRibbonPageGroup : RibbonPageGroup { }

    // Gallery groups and the gallery items of every series view.
    public class ChartControlCommandGalleryItemGroup2DArea : GalleryItemGroup { }
    public class ChartControlCommandGalleryItemGroup2DBar : GalleryItemGroup { }
    public class ChartControlCommandGalleryItemGroup2DColumn : GalleryItemGroup { }
    public class ChartControlCommandGalleryItemGroup2DLine : GalleryItemGroup { }
    public class ChartControlCommandGalleryItemGroup2DPie : GalleryItemGroup { }
    public class ChartControlCommandGalleryItemGroup3DArea : GalleryItemGroup { }
    public class ChartControlCommandGalleryItemGroup3DColumn : GalleryItemGroup { }
    public class ChartControlCommandGalleryItemGroup3DLine : GalleryItemGroup { }
    public class ChartControlCommandGalleryItemGroup3DPie : GalleryItemGroup { }
    public class ChartControlCommandGalleryItemGroupConeColumn : GalleryItemGroup { }
    public class ChartControlCommandGalleryItemGroupCylinderColumn : GalleryItemGroup { }
    public class ChartControlCommandGalleryItemGroupFinancial : GalleryItemGroup { }
    public class ChartControlCommandGalleryItemGroupFunnel : GalleryItemGroup { }
    public class ChartControlCommandGalleryItemGroupGantt : GalleryItemGroup { }
    public class ChartControlCommandGalleryItemGroupPoint : GalleryItemGroup { }
    public class ChartControlCommandGalleryItemGroupPolar : GalleryItemGroup { }
    public class ChartControlCommandGalleryItemGroupPyramidColumn : GalleryItemGroup { }
    public class ChartControlCommandGalleryItemGroupRadar : GalleryItemGroup { }
    public class ChartControlCommandGalleryItemGroupRange : GalleryItemGroup { }

    public class CreateArea3DChartItem : ChartCommandGalleryItem { public CreateArea3DChartItem() : base(ViewType.Area3D) { } }
    public class CreateAreaChartItem : ChartCommandGalleryItem { public CreateAreaChartItem() : base(ViewType.Area) { } }
    public class CreateBar3DChartItem : ChartCommandGalleryItem { public CreateBar3DChartItem() : base(ViewType.Bar3D) { } }
    public class CreateBarChartItem : ChartCommandGalleryItem { public CreateBarChartItem() : base(ViewType.Bar) { } }
    public class CreateBubbleChartItem : ChartCommandGalleryItem { public CreateBubbleChartItem() : base(ViewType.Bubble) { } }
    public class CreateCandleStickChartItem : ChartCommandGalleryItem { public CreateCandleStickChartItem() : base(ViewType.CandleStick) { } }
    /// <summary>
    /// The cone items use the plain Bar3D family of views and never set a bar model, so they draw
    /// the same bars as the box-shaped items. In DevExpress these items give the 3D bars a cone
    /// shape.
    /// </summary>
    public class CreateConeBar3DChartItem : ChartCommandGalleryItem { public CreateConeBar3DChartItem() : base(ViewType.Bar3D) { } }
    public class CreateConeFullStackedBar3DChartItem : ChartCommandGalleryItem { public CreateConeFullStackedBar3DChartItem() : base(ViewType.FullStackedBar3D) { } }
    public class CreateConeManhattanBarChartItem : ChartCommandGalleryItem { public CreateConeManhattanBarChartItem() : base(ViewType.ManhattanBar) { } }
    public class CreateConeSideBySideFullStackedBar3DChartItem : ChartCommandGalleryItem { public CreateConeSideBySideFullStackedBar3DChartItem() : base(ViewType.SideBySideFullStackedBar3D) { } }
    public class CreateConeSideBySideStackedBar3DChartItem : ChartCommandGalleryItem { public CreateConeSideBySideStackedBar3DChartItem() : base(ViewType.SideBySideStackedBar3D) { } }
    public class CreateConeStackedBar3DChartItem : ChartCommandGalleryItem { public CreateConeStackedBar3DChartItem() : base(ViewType.StackedBar3D) { } }
    /// <summary>
    /// Like the cone items, the cylinder items set no bar model, so they draw the same bars as the
    /// plain 3D items rather than cylinders as in DevExpress.
    /// </summary>
    public class CreateCylinderBar3DChartItem : ChartCommandGalleryItem { public CreateCylinderBar3DChartItem() : base(ViewType.Bar3D) { } }
    public class CreateCylinderFullStackedBar3DChartItem : ChartCommandGalleryItem { public CreateCylinderFullStackedBar3DChartItem() : base(ViewType.FullStackedBar3D) { } }
    public class CreateCylinderManhattanBarChartItem : ChartCommandGalleryItem { public CreateCylinderManhattanBarChartItem() : base(ViewType.ManhattanBar) { } }
    public class CreateCylinderSideBySideFullStackedBar3DChartItem : ChartCommandGalleryItem { public CreateCylinderSideBySideFullStackedBar3DChartItem() : base(ViewType.SideBySideFullStackedBar3D) { } }
    public class CreateCylinderSideBySideStackedBar3DChartItem : ChartCommandGalleryItem { public CreateCylinderSideBySideStackedBar3DChartItem() : base(ViewType.SideBySideStackedBar3D) { } }
    public class CreateCylinderStackedBar3DChartItem : ChartCommandGalleryItem { public CreateCylinderStackedBar3DChartItem() : base(ViewType.StackedBar3D) { } }
    public class CreateDoughnut3DChartItem : ChartCommandGalleryItem { public CreateDoughnut3DChartItem() : base(ViewType.Doughnut3D) { } }
    public class CreateDoughnutChartItem : ChartCommandGalleryItem { public CreateDoughnutChartItem() : base(ViewType.Doughnut) { } }
    public class CreateFullStackedArea3DChartItem : ChartCommandGalleryItem { public CreateFullStackedArea3DChartItem() : base(ViewType.FullStackedArea3D) { } }
    public class CreateFullStackedAreaChartItem : ChartCommandGalleryItem { public CreateFullStackedAreaChartItem() : base(ViewType.FullStackedArea) { } }
    public class CreateFullStackedBar3DChartItem : ChartCommandGalleryItem { public CreateFullStackedBar3DChartItem() : base(ViewType.FullStackedBar3D) { } }
    public class CreateFullStackedBarChartItem : ChartCommandGalleryItem { public CreateFullStackedBarChartItem() : base(ViewType.FullStackedBar) { } }
    public class CreateFullStackedLine3DChartItem : ChartCommandGalleryItem { public CreateFullStackedLine3DChartItem() : base(ViewType.FullStackedLine3D) { } }
    public class CreateFullStackedLineChartItem : ChartCommandGalleryItem { public CreateFullStackedLineChartItem() : base(ViewType.FullStackedLine) { } }
    public class CreateFullStackedSplineArea3DChartItem : ChartCommandGalleryItem { public CreateFullStackedSplineArea3DChartItem() : base(ViewType.FullStackedSplineArea3D) { } }
    public class CreateFullStackedSplineAreaChartItem : ChartCommandGalleryItem { public CreateFullStackedSplineAreaChartItem() : base(ViewType.FullStackedSplineArea) { } }
    public class CreateFullStackedStepAreaChartItem : ChartCommandGalleryItem { public CreateFullStackedStepAreaChartItem() : base(ViewType.FullStackedStepArea) { } }
    public class CreateFunnel3DChartItem : ChartCommandGalleryItem { public CreateFunnel3DChartItem() : base(ViewType.Funnel3D) { } }
    public class CreateFunnelChartItem : ChartCommandGalleryItem { public CreateFunnelChartItem() : base(ViewType.Funnel) { } }
    public class CreateGanttChartItem : ChartCommandGalleryItem { public CreateGanttChartItem() : base(ViewType.Gantt) { } }
    public class CreateLine3DChartItem : ChartCommandGalleryItem { public CreateLine3DChartItem() : base(ViewType.Line3D) { } }
    public class CreateLineChartItem : ChartCommandGalleryItem { public CreateLineChartItem() : base(ViewType.Line) { } }
    public class CreateManhattanBarChartItem : ChartCommandGalleryItem { public CreateManhattanBarChartItem() : base(ViewType.ManhattanBar) { } }
    public class CreateNestedDoughnutChartItem : ChartCommandGalleryItem { public CreateNestedDoughnutChartItem() : base(ViewType.NestedDoughnut) { } }
    public class CreatePie3DChartItem : ChartCommandGalleryItem { public CreatePie3DChartItem() : base(ViewType.Pie3D) { } }
    public class CreatePieChartItem : ChartCommandGalleryItem { public CreatePieChartItem() : base(ViewType.Pie) { } }
    public class CreatePointChartItem : ChartCommandGalleryItem { public CreatePointChartItem() : base(ViewType.Point) { } }
    public class CreatePolarAreaChartItem : ChartCommandGalleryItem { public CreatePolarAreaChartItem() : base(ViewType.PolarArea) { } }
    public class CreatePolarLineChartItem : ChartCommandGalleryItem { public CreatePolarLineChartItem() : base(ViewType.PolarLine) { } }
    public class CreatePolarPointChartItem : ChartCommandGalleryItem { public CreatePolarPointChartItem() : base(ViewType.PolarPoint) { } }
    public class CreatePolarRangeAreaChartItem : ChartCommandGalleryItem { public CreatePolarRangeAreaChartItem() : base(ViewType.PolarRangeArea) { } }
    /// <summary>
    /// The pyramid items set no bar model either, so they draw the same bars as the plain 3D items
    /// rather than pyramids as in DevExpress.
    /// </summary>
    public class CreatePyramidBar3DChartItem : ChartCommandGalleryItem { public CreatePyramidBar3DChartItem() : base(ViewType.Bar3D) { } }
    public class CreatePyramidFullStackedBar3DChartItem : ChartCommandGalleryItem { public CreatePyramidFullStackedBar3DChartItem() : base(ViewType.FullStackedBar3D) { } }
    public class CreatePyramidManhattanBarChartItem : ChartCommandGalleryItem { public CreatePyramidManhattanBarChartItem() : base(ViewType.ManhattanBar) { } }
    public class CreatePyramidSideBySideFullStackedBar3DChartItem : ChartCommandGalleryItem { public CreatePyramidSideBySideFullStackedBar3DChartItem() : base(ViewType.SideBySideFullStackedBar3D) { } }
    public class CreatePyramidSideBySideStackedBar3DChartItem : ChartCommandGalleryItem { public CreatePyramidSideBySideStackedBar3DChartItem() : base(ViewType.SideBySideStackedBar3D) { } }
    public class CreatePyramidStackedBar3DChartItem : ChartCommandGalleryItem { public CreatePyramidStackedBar3DChartItem() : base(ViewType.StackedBar3D) { } }
    public class CreateRadarAreaChartItem : ChartCommandGalleryItem { public CreateRadarAreaChartItem() : base(ViewType.RadarArea) { } }
    public class CreateRadarLineChartItem : ChartCommandGalleryItem { public CreateRadarLineChartItem() : base(ViewType.RadarLine) { } }
    public class CreateRadarPointChartItem : ChartCommandGalleryItem { public CreateRadarPointChartItem() : base(ViewType.RadarPoint) { } }
    public class CreateRadarRangeAreaChartItem : ChartCommandGalleryItem { public CreateRadarRangeAreaChartItem() : base(ViewType.RadarRangeArea) { } }
    public class CreateRangeArea3DChartItem : ChartCommandGalleryItem { public CreateRangeArea3DChartItem() : base(ViewType.RangeArea3D) { } }
    public class CreateRangeAreaChartItem : ChartCommandGalleryItem { public CreateRangeAreaChartItem() : base(ViewType.RangeArea) { } }
    public class CreateRangeBarChartItem : ChartCommandGalleryItem { public CreateRangeBarChartItem() : base(ViewType.RangeBar) { } }
    /// <summary>
    /// The rotated items only pick a bar view and never rotate the diagram, so they give the same
    /// upright bars as the unrotated items. DevExpress's rotated bar items turn the bars to run
    /// horizontally.
    /// </summary>
    public class CreateRotatedBarChartItem : ChartCommandGalleryItem { public CreateRotatedBarChartItem() : base(ViewType.Bar) { } }
    public class CreateRotatedFullStackedBarChartItem : ChartCommandGalleryItem { public CreateRotatedFullStackedBarChartItem() : base(ViewType.FullStackedBar) { } }
    public class CreateRotatedSideBySideFullStackedBarChartItem : ChartCommandGalleryItem { public CreateRotatedSideBySideFullStackedBarChartItem() : base(ViewType.SideBySideFullStackedBar) { } }
    public class CreateRotatedSideBySideStackedBarChartItem : ChartCommandGalleryItem { public CreateRotatedSideBySideStackedBarChartItem() : base(ViewType.SideBySideStackedBar) { } }
    public class CreateRotatedStackedBarChartItem : ChartCommandGalleryItem { public CreateRotatedStackedBarChartItem() : base(ViewType.StackedBar) { } }
    public class CreateScatterLineChartItem : ChartCommandGalleryItem { public CreateScatterLineChartItem() : base(ViewType.ScatterLine) { } }
    public class CreateScatterPolarLineChartItem : ChartCommandGalleryItem { public CreateScatterPolarLineChartItem() : base(ViewType.ScatterPolarLine) { } }
    public class CreateScatterRadarLineChartItem : ChartCommandGalleryItem { public CreateScatterRadarLineChartItem() : base(ViewType.ScatterRadarLine) { } }
    public class CreateSideBySideFullStackedBar3DChartItem : ChartCommandGalleryItem { public CreateSideBySideFullStackedBar3DChartItem() : base(ViewType.SideBySideFullStackedBar3D) { } }
    public class CreateSideBySideFullStackedBarChartItem : ChartCommandGalleryItem { public CreateSideBySideFullStackedBarChartItem() : base(ViewType.SideBySideFullStackedBar) { } }
    public class CreateSideBySideGanttChartItem : ChartCommandGalleryItem { public CreateSideBySideGanttChartItem() : base(ViewType.SideBySideGantt) { } }
    public class CreateSideBySideRangeBarChartItem : ChartCommandGalleryItem { public CreateSideBySideRangeBarChartItem() : base(ViewType.SideBySideRangeBar) { } }
    public class CreateSideBySideStackedBar3DChartItem : ChartCommandGalleryItem { public CreateSideBySideStackedBar3DChartItem() : base(ViewType.SideBySideStackedBar3D) { } }
    public class CreateSideBySideStackedBarChartItem : ChartCommandGalleryItem { public CreateSideBySideStackedBarChartItem() : base(ViewType.SideBySideStackedBar) { } }
    public class CreateSpline3DChartItem : ChartCommandGalleryItem { public CreateSpline3DChartItem() : base(ViewType.Spline3D) { } }
    public class CreateSplineArea3DChartItem : ChartCommandGalleryItem { public CreateSplineArea3DChartItem() : base(ViewType.SplineArea3D) { } }
    public class CreateSplineAreaChartItem : ChartCommandGalleryItem { public CreateSplineAreaChartItem() : base(ViewType.SplineArea) { } }
    public class CreateSplineChartItem : ChartCommandGalleryItem { public CreateSplineChartItem() : base(ViewType.Spline) { } }
    public class CreateStackedArea3DChartItem : ChartCommandGalleryItem { public CreateStackedArea3DChartItem() : base(ViewType.StackedArea3D) { } }
    public class CreateStackedAreaChartItem : ChartCommandGalleryItem { public CreateStackedAreaChartItem() : base(ViewType.StackedArea) { } }
    public class CreateStackedBar3DChartItem : ChartCommandGalleryItem { public CreateStackedBar3DChartItem() : base(ViewType.StackedBar3D) { } }
    public class CreateStackedBarChartItem : ChartCommandGalleryItem { public CreateStackedBarChartItem() : base(ViewType.StackedBar) { } }
    public class CreateStackedLine3DChartItem : ChartCommandGalleryItem { public CreateStackedLine3DChartItem() : base(ViewType.StackedLine3D) { } }
    public class CreateStackedLineChartItem : ChartCommandGalleryItem { public CreateStackedLineChartItem() : base(ViewType.StackedLine) { } }
    public class CreateStackedSplineArea3DChartItem : ChartCommandGalleryItem { public CreateStackedSplineArea3DChartItem() : base(ViewType.StackedSplineArea3D) { } }
    public class CreateStackedSplineAreaChartItem : ChartCommandGalleryItem { public CreateStackedSplineAreaChartItem() : base(ViewType.StackedSplineArea) { } }
    public class CreateStackedStepAreaChartItem : ChartCommandGalleryItem { public CreateStackedStepAreaChartItem() : base(ViewType.StackedStepArea) { } }
    public class CreateStepArea3DChartItem : ChartCommandGalleryItem { public CreateStepArea3DChartItem() : base(ViewType.StepArea3D) { } }
    public class CreateStepAreaChartItem : ChartCommandGalleryItem { public CreateStepAreaChartItem() : base(ViewType.StepArea) { } }
    public class CreateStepLine3DChartItem : ChartCommandGalleryItem { public CreateStepLine3DChartItem() : base(ViewType.StepLine3D) { } }
    public class CreateStepLineChartItem : ChartCommandGalleryItem { public CreateStepLineChartItem() : base(ViewType.StepLine) { } }
    public class CreateStockChartItem : ChartCommandGalleryItem { public CreateStockChartItem() : base(ViewType.Stock) { } }
}
