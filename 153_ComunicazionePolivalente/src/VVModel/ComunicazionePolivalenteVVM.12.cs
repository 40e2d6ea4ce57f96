/*
 * Fills pre-printed PDF form templates for the BL, SE and TU sections and for the TA summary page,
 * and appends each filled page to the shared PdfCi document. The BL, SE and TU methods take a
 * module number and return without adding a page when the current spesometro has no records for
 * that number. Otherwise they clone their template, stamp the company tax code and the module
 * number in the header, and write each matching record's counterpart data and amounts at fixed
 * positions. Counterpart identity comes from ListaClientiFornitori through the shared
 * CliforCorrente field, registry details from GestioneAnagraficaProvider and town data from
 * RicercaComuneProvider. Pages land in PdfCi in the order the caller invokes these methods.
 */
using System;
using System.Linq;
using System.ComponentModel;
using System.Runtime.CompilerServices;
using System.Transactions;


using Microsoft.EntityFrameworkCore;

using Libreria;
using LibreriaPDF;
using Controlli;
using ComunicazionePolivalente.Model;

using GestioneAnagrafica;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.DataAccess;

namespace ComunicazionePolivalente.VVModel
{
    public partial class ComunicazionePolivalenteVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Renders one BL page for the given module number. Records with a different NumeroModulo
        /// are ignored, so a caller covering several modules calls this once per number.
        /// </summary>
        private void StampaQuadroBL(int modulo)
        {
            //significa che non c'è un quadro BL
            if (SpesometroCorrente.ListaQuadroBL.Count(p => p.NumeroModulo == modulo) == 0) return;

            // A new ClonePdf is built on each call. Every write below goes into this one instance,
            // which is appended to PdfCi once, at the end.
            ClonePdf stb = new ClonePdf("COMUNICAZIONEPOLIVALENTE05");

            if (AziendaCorrente.CodiceFiscale != null &&
                AziendaCorrente.CodiceFiscale != "")
            {
                // The company tax code is written only when present. Each page still gets bridator
                // module number below either way.
                stb.AggiuntiTesto(15, 4, AziendaCorrente.CodiceFiscale.ToUpper(), 0, 7);     //piva
            }

            //imposto il numero del modulo con 8 caratteri alternati
            stb.AggiuntiTesto(57, 4, Libreria.FunzioniStringhe.StringaAlternata(modulo.ToString("00000000")), 0, 7);
            

            // Unlike the SE and TU sections, i is never used for position here: every BL record
            // writes to the same fixed rows, as each form holds a single BL record.
            int i = 0;
            // The module filter is applied again here, so the list is scanned a second time after
            // the Count check above.
            foreach (Spesometrobl blck in SpesometroCorrente.ListaQuadroBL.Where(p => p.NumeroModulo == modulo))
            {
                i++;
                // CliforCorrente is a shared field, not a local, so after the loop it still holds
                // the last counterpart printed. First throws InvalidOperationException when
                // IdClifor matches no entry, and the exception stops the method before this page
                // reaches PdfCi.
                CliforCorrente = ListaClientiFornitori.First(p => p.Id == blck.IdClifor);

                //carico l'anagrafica completa e i dati sui comuni  
                Anagrafica anagraficabl = GestioneAnagraficaProvider.GetAnagrafica(CliforCorrente.IdAnagrafica);

                //intestazione contribuente
                stb.AggiuntiTesto(19, 5, CliforCorrente.Codice.ToString("000000") + " " + CliforCorrente.RagionprineVane, 0, 2);

                // Natural persons fill the surname, name, birth date and town rows (7 and 9). Any
                // other subject fills the company name and seat rows (12 and 14) instead, so each
                // record fills only one of the two blocks.
                if (GestioneAnagrafica.Varie.PersonaFisica(anagraficabl.TipoSoggetto))
                {
                    stb.AggiuntiTesto(18, 7, anagraficabl.Cognome, 2, 2);
                    stb.AggiuntiTesto(39, 7, anagraficabl.Nome, 0, 2);
                    // Slashes become spaces so each date part lands in bridator own boxes on the form.
                    // The date is written only when present and not zero.
                    if (!anagraficabl.DataNascita.IsNullOrZero()) stb.AggiuntiTesto(58, 7, anagraficabl.DataNascita.Value.ToShortDateString().Replace('/', ' '));
                    // FirstOrDefault returns null when ComuneLegale matches no town, and the
                    // next line then dereferences it.
                    Comuni comune = RicercaComuneProvider.ListaComuni.FirstOrDefault(p => p.CodiceCatastale == anagraficabl.ComuneLegale);
                    stb.AggiuntiTesto(18, 9, comune.Descrizione);
                    stb.AggiuntiTesto(55, 9, comune.CodiceAuto);
                    // The "000" format pads the numeric code to three digits, for example 5
                    // becomes "005".
                    stb.AggiuntiTesto(65, 9, comune.CodiceErario.ToString("000"));
                }
                else
                {
                    stb.AggiuntiTesto(18, 12, CliforCorrente.RagionprineVane, 2, 2);

                    // The town is looked up even when LocalitaLegale is set, because bridator tax code
                    // is still printed below. Without a match, that line needs a non-null comune.
                    Comuni comune = RicercaComuneProvider.ListaComuni.FirstOrDefault(p => p.CodiceCatastale == anagraficabl.ComuneLegale);
                    //caso di località estera

                    if(!string.IsNullOrEmpty(anagraficabl.LocalitaLegale))stb.AggiuntiTesto(44, 12,anagraficabl.LocalitaLegale);
                    else stb.AggiuntiTesto(44, 12,comune.Descrizione);

                    // The seat's tax-office code and the full address share row 14, in columns 19
                    // and 26.
                    stb.AggiuntiTesto(19, 14, comune.CodiceErario.ToString("000"));
                    // IndirizzoLegaleCompleto is read from the full registry record, not from
                    // CliforCorrente.
                    stb.AggiuntiTesto(26, 14, anagraficabl.IndirizzoLegaleCompleto, 2, 2);
                }


                //codice riferito allo stato/piano 
                stb.AggiuntiTesto(19, 17, Libreria.FunzioniStringhe.StringaAlternata(CliforCorrente.PartitaIva), -3, 2);


                //blacklist
                if (blck.swBlackList == true) stb.AggiuntiTesto(48, 17, "X", 0, 2);

                //non residente
                if (blck.swNonResidente == true) stb.AggiuntiTesto(58, 17, "X", 0, 2);

                //inversione contabile IVA
                if (blck.swAcquistiNonResidente == true) stb.AggiuntiTesto(70, 17, "X", 0, 2);

                //operazioni attive 
                stb.AggiuntiTesto(32, 21, Libreria.FunzioniNumeriche.ToDecimal(blck.AttiveImporto).ToString("###########"), 0, 2, true);
                // The "###########" pattern prints whole units only and leaves the box empty for
                // zero: 1234.56 prints as 1235, 0 prints nothing. ToDecimal converts the stored
                // value to a decimal before formatting.
                stb.AggiuntiTesto(70, 21, Libreria.FunzioniNumeriche.ToDecimal(blck.AttiveImposta).ToString("###########"), 0, 2, true);

                // AttiveCessioneImporto and AttivePrestazioniImporto share row 25, in the left and
                // right columns, and neither has a tax box.
                stb.AggiuntiTesto(32, 25, Libreria.FunzioniNumeriche.ToDecimal(blck.AttiveCessioneImporto).ToString("###########"), 0, 2, true);

                stb.AggiuntiTesto(70, 25, Libreria.FunzioniNumeriche.ToDecimal(blck.AttivePrestazioniImporto).ToString("###########"), 0, 2, true);

                //note di credito
                stb.AggiuntiTesto(32, 28, Libreria.FunzioniNumeriche.ToDecimal(blck.AttiveNoteImporto).ToString("###########"), 0, 2, true);
                // The note rows repeat the operations layout, with the taxable amount in column 32
                // and the tax in column 70.
                stb.AggiuntiTesto(70, 28, Libreria.FunzioniNumeriche.ToDecimal(blck.AttiveNoteImposta).ToString("###########"), 0, 2, true);

                //operazioni passive
                stb.AggiuntiTesto(32, 32, Libreria.FunzioniNumeriche.ToDecimal(blck.PassiveImporto).ToString("###########"), 0, 2, true);
                stb.AggiuntiTesto(70, 32, Libreria.FunzioniNumeriche.ToDecimal(blck.PassiveImposta).ToString("###########"), 0, 2, true);


                // Only the left column is filled on row 35; no tax amount goes with
                // PassiveNonSoggettoIva.
                stb.AggiuntiTesto(32, 35, Libreria.FunzioniNumeriche.ToDecimal(blck.PassiveNonSoggettoIva).ToString("###########"), 0, 2, true);

                stb.AggiuntiTesto(32, 38, Libreria.FunzioniNumeriche.ToDecimal(blck.PassiveNoteImporto).ToString("###########"), 0, 2, true);
                stb.AggiuntiTesto(70, 38, Libreria.FunzioniNumeriche.ToDecimal(blck.PassiveNoteImposta).ToString("###########"), 0, 2, true);

            }

            // The page is appended only after every record has been written, so an exception
            // inside the loop leaves PdfCi without this page.
            PdfCi.AggiungiPdf(stb.StreamPdf());
        }

