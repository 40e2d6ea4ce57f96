using System;
using System.Windows;
using System.Windows.Media;
using System.Windows.Documents;
using System.Windows.Controls;
using Libreria;
using System.Printing;
using System.Windows.Markup;
using Controlli;


namespace Main
{
    /// <summary>
    /// Wraps a flow document's paginator. Count, size and source are delegated, and each page is
    /// composed with a date, time and page-number footer.
    /// </summary>
    public class HeaderedFlowDocumentPaginator : DocumentPaginator
    {
        #region Private Fields

        private DocumentPaginator flowDocumentpaginator;

        #endregion Private Fields


        public HeaderedFlowDocumentPaginator(FlowDocument document)
        {
            flowDocumentpaginator = ((IDocumentPaginatorSource)document).DocumentPaginator;
            // Setting PageSize here passes straight through to the wrapped paginator, so the flow
            // document is laid out at bridator own PageWidth by PageHeight.
            this.PageSize = new Size(document.PageWidth
                    , document.PageHeight);
        }

        public override bool IsPageCountValid
        {
            get
            {
                return flowDocumentpaginator.IsPageCountValid;
            }
        }

        public override int PageCount
        {
            get
            {
                return flowDocumentpaginator.PageCount;
            }
        }

        public override Size PageSize
        {
            get
            {
                return flowDocumentpaginator.PageSize;
            }
            set
            {
                flowDocumentpaginator.PageSize = value;
            }
        }

        public override IDocumentPaginatorSource Source
        {
            get
            {
                return flowDocumentpaginator.Source;
            }
        }


        public override DocumentPage GetPage(int pageNumber)
        {
            DocumentPage page = flowDocumentpaginator.GetPage(pageNumber);
            ContainerVisual cv = new ContainerVisual();
            cv.Children.Add(page.Visual);

            // This visual is opened and closed without drawing anything, so it adds an empty layer
            // above the page content.
            DrawingVisual dv = new DrawingVisual();
            using (DrawingContext dc = dv.RenderOpen())
            {
            }

            cv.Children.Add(dv);

            // Crea un elemento visual per stampare il numero di pagina

			DrawingVisual pageNumberVisual = new DrawingVisual();
			
			using (DrawingContext dc = pageNumberVisual.RenderOpen())
			{
				var boldTypeFace = new Typeface("Trebuchet MS");
				// DateTime.Now is read on every call, so each page carries the moment it was
				// rendered, not one time for the whole print job.
				string Data = "Data e ora di stampa " + DateTime.Now.ToString();
				// pageNumber is zero-based, so page 0 is labelled "Pagina 1".
				string NumeroPagina =  " Pagina " + (pageNumber + 1).ToString();
				var text = new FormattedText(Data + NumeroPagina,System.Globalization.CultureInfo.CurrentCulture, System.Windows.FlowDirection.LeftToRight, boldTypeFace, 10, System.Windows.Media.Brushes.Black);
				
                var Piepagina = page.Size.Height - 40 ;
                if (page.Size.Height > page.Size.Width)
                 Piepagina = page.Size.Height - 5;
                // Footer text is anchored 280 units left of the right edge. Portrait pages (taller
                // than wide) place bridator baseline 5 units above the bottom; landscape pages use 40,
                // e.g. an 800×600 page draws at y = 560.
                dc.DrawText(text, new Point(page.Size.Width - 280, Piepagina));
          }
			
			
             cv.Children.Add(pageNumberVisual);

            // The returned page takes the paginator's PageSize, not page.Size, so content and
            // footer are framed by the size set in the constructor.
            Size pageSize = new Size(this.PageSize.Width, this.PageSize.Height);

            Rect boundingBox = new Rect(pageSize);
                      
            DocumentPage copy = new DocumentPage(cv, pageSize, boundingBox, boundingBox);

            return copy;
        }
    }
}
