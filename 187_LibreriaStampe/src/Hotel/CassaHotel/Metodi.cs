/*
 * Prints hotel cash-desk documents. OC documents go through ElsatixXPS with a UCCassaOC template,
 * either shown in a window or printed directly depending on the first record's swFinestra flag. ID
 * and RD documents are drawn with System.Drawing: each public method stores the first record in
 * the static recordconto field, looks up the printer configured for "CONTORISTO" on this terminal
 * and calls Print. Its page handler then reads the record from that field. The two page layouts
 * differ in the card line wording and the closing area.
 */
using Libreria;
using LibreriaModelStampe.Model;
using Main;
using System;
using System.Collections.ObjectModel;
using System.Drawing;
using System.Drawing.Printing;
using System.Linq;
using System.Windows.Forms;

namespace LibreriaStampe.Hotel.CassaHotel;

public static class Metodi
{
    private static PrintDocument? pdoc = null;

    private static Font font = new System.Drawing.Font("Arial", 10);

    private static SolidBrush Mybrash = new System.Drawing.SolidBrush(System.Drawing.Color.Black);
    private static LibreriaModelStampe.Model.CassaHotel recordconto;

    public static void StampaDocumentoOC(ObservableCollection<LibreriaModelStampe.Model.CassaHotel> listaconti)
    {
        // The printer name is looked up even when the window path is taken, where it is not passed
        // on.
        string NomeStampante = Libreria.Stampante.ImpostaStampante("CASSAHOTEL", null, null, null, Libreria.InfoGlobali.NomeTerminale, null);
        ElsatixXPS ElsatixXPS = new ElsatixXPS(listaconti, new UCCassaOC());
        // An empty list makes this index throw ArgumentOutOfRangeException; only the first record
        // decides between window and direct print.
        if (listaconti[0].swFinestra)
            ElsatixXPS.ShowDialog();
        else
            ElsatixXPS.StampaDiretta(NomeStampante, false);
    }

    public static void StampaDocumentoID(ObservableCollection<LibreriaModelStampe.Model.CassaHotel> listaconti)
    {
        // On an empty list recordconto is null, and the page handler throws when it reads
        // DataDocumento.
        recordconto = listaconti.FirstOrDefault();

        string NomeStampante = Libreria.Stampante.ImpostaStampante("CONTORISTO", null, null, null, Libreria.InfoGlobali.NomeTerminale, null);
        PrintDialog dlg = new();
        pdoc = new PrintDocument();
        PrinterSettings settings = new PrinterSettings();
        dlg.Document = pdoc;

        pdoc.PrintPage += pdoc_PrintPageID;
        pdoc.PrinterSettings.PrinterName = NomeStampante;
        pdoc.Print();
    }
    private static void pdoc_PrintPageID(object sender, PrintPageEventArgs e)
    {
        System.Drawing.Graphics grafico = e.Graphics;
        var height = font.GetHeight();
        int y = 0;

        grafico.DrawString("Data", font, Mybrash, 0, y);
        grafico.DrawString(recordconto.DataDocumento.ToShortDateString(), font, Mybrash, 50, y);

        grafico.DrawString("Ora", font, Mybrash, 150, y);
        // TimeSpan text starts with hh:mm, so the first five characters give the current clock
        // time; for example, 09:05:33.12 becomes "09:05". This is the print time, not the
        // document's.
        string OraOperazione = DateTime.Now.TimeOfDay.ToString().Substring(0, 5);
        grafico.DrawString(OraOperazione, font, Mybrash, 180, y);

        y += 20;
        grafico.DrawString("Ricarica carta " + recordconto.CodiceCartaAddebito, font, Mybrash, 0, y);
        y += 20;

        grafico.DrawString("di Euro " + FormattaDecimale((decimal)recordconto.Importo01), font, Mybrash, 0, y);
        y += 20;
        grafico.DrawString(recordconto.Descrizione01, font, Mybrash, 0, y);
        y += 60;

        // The label and the underline share the same coordinates, so they are drawn over each
        // other.
        grafico.DrawString("       IL GESTORE", font, Mybrash, 50, y);
        grafico.DrawString("____________________", font, Mybrash, 50, y);
        y += 120;

        grafico.DrawString(".", font, Mybrash, 0, y);
    }

    public static void StampaDocumentoRD(ObservableCollection<LibreriaModelStampe.Model.CassaHotel> listaconti)
    {
        recordconto = listaconti.FirstOrDefault();

        string NomeStampante = Libreria.Stampante.ImpostaStampante("CONTORISTO", null, null, null, Libreria.InfoGlobali.NomeTerminale, null);
        PrintDialog dlg = new();
        pdoc = new PrintDocument();
        PrinterSettings settings = new PrinterSettings();
        dlg.Document = pdoc;

        pdoc.PrintPage += pdoc_PrintPageRD;
        pdoc.PrinterSettings.PrinterName = NomeStampante;
        pdoc.Print();
    }
    /// <summary>
    /// Uses the same header as the ID page. The card line reads Scarico, there is no description
    /// line, and the page ends with a signature line.
    /// </summary>
    private static void pdoc_PrintPageRD(object sender, PrintPageEventArgs e)
    {
        System.Drawing.Graphics grafico = e.Graphics;
        var height = font.GetHeight();
        int y = 0;

        grafico.DrawString("Data", font, Mybrash, 0, y);
        grafico.DrawString(recordconto.DataDocumento.ToShortDateString(), font, Mybrash, 50, y);

        grafico.DrawString("Ora", font, Mybrash, 150, y);
        string OraOperazione = DateTime.Now.TimeOfDay.ToString().Substring(0, 5);
        grafico.DrawString(OraOperazione, font, Mybrash, 180, y);

        y += 20;
        grafico.DrawString("Scarico carta " + recordconto.CodiceCartaAddebito, font, Mybrash, 0, y);
        y += 20;
        grafico.DrawString("di Euro " + FormattaDecimale((decimal) recordconto.Importo01), font, Mybrash, 0, y);
        y += 60;
        grafico.DrawString("Firma ____________________", font, Mybrash, 0, y);
        y += 120;

        grafico.DrawString(".", font, Mybrash, 0, y);
    }

    /// <summary>
    /// Always prints two decimals, and "###.00" drops the leading zero, so 12.5 gives "12.50" and
    /// 0.5 gives ".50".
    /// </summary>
    private static string FormattaDecimale(decimal valore)
    {
        return valore.ToString("###.00");
    }
}