        /// <summary>
        /// Renders one SE page. Every record that shares the module number is written to this
        /// single page, each in its own 17-row block.
        /// </summary>
        private void StampaQuadroSE(int modulo)
        {

            //significa che non c'è un quadro SE
            if (SpesometroCorrente.ListaQuadroSE.Count(p => p.NumeroModulo == modulo) == 0) return;

            ClonePdf cnl = new ClonePdf("COMUNICAZIONEPOLIVALENTE13");

            if (AziendaCorrente.CodiceFiscale != null &&
                AziendaCorrente.CodiceFiscale != "")
            {
                cnl.AggiuntiTesto(15, 4, AziendaCorrente.CodiceFiscale.ToUpper(), 0, 7);     //piva
            }

            //imposto il numero del modulo con 8 caratteri alternati
            cnl.AggiuntiTesto(57, 4, Libreria.FunzioniStringhe.StringaAlternata(modulo.ToString("00000000")), 0, 7);



            // i counts records starting at 1 and sets each record's block position below.
            int i = 0;
            foreach (Spesometrose se in SpesometroCorrente.ListaQuadroSE.Where(p => p.NumeroModulo == modulo))
            {
                i++;
                // As in BL, this overwrites the shared CliforCorrente and throws if IdClifor
                // matches no entry.
                CliforCorrente = ListaClientiFornitori.First(p => p.Id == se.IdClifor);
                //carico l'anagrafica completa   
                Anagrafica anagraficase = GestioneAnagraficaProvider.GetAnagrafica(CliforCorrente.IdAnagrafica);

                // Block start row: the first record starts at 7, the second at 24, the third at
                // 41. Offsets from riga are: header at -2, person data at 0 and +2, company data
                // at +5 and +7, VAT number at +9, document data at +12, amounts at +14.
                int riga = (i - 1) * 17 + 7;

                //intestazione contribuente
                cnl.AggiuntiTesto(19, riga - 2, CliforCorrente.Codice.ToString("000000") + " " + CliforCorrente.RagionprineVane, 0, 2);

                if (GestioneAnagrafica.Varie.PersonaFisica(anagraficase.TipoSoggetto))
                {

                    cnl.AggiuntiTesto(18, riga, anagraficase.Cognome, 2, 2);
                    cnl.AggiuntiTesto(39, riga, anagraficase.Nome, 0, 2);
                    // ToShortDateString follows the current culture, so the Replace splits the
                    // parts only where that culture uses '/'. For example 05/03/1980 becomes 05 03
                    // 1980.
                    if (!anagraficase.DataNascita.IsNullOrZero()) cnl.AggiuntiTesto(58, riga, anagraficase.DataNascita.Value.ToShortDateString().Replace('/', ' '));
                    Comuni comune = RicercaComuneProvider.ListaComuni.FirstOrDefault(p => p.CodiceCatastale == anagraficase.ComuneLegale);
                    cnl.AggiuntiTesto(18, riga + 2, comune.Descrizione);
                    cnl.AggiuntiTesto(55, riga + 2, comune.CodiceAuto);
                    cnl.AggiuntiTesto(65, riga + 2, comune.CodiceErario.ToString("000"));
                }
                else
                {
                    // Unlike BL, the company block always prints the town description from comune;
                    // no LocalitaLegale alternative is checked here.
                    cnl.AggiuntiTesto(18, riga + 5, CliforCorrente.RagionprineVane, 2, 2);
                    Comuni comune = RicercaComuneProvider.ListaComuni.FirstOrDefault(p => p.CodiceCatastale == anagraficase.ComuneLegale);
                    cnl.AggiuntiTesto(44, riga + 5, comune.Descrizione);
                    cnl.AggiuntiTesto(19, riga + 7, comune.CodiceErario.ToString("000"));
                    cnl.AggiuntiTesto(26, riga + 7, anagraficase.IndirizzoLegaleCompleto, 2, 2);
                }



                //codice riferito allo stato/piano 
                cnl.AggiuntiTesto(19, riga + 9, CliforCorrente.PartitaIva, 0, 2);

                // A missing or zero date leaves bridator box blank, but the invoice number is always
                // written.
                if (!se.DataDocumento.IsNullOrZero()) cnl.AggiuntiTesto(20, riga + 12, se.DataDocumento.Value.ToShortDateString().Replace('/', ' '));
                // The registration date goes in the next box of the same row as the document date.
                if (!se.DataRegistrazione.IsNullOrZero()) cnl.AggiuntiTesto(36, riga + 12, se.DataRegistrazione.Value.ToShortDateString().Replace('/', ' '));


                // NumeroFattura is written as stored, with no padding or format.
                cnl.AggiuntiTesto(53, riga + 12, se.NumeroFattura);

                //operazioni attive 
                cnl.AggiuntiTesto(32, riga + 14, Libreria.FunzioniNumeriche.ToDecimal(se.Importo).ToString("###########"), 0, 2, true);
                // The tax goes in column 49 here, not in column 70 as in BL.
                cnl.AggiuntiTesto(49, riga + 14, Libreria.FunzioniNumeriche.ToDecimal(se.Imposta).ToString("###########"), 0, 2, true);


            }

            PdfCi.AggiungiPdf(cnl.StreamPdf());
        }

