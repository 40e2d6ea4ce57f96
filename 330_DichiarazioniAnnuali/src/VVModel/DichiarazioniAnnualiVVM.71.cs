/*
 * Fills one page of a CU form for one detail row: the method picks a PDF template by layout and
 * year, then writes the percipient's fiscal code and each value of the detail row at fixed column
 * and row positions. Fields common to both layouts are written first. The swsintetica flag then
 * chooses the block of positions that matches the chosen template. Text fields go in as they
 * stand, while amounts, years, codes and flags pass through formattavalore first. The filled
 * ClonePdf is handed back to the caller.
 */
using DichiarazioniAnnuali.Model;
using DichiarazioniAnnuali.View;
using GestioneAnagrafica.BusinessLogic;
using GestioneAnagrafica.Forms;
using GestioneAnagrafica.View.Controlli;
using GestioneAnagrafica.VVModel;
using Libreria;
using LibreriaPaghe;
using System.Windows;
using Main.Core.Hooks;
using Main.ToolBox;
using Controlli;
using LibreriaPDF;
using static DichiarazioniAnnuali.Model.StampaDichiarazione;
using DichiarazioniAnnuali.Func;
using LibreriaWS.Libreria;
using Main.Entity;
using System.Linq.Expressions;

namespace DichiarazioniAnnuali.VVModel
{
    public partial class DichiarazioniAnnualiVVM : ZENRELORModel
    {
        #region stampa730_4Pag
        /// <summary>
        /// anagraficipercipiente supplies only the fiscal code; every other value comes from
        /// dettagliola. swsintetica picks both the template and the position block below, so the
        /// layout loaded and the positions written always belong to the same form.
        /// </summary>
        private ClonePdf StampaCULA2016(int annomod, PercipienteStampa anagraficipercipiente, Ladettaglio770 dettagliola, bool swsintetica)            
        {
            // The year in the template name comes from annomod, not from the year in the method
            // name: annomod 2016 with swsintetica true gives CULASINTETICA2016, and with false
            // gives CULAORDINARIA2016.
            string nomemodello = $"CULA{(swsintetica?"SINTETICA":"ORDINARIA")}{annomod}";
            ClonePdf nuovopdf = new ClonePdf(nomemodello);

            // Every call passes the column first and the row second. These positions match the
            // template's layout, so moving a field on the form means changing the numbers here.
            nuovopdf.AggiuntiTesto(17, 3, anagraficipercipiente.CodiceFiscale);
            // Rigo is written with plain ToString rather than formattavalore, so it gets no width
            // argument unlike the other numeric fields.
            nuovopdf.AggiuntiTesto(71, 3, dettagliola.Rigo.ToString());
            nuovopdf.AggiuntiTesto(17, 10, dettagliola.Causale);
            // Width arguments differ by field: 4 for the year, 10 for each amount and 1 for
            // Codice.
            nuovopdf.AggiuntiTesto(21, 13, formattavalore(dettagliola.Anno, 4));
            // Flags such as swAnticipazione go through the formattavalore call that takes no
            // width.
            nuovopdf.AggiuntiTesto(28, 13, formattavalore(dettagliola.swAnticipazione));
            nuovopdf.AggiuntiTesto(41, 13, formattavalore(dettagliola.AmmontareLordo,10));
            nuovopdf.AggiuntiTesto(58, 13, formattavalore(dettagliola.SommeNonSoggette, 10));
            nuovopdf.AggiuntiTesto(17, 16, formattavalore(dettagliola.Codice, 1));
            nuovopdf.AggiuntiTesto(23, 16, formattavalore(dettagliola.AltreNonSoggette, 10));
            nuovopdf.AggiuntiTesto(41, 16, formattavalore(dettagliola.Imponibile, 10));
            nuovopdf.AggiuntiTesto(58, 16, formattavalore(dettagliola.RitenuteAcconto, 10));
            nuovopdf.AggiuntiTesto(23, 19, formattavalore(dettagliola.RitenuteImposta, 10));
            nuovopdf.AggiuntiTesto(41, 19, formattavalore(dettagliola.RitenuteSospese, 10));
            nuovopdf.AggiuntiTesto(58, 19, formattavalore(dettagliola.AddizionaleRegionaleAcconto, 10));
            nuovopdf.AggiuntiTesto(23, 22, formattavalore(dettagliola.AddizionaleRegionaleImposta, 10));
            nuovopdf.AggiuntiTesto(41, 22, formattavalore(dettagliola.AddizionaleRegionaleSospesa, 10));
            nuovopdf.AggiuntiTesto(58, 22, formattavalore(dettagliola.AddizionaleComunaleAcconto, 10));
            nuovopdf.AggiuntiTesto(23, 25, formattavalore(dettagliola.AddizionaleComunaleImposta, 10));
            nuovopdf.AggiuntiTesto(41, 25, formattavalore(dettagliola.AddizionaleComunaleSospesa, 10));
            nuovopdf.AggiuntiTesto(58, 25, formattavalore(dettagliola.ImponibileAnniPrecedenti, 10));
            nuovopdf.AggiuntiTesto(23, 28, formattavalore(dettagliola.RitenuteAnniPrecedenti, 10));
            nuovopdf.AggiuntiTesto(41, 28, formattavalore(dettagliola.SpeseRimborsate, 10));
            nuovopdf.AggiuntiTesto(58, 28, formattavalore(dettagliola.RitenuteRimborsate, 10));
            // The two forms share rows up to 40, but the full form inserts extra blocks at rows 43
            // to 54, which pushes the two third-party payers from rows 44/46 to 58/60. The
            // expropriation and interest rows also move, from 50/53 to 64/67. A field added to one
            // branch needs bridator row checked against that form's layout, not copied from the other
            // branch.
            if (swsintetica)
            {
                // The sintetica layout puts the body's fiscal code at column 24, three columns
                // right of the ordinaria layout's 21. The rest of rows 31 to 40 uses the same
                // columns in both branches.
                nuovopdf.AggiuntiTesto(24, 31, dettagliola.CodiceFiscaleEnte);
                nuovopdf.AggiuntiTesto(39, 31, dettagliola.DenominazioneEnte);
                nuovopdf.AggiuntiTesto(24, 34, dettagliola.Ente);
                nuovopdf.AggiuntiTesto(43, 34, dettagliola.CodiceAzienda);
                nuovopdf.AggiuntiTesto(61, 34, dettagliola.Categoria);
                // Contribution amounts fill rows 37 and 40, with the other-contributions flag
                // between them at column 58 of row 37.
                nuovopdf.AggiuntiTesto(23, 37, formattavalore(dettagliola.ContributiPrevidenzialiSoggetto, 10));
                nuovopdf.AggiuntiTesto(41, 37, formattavalore(dettagliola.ContributiPrevidenzialiPercipiente, 10));
                nuovopdf.AggiuntiTesto(58, 37, formattavalore(dettagliola.swAltriContributi));
                nuovopdf.AggiuntiTesto(23, 40, formattavalore(dettagliola.ImportoAltriContributi, 10));
                nuovopdf.AggiuntiTesto(41, 40, formattavalore(dettagliola.ContributiDovuti, 10));
                nuovopdf.AggiuntiTesto(58, 40, formattavalore(dettagliola.ContributiVersati, 10));
                // Each payer row holds fiscal code, sums, withholdings and the not-applied flag at
                // columns 18, 35, 53 and 69. The second payer uses the same columns with the
                // suffix 2 fields.
                nuovopdf.AggiuntiTesto(18, 44, dettagliola.CodiceFiscaleDebitore1);
                nuovopdf.AggiuntiTesto(35, 44, formattavalore(dettagliola.SommeDebitore1, 10));
                nuovopdf.AggiuntiTesto(53, 44, formattavalore(dettagliola.RitenuteDebitore1, 10));
                nuovopdf.AggiuntiTesto(69, 44, formattavalore(dettagliola.swNonOperateDebitore1));
                nuovopdf.AggiuntiTesto(18, 46, dettagliola.CodiceFiscaleDebitore2);
                nuovopdf.AggiuntiTesto(35, 46, formattavalore(dettagliola.SommeDebitore2, 10));
                nuovopdf.AggiuntiTesto(53, 46, formattavalore(dettagliola.RitenuteDebitore2, 10));
                nuovopdf.AggiuntiTesto(69, 46, formattavalore(dettagliola.swNonOperateDebitore2));
                // Each expropriation and interest row holds one numbered set, sums and
                // withholdings side by side. Set 1 goes on the first row and set 2 on the second.
                nuovopdf.AggiuntiTesto(19, 50, formattavalore(dettagliola.EsproprioSomme1, 10));
                nuovopdf.AggiuntiTesto(31, 50, formattavalore(dettagliola.EsproprioRitenute1, 10));
                nuovopdf.AggiuntiTesto(49, 50, formattavalore(dettagliola.InteressiSomme1, 10));
                nuovopdf.AggiuntiTesto(61, 50, formattavalore(dettagliola.InteressiRitenute1, 10));
                nuovopdf.AggiuntiTesto(19, 53, formattavalore(dettagliola.EsproprioSomme2, 10));
                nuovopdf.AggiuntiTesto(31, 53, formattavalore(dettagliola.EsproprioRitenute2, 10));
                nuovopdf.AggiuntiTesto(49, 53, formattavalore(dettagliola.InteressiSomme2, 10));
                nuovopdf.AggiuntiTesto(61, 53, formattavalore(dettagliola.InteressiRitenute2, 10));
            }
            else
            {
                // Rows 31 to 40 repeat the sintetica branch apart from the first column, so a
                // change to any of these fields must be made in both branches.
                nuovopdf.AggiuntiTesto(21, 31, dettagliola.CodiceFiscaleEnte);
                nuovopdf.AggiuntiTesto(39, 31, dettagliola.DenominazioneEnte);
                nuovopdf.AggiuntiTesto(24, 34, dettagliola.Ente);
                nuovopdf.AggiuntiTesto(43, 34, dettagliola.CodiceAzienda);
                nuovopdf.AggiuntiTesto(61, 34, dettagliola.Categoria);
                nuovopdf.AggiuntiTesto(23, 37, formattavalore(dettagliola.ContributiPrevidenzialiSoggetto, 10));
                nuovopdf.AggiuntiTesto(41, 37, formattavalore(dettagliola.ContributiPrevidenzialiPercipiente, 10));
                nuovopdf.AggiuntiTesto(58, 37, formattavalore(dettagliola.swAltriContributi));
                nuovopdf.AggiuntiTesto(23, 40, formattavalore(dettagliola.ImportoAltriContributi, 10));
                nuovopdf.AggiuntiTesto(41, 40, formattavalore(dettagliola.ContributiDovuti, 10));
                nuovopdf.AggiuntiTesto(58, 40, formattavalore(dettagliola.ContributiVersati, 10));
                // Fields from here to row 54 have no place in the sintetica branch, so these
                // values of dettagliola are never printed when swsintetica is true.
                nuovopdf.AggiuntiTesto(23, 43, formattavalore(dettagliola.SommePreFallimento, 10));
                nuovopdf.AggiuntiTesto(41, 43, formattavalore(dettagliola.SommeCuratore, 10));
                // Row 45 starts at column 41, so the other party's fiscal code and taxable amount
                // sit in the two right-hand slots and nothing is written further left on that row.
                nuovopdf.AggiuntiTesto(41, 45, dettagliola.CodiceFiscaleAltro);
                nuovopdf.AggiuntiTesto(58, 45, formattavalore(dettagliola.ImponibileAltro, 10));
                // Rows 47 to 51 follow the same three-column pattern as the main withholding rows
                // (23, 41, 58), using the fields with the Altro suffix.
                nuovopdf.AggiuntiTesto(23, 47, formattavalore(dettagliola.RitenuteAccontoAltro, 10));
                nuovopdf.AggiuntiTesto(41, 47, formattavalore(dettagliola.RitenuteImpostaAltro, 10));
                nuovopdf.AggiuntiTesto(58, 47, formattavalore(dettagliola.RitenuteSospeseAltro, 10));
                nuovopdf.AggiuntiTesto(23, 49, formattavalore(dettagliola.AddizionaleRegionaleAccontoAltro, 10));
                nuovopdf.AggiuntiTesto(41, 49, formattavalore(dettagliola.AddizionaleRegionaleImpostaAltro, 10));
                nuovopdf.AggiuntiTesto(58, 49, formattavalore(dettagliola.AddizionaleRegionaleSospesaAltro, 10));
                nuovopdf.AggiuntiTesto(23, 51, formattavalore(dettagliola.AddizionaleComunaleAccontoAltro, 10));
                nuovopdf.AggiuntiTesto(41, 51, formattavalore(dettagliola.AddizionaleComunaleImpostaAltro, 10));
                nuovopdf.AggiuntiTesto(58, 51, formattavalore(dettagliola.AddizionaleComunaleSospesaAltro, 10));
                // Three separate fiscal codes share row 54 at columns 22, 39 and 58, written as
                // raw strings with no formatting.
                nuovopdf.AggiuntiTesto(22, 54, dettagliola.CodiceFiscale1);
                nuovopdf.AggiuntiTesto(39, 54, dettagliola.CodiceFiscale2);
                nuovopdf.AggiuntiTesto(58, 54, dettagliola.CodiceFiscale3);
                // The payer, expropriation and interest blocks use exactly the columns of the
                // sintetica branch. A column change here therefore belongs in both branches, while
                // each row stays specific to its branch.
                nuovopdf.AggiuntiTesto(18, 58, dettagliola.CodiceFiscaleDebitore1);
                nuovopdf.AggiuntiTesto(35, 58, formattavalore(dettagliola.SommeDebitore1, 10));
                nuovopdf.AggiuntiTesto(53, 58, formattavalore(dettagliola.RitenuteDebitore1, 10));
                nuovopdf.AggiuntiTesto(69, 58, formattavalore(dettagliola.swNonOperateDebitore1));
                nuovopdf.AggiuntiTesto(18, 60, dettagliola.CodiceFiscaleDebitore2);
                nuovopdf.AggiuntiTesto(35, 60, formattavalore(dettagliola.SommeDebitore2, 10));
                nuovopdf.AggiuntiTesto(53, 60, formattavalore(dettagliola.RitenuteDebitore2, 10));
                nuovopdf.AggiuntiTesto(69, 60, formattavalore(dettagliola.swNonOperateDebitore2));
                nuovopdf.AggiuntiTesto(19, 64, formattavalore(dettagliola.EsproprioSomme1, 10));
                nuovopdf.AggiuntiTesto(31, 64, formattavalore(dettagliola.EsproprioRitenute1, 10));
                nuovopdf.AggiuntiTesto(49, 64, formattavalore(dettagliola.InteressiSomme1, 10));
                nuovopdf.AggiuntiTesto(61, 64, formattavalore(dettagliola.InteressiRitenute1, 10));
                nuovopdf.AggiuntiTesto(19, 67, formattavalore(dettagliola.EsproprioSomme2, 10));
                nuovopdf.AggiuntiTesto(31, 67, formattavalore(dettagliola.EsproprioRitenute2, 10));
                nuovopdf.AggiuntiTesto(49, 67, formattavalore(dettagliola.InteressiSomme2, 10));
                nuovopdf.AggiuntiTesto(61, 67, formattavalore(dettagliola.InteressiRitenute2, 10));
            }

            // Nothing is saved or closed here; the caller receives the filled document and decides
            // how it is output.
            return nuovopdf;

        }
        #endregion
    }
}
