/*
 * Prints restaurant order slips. StampaDocumento stores the first record of the list in the static
 * recordcomanda field and sends one page to that record's printer; pdoc_PrintPage draws the slip
 * from that field while Print runs. Tipo selects the layout. "C" adds the wrapped Info text and
 * the order heading and shows quantities only. Other types show quantity and price columns. "R"
 * also adds the extra amounts, a total and a signature line.
 */
using System.Collections.ObjectModel;
using System.Drawing;
using System.Drawing.Printing;
using System.Linq;
using System.Windows.Forms;
using Libreria;
using LibreriaModelStampe.Model;

namespace LibreriaStampe.Hotel.ComandaRistorante;

public static class Metodi
{
    /// <summary>
    /// Replaced on each call, so each document carries a single PrintPage handler.
    /// </summary>
    private static PrintDocument? pdoc = null;

    private static Font font = new System.Drawing.Font("Arial", 10);

    private static SolidBrush Mybrash = new System.Drawing.SolidBrush(System.Drawing.Color.Black);
    private static LibreriaModelStampe.Model.ComandaRistorante recordcomanda;

    public static void StampaDocumento(ObservableCollection<LibreriaModelStampe.Model.ComandaRistorante> listacomanda)
    {
        // Only the first record prints; on an empty list v is null and reading Stampante throws
        // NullReferenceException.
        var v = listacomanda.FirstOrDefault();
        recordcomanda = v;

        PrintDialog dlg = new();
        pdoc = new System.Drawing.Printing.PrintDocument();
        PrinterSettings settings = new System.Drawing.Printing.PrinterSettings();
        dlg.Document = pdoc;

        pdoc.PrintPage += pdoc_PrintPage;
        pdoc.PrinterSettings.PrinterName = v.Stampante;
        pdoc.Print();
    }

