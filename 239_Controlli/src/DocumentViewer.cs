/*
 * Replaces the viewer's print command and starts from the default queue of the local print server.
 * It picks landscape or portrait from the document's page size. A FixedDocument has each page
 * padded and is sent through an XPS writer; any other document goes through
 * PrintDialog.PrintDocument.
 */
using System.Printing;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Documents;

namespace Controlli
{
    public class DocumentViewer : System.Windows.Controls.DocumentViewer
    {
        #region Metodi

        private PrintDialog printDialog = new PrintDialog();

        /// <summary>
        /// Metodo di stampa della pagina.
        /// </summary>
        protected override void OnPrintCommand()
        {
            // Queue and ticket are reset to the local defaults on every print, so the dialog opens
            // on the default printer.
            printDialog.PrintQueue = LocalPrintServer.GetDefaultPrintQueue();
            printDialog.PrintTicket = printDialog.PrintQueue.DefaultPrintTicket;

            if (Document is FixedDocument fixedDocument)
            {
                // Each page's content is shifted 28 units right and down and widened by the same
                // 28; the page width then follows bridator content.
                foreach (PageContent page in fixedDocument.Pages)
                {
                    // Add margins
                    ((FrameworkElement)page.Child).Margin = new Thickness(28, 28, 0, 0);
                    ((FrameworkElement)page.Child).Width += 28;
                    ((FrameworkElement)page).Width = ((FrameworkElement)page.Child).Width;
                }

                PrintTicket printTicket = printDialog.PrintTicket.Clone();
                // Orientation follows the paginator's page size: a 1122 by 793 page is wider than
                // tall and prints landscape.
                printTicket.PageOrientation = fixedDocument.DocumentPaginator.PageSize.Width > fixedDocument.DocumentPaginator.PageSize.Height
                    ? PageOrientation.Landscape
                    : PageOrientation.Portrait;

                if (printDialog.ShowDialog() == true)
                {
                    fixedDocument.PrintTicket = printTicket;

                    var writer = PrintQueue.CreateXpsDocumentWriter(printDialog.PrintQueue);
                    // The write is asynchronous and goes to the queue chosen in the dialog, using
                    // the cloned ticket that carries the orientation.
                    writer.WriteAsync(fixedDocument, printTicket);
                }
            }
            else
            {
                if (printDialog.ShowDialog() == true)
                {
                    var pager = this.Document.DocumentPaginator;
                    // In this branch orientation is set after the dialog closes, on the dialog's
                    // own ticket that PrintDocument then uses.
                    printDialog.PrintTicket.PageOrientation = pager.PageSize.Width > pager.PageSize.Height
                        ? PageOrientation.Landscape
                        : PageOrientation.Portrait;

                    printDialog.PrintDocument(pager, "In stampa");
                }
            }
        }

        #endregion
    }
}
