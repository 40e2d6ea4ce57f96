/*
 * Exercises LibreriaPDF through its public calls and reads each result back with PdfPig. Source
 * PDFs are built in memory by CreaPdf and then fed to MergePdf or ClonePdf, or a text file is
 * handed to Varie.ConvertiTXT2PDF. The written pages are then checked for page count, size, text
 * and word positions. Every test writes under its own temporary folder, which the constructor
 * creates and Dispose deletes, and xUnit makes a new instance for each test. The PdfDocument alias
 * points at the PdfPig reader so that it does not clash with the iTextSharp types used to build
 * the sources.
 */
using iTextSharp.text;
using iTextSharp.text.pdf;
using LibreriaPDF;
using PdfDocument = UglyToad.PdfPig.PdfDocument;

namespace Telematici.Tests;

/// <summary>
/// LibreriaPDF: merging documents held in memory, writing text on a copy of a template, and
/// turning a text report into a PDF. The source PDFs are made here with iTextSharp.
/// </summary>
public class PdfTests : IDisposable
{
    /// <summary>
    /// A new GUID in N format gives each test instance its own folder name, so tests running side
    /// by side do not write into the same place.
    /// </summary>
    private readonly string cartella = Path.Combine(Path.GetTempPath(), "LibreriaPDF.Tests." + Guid.NewGuid().ToString("N"));

    public PdfTests() { Directory.CreateDirectory(cartella); }

    /// <summary>
    /// The recursive delete removes every PDF and text file a test wrote. It also runs after a
    /// failed assertion, because xUnit disposes the instance after each test.
    /// </summary>
    public void Dispose() { Directory.Delete(cartella, true); }

    /// <summary>A PDF with one page for each text, each page of the given size and rotation.</summary>
    private static MemoryStream CreaPdf(Rectangle formato, int rotazione, params string[] pagine)
    {
        MemoryStream ms = new MemoryStream();
        // Only a rotation of 90 is handled, and Rotate swaps width and height, so A5 at 90 becomes
        // a landscape page. Any other value keeps the size as given.
        Document doc = new Document(rotazione == 90 ? formato.Rotate() : formato);
        PdfWriter writer = PdfWriter.GetInstance(doc, ms);
        // If this were left out, closing the document would also close the MemoryStream, and
        // callers could no longer call ToArray on it or hand it to AggiungiPdf.
        writer.CloseStream = false;
        doc.Open();
        for (int i = 0; i < pagine.Length; i++)
        {
            // Calling NewPage before every text except the first gives exactly one page per
            // string, in the order given.
            if (i > 0) doc.NewPage();
            doc.Add(new Paragraph(pagine[i]));
        }
        doc.Close();
        return ms;
    }

    [Fact]
    public void MergeDocs_writes_every_page_of_every_source_in_order()
    {
        string destinazione = Path.Combine(cartella, "unito.pdf");
        MergePdf merge = new MergePdf(destinazione);
        merge.AggiungiPdf(CreaPdf(PageSize.A4, 0, "primo uno", "primo due"));
        merge.AggiungiPdf(CreaPdf(PageSize.A4, 0, "secondo uno"));

        // MergeDocs writes to the path passed to the constructor. The checks expect the first
        // source's two pages followed by the second source's single page, so pages 2 and 3 come
        // from different sources.
        merge.MergeDocs();

        using var pdf = PdfDocument.Open(destinazione);
        Assert.Equal(3, pdf.NumberOfPages);
        Assert.Contains("primo due", pdf.GetPage(2).Text);
        Assert.Contains("secondo uno", pdf.GetPage(3).Text);
    }

    [Fact]
    public void MergeDocs_gives_each_source_its_own_page_size_and_keeps_a_rotated_page_on_the_page()
    {
        string destinazione = Path.Combine(cartella, "formati.pdf");
        MergePdf merge = new MergePdf(destinazione);
        merge.AggiungiPdf(CreaPdf(PageSize.A4, 0, "verticale"));
        merge.AggiungiPdf(CreaPdf(PageSize.A5, 90, "orizzontale"));

        merge.MergeDocs();

        using var pdf = PdfDocument.Open(destinazione);
        // 595 by 842 points is the iTextSharp A4 size, compared to zero decimal places.
        Assert.Equal(595, pdf.GetPage(1).Width, 0);
        Assert.Equal(842, pdf.GetPage(1).Height, 0);
        var ruotata = pdf.GetPage(2);
        // Width and height come out swapped against PageSize.A5. This shows the second source
        // keeps its own landscape size instead of taking A4 from the first source.
        Assert.Equal(PageSize.A5.Height, ruotata.Width, 0);
        Assert.Equal(PageSize.A5.Width, ruotata.Height, 0);
        // The content of the rotated source is placed inside the page, not below it.
        Assert.All(ruotata.Letters, l => Assert.InRange(l.GlyphRectangle.Bottom, 0, ruotata.Height));
        Assert.Contains("orizzontale", ruotata.Text);
    }

