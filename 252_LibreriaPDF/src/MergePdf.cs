/*
 * Concatenates PDFs, given as memory streams, into one file at filedestinazione. AggiungiPdf
 * queues the streams in order. MergeDocs reads each stream's bytes and, for each source page,
 * opens a new output page, imports the page and draws it through the writer's direct content.
 * Pages rotated 90 or 270 degrees are redrawn with a rotating transform. On the first page of each
 * file a one-space chunk is added carrying a local destination named after the output path.
 */
using System;
using System.Collections.Generic;
using iTextSharp.text;
using iTextSharp.text.pdf;

namespace LibreriaPDF
{
    public class MergePdf
    {
        /// <summary>
        /// Output path, created or overwritten by MergeDocs.
        /// </summary>
        string filedestinazione;
        public int GetFileCount()
        {
            return fileList.Count;
        }

        #region Private Variabili locali

        /// <summary>
        /// The order of addition is the page order in the merged file.
        /// </summary>
        private List<System.IO.MemoryStream> fileList = new List<System.IO.MemoryStream>();

        #endregion Private Variabili locali

        #region Metodi Pubblici

        public MergePdf(string filedestinazione)
        { this.filedestinazione = filedestinazione; }

        public void AggiungiPdf(System.IO.MemoryStream file)
        {
            fileList.Add(file);
        }

        public void MergeDocs()
        {
            Document document = new Document();
            PdfWriter writer = null;

            try
            {
                writer = PdfWriter.GetInstance(document, new System.IO.FileStream(filedestinazione, System.IO.FileMode.Create));
                document.Open();

                // Get a direct content from writer
                PdfContentByte cb = writer.DirectContent;
                PdfImportedPage page;

                int pageOfCurrFile = 0;    // to hold the number of pages of current file
                int rotation = 0;    // to hold the page rotation

                foreach (System.IO.MemoryStream file in fileList)
                {
                    // ToArray copies the whole buffer whatever the stream's position, and it still
                    // works on a MemoryStream that has already been closed.
                    PdfReader reader = new PdfReader(file.ToArray());
                    pageOfCurrFile = reader.NumberOfPages;

                    // Copy content of current page to new file object
                    for (var i = 0; i < pageOfCurrFile; i++)
                    {
                        // Every page of a file takes the size of that file's first page.
                        document.SetPageSize(reader.GetPageSizeWithRotation(1));
                        document.NewPage();
                        if (i == 0)
                        {
                            // Add a named remote destination
                            var NamedChunk = new Chunk(" ");
                            NamedChunk.SetLocalDestination(filedestinazione);
                            document.Add(NamedChunk);
                        }

                        page = writer.GetImportedPage(reader, i + 1);
                        rotation = reader.GetPageRotation(i + 1);   // hold the page rotation

                        if (rotation == 90 || rotation == 270)
                        {
                            // The matrix (0, -1, 1, 0, 0, h) maps a point (x, y) to (y, h - x),
                            // turning the page a quarter turn and lifting it by the page height.
                            // For example, with h = 595 the corner (0, 0) lands at (0, 595).
                            cb.AddTemplate(page, 0, -1f, 1f, 0, 0, reader.GetPageSizeWithRotation(i + 1).Height);
                        }
                        else
                        {
                            // The identity matrix places the page unchanged at the origin.
                            cb.AddTemplate(page, 1f, 0, 0, 1f, 0, 0);
                        }
                    }
                }
            }
            catch (Exception ex)
            {
                throw ex;
            }
            finally
            {
                // Flushing and closing the document completes the output file even when the loop
                // failed; an IOException raised here is swallowed so it does not replace an
                // exception already being thrown.
                try
                {
                    if (writer != null)
                    {
                        writer.Flush();
                        document.Close();
                    }
                }
                catch (System.IO.IOException)
                {
                }
            }
        }

        #endregion Metodi Pubblici
    }
}
