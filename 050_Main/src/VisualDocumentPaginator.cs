/*
 * Slices the first page of another paginator into page-sized strips for printing. GetPage paints,
 * inside the margins, a VisualBrush whose absolute Viewbox selects the strip at pageNumber times
 * the printable height. PageCount divides the content's height by that same height, so the two
 * stay in step. Only page 0 of the source is read, and it is fetched again on every call to
 * GetPage or PageCount.
 */
using System;
using System.Windows;
using System.Windows.Documents;
using System.Windows.Media;

namespace Main
{
    /// <summary>
    /// Impagina il contenuto della prima pagina di un altro paginatore su pagine della dimensione
    /// data, con il margine dato: ogni pagina mostra la striscia successiva del contenuto.
    /// </summary>
    public class VisualDocumentPaginator : DocumentPaginator
    {
        private readonly DocumentPaginator origine;
        private readonly Size margine;
        private Size dimensionepagina;

        public VisualDocumentPaginator(DocumentPaginator origine, Size dimensionepagina, Size margine)
        {
            this.origine = origine;
            this.dimensionepagina = dimensionepagina;
            this.margine = margine;
        }

        private DocumentPage Contenuto => origine.GetPage(0);

        /// <summary>
        /// Printable area is the page less the margin on both sides. Each side is kept at least 1,
        /// so PageCount never divides by zero. Example: a page 800 high with a margin of 40 gives
        /// 720.
        /// </summary>
        private Size Area => new Size(Math.Max(1, dimensionepagina.Width - 2 * margine.Width), Math.Max(1, dimensionepagina.Height - 2 * margine.Height));

        public override DocumentPage GetPage(int pageNumber)
        {
            var contenuto = Contenuto;
            var area = Area;
            // Stretch None with top-left alignment draws the content at its own scale, so strip N
            // begins at N times the area height. Example: page 2 with an area 720 high shows the
            // content from 1440 to 2160.
            var pennello = new VisualBrush(contenuto.Visual)
            {
                ViewboxUnits = BrushMappingMode.Absolute,
                Viewbox = new Rect(0, pageNumber * area.Height, area.Width, area.Height),
                Stretch = Stretch.None,
                AlignmentX = AlignmentX.Left,
                AlignmentY = AlignmentY.Top
            };
            var pagina = new DrawingVisual();
            using (var dc = pagina.RenderOpen())
                dc.DrawRectangle(pennello, null, new Rect(new Point(margine.Width, margine.Height), area));
            // The bleed box is the whole page; the content box is the printable area shifted by
            // the margin.
            return new DocumentPage(pagina, dimensionepagina, new Rect(dimensionepagina), new Rect(new Point(margine.Width, margine.Height), area));
        }

        public override bool IsPageCountValid => true;

        public override int PageCount
        {
            get
            {
                double altezza = Contenuto.Size.Height;
                // Ceiling gives a partial last strip its own page. Example: content 1500 high over
                // an area 720 high gives 3 pages, and content of height 0 still gives 1.
                return Math.Max(1, (int)Math.Ceiling(altezza / Area.Height));
            }
        }

        public override Size PageSize
        {
            get => dimensionepagina;
            set => dimensionepagina = value;
        }

        public override IDocumentPaginatorSource Source => null;
    }
}