    [Fact]
    public void ClonePdf_writes_text_on_the_template_pages_at_the_row_and_column_grid()
    {
        string modello = Path.Combine(cartella, "modello.pdf");
        File.WriteAllBytes(modello, CreaPdf(PageSize.A4, 0, "pagina modello 1", "pagina modello 2").ToArray());
        ClonePdf clone = new ClonePdf(modello, true, true);
        clone.OutputFile = Path.Combine(cartella, "clonato.pdf");

        clone.AggiuntiTesto(10, 3, "RIGA3");
        // NuovaPagina moves writing on to the next template page, so the right-aligned text lands
        // on page 2.
        clone.NuovaPagina();
        // The trailing true asks for right alignment, which is checked below against the word's
        // right edge rather than its left.
        clone.AggiuntiTesto(1, 1, "DESTRA", true);
        // ChiudiClonePdf writes the file that is read back below. The template's own text must
        // still be on page 1 next to the added word.
        clone.ChiudiClonePdf();

        using var pdf = PdfDocument.Open(clone.OutputFile);
        Assert.Equal(2, pdf.NumberOfPages);
        var parola = pdf.GetPage(1).GetWords().Single(w => w.Text == "RIGA3");
        // Column 10 gives x = 10 * 8 - 7 = 73; row 3 on a 70-row page gives y = 832 - 24 = 808.
        Assert.Equal(73, parola.BoundingBox.Left, 0);
        // A range is used because the bottom of the glyph box as PdfPig reports it can sit
        // slightly off the computed y.
        Assert.InRange(parola.BoundingBox.Bottom, 806, 809);
        Assert.Contains("pagina modello 1", pdf.GetPage(1).Text);
        // Right-aligned text ends at the column's x (1 * 8 - 7 = 1) on the second page.
        var destra = pdf.GetPage(2).GetWords().Single(w => w.Text == "DESTRA");
        Assert.Equal(1, destra.BoundingBox.Right, 0);
    }

    [Fact]
    public void ClonePdf_on_a_49_row_template_starts_the_rows_lower()
    {
        string modello = Path.Combine(cartella, "modello49.pdf");
        File.WriteAllBytes(modello, CreaPdf(PageSize.A4, 0, "x").ToArray());
        // LunPdf = 49 selects the row grid of a 49-row template. The two offsets shift x by +5 and
        // y by -2, as the figures below show.
        ClonePdf clone = new ClonePdf(modello, true, true) { LunPdf = 49, SpostamentoX = 5, SpostamentoY = -2 };

        clone.AggiuntiTesto(2, 2, "R2");
        // StreamPdf returns the result in memory, so this test sets no OutputFile and reads the
        // bytes directly.
        byte[] risultato = clone.StreamPdf().ToArray();

        using var pdf = PdfDocument.Open(risultato);
        var parola = pdf.GetPage(1).GetWords().Single(w => w.Text == "R2");
        // 581 - 12 - 2 = 567; x = 2 * 8 - 7 + 5 = 14.
        Assert.Equal(14, parola.BoundingBox.Left, 0);
        Assert.InRange(parola.BoundingBox.Bottom, 565, 568);
    }

    [Fact]
    public void ClonePdf_cannot_write_past_the_last_template_page()
    {
        string modello = Path.Combine(cartella, "unapagina.pdf");
        File.WriteAllBytes(modello, CreaPdf(PageSize.A4, 0, "sola").ToArray());
        ClonePdf clone = new ClonePdf(modello, true, true);
        // The template has only one page, so after NuovaPagina there is no page left to write on.
        // ThrowsAny accepts any exception type.
        clone.NuovaPagina();

        Assert.ThrowsAny<Exception>(() => clone.AggiuntiTesto(1, 1, "oltre"));
    }

    [Fact]
    public void ConvertiTXT2PDF_puts_the_text_report_in_a_pdf_and_replaces_an_old_one()
    {
        string origine = Path.Combine(cartella, "report.txt");
        string destinazione = Path.Combine(cartella, "report.pdf");
        // The report has a comma decimal and runs of spaces. The checks only look for words,
        // because they rebuild the text from PdfPig's word split.
        File.WriteAllText(origine, "TOTALE   123,45\nSECONDA RIGA");
        // The destination already holds plain text, so opening it as a PDF below succeeds only if
        // the call overwrote it.
        File.WriteAllText(destinazione, "vecchio");

        LibreriaPDF.Varie.ConvertiTXT2PDF(origine, destinazione, 0, false);

        using var pdf = PdfDocument.Open(destinazione);
        var testo = string.Join(" ", pdf.GetPage(1).GetWords().Select(w => w.Text));
        Assert.Contains("123,45", testo);
        Assert.Contains("SECONDA", testo);
        // Size 0 means the default of 10 points.
        Assert.Equal(10, pdf.GetPage(1).Letters.First().PointSize, 0);
    }

    [Fact]
    public void ConvertiTXT2PDF_without_a_source_writes_nothing()
    {
        string destinazione = Path.Combine(cartella, "nessuno.pdf");

        // The source file is never created, so the call has to return quietly and must leave no
        // destination file behind.
        LibreriaPDF.Varie.ConvertiTXT2PDF(Path.Combine(cartella, "manca.txt"), destinazione, 12, false);

        Assert.False(File.Exists(destinazione));
    }
}