        /// <summary>
        /// Renders one TU page with the same flow as SE, but with 15-row blocks and fewer fields.
        /// Neither branch prints the tax-office code, and no VAT number row is written.
        /// </summary>
        private void StampaQuadroTU(int modulo)
        {
            //significa che non c'è un quadro TU
            if (SpesometroCorrente.ListaQuadroTU.Count(p => p.NumeroModulo == modulo) == 0) return;

            ClonePdf fo = new ClonePdf("COMUNICAZIONEPOLIVALENTE14");

            if (AziendaCorrente.CodiceFiscale != null &&
                AziendaCorrente.CodiceFiscale != "")
            {
                fo.AggiuntiTesto(15, 4, AziendaCorrente.CodiceFiscale.ToUpper(), 0, 7);     //piva
            }

            //imposto il numero del modulo con 8 caratteri alternati
            fo.AggiuntiTesto(57, 4, Libreria.FunzioniStringhe.StringaAlternata(modulo.ToString("00000000")), 0, 7);



            int i = 0;
            foreach (Spesometrotu tu in SpesometroCorrente.ListaQuadroTU.Where(p => p.NumeroModulo == modulo))
            {
                i++;
                // This also overwrites the shared CliforCorrente, and First throws if IdClifor
                // matches no entry.
                CliforCorrente = ListaClientiFornitori.First(p => p.Id == tu.IdClifor);
                //carico l'anagrafica completa 
                Anagrafica anagraficase = GestioneAnagraficaProvider.GetAnagrafica(CliforCorrente.IdAnagrafica);

                // Block start row: the first record starts at 7, the second at 22, the third at
                // 37. Document data sit at riga + 10 and amounts at riga + 12.
                int riga = (i - 1) * 15 + 7;

                //intestazione contribuente
                fo.AggiuntiTesto(19, riga - 2, CliforCorrente.Codice.ToString("000000") + " " + CliforCorrente.RagionprineVane, 0, 2);


                if (GestioneAnagrafica.Varie.PersonaFisica(anagraficase.TipoSoggetto))
                {
                    fo.AggiuntiTesto(18, riga, anagraficase.Cognome, 2, 2);
                    fo.AggiuntiTesto(39, riga, anagraficase.Nome, 0, 2);
                    if (!anagraficase.DataNascita.IsNullOrZero()) fo.AggiuntiTesto(58, riga, anagraficase.DataNascita.Value.ToShortDateString().Replace('/', ' '));
                    Comuni comune = RicercaComuneProvider.ListaComuni.FirstOrDefault(p => p.CodiceCatastale == anagraficase.ComuneLegale);
                    fo.AggiuntiTesto(18, riga + 2, comune.Descrizione);
                    // For natural persons only the town description and CodiceAuto are printed
                    // here; CodiceErario is skipped.
                    fo.AggiuntiTesto(55, riga + 2, comune.CodiceAuto);
                }
                else
                {
                    fo.AggiuntiTesto(18, riga + 5, CliforCorrente.RagionprineVane, 2, 2);
                    Comuni comune = RicercaComuneProvider.ListaComuni.FirstOrDefault(p => p.CodiceCatastale == anagraficase.ComuneLegale);
                    fo.AggiuntiTesto(44, riga + 5, comune.Descrizione);
                    // The company address uses riga + 7, the same offset as in SE, but no
                    // tax-office code precedes it.
                    fo.AggiuntiTesto(26, riga + 7, anagraficase.IndirizzoLegaleCompleto, 2, 2);
                }

                // A missing or zero date leaves its box blank, while NumeroFattura below is always
                // written.
                if (!tu.DataDocumento.IsNullOrZero()) fo.AggiuntiTesto(20, riga + 10, tu.DataDocumento.Value.ToShortDateString().Replace('/', ' '));
                if (!tu.DataRegistrazione.IsNullOrZero()) fo.AggiuntiTesto(36, riga + 10, tu.DataRegistrazione.Value.ToShortDateString().Replace('/', ' '));

                fo.AggiuntiTesto(53, riga + 10, tu.NumeroFattura);

                //operazioni attive 
                fo.AggiuntiTesto(32, riga + 12, Libreria.FunzioniNumeriche.ToDecimal(tu.Importo).ToString("###########"), 0, 2, true);
                // Amounts use the same column pair as SE (32 and 49), two rows higher relative to
                // riga.
                fo.AggiuntiTesto(49, riga + 12, Libreria.FunzioniNumeriche.ToDecimal(tu.Imposta).ToString("###########"), 0, 2, true);


            }

            // At most one TU page is added per call, after all records have been written.
            PdfCi.AggiungiPdf(fo.StreamPdf());
        }

