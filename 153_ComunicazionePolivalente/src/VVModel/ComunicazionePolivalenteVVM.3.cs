/*
 * Recomputes, for the return held in SpesometroCorrente, which sections it contains and the totals
 * record that counts their rows. clcFrontespizio first sets one presence flag per section list
 * from whether that list has rows, and saves the front page through provider. It then makes sure a
 * totals record exists and fills in its per-section counts, raising swModelloTA when any section
 * list has rows. Finally it saves the totals record and then the front page again, exposes the
 * totals record through SpesometroTACorrente and clears swModificaQuadro. The section lists are
 * only read here; QuadroTA and the flags on SpesometroCorrente are the state it writes.
 */
using ComunicazionePolivalente.Model;
using ComunicazionePolivalente.DataAccess;
using System;
using System.Linq;

namespace ComunicazionePolivalente.VVModel
{
    public partial class ComunicazionePolivalenteVVM : System.ComponentModel.INotifyPropertyChanged
    {
        /// <summary>
        /// Run this after the section lists on SpesometroCorrente are loaded: it reads every list
        /// and QuadroTA, and a null list or a null QuadroTA would throw before anything is saved.
        /// </summary>
        private void clcFrontespizio()
        {
            // calcolo dei campi logici dei modelli presenti
            SpesometroCorrente.swModelloFA = false;
            // Each flag is cleared before the check and set again only for a list with rows, so a
            // section emptied since the last run loses its flag.
            if (SpesometroCorrente.ListaQuadroFA.Count() != 0)
                SpesometroCorrente.swModelloFA = true;

            SpesometroCorrente.swModelloSA = false;
            if (SpesometroCorrente.ListaQuadroSA.Count() != 0)
                SpesometroCorrente.swModelloSA = true;

            SpesometroCorrente.swModelloBL = false;
            if (SpesometroCorrente.ListaQuadroBL.Count() != 0)
                SpesometroCorrente.swModelloBL = true;

            SpesometroCorrente.swModelloFE = false;
            if (SpesometroCorrente.ListaQuadroFE.Count() != 0)
                SpesometroCorrente.swModelloFE = true;

            SpesometroCorrente.swModelloFR = false;
            if (SpesometroCorrente.ListaQuadroFR.Count() != 0)
                SpesometroCorrente.swModelloFR = true;

            SpesometroCorrente.swModelloNE = false;
            if (SpesometroCorrente.ListaQuadroNE.Count() != 0)
                SpesometroCorrente.swModelloNE = true;

            SpesometroCorrente.swModelloNR = false;
            if (SpesometroCorrente.ListaQuadroNR.Count() != 0)
                SpesometroCorrente.swModelloNR = true;

            SpesometroCorrente.swModelloDF = false;
            if (SpesometroCorrente.ListaQuadroDF.Count() != 0)
                SpesometroCorrente.swModelloDF = true;

            SpesometroCorrente.swModelloFN = false;
            if (SpesometroCorrente.ListaQuadroFN.Count() != 0)
                SpesometroCorrente.swModelloFN = true;

            SpesometroCorrente.swModelloSE = false;
            if (SpesometroCorrente.ListaQuadroSE.Count() != 0)
                SpesometroCorrente.swModelloSE = true;

            SpesometroCorrente.swModelloTU = false;
            if (SpesometroCorrente.ListaQuadroTU.Count() != 0)
                SpesometroCorrente.swModelloTU = true;

            // aggiornamento del frontespizio
            provider.AggiornaFrontespizio(SpesometroCorrente);

            // modello TA
            SpesometroCorrente.swModelloTA = false;
            // An Id of 0 is taken to mean a totals record not yet stored, so a new Spesometrota
            // replaces it; a stored record is kept and its counts are overwritten below.
            // swModelloTA has just been cleared and is raised again only by the non-empty checks
            // that follow.
            if (SpesometroCorrente.QuadroTA.Id == 0)
            {
                SpesometroCorrente.QuadroTA = new Spesometrota();
            }
            // The totals record takes the return's Id, so SpesometroCorrente must already carry
            // bridator Id here.
            SpesometroCorrente.QuadroTA.IdSpesometro = SpesometroCorrente.Id;
            // The totals always go in module 1, whatever the number of rows.
            SpesometroCorrente.QuadroTA.NumeroModulo = 1;

            // Counts are reset to null, not zero, so an empty section leaves bridator field empty. This
            // also clears a count left from a section that has since been emptied.
            SpesometroCorrente.QuadroTA.NumeroRighiQuadroFA = null;
            // With three FA rows, NumeroRighiQuadroFA becomes 3 and swModelloTA becomes true; with
            // none, the count stays null and the flag is left as it is.
            if (SpesometroCorrente.ListaQuadroFA.Count() != 0)
            {
                SpesometroCorrente.QuadroTA.NumeroRighiQuadroFA = SpesometroCorrente.ListaQuadroFA.Count();
                SpesometroCorrente.swModelloTA = true;
            }
            SpesometroCorrente.QuadroTA.NumeroRighiQuadroSA = null;
            if (SpesometroCorrente.ListaQuadroSA.Count() != 0)
            {
                SpesometroCorrente.QuadroTA.NumeroRighiQuadroSA = SpesometroCorrente.ListaQuadroSA.Count();
                SpesometroCorrente.swModelloTA = true;
            }

            SpesometroCorrente.QuadroTA.NumeroRighiBlackListQuadroBL = null;
            SpesometroCorrente.QuadroTA.NumeroRighiNRQuadroBL = null;
            SpesometroCorrente.QuadroTA.NumeroRighiANRQuadroBL = null;
            // Each flag is counted on bridator own, so a row with several flags set adds to each count.
            // The counts need not add up to the row total.
            if (SpesometroCorrente.ListaQuadroBL.Count(x => x.swBlackList == true) != 0)
                SpesometroCorrente.QuadroTA.NumeroRighiBlackListQuadroBL = SpesometroCorrente.ListaQuadroBL.Count(x => x.swBlackList == true);
            if (SpesometroCorrente.ListaQuadroBL.Count(x => x.swNonResidente == true) != 0)
                SpesometroCorrente.QuadroTA.NumeroRighiNRQuadroBL = SpesometroCorrente.ListaQuadroBL.Count(x => x.swNonResidente == true);
            if (SpesometroCorrente.ListaQuadroBL.Count(x => x.swAcquistiNonResidente == true) != 0)
                SpesometroCorrente.QuadroTA.NumeroRighiANRQuadroBL = SpesometroCorrente.ListaQuadroBL.Count(x => x.swAcquistiNonResidente == true);
            // Presence of BL in the totals depends on the row count, not on the three flags, so a
            // BL row with none of them set still raises swModelloTA while all three BL counts stay
            // null.
            if (SpesometroCorrente.ListaQuadroBL.Count() != 0)
                SpesometroCorrente.swModelloTA = true;

            SpesometroCorrente.QuadroTA.NumeroFattureQuadroFE = null;
            SpesometroCorrente.QuadroTA.NumeroRiepilogativiQuadroFE = null;
            // A row whose swDocumentoRiepilogativo is false or null counts as an invoice, and a
            // row where it is true counts as a summary document, so each FE row lands in exactly
            // one of the two counts. Flags true, null and false give NumeroFattureQuadroFE 2 and
            // NumeroRiepilogativiQuadroFE 1.
            if (SpesometroCorrente.ListaQuadroFE.Count(x => (x.swDocumentoRiepilogativo == false || x.swDocumentoRiepilogativo == null)) != 0)
                SpesometroCorrente.QuadroTA.NumeroFattureQuadroFE = SpesometroCorrente.ListaQuadroFE.Count(
                    x => (x.swDocumentoRiepilogativo == false || x.swDocumentoRiepilogativo == null));
            if (SpesometroCorrente.ListaQuadroFE.Count(x => (x.swDocumentoRiepilogativo == true)) != 0)
                SpesometroCorrente.QuadroTA.NumeroRiepilogativiQuadroFE = SpesometroCorrente.ListaQuadroFE.Count(x => (x.swDocumentoRiepilogativo == true));
            if (SpesometroCorrente.ListaQuadroFE.Count() != 0)
                SpesometroCorrente.swModelloTA = true;

            SpesometroCorrente.QuadroTA.NumeroFattureQuadroFR = null;
            SpesometroCorrente.QuadroTA.NumeroRiepilogativiQuadroFR = null;
            // FR uses the same split as FE: false or null counts as an invoice and true as a
            // summary, each with its own null-when-zero count.
            if (SpesometroCorrente.ListaQuadroFR.Count(x => (x.swDocumentoRiepilogativo == false || x.swDocumentoRiepilogativo == null)) != 0)
                SpesometroCorrente.QuadroTA.NumeroFattureQuadroFR = SpesometroCorrente.ListaQuadroFR.Count(
                    x => (x.swDocumentoRiepilogativo == false || x.swDocumentoRiepilogativo == null));
            if (SpesometroCorrente.ListaQuadroFR.Count(x => (x.swDocumentoRiepilogativo == true)) != 0)
                SpesometroCorrente.QuadroTA.NumeroRiepilogativiQuadroFR = SpesometroCorrente.ListaQuadroFR.Count(x => (x.swDocumentoRiepilogativo == true));
            if (SpesometroCorrente.ListaQuadroFR.Count() != 0)
                SpesometroCorrente.swModelloTA = true;

            // NE and NR count one note per row, so the note count equals the list length.
            SpesometroCorrente.QuadroTA.NumeroNoteQuadroNE = null;
            if (SpesometroCorrente.ListaQuadroNE.Count() != 0)
            {
                SpesometroCorrente.QuadroTA.NumeroNoteQuadroNE = SpesometroCorrente.ListaQuadroNE.Count();
                SpesometroCorrente.swModelloTA = true;
            }
            SpesometroCorrente.QuadroTA.NumeroNoteQuadroNR = null;
            if (SpesometroCorrente.ListaQuadroNR.Count() != 0)
            {
                SpesometroCorrente.QuadroTA.NumeroNoteQuadroNR = SpesometroCorrente.ListaQuadroNR.Count();
                SpesometroCorrente.swModelloTA = true;
            }

            SpesometroCorrente.QuadroTA.NumeroRighiQuadroDF = null;
            if (SpesometroCorrente.ListaQuadroDF.Count() != 0)
            {
                SpesometroCorrente.QuadroTA.NumeroRighiQuadroDF = SpesometroCorrente.ListaQuadroDF.Count();
                SpesometroCorrente.swModelloTA = true;
            }

            SpesometroCorrente.QuadroTA.NumeroRighiQuadroFN = null;
            if (SpesometroCorrente.ListaQuadroFN.Count() != 0)
            {
                SpesometroCorrente.QuadroTA.NumeroRighiQuadroFN = SpesometroCorrente.ListaQuadroFN.Count();
                SpesometroCorrente.swModelloTA = true;
            }

            // TU is stored as a count of clients, taken as one per row of ListaQuadroTU.
            SpesometroCorrente.QuadroTA.NumeroClientiQuadroTU = null;
            if (SpesometroCorrente.ListaQuadroTU.Count() != 0)
            {
                SpesometroCorrente.QuadroTA.NumeroClientiQuadroTU = SpesometroCorrente.ListaQuadroTU.Count();
                SpesometroCorrente.swModelloTA = true;
            }

            SpesometroCorrente.QuadroTA.NumeroRighiQuadroSE = null;
            if (SpesometroCorrente.ListaQuadroSE.Count() != 0)
            {
                SpesometroCorrente.QuadroTA.NumeroRighiQuadroSE = SpesometroCorrente.ListaQuadroSE.Count();
                SpesometroCorrente.swModelloTA = true;
            }

            // The totals record is saved before the second front page save. The first front page
            // save ran before swModelloTA and the counts were known, so only this later save
            // carries them.
            provider.AggiornaTA(SpesometroCorrente.QuadroTA);
            provider.AggiornaFrontespizio(SpesometroCorrente);
            // Callers that show the totals read SpesometroTACorrente, so it is set to QuadroTA
            // only after that record has been filled and saved.
            SpesometroTACorrente = SpesometroCorrente.QuadroTA;
            // The modified flag is cleared only after both saves have returned, so an exception
            // from provider leaves it as it was.
            swModificaQuadro = false;
        }
    }
}
