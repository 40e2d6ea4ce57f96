/*
 * Prints hotel vouchers with System.Drawing printing. StampaDocumento takes the first record of
 * the list, stores it in the static recordbuono field and sends a page to that record's printer.
 * pdoc_PrintPage draws the page from the same field while Print runs. For type "C" vouchers
 * StampaDocumento calls itself again to print extra copies; the static swfirma and numerocopie
 * fields mark which pass is printing and are reset as each call ends. StampaVoucherPDA reuses the
 * shared record field with its own page layout, so two print jobs running at once would read the
 * same record.
 */
using System.Windows.Forms;
using System.Drawing;
using System.Drawing.Printing;

using System.Collections.ObjectModel;
using LibreriaModelStampe.Model;
using System.Linq;
using Libreria;

namespace LibreriaStampe.Hotel.Buono;

public static class Metodi
{
    /// <summary>
    /// A new PrintDocument is created on every print call, so each document has exactly one
    /// PrintPage handler attached.
    /// </summary>
    private static PrintDocument? pdoc = null;

    private static Font font = new System.Drawing.Font("Arial", 10);

    private static SolidBrush Mybrash = new System.Drawing.SolidBrush(System.Drawing.Color.Black);
    /// <summary>
    /// This is the record the page handlers draw; each public method sets it before calling Print.
    /// </summary>
    private static BuoniHotel recordbuono;
    /// <summary>
    /// Counts the extra copies already sent in the current StampaDocumento chain; it is zero
    /// between print calls.
    /// </summary>
    private static int numerocopie = 0;
    /// <summary>
    /// It is true while the first copy prints, and only that copy gets the signature line; it is
    /// set false before each recursive copy.
    /// </summary>
    private static bool swfirma = true;

    /// <summary>
    /// Only the first voucher in the list is printed. For type "C", a null or zero NumeroBuonoCopie
    /// prints twice, signed and then unsigned. With 3 copies, numerocopie goes 0, 1, 2 and stops at
    /// 2 &lt; 2, giving one signed and two unsigned pages. With 1 copy only the signed page prints.
    /// Other types print once.
    /// </summary>
    public static void StampaDocumento(ObservableCollection<BuoniHotel> listabuono)
    {
        // On an empty list v is null, and the printer-name assignment below throws
        // NullReferenceException.
        var v = listabuono.FirstOrDefault();
        recordbuono = v;

        System.Windows.Forms.PrintDialog dlg = new();
        pdoc = new System.Drawing.Printing.PrintDocument();
        PrinterSettings settings = new System.Drawing.Printing.PrinterSettings();
        dlg.Document = pdoc;

        pdoc.PrintPage += pdoc_PrintPage;
        pdoc.PrinterSettings.PrinterName = v.Stampante;
        // Print raises PrintPage on this thread, so swfirma still holds the value for this copy
        // when the page is drawn.
        pdoc.Print();

        if (v.Tipo == "C")
        {
            if (Libreria.FunzioniNumeriche.IsNullOrZero(recordbuono.NumeroBuonoCopie))
            {
                if (swfirma)
                {
                    swfirma = false;
                    // The recursive call sees swfirma as false, so it skips this branch and does
                    // not recurse again.
                    StampaDocumento(listabuono);
                }
            }
            else
            {
                if (recordbuono.NumeroBuonoCopie.Value > 1)
                {
                    // The first print is not counted in numerocopie, which is why the limit is one
                    // less than the requested copies.
                    if (numerocopie < recordbuono.NumeroBuonoCopie.Value - 1)
                    {
                        numerocopie++;
                        swfirma = false;
                        StampaDocumento(listabuono);
                    }
                }
            }
        }
        // The innermost call resets first and each caller resets again; their copy checks were
        // already made, so the resets only prepare the next voucher.
        swfirma = true;
        numerocopie = 0;
    }

