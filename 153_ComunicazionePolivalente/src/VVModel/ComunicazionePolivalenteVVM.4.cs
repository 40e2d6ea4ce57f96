/*
 * Validates every record of the current report section by section, collects a readable list of
 * problems, and then shows that list in a dialog. ControlliFrontespizio clears the resoconto text
 * and walks the FE, NE, FR, NR, FN, SE, DF, FA, BL, SA and TU lists of SpesometroCorrente in that
 * order. For each record it looks up the linked client or supplier into CliforCorrente, applies
 * that section's rules and appends one line per failed rule, prefixed with the section tag and the
 * subject code. Identifier and tax checks go to ctrPartitaIvaItalia, ctrCodiceFiscaleItalia,
 * CtrCliforEstero and ctrImposta, which receive the section tag and are called only after
 * CliforCorrente has been set for the record. The messages window opens only after every section
 * has been walked.
 */
using ComunicazionePolivalente.Model;
using Libreria;
using System;
using System.ComponentModel;
using System.Linq;
using System.Windows;


namespace ComunicazionePolivalente.VVModel
{
    public partial class ComunicazionePolivalenteVVM : INotifyPropertyChanged

    {
        /// <summary>
        /// Returns nothing: results build up in resoconto. Every year rule compares against
        /// SpesometroCorrente.Anno. The one exception to collecting text is the FN missing-date
        /// rule, which interrupts with a modal error box instead.
        /// </summary>
        private void ControlliFrontespizio()
        {
            // Cleared first so that a second run starts a fresh list rather than appending to the
            // previous run's lines.
            resoconto = string.Empty;
            foreach (var fe in SpesometroCorrente.ListaQuadroFE)
            {
                // First throws if no client or supplier has the record's IdClifor, which aborts
                // the whole pass. CliforCorrente is reassigned on every record, so the helper
                // calls below see this record's subject, and after the method it points at the
                // last subject processed.
                CliforCorrente = ListaClientiFornitori.First(x => x.Id == fe.IdClifor);
                // A null flag is treated the same as false. Identifiers are checked only for
                // ordinary documents; summary documents are exempt from these checks.
                if (fe.swDocumentoRiepilogativo == null || fe.swDocumentoRiepilogativo == false)
                { 
                    // A non-empty partita IVA is checked with the "Partita IVA" label, so its
                    // messages can be told apart from the codice fiscale case below.
                    if (!String.IsNullOrEmpty(CliforCorrente.PartitaIva))
                        ctrPartitaIvaItalia("FE",CliforCorrente.PartitaIva, "Partita IVA");
                    if (!String.IsNullOrEmpty(CliforCorrente.CodiceFiscale))
                    {
                        // An 11-character codice fiscale has the same shape as a partita IVA, so
                        // it is checked with the partita IVA routine under the "Codice fiscale"
                        // label. Any other length goes to ctrCodiceFiscaleItalia, which receives
                        // only the section tag and no code string.
                        if (CliforCorrente.CodiceFiscale.Length == 11)
                            ctrPartitaIvaItalia("FE", CliforCorrente.CodiceFiscale, "Codice fiscale");
                        else
                            ctrCodiceFiscaleItalia("FE");
                    }
                }
                // Fires only when both identifiers are empty and the document is not a summary; a
                // summary document with neither identifier passes.
                if ((String.IsNullOrEmpty(CliforCorrente.CodiceFiscale)) && (String.IsNullOrEmpty(CliforCorrente.PartitaIva)) && (fe.swDocumentoRiepilogativo == null || fe.swDocumentoRiepilogativo == false))
                    resoconto += "FE" + " - Soggetto " + CliforCorrente.Codice.ToString("000000")
                    + " data doc. " + fe.DataDocumento.Value.ToShortDateString() + " Mancanza di Partita IVA/Codice fiscale/Doc. riepilogativo" + Environment.NewLine;

                // This rule and the next one together require exactly one of the two dates. Both
                // missing gives "obbligatorio", both present gives "Indicare o ...", and a single
                // date passes both rules.
                if (FunzioniNumeriche.IsNullOrZero(fe.DataRegistrazione) && FunzioniNumeriche.IsNullOrZero(fe.DataDocumento))
                    resoconto += "FE" + " - Soggetto " + CliforCorrente.Codice.ToString("000000")
                        + " Data registrazione/documento obbligatorio" + Environment.NewLine;
                if (!FunzioniNumeriche.IsNullOrZero(fe.DataRegistrazione) && !FunzioniNumeriche.IsNullOrZero(fe.DataDocumento))
                    resoconto += "FE" + " - Soggetto " + CliforCorrente.Codice.ToString("000000") 
                        + " data doc. " + fe.DataDocumento.Value.ToShortDateString() + " Indicare o data registrazione o datadocumento" + Environment.NewLine;
                // The year is taken from the registration date when it is present, and from the
                // document date otherwise. It must equal the year of the report, so a record
                // registered in a different year is flagged even if bridator document date falls in the
                // report year.
                if (!FunzioniNumeriche.IsNullOrZero(fe.DataRegistrazione) && fe.DataRegistrazione.Value.Year != SpesometroCorrente.Anno)
                    resoconto += "FE" + " - Soggetto " + CliforCorrente.Codice.ToString("000000") 
                        + " data doc. " + fe.DataDocumento.Value.ToShortDateString() + " anno data di registrazione <> anno comunicazione" + Environment.NewLine;
                // Reached only when there is no registration date, so the document date stands in
                // for the year check. A document dated in the year before the report year is
                // flagged here.
                if ((FunzioniNumeriche.IsNullOrZero(fe.DataRegistrazione)) && (!FunzioniNumeriche.IsNullOrZero(fe.DataDocumento)) && fe.DataDocumento.Value.Year != SpesometroCorrente.Anno)
                    resoconto += "FE" + " - Soggetto " + CliforCorrente.Codice.ToString("000000") 
                        + " data doc. " + fe.DataDocumento.Value.ToShortDateString() + " anno data di documento <> anno comunicazione" + Environment.NewLine;
                // Rejects the record only when importo and imposta are both null or zero; either
                // one alone is enough to pass.
                if (FunzioniNumeriche.IsNullOrZero(fe.Importo) && FunzioniNumeriche.IsNullOrZero(fe.Imposta))
                    resoconto += "FE" + " - Soggetto " + CliforCorrente.Codice.ToString("000000") 
                        + " data doc. " + fe.DataDocumento.Value.ToShortDateString() + " Imputare importo e/o imposta" + Environment.NewLine;
                // A self-invoice flag and a non-empty rental/leasing value cannot coexist on an FE
                // record.
                if (fe.swAutoFattura ==true && !String.IsNullOrEmpty(fe.NoleggioLeasing ))
                    resoconto += "FE" + " - Soggetto " + CliforCorrente.Codice.ToString("000000")
                        + " data doc. " + fe.DataDocumento.Value.ToShortDateString() + " non indicare autofattura per noleggio" + Environment.NewLine;
                // Summary documents may not be marked as self-invoices; FR applies the same rule
                // further down.
                if (fe.swDocumentoRiepilogativo == true && fe.swAutoFattura == true)
                    resoconto += "FE" + " - Soggetto " + CliforCorrente.Codice.ToString("000000")
                        + " data doc. " + fe.DataDocumento.Value.ToShortDateString() + " non indicare autofattura per documenti riepilogativi" + Environment.NewLine;
                // The invoice number is required on every FE record, whether it is a summary or
                // not.
                if (String.IsNullOrEmpty(fe.NumeroFattura)) 
                    resoconto += "FE" + " - Soggetto " + CliforCorrente.Codice.ToString("000000")
                        + " data doc. " + fe.DataDocumento.Value.ToShortDateString() + " Numero fattura obbligatorio" + Environment.NewLine;
            }
            // NE applies the same identifier checks as FE but has no summary-document exemption,
            // so a subject with neither identifier is always reported.
            foreach (var ne in SpesometroCorrente.ListaQuadroNE)
            {
                CliforCorrente = ListaClientiFornitori.First(x => x.Id == ne.IdClifor);
                // The identifier checks here run for every NE record because NE has no summary
                // flag to skip them.
                if (!String.IsNullOrEmpty(CliforCorrente.PartitaIva))
                    ctrPartitaIvaItalia("NE", CliforCorrente.PartitaIva, "Partita IVA");
                if (!String.IsNullOrEmpty(CliforCorrente.CodiceFiscale))
                {
                    if (CliforCorrente.CodiceFiscale.Length == 11)
                        ctrPartitaIvaItalia("NE", CliforCorrente.CodiceFiscale, "Codice fiscale");
                    else
                        ctrCodiceFiscaleItalia("NE");
                }
                if ((String.IsNullOrEmpty(CliforCorrente.CodiceFiscale)) && (String.IsNullOrEmpty(CliforCorrente.PartitaIva)))
                    resoconto += "NE" + " - Soggetto " + CliforCorrente.Codice.ToString("000000")
                    + " Mancanza di Partita IVA/Codice fiscale" + Environment.NewLine;

                // As in FE, this rule and the next require exactly one of registration date and
                // document date.
                if (FunzioniNumeriche.IsNullOrZero(ne.DataRegistrazione) && FunzioniNumeriche.IsNullOrZero(ne.DataDocumento))
                    resoconto += "NE" + " - Soggetto " + CliforCorrente.Codice.ToString("000000")
                        + " Data registrazione/documento obbligatorio" + Environment.NewLine;
                if (!FunzioniNumeriche.IsNullOrZero(ne.DataRegistrazione) && !FunzioniNumeriche.IsNullOrZero(ne.DataDocumento))
                    resoconto += "NE" + " - Soggetto " + CliforCorrente.Codice.ToString("000000") + " Indicare data registrazione o datadocumento" + Environment.NewLine;
                // When a registration date is present, its year decides; the document year is
                // compared only when the registration date is missing.
                if (!FunzioniNumeriche.IsNullOrZero(ne.DataRegistrazione) && ne.DataRegistrazione.Value.Year != SpesometroCorrente.Anno)
                    resoconto += "NE" + " - Soggetto " + CliforCorrente.Codice.ToString("000000") + " anno data di registrazione <> anno comunicazione" + Environment.NewLine;
                if ((FunzioniNumeriche.IsNullOrZero(ne.DataRegistrazione)) && (!FunzioniNumeriche.IsNullOrZero(ne.DataDocumento)) && ne.DataDocumento.Value.Year != SpesometroCorrente.Anno)
                    resoconto += "NE" + " - Soggetto " + CliforCorrente.Codice.ToString("000000") + " anno data di documento <> anno comunicazione" + Environment.NewLine;
                if (FunzioniNumeriche.IsNullOrZero(ne.Importo) && FunzioniNumeriche.IsNullOrZero(ne.Imposta))
                    resoconto += "NE" + " - Soggetto " + CliforCorrente.Codice.ToString("000000") + " Imputare importo e/o imposta" + Environment.NewLine;
                // NE checks NumeroDocumento, not NumeroFattura, and reports it as the note number.
                if (String.IsNullOrEmpty(ne.NumeroDocumento)) resoconto += "NE" + " - Soggetto " + CliforCorrente.Codice.ToString("000000") + " Numero nota obbligatorio" + Environment.NewLine;

            }
            // FR checks only the partita IVA: the subject's codice fiscale is not looked at
            // anywhere in this loop.
            foreach (var fr in SpesometroCorrente.ListaQuadroFR)
            {
                CliforCorrente = ListaClientiFornitori.First(x => x.Id == fr.IdClifor);
                if (fr.swDocumentoRiepilogativo == null || fr.swDocumentoRiepilogativo == false)
                {
                    if (!String.IsNullOrEmpty(CliforCorrente.PartitaIva))
                        ctrPartitaIvaItalia("FR", CliforCorrente.PartitaIva, "Partita IVA");
                }
                // Unlike FE, FR accepts both dates. dt takes the registration date and falls back
                // to the document date only when the registration date is null or zero, and every
                // later FR rule reads dt. With both dates present, the registration year is the
                // one compared.
                DateTime? dt = fr.DataRegistrazione;
                if (FunzioniNumeriche.IsNullOrZero(fr.DataRegistrazione))
                    dt = fr.DataDocumento;
                // A summary document is exempt from needing a partita IVA, just as it is exempt
                // from the check above.
                if ((String.IsNullOrEmpty(CliforCorrente.PartitaIva)) && (fr.swDocumentoRiepilogativo == null || fr.swDocumentoRiepilogativo == false))
                    resoconto += "FR" + " - Soggetto " + CliforCorrente.Codice.ToString("000000")
                        + " data doc. " + dt.Value.ToShortDateString() + " Mancanza di Partita IVA/Doc. riepilogativo" + Environment.NewLine;
                // Fires only when both dates are missing, because dt already holds whichever one
                // is present.
                if (FunzioniNumeriche.IsNullOrZero(dt))
                    resoconto += "FR" + " - Soggetto " + CliforCorrente.Codice.ToString("000000")
                        + " data doc. " + " Data registrazione obbligatoria" + Environment.NewLine;
                // Because of the fallback, the message says "registrazione" even when the year
                // came from the document date.
                if (!FunzioniNumeriche.IsNullOrZero(dt) && dt.Value.Year != SpesometroCorrente.Anno)
                    resoconto += "FR" + " - Soggetto " + CliforCorrente.Codice.ToString("000000")
                        + " data doc. " + dt.Value.ToShortDateString() + " anno data di registrazione <> anno comunicazione" + Environment.NewLine;
                if (FunzioniNumeriche.IsNullOrZero(fr.Importo) && FunzioniNumeriche.IsNullOrZero(fr.Imposta))
                    resoconto += "FR" + " - Soggetto " + CliforCorrente.Codice.ToString("000000")
                        + " data doc. " + dt.Value.ToShortDateString() + " Imputare importo e/o imposta" + Environment.NewLine;
                // Self-invoice and reverse charge are mutually exclusive on FR records.
                if (fr.swAutoFattura == true && fr.swReverseCharge == true)
                    resoconto += "FR" + " - Soggetto " + CliforCorrente.Codice.ToString("000000")
                        + " data doc. " + dt.Value.ToShortDateString() + " non indicare autofattura con reverse-charge" + Environment.NewLine;
                if (fr.swDocumentoRiepilogativo == true && fr.swAutoFattura == true)
                    resoconto += "FR" + " - Soggetto " + CliforCorrente.Codice.ToString("000000")
                        + " data doc. " + dt.Value.ToShortDateString() + " non indicare autofattura per documenti riepilogativi" + Environment.NewLine;

            }
            // NR uses the same dt fallback as FR, but without a summary exemption, so an empty
            // partita IVA is always reported.
            foreach (var nr in SpesometroCorrente.ListaQuadroNR)
            {
                CliforCorrente = ListaClientiFornitori.First(x => x.Id == nr.IdClifor);
                if (!String.IsNullOrEmpty(CliforCorrente.PartitaIva))
                    ctrPartitaIvaItalia("NR", CliforCorrente.PartitaIva, "Partita IVA");
                DateTime? dt = nr.DataRegistrazione;
                if (FunzioniNumeriche.IsNullOrZero(nr.DataRegistrazione))
                    dt = nr.DataDocumento;
                // Unlike FR, no flag can excuse a missing partita IVA here.
                if (String.IsNullOrEmpty(CliforCorrente.PartitaIva))
                    resoconto += "NR" + " - Soggetto " + CliforCorrente.Codice.ToString("000000") + " Mancanza di Partita IVA" + Environment.NewLine;
                if (FunzioniNumeriche.IsNullOrZero(dt))
                    resoconto += "NR" + " - Soggetto " + CliforCorrente.Codice.ToString("000000")
                        + " Data registrazione obbligatoria" + Environment.NewLine;
                if (!FunzioniNumeriche.IsNullOrZero(dt) && dt.Value.Year != SpesometroCorrente.Anno)
                    resoconto += "NR" + " - Soggetto " + CliforCorrente.Codice.ToString("000000") + " anno data di registrazione <> anno comunicazione" + Environment.NewLine;
                // As in the other sections, a record passes if either importo or imposta is
                // non-zero.
                if (FunzioniNumeriche.IsNullOrZero(nr.Importo) && FunzioniNumeriche.IsNullOrZero(nr.Imposta))
                    resoconto += "NR" + " - Soggetto " + CliforCorrente.Codice.ToString("000000") + " Imputare importo e/o imposta" + Environment.NewLine;
            }

            // FN subjects are checked by CtrCliforEstero instead of the Italian identifier
            // routines.
            foreach (var fn in SpesometroCorrente.ListaQuadroFN)
            {

                CliforCorrente = ListaClientiFornitori.First(x => x.Id == fn.IdClifor);
                CtrCliforEstero("FN");
                // Unlike every other rule, missing dates here raise a blocking error box for each
                // offending record and add nothing to resoconto. The loop continues after the user
                // presses OK.
                if (FunzioniNumeriche.IsNullOrZero(fn.DataRegistrazione) && FunzioniNumeriche.IsNullOrZero(fn.DataDocumento))
                    MessageBox.Show("ATTENZIONE !!! Data registrazione/documento obbligatorio", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                // The remaining date rules match FE: both dates present is reported, and the year
                // comes from the registration date when there is one.
                if (!FunzioniNumeriche.IsNullOrZero(fn.DataRegistrazione) && !FunzioniNumeriche.IsNullOrZero(fn.DataDocumento))
                    resoconto += "FN" + " - Soggetto " + CliforCorrente.Codice.ToString("000000") + " Indicare data registrazione o datadocumento" + Environment.NewLine;
                if (!FunzioniNumeriche.IsNullOrZero(fn.DataRegistrazione) && fn.DataRegistrazione.Value.Year != SpesometroCorrente.Anno)
                    resoconto += "FN" + " - Soggetto " + CliforCorrente.Codice.ToString("000000") + " anno data di registrazione <> anno comunicazione" + Environment.NewLine;
                if ((FunzioniNumeriche.IsNullOrZero(fn.DataRegistrazione)) && (!FunzioniNumeriche.IsNullOrZero(fn.DataDocumento)) && fn.DataDocumento.Value.Year != SpesometroCorrente.Anno)
                    resoconto += "FN" + " - Soggetto " + CliforCorrente.Codice.ToString("000000") + " anno data di documento <> anno comunicazione" + Environment.NewLine;
                if (FunzioniNumeriche.IsNullOrZero(fn.Importo) && FunzioniNumeriche.IsNullOrZero(fn.Imposta))
                    resoconto += "FN" + " - Soggetto " + CliforCorrente.Codice.ToString("000000") + " Imputare importo e/o imposta" + Environment.NewLine; 
                // ctrImposta is called after the zero-amount rule, so both can report on the same
                // record.
                ctrImposta(fn.Importo, fn.Imposta, "FN");
            }

            // SE reuses the FR approach: the registration date falls back to the document date,
            // and one year check runs on the result.
            foreach (var se in SpesometroCorrente.ListaQuadroSE)
            {
                CliforCorrente = ListaClientiFornitori.First(x => x.Id == se.IdClifor);
                DateTime? dt = se.DataRegistrazione;
                if (FunzioniNumeriche.IsNullOrZero(se.DataRegistrazione))
                    dt = se.DataDocumento;
                // The foreign-subject check runs once per record, before any of the date or amount
                // rules.
                CtrCliforEstero("SE");
                if (FunzioniNumeriche.IsNullOrZero(dt))
                    resoconto += "SE" + " - Soggetto " + CliforCorrente.Codice.ToString("000000") + "Data registrazione obbligatoria" + Environment.NewLine;
                // The amount rule prints dt in its message, so it relies on the fallback date
                // computed above.
                if (FunzioniNumeriche.IsNullOrZero(se.Importo) && FunzioniNumeriche.IsNullOrZero(se.Imposta))
                    resoconto += "SE" + " - Soggetto " + CliforCorrente.Codice.ToString("000000") + " data doc. " + dt.Value.ToShortDateString() + " Imputare importo e/o imposta" + Environment.NewLine;
                if (!FunzioniNumeriche.IsNullOrZero(dt) && dt.Value.Year != SpesometroCorrente.Anno)
                    resoconto += "SE" + " - Soggetto " + CliforCorrente.Codice.ToString("000000")
                        + " data reg. " + dt.Value.ToShortDateString() + " anno data di registrazione <> anno comunicazione" + Environment.NewLine;
                // As in FN, ctrImposta runs on every record regardless of the earlier rules.
                ctrImposta(se.Importo, se.Imposta, "SE");
            }

            // DF requires a codice fiscale and never reads the partita IVA. DataOperazione is read
            // through .Year directly, so it is a non-nullable date.
            foreach (var df in SpesometroCorrente.ListaQuadroDF)
            {
                CliforCorrente = ListaClientiFornitori.First(x => x.Id == df.IdClifor);
                // The same length split as FE: 11 characters go to the partita IVA routine, any
                // other length goes to the codice fiscale routine.
                if (!String.IsNullOrEmpty(CliforCorrente.CodiceFiscale))
                {
                    if (CliforCorrente.CodiceFiscale.Length == 11)
                        ctrPartitaIvaItalia("DF", CliforCorrente.CodiceFiscale, "Codice fiscale");
                    else
                        ctrCodiceFiscaleItalia("DF");
                }
                if (String.IsNullOrEmpty(CliforCorrente.CodiceFiscale))
                    resoconto += "DF" + " - Soggetto " + CliforCorrente.Codice.ToString("000000") + " Mancanza Codice fiscale" + Environment.NewLine;
                if (FunzioniNumeriche.IsNullOrZero(df.DataOperazione))
                    resoconto += "DF" + " - Soggetto " + CliforCorrente.Codice.ToString("000000") + " Data operazione obbligatoria" + Environment.NewLine;
                // The year rule is not guarded by the empty-date rule above it, so both can report
                // on the same record.
                if (df.DataOperazione.Year != SpesometroCorrente.Anno)
                    resoconto += "DF" + " - Soggetto " + CliforCorrente.Codice.ToString("000000") + " anno data di registrazione <> anno comunicazione" + Environment.NewLine;
                // Amounts under 3600 are rejected: 3599.99 adds the line and 3600 passes. A null
                // or zero amount is reported by this same line.
                if (FunzioniNumeriche.IsNullOrZero(df.Importo) || df.Importo < (decimal)3600)
                    resoconto += "DF" + " - Soggetto " + CliforCorrente.Codice.ToString("000000") + " Imputare importo > 3600" + Environment.NewLine;
            }

            // FA reports a missing identifier before running the identifier checks, and both are
            // skipped for summary documents.
            foreach (var fa in SpesometroCorrente.ListaQuadroFA)
            {
                CliforCorrente = ListaClientiFornitori.First(x => x.Id == fa.IdClifor);
                if (String.IsNullOrEmpty(CliforCorrente.CodiceFiscale) && String.IsNullOrEmpty(CliforCorrente.PartitaIva) 
                    && (fa.swDocumentoRiepilogativo == null || fa.swDocumentoRiepilogativo == false))
                    resoconto += "FA" + " - Soggetto " + CliforCorrente.Codice.ToString("000000") + " Mancanza di Partita IVA/Codice fiscale/Doc. riepilogativo" + Environment.NewLine;
                if (fa.swDocumentoRiepilogativo == null || fa.swDocumentoRiepilogativo == false)
                {
                    if (!String.IsNullOrEmpty(CliforCorrente.PartitaIva))
                        ctrPartitaIvaItalia("FA", CliforCorrente.PartitaIva, "Partita IVA");
                    if (!String.IsNullOrEmpty(CliforCorrente.CodiceFiscale))
                    {
                        if (CliforCorrente.CodiceFiscale.Length == 11)
                            ctrPartitaIvaItalia("FA", CliforCorrente.CodiceFiscale, "Codice fiscale");
                        else
                            ctrCodiceFiscaleItalia("FA");
                    }
                }
                // imposta starts true and is cleared when a side declares a non-zero number of
                // operations while all five of that side's amount fields are null or zero. For
                // example, NumeroOperazioniAttive = 3 with every Attive amount zero produces the
                // message. With both counts zero nothing is tested and no line is added.
                bool imposta = true;
                if (!FunzioniNumeriche.IsNullOrZero(fa.NumeroOperazioniAttive))
                {
                    if (FunzioniNumeriche.IsNullOrZero(fa.AttiveTotaleOperazioni) && FunzioniNumeriche.IsNullOrZero(fa.AttiveTotaleImposta) 
                        && FunzioniNumeriche.IsNullOrZero(fa.AttiveOperazioniIvaNonEsposta) && FunzioniNumeriche.IsNullOrZero(fa.AttiveNoteVariazioneDebito) 
                        && FunzioniNumeriche.IsNullOrZero(fa.AttiveImpostaNoteVariazioneDebito))
                        imposta = false;
                }
                // The passive side is tested the same way; failing either side is enough, and the
                // message is still added only once.
                if (!FunzioniNumeriche.IsNullOrZero(fa.NumeroOperazioniPassive))
                {
                    if (FunzioniNumeriche.IsNullOrZero(fa.PassiveTotaleOperazioni) && FunzioniNumeriche.IsNullOrZero(fa.PassiveTotaleImposta) 
                        && FunzioniNumeriche.IsNullOrZero(fa.PassiveOperazioniIvaNonEsposta) && FunzioniNumeriche.IsNullOrZero(fa.PassiveNoteVariazioneCredito) 
                        && FunzioniNumeriche.IsNullOrZero(fa.PassiveImpostaNoteVariazioneCredito))
                        imposta = false;
                }
                if (!imposta)
                    resoconto += "FA" + " - Soggetto " + CliforCorrente.Codice.ToString("000000")
                        + " Imputare almeno un importo" + Environment.NewLine;
            }

            // BL tests its two flags independently, so a record with both set can receive both
            // lines. With neither flag set, only CtrCliforEstero runs.
            foreach (var bl in SpesometroCorrente.ListaQuadroBL)
            {
                CliforCorrente = ListaClientiFornitori.First(x => x.Id == bl.IdClifor);
                CtrCliforEstero("BL");
                if (bl.swNonResidente == true)
                {
                    if (FunzioniNumeriche.IsNullOrZero(bl.AttiveImporto) && FunzioniNumeriche.IsNullOrZero(bl.PassiveImporto))
                        resoconto += "BL" + " - Soggetto " + CliforCorrente.Codice.ToString("000000")
                            + " Imputare almeno un importo nella sezione attiva/passiva" + Environment.NewLine;
                }
                // Purchases from non-residents need the passive amount specifically; an active
                // amount does not satisfy this rule.
                if (bl.swAcquistiNonResidente == true)
                {
                    if (FunzioniNumeriche.IsNullOrZero(bl.PassiveImporto)) 
                        resoconto += "BL" + " - Soggetto " + CliforCorrente.Codice.ToString("000000")
                            + " Imputare almeno un importo nella sezione passiva" + Environment.NewLine;
                }
            }

            // SA makes the codice fiscale mandatory and validates it by length as FE does; the
            // partita IVA is not consulted.
            foreach (var sa in SpesometroCorrente.ListaQuadroSA)
            {
                CliforCorrente = ListaClientiFornitori.First(x => x.Id == sa.IdClifor);
                if (String.IsNullOrEmpty(CliforCorrente.CodiceFiscale))
                    resoconto += "SA" + " - Soggetto " + CliforCorrente.Codice.ToString("000000") + " Mancanza Codice fiscale" + Environment.NewLine;
                if (!String.IsNullOrEmpty(CliforCorrente.CodiceFiscale))
                {
                    if (CliforCorrente.CodiceFiscale.Length == 11)
                        ctrPartitaIvaItalia("SA", CliforCorrente.CodiceFiscale, "Codice fiscale");
                    else
                        ctrCodiceFiscaleItalia("SA");
                }
                // Fires only when the number of operations and the total amount are both null or
                // zero; either one alone passes.
                if (FunzioniNumeriche.IsNullOrZero(sa.NumeroOperazioni) && FunzioniNumeriche.IsNullOrZero(sa.ImportoComplessivo))
                    resoconto += "SA" + " - Soggetto " + CliforCorrente.Codice.ToString("000000") 
                        + " Imputare numero operazioni ed importo" + Environment.NewLine;
               
            }

            // TU applies the same exactly-one-date and year rules as FE, with the subject checked
            // as foreign.
            foreach (var tu in SpesometroCorrente.ListaQuadroTU)
            {
                CliforCorrente = ListaClientiFornitori.First(x => x.Id == tu.IdClifor);
                CtrCliforEstero("TU");
                if (FunzioniNumeriche.IsNullOrZero(tu.DataRegistrazione) && FunzioniNumeriche.IsNullOrZero(tu.DataDocumento))
                    resoconto += "TU" + " - Soggetto " + CliforCorrente.Codice.ToString("000000") + " Data registrazione/documento obbligatorio" + Environment.NewLine;
                if (!FunzioniNumeriche.IsNullOrZero(tu.DataRegistrazione) && !FunzioniNumeriche.IsNullOrZero(tu.DataDocumento))
                    resoconto += "TU" + " - Soggetto " + CliforCorrente.Codice.ToString("000000") 
                        + " Indicare o data registrazione o datadocumento" + Environment.NewLine;
                if (!FunzioniNumeriche.IsNullOrZero(tu.DataRegistrazione) && tu.DataRegistrazione.Value.Year != SpesometroCorrente.Anno)
                    resoconto += "TU" + " - Soggetto " + CliforCorrente.Codice.ToString("000000") + " anno data di registrazione <> anno comunicazione" + Environment.NewLine;
                if ((FunzioniNumeriche.IsNullOrZero(tu.DataRegistrazione)) && (!FunzioniNumeriche.IsNullOrZero(tu.DataDocumento)) 
                    && tu.DataDocumento.Value.Year != SpesometroCorrente.Anno)
                    resoconto += "TU" + " - Soggetto " + CliforCorrente.Codice.ToString("000000") + " anno data di documento <> anno comunicazione" + Environment.NewLine;
                if (FunzioniNumeriche.IsNullOrZero(tu.Importo) && FunzioniNumeriche.IsNullOrZero(tu.Imposta))
                    resoconto += "TU" + " - Soggetto " + CliforCorrente.Codice.ToString("000000") + " Imputare importo e/o imposta" + Environment.NewLine;
                // ctrImposta runs after the zero-amount rule, as in FN and SE.
                ctrImposta(tu.Importo, tu.Imposta, "TU");
                // Fires only when the invoice number is empty and the amount is null or zero; a
                // record with no number but a positive amount passes.
                if (String.IsNullOrEmpty(tu.NumeroFattura) && FunzioniNumeriche.IsNullOrZero(tu.Importo))
                    resoconto += "TU" + " - Soggetto " + CliforCorrente.Codice.ToString("000000") + " In assegno del numero fattura , importo > 0" + Environment.NewLine;
            }
            // The window is built with this view model after resoconto is complete. ShowDialog
            // makes the method return only once the user closes it, and the window opens even when
            // no rule fired.
            WPFComunicazionePolivalenteMessaggi comunicaPolivalenteMessaggi = new WPFComunicazionePolivalenteMessaggi(this);
            comunicaPolivalenteMessaggi.ShowDialog();
        }
    }
}