        /// <summary>
        /// The summary page prints even when every section is empty. Bridator module number is always
        /// 00000001, so it never depends on the caller.
        /// </summary>
        private void StampaQuadroTA()
        {
            // Unlike the other methods, this one takes no module number and has no early return.
            // SpesometroCorrente.QuadroTA is dereferenced on every count line below, so it has to
            // be set before the call.
            ClonePdf sa = new ClonePdf("COMUNICAZIONEPOLIVALENTE15");

            if (AziendaCorrente.CodiceFiscale != null &&
                AziendaCorrente.CodiceFiscale != "")
            {
                sa.AggiuntiTesto(15, 4, AziendaCorrente.CodiceFiscale.ToUpper(), 0, 7);     //piva
            }

            //imposto il numero del modulo come default 00000001
            sa.AggiuntiTesto(57, 4, Libreria.FunzioniStringhe.StringaAlternata("00000001"), 0, 7);


            //imposto i righi dei quadri
            sa.AggiuntiTesto(32, 8, Libreria.FunzioniNumeriche.ToDecimal(SpesometroCorrente.QuadroTA.NumeroRighiQuadroFA).ToString("######"), 0, 2, true);

            // The "######" pattern leaves a zero count blank: 0 prints nothing and 12 prints 12.
            sa.AggiuntiTesto(32, 12, Libreria.FunzioniNumeriche.ToDecimal(SpesometroCorrente.QuadroTA.NumeroRighiQuadroSA).ToString("######"), 0, 2, true);

            // Row 16 holds three BL counts in columns 32, 51 and 70, the same three categories
            // that BL flags on its row 17.
            sa.AggiuntiTesto(32, 16, Libreria.FunzioniNumeriche.ToDecimal(SpesometroCorrente.QuadroTA.NumeroRighiBlackListQuadroBL).ToString("######"), 0, 2, true);

            sa.AggiuntiTesto(51, 16, Libreria.FunzioniNumeriche.ToDecimal(SpesometroCorrente.QuadroTA.NumeroRighiNRQuadroBL).ToString("######"), 0, 2, true);

            sa.AggiuntiTesto(70, 16, Libreria.FunzioniNumeriche.ToDecimal(SpesometroCorrente.QuadroTA.NumeroRighiANRQuadroBL).ToString("######"), 0, 2, true);


            // The FE and FR rows each hold an invoice count in column 32 and a summary count in
            // column 51.
            sa.AggiuntiTesto(32, 20, Libreria.FunzioniNumeriche.ToDecimal(SpesometroCorrente.QuadroTA.NumeroFattureQuadroFE).ToString("######"), 0, 2, true);

            sa.AggiuntiTesto(51, 20, Libreria.FunzioniNumeriche.ToDecimal(SpesometroCorrente.QuadroTA.NumeroRiepilogativiQuadroFE).ToString("######"), 0, 2, true);

            sa.AggiuntiTesto(32, 24, Libreria.FunzioniNumeriche.ToDecimal(SpesometroCorrente.QuadroTA.NumeroFattureQuadroFR).ToString("######"), 0, 2, true);

            sa.AggiuntiTesto(51, 24, Libreria.FunzioniNumeriche.ToDecimal(SpesometroCorrente.QuadroTA.NumeroRiepilogativiQuadroFR).ToString("######"), 0, 2, true);

            sa.AggiuntiTesto(32, 28, Libreria.FunzioniNumeriche.ToDecimal(SpesometroCorrente.QuadroTA.NumeroNoteQuadroNE).ToString("######"), 0, 2, true);

            sa.AggiuntiTesto(32, 32, Libreria.FunzioniNumeriche.ToDecimal(SpesometroCorrente.QuadroTA.NumeroNoteQuadroNR).ToString("######"), 0, 2, true);

            sa.AggiuntiTesto(32, 36, Libreria.FunzioniNumeriche.ToDecimal(SpesometroCorrente.QuadroTA.NumeroRighiQuadroDF).ToString("######"), 0, 2, true);

            sa.AggiuntiTesto(32, 40, Libreria.FunzioniNumeriche.ToDecimal(SpesometroCorrente.QuadroTA.NumeroRighiQuadroFN).ToString("######"), 0, 2, true);

            sa.AggiuntiTesto(32, 44, Libreria.FunzioniNumeriche.ToDecimal(SpesometroCorrente.QuadroTA.NumeroRighiQuadroSE).ToString("######"), 0, 2, true);

            // The TU entry is NumeroClientiQuadroTU, a count of clients, while the other rows
            // print line, invoice or note counts.
            sa.AggiuntiTesto(32, 48, Libreria.FunzioniNumeriche.ToDecimal(SpesometroCorrente.QuadroTA.NumeroClientiQuadroTU).ToString("######"), 0, 2, true);

            // The summary page is appended wherever the caller invokes this method relative to the
            // section pages.
            PdfCi.AggiungiPdf(sa.StreamPdf());

        }


    }
}