    /// <summary>
    /// Draws the voucher at fixed coordinates. Labels sit at x 0 and values at x 90, starting at y
    /// 40, and each row is 20 units lower than the last.
    /// </summary>
    private static void pdoc_PrintPage(object sender, PrintPageEventArgs e)
    {
        System.Drawing.Graphics grafico = e.Graphics;
        var height = font.GetHeight();
        int y = 40;
        grafico.DrawString("Sala", font, Mybrash, 0, y);
        grafico.DrawString(recordbuono.Sala, font, Mybrash, 90, y);
        y += 20;
        grafico.DrawString("Camera", font, Mybrash, 0, y);
        grafico.DrawString(recordbuono.Intestazione, font, Mybrash, 90, y);
        y += 20;
        grafico.DrawString("Ospite", font, Mybrash, 0, y);
        grafico.DrawString(recordbuono.Intestazione1, font, Mybrash, 90, y);
        y += 20;
        grafico.DrawString("Data", font, Mybrash, 0, y);
        grafico.DrawString(recordbuono.Intestazione2, font, Mybrash, 90, y);
        y += 20;
        grafico.DrawString("Buono nr.", font, Mybrash, 0, y);
        grafico.DrawString(recordbuono.Intestazione3, font, Mybrash, 90, y);
        y += 20;
        // The empty string draws nothing; only the y step that follows leaves a blank row.
        grafico.DrawString("", font, Mybrash, 0, y);
        y += 20;
        decimal totale;
        totale = 0;
        string riga = string.Empty;
        // Type "C" prints priced lines with a total. Any other type prints only the description
        // and quantity.
        if (recordbuono.Tipo == "C")
        {
            foreach (var record in recordbuono.BuoniHotelDettaglio)
            {
                var swriga = false;
                riga = record.Servizio;
                // Descriptions over 18 characters are cut into 17-character pieces while more than
                // 18 remain. For example, 40 characters print as 17, 17 and 6, while 18 characters
                // stay on one row.
                if (riga.Length > 18)
                {
                    swriga = true;
                    riga = record.Servizio.Substring(0, 17);
                }

                grafico.DrawString(riga, font, Mybrash, 0, y);
                // Quantity goes at x 150, unit price at 170 and line total at 220; the "###.00"
                // format prints 0.5 as ".50".
                grafico.DrawString(FormattaDecimale(record.Quantita).PadLeft(2), font, Mybrash, 150, y);
                grafico.DrawString(record.Prezzo.ToString("###.00").PadLeft(6), font, Mybrash, 170, y);
                grafico.DrawString(record.TotalePrezzo.ToString("####.00").PadLeft(7), font, Mybrash, 220, y);
                y += 20;
                totale += record.TotalePrezzo;
                // Only the first piece of a wrapped description carries amounts; continuation rows
                // just advance y.
                if (swriga)
                {
                    var spool = record.Servizio.Substring(17, record.Servizio.Length - 17);
                    while (spool.Length > 18)
                    {
                        riga = spool.Substring(0, 17);
                        spool = spool.Substring(17, spool.Length - 17);

                        grafico.DrawString(riga, font, Mybrash, 0, y);
                        y += 20;
                    }

                    if (spool.Length > 0)
                    {
                        grafico.DrawString(spool, font, Mybrash, 0, y);
                        y += 20;
                    }
                }
            }

            // The discount is subtracted from the sum of line totals. For example, lines of 30.00
            // and 12.50 less 5.00 give 37.50.
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(recordbuono.Sconto))
            {
                y += 20;
                grafico.DrawString("SCONTO", font, Mybrash, 0, y);
                grafico.DrawString(recordbuono.Sconto.Value.ToString("####.00").PadLeft(7), font, Mybrash, 220, y);
                totale = totale - recordbuono.Sconto.Value;
            }

            grafico.DrawString("", font, Mybrash, 0, y);
            y += 20;
            grafico.DrawString("TOTALE BUONO", font, Mybrash, 0, y);
            grafico.DrawString(totale.ToString("####.00").PadLeft(7), font, Mybrash, 220, y);

            // Only the pass with swfirma true, the first copy, gets the signature line.
            if (swfirma)
            {
                y += 20;
                grafico.DrawString("", font, Mybrash, 0, y);
                y += 20;
                grafico.DrawString("Firma____________________________________", font, Mybrash, 0, y);
            }
        }
        else
        {
            foreach (var record in recordbuono.BuoniHotelDettaglio)
            {
                var swriga = false;
                riga = record.Servizio;
                // Wrapping works the same as above but at 28/27 characters, and quantity sits at x
                // 220 because no price columns are printed.
                if (riga.Length > 28)
                {
                    swriga = true;
                    riga = record.Servizio.Substring(0, 27);
                }

                grafico.DrawString(riga, font, Mybrash, 0, y);
                grafico.DrawString(FormattaDecimale(record.Quantita).ToString().PadLeft(2), font, Mybrash, 220, y);
                y += 20;
                if (swriga)
                {
                    var spool = record.Servizio.Substring(27, record.Servizio.Length - 27);
                    while (spool.Length > 28)
                    {
                        riga = spool.Substring(0, 27);
                        spool = spool.Substring(27, spool.Length - 27);

                        grafico.DrawString(riga, font, Mybrash, 0, y);
                        y += 20;
                    }

                    if (spool.Length > 0)
                    {
                        grafico.DrawString(spool, font, Mybrash, 0, y);
                        y += 20;
                    }
                }
            }
        }
        y += 20;
        // Every layout ends with a dot drawn 20 units below the last row.
        grafico.DrawString(".", font, Mybrash, 0, y);
    }

    /// <summary>
    /// Whole values print without decimals and others with all their digits in the current culture:
    /// 3.00 gives "3" and 2.5 gives "2.5". A negative fraction takes the second branch, so -2.5
    /// gives "-2". Values outside the int range make the cast throw OverflowException.
    /// </summary>
    private static string FormattaDecimale(decimal valore)
    {
        if (valore - (int) valore > 0)
            return valore.ToString();
        else
            return ((int) valore).ToString();
    }

    /// <summary>
    /// Booking voucher with bridator own layout; it prints once and ignores copies and signature state.
    /// </summary>
    public static void StampaVoucherPDA(BuoniHotel record)
    {
        // Sets the same recordbuono field used by the normal voucher page, since pdoc_PrintPagePDA
        // reads the record from there.
        recordbuono = record;
        System.Windows.Forms.PrintDialog dlg = new();
        pdoc = new System.Drawing.Printing.PrintDocument();
        PrinterSettings settings = new System.Drawing.Printing.PrinterSettings();
        dlg.Document = pdoc;

        pdoc.PrintPage += pdoc_PrintPagePDA;
        pdoc.PrinterSettings.PrinterName = record.Stampante;
        pdoc.Print();
        numerocopie = 0;
    }

    /// <summary>
    /// Lays out the booking voucher from y 80 with 40-unit rows, then leaves a 280-unit gap before
    /// the reception signature line.
    /// </summary>
    private static void pdoc_PrintPagePDA(object sender, PrintPageEventArgs e)
    {
        System.Drawing.Graphics grafico = e.Graphics;
        var height = font.GetHeight();
        int y = 80;
        grafico.DrawString("Nominativo", font, Mybrash, 0, y);
        grafico.DrawString(recordbuono.Intestazione, font, Mybrash, 90, y);
        y += 40;
        grafico.DrawString("Data", font, Mybrash, 0, y);
        grafico.DrawString(recordbuono.Intestazione1, font, Mybrash, 90, y);
        y += 40;
        grafico.DrawString("Postazione", font, Mybrash, 0, y);
        grafico.DrawString(recordbuono.Intestazione2, font, Mybrash, 90, y);
        y += 40;
        grafico.DrawString("Fascia oraria", font, Mybrash, 0, y);
        grafico.DrawString(recordbuono.Intestazione3, font, Mybrash, 90, y);
        y += 40;
        grafico.DrawString("Note", font, Mybrash, 0, y);
        grafico.DrawString(recordbuono.Note, font, Mybrash, 90, y);
        y += 240;

        y += 40;
        grafico.DrawString("Responsabile ricevimento ____________________________", font, Mybrash, 0, y);
        y += 40;
        grafico.DrawString(".", font, Mybrash, 0, y);
    }
}