    /// <summary>
    /// Header rows start at y 40, 20 units apart, with labels at x 0 and values at x 90.
    /// </summary>
    private static void pdoc_PrintPage(object sender, PrintPageEventArgs e)
    {
        System.Drawing.Graphics grafico = e.Graphics;
        var height = font.GetHeight();
        int y = 40;
        grafico.DrawString("SALA", font, Mybrash, 0, y);
        grafico.DrawString(recordcomanda.Sala, font, Mybrash, 90, y);
        y += 20;
        grafico.DrawString("DATA", font, Mybrash, 0, y);
        grafico.DrawString(recordcomanda.Intestazione, font, Mybrash, 90, y);
        y += 20;
        grafico.DrawString("TAVOLO", font, Mybrash, 0, y);
        grafico.DrawString(recordcomanda.Intestazione1, font, Mybrash, 90, y);
        y += 20;
        if (recordcomanda.Tipo == "C")
        {
            if (!string.IsNullOrEmpty(recordcomanda.Info))
            {
                string riga = string.Empty;
                // Info is cut into 24-character rows while more than 25 characters remain. For
                // example, 60 characters print as 24, 24 and 12, and 25 characters stay on one
                // row.
                int lunghezza = 25;
                string spool = recordcomanda.Info;
                while (spool.Length > lunghezza)
                {
                    riga = spool.Substring(0, lunghezza - 1);
                    grafico.DrawString(riga, font, Mybrash, 0, y);
                    spool = spool.Substring(lunghezza - 1, spool.Length - (lunghezza - 1));
                    y += 20;
                }

                if (spool.Length > 0)
                {
                    grafico.DrawString(spool, font, Mybrash, 0, y);
                    y += 20;
                }
            }

            // The modified-order label is longer, so its value moves from x 90 to x 150.
            if (!recordcomanda.swModificaComanda)
            {
                grafico.DrawString("COMANDA", font, Mybrash, 0, y);
                grafico.DrawString(recordcomanda.Intestazione2, font, Mybrash, 90, y);
            }
            else
            {
                grafico.DrawString("MODIF. COMANDA", font, Mybrash, 0, y);
                grafico.DrawString(recordcomanda.Intestazione2, font, Mybrash, 150, y);
            }

            y += 20;
        }

        // The ROOM row appears only when Intestazione3 has text, whatever the type.
        if (!string.IsNullOrEmpty(recordcomanda.Intestazione3))
        {
            grafico.DrawString("ROOM", font, Mybrash, 0, y);
            grafico.DrawString(recordcomanda.Intestazione3, font, Mybrash, 90, y);
            y += 20;
        }

        grafico.DrawString("", font, Mybrash, 0, y);
        y += 20;
        decimal totale = 0;
        string riga2 = string.Empty;
        // Description width is 25 for type "C" and 22 otherwise, leaving room for the price
        // column. Wrapped rows use the width minus one; for example, a 30-character item at width
        // 22 prints as 21 and 9.
        int lunghezza2 = 25;

        if (recordcomanda.Tipo != "C")
            lunghezza2 = 22;

        foreach (var record in recordcomanda.ComandaRistoranteDettaglio)
        {
            bool swriga = false;
            riga2 = record.Servizio;
            if (riga2.Length > lunghezza2)
            {
                swriga = true;
                riga2 = record.Servizio.Substring(0, lunghezza2 - 1);
            }

            grafico.DrawString(riga2, font, Mybrash, 0, y);
            if (recordcomanda.Tipo == "C")
            {
                // For type "C", a zero or negative quantity leaves the quantity column empty.
                if (record.Quantita > 0)
                    grafico.DrawString(FormattaDecimale(record.Quantita).PadLeft(2), font, Mybrash, 220, y);
            }
            else
            {
                grafico.DrawString(FormattaDecimale(record.Quantita).PadLeft(2), font, Mybrash, 190, y);
                grafico.DrawString(record.Prezzo.ToString("###.00").PadLeft(6), font, Mybrash, 220, y);
            }

            y += 20;
            // Each line's Prezzo is added once, as printed. The sum is built for every type but
            // shown only for "R".
            totale = totale + record.Prezzo;
            if (swriga)
            {
                string spool = record.Servizio.Substring(lunghezza2 - 1, record.Servizio.Length - (lunghezza2 - 1));

                while (spool.Length > lunghezza2)
                {
                    riga2 = spool.Substring(0, lunghezza2 - 1);
                    spool = spool.Substring(lunghezza2 - 1, spool.Length - (lunghezza2 - 1));

                    grafico.DrawString(riga2, font, Mybrash, 0, y);
                    y += 20;
                }

                if (spool.Length > 0)
                {
                    grafico.DrawString(spool, font, Mybrash, 0, y);
                    y += 20;
                }
            }
        }

        grafico.DrawString("", font, Mybrash, 0, y);

        if (recordcomanda.Tipo == "R")
        {
            // Each extra line prints only when bridator value is non-null and non-zero; cover and
            // service add to the total, discount and deposit subtract from it.
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(recordcomanda.Coperto))
            {
                y += 20;
                grafico.DrawString("COPERTI", font, Mybrash, 0, y);
                grafico.DrawString(recordcomanda.Coperto.Value.ToString("####.00").PadLeft(7), font, Mybrash, 220, y);
                totale = totale + recordcomanda.Coperto.Value;
            }

            if (!Libreria.FunzioniNumeriche.IsNullOrZero(recordcomanda.Servizio))
            {
                y += 20;
                grafico.DrawString("SERVIZIO", font, Mybrash, 0, y);
                grafico.DrawString(recordcomanda.Servizio.Value.ToString("####.00").PadLeft(7), font, Mybrash, 220, y);
                totale = totale + recordcomanda.Servizio.Value;
            }

            if (!Libreria.FunzioniNumeriche.IsNullOrZero(recordcomanda.Sconto))
            {
                y += 20;
                grafico.DrawString("SCONTO", font, Mybrash, 0, y);
                grafico.DrawString(recordcomanda.Sconto.Value.ToString("####.00").PadLeft(7), font, Mybrash, 220, y);
                totale = totale - recordcomanda.Sconto.Value;
            }

            if (!Libreria.FunzioniNumeriche.IsNullOrZero(recordcomanda.Acconto))
            {
                y += 20;
                grafico.DrawString("ACCONTO", font, Mybrash, 0, y);
                grafico.DrawString(recordcomanda.Acconto.Value.ToString("####.00").PadLeft(7), font, Mybrash, 220, y);
                totale = totale - recordcomanda.Acconto.Value;
            }

            // For example, lines of 10.00 and 15.00 with cover 4.00, service 2.00, discount 3.00
            // and deposit 5.00 give a total of 23.00.
            y += 20;
            grafico.DrawString("TOTALE ", font, Mybrash, 0, y);
            grafico.DrawString(totale.ToString("####.00").PadLeft(7), font, Mybrash, 220, y);
            y += 20;
            grafico.DrawString("", font, Mybrash, 0, y);
            y += 20;
            grafico.DrawString("Firma____________________________________", font, Mybrash, 0, y);
        }

        y += 20;
        grafico.DrawString(".", font, Mybrash, 0, y);
    }

    /// <summary>
    /// Applies the same whole-or-decimal rule as the voucher printer: 2.00 gives "2" and 1.5 gives
    /// "1.5".
    /// </summary>
    private static string FormattaDecimale(decimal valore)
    {
        if (valore - (int) valore > 0)
            return valore.ToString();
        else
            return ((int) valore).ToString();
    }
}
