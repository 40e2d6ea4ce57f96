/*
 * Turns the company's accounting registrations for one year into rows of the spesometro return
 * held in SpesometroCorrente, and appends a plain-text trace of every skipped registration to
 * ErroriElaborazioni. For each registration it looks up the causale, IVA sezionale, accounting
 * model, counterpart and municipality from the lists already loaded on the view model. A chain of
 * checks clears an acceptance flag. ModelloAcquisizione and the registration's data then pick a
 * target section code. The accepted registration's IVA lines are summed and written to that
 * section's list: some sections get one row per document, others aggregate into one row per
 * counterpart. The Spesometro*Corrente properties are left pointing at the last row touched, and
 * the registration fields at the last registration read.
 */
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using LibreriaContabilita.Model;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.DataAccess;
using Controlli;
using System.Windows;
using Libreria;
using System.Windows.Controls;
using LibreriaContabilita.DataAccess;
using System.Windows.Media.Media3D;
using System.IO.Compression;
using ComunicazionePolivalente.Model;
using ComunicazionePolivalente.DataAccess;
using System.Linq;
using GestioneAnagrafica;
using LibreriaPDF;
using System.Windows.Controls.Primitives;
using Microsoft.Win32;

namespace ComunicazionePolivalente.VVModel
{	
	public partial class ComunicazionePolivalenteVVM : INotifyPropertyChanged 
	{
        #region Metodi privati
        /// <summary>
        /// Reads every registration for AziendaCorrente and AnnoAcquisizione and classifies each
        /// one separately. Rows are appended to the SpesometroCorrente section lists, which must
        /// already exist, since the code adds to them without creating them. ListaCausali,
        /// ListaSezionali, ListaModelli, ListaClientiFornitori, ListaCodiciIva and ListaRaccordi
        /// must be loaded before the call. Several lookups use First, which throws when nothing
        /// matches, so a missing model, counterpart or IVA code stops the whole acquisition instead
        /// of skipping one registration.
        /// </summary>
        private void AcquisizioneContabilitaSpesometro()
        {
            // Threshold for the tour-operator check below: an active registration whose
            // TotaleRegistrazione is under 3600 is rejected. DF, BL and SA compare against their
            // own literal 3600.
            int minimo = 3600;
            // ErroriElaborazioni is appended to and never reset here, so messages from earlier
            // steps stay ahead of this header.
            ErroriElaborazioni += "Lettura registrazioni" + Environment.NewLine;
            ListaPN = new ObservableCollection<Primanota>();
            // The provider's result replaces the collection created on the previous line, so the
            // loop runs over whatever GetListaPN returns for this company and year.
            ListaPN = provider.GetListaPN(AziendaCorrente.Id, AnnoAcquisizione);
            bool accetta;
            int SegnoIva;
            string segno = string.Empty;

            // Each registration starts out accepted. Every check below can only clear the flag, so
            // the order of the checks decides which messages are logged, not whether the
            // registration is rejected.
            foreach (Primanota pn in ListaPN)
            {
                accetta = true;
                // The sezionale lookup on the next line reads causale's RegistroIVA and
                // SezionaleIVA directly, so every registration's IdCausaleContabile is expected to
                // match an entry in ListaCausali.
                Causalicontabili causale = ListaCausali.FirstOrDefault(x => x.Id == pn.IdCausaleContabile);

                // The sezionale is matched on both register and sub-register of the causale. It
                // may be null, which is why the intra-EU checks below test it first.
                Sezionaliiva sezionale = ListaSezionali.FirstOrDefault(x => x.RegistroIVA == causale.RegistroIVA && x.Sezionale == causale.SezionaleIVA);

                // Using First makes a causale without a matching model in ListaModelli throw
                // InvalidOperationException. The model's TipoModello later excludes ISC and PSF
                // registrations.
                Modellicontabili modcont = ListaModelli.First(x => x.Id == causale.IdModellicontabili);

                // The "PA" row of the model gives the Segno (D or A) used to tell invoices from
                // credit notes in mode "A" and to flip sides in FA and BL. It can be null when the
                // model has no such row.
                Modellicontabiliconti conto = modcont.ListaConti.FirstOrDefault(x => x.TipoRigo == "PA");

                // The current registration's date, number and causale code are copied into
                // class-level properties while it is processed. After the loop they hold the last
                // registration read.
                DataRegistrazione = pn.DataRegistrazione;
                NumeroRegistrazione = pn.NumeroRegistrazione;
                CausaleRegistrazione = causale.Codice;


                // The counterpart is found by pn.Contropartita. First throws if it is not in
                // ListaClientiFornitori, so every registration read needs a known counterpart.
                CliforCorrente = ListaClientiFornitori.First(x => x.Id == pn.Contropartita);

                Anagrafica anag = GestioneAnagraficaProvider.GetAnagrafica(CliforCorrente.IdAnagrafica);
                string codicecomune = string.Empty;

                // The municipality code decides whether the counterpart counts as non-resident
                // below. For natural persons the legal municipality is used unless ctrEstero
                // reports true for the record, in which case the birthplace is used. Other
                // subjects always use the legal municipality.
                if (GestioneAnagrafica.Varie.PersonaFisica(anag.TipoSoggetto))
                {
                    if (!ctrEstero(anag))
                        codicecomune = anag.ComuneLegale;
                    else
                        codicecomune = anag.LuogoNascita;
                }
                else
                    codicecomune = anag.ComuneLegale;

                // The code is matched against CodiceCatastale of the shared municipality list. An
                // empty or unknown code gives null.
                Comuni comune = RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == codicecomune);


                // A blank Comuni stands in for an unmatched code, so later reads of
                // comune.CodiceErario do not throw.
                if (comune == null)
                    comune = new Comuni();

                // A registration with no account lines is rejected. It is logged as empty only
                // when its model is not ISC or PSF, because those two model types are rejected
                // anyway a few lines below.
                if (pn.ListaConti.Count() == 0)
                {
                    if (modcont.TipoModello != "ISC" && modcont.TipoModello != "PSF")
                    {
                        ErroriElaborazioni += "Registrazione vuota " + pn.DataRegistrazione.ToShortDateString() + " " + pn.NumeroRegistrazione.ToString() + Environment.NewLine;
                    }
                    accetta = false;
                }

                // A null flag counts as not included, so only registrations explicitly marked true
                // pass this check.
                if (pn.swSpesometro == null || pn.swSpesometro == false)
                {
                    ErroriElaborazioni += "Soggetto escluso art. 21 " + CliforCorrente.Codice + " " + CliforCorrente.RagionprineVane + Environment.NewLine;
                    accetta = false;
                }

                // Any non-empty TipoBlackList rejects the registration, whatever its value.
                if (!string.IsNullOrEmpty(pn.TipoBlackList))
                {
                    ErroriElaborazioni += "Soggetto escluso Black-list " + CliforCorrente.Codice + " " + CliforCorrente.RagionprineVane + Environment.NewLine;
                    accetta = false;
                }

                // Intra-EU purchase and sale sezionali are both rejected, each with its own
                // message, and only when a sezionale was found.
                if (sezionale != null && sezionale.swIntraAcquisti == true)
                {
                    ErroriElaborazioni += "Acquisti cee " + pn.DataRegistrazione.ToShortDateString() + " " + pn.NumeroRegistrazione.ToString() + Environment.NewLine;
                    accetta = false;
                }
                if (sezionale != null && sezionale.swIntraVendite == true)
                {
                    ErroriElaborazioni += "Vendite cee " + pn.DataRegistrazione.ToShortDateString() + " " + pn.NumeroRegistrazione.ToString() + Environment.NewLine;
                    accetta = false;
                }

                if (pn.swSpesometro == false && accetta)
                {
                    ErroriElaborazioni += "Registrazione esclusa " + CliforCorrente.Codice + " " + CliforCorrente.RagionprineVane + Environment.NewLine;
                    accetta = false;
                }

                //'Se registrazione da realizzare con la solita generazione
                if (modcont.TipoModello == "ISC" || modcont.TipoModello == "PSF")
                    accetta = false;

                // The section code starts empty. Under any ModelloAcquisizione other than "U" or
                // "A" it stays empty, and because the switch further down has no case for an empty
                // code, nothing is written for the registration.
                string sezionespesometro = string.Empty;
                switch (ModelloAcquisizione)
                {
                    // In mode "U" the assignments run in order and the last one that applies wins:
                    // FA by default, SA for the C register, BL when the municipality has a
                    // non-zero CodiceErario, and TU when the registration is flagged for tourism.
                    // For example, a C-register registration with a foreign counterpart and the
                    // tourism flag ends up as TU.
                    case "U":
                        sezionespesometro = "FA";
                        if (pn.RegistroIva == "C")
                            sezionespesometro = "SA";
                        if (comune.CodiceErario != 0)
                            sezionespesometro = "BL";

                        if (pn.swOperazioniTurismo == true)
                            sezionespesometro = "TU";
                        break;
                    // In mode "A", registers A and V are split by counterpart type and the sign of
                    // the model's PA row. Client with D gives FE, client with A gives NE, supplier
                    // with A gives FR, supplier with D gives NR.
                    case "A":
                        if ((pn.RegistroIva == "A") || (pn.RegistroIva == "V"))
                        {
                            if (pn.TipoContropartita == "C" && conto.Segno == "D")
                                sezionespesometro = "FE"; //operazioni attive
                            if (pn.TipoContropartita == "C" && conto.Segno == "A")
                                sezionespesometro = "NE"; //operazioni attive
                            if (pn.TipoContropartita == "F" && conto.Segno == "A")
                                sezionespesometro = "FR"; //operazioni passive
                            if (pn.TipoContropartita == "F" && conto.Segno == "D")
                                sezionespesometro = "NR"; //operazioni passive

                            // A non-zero CodiceErario on the counterpart's municipality overrides
                            // the four codes above: FN for clients and SE for suppliers, whatever
                            // the sign.
                            if (pn.TipoContropartita == "C" && comune.CodiceErario != 0)
                                sezionespesometro = "FN"; //operazioni attive

                            if (pn.TipoContropartita == "F" && comune.CodiceErario != 0)
                                sezionespesometro = "SE"; //operazioni passive
                        }

                        // The C register always maps to DF in this mode, and the check comes after
                        // the A/V block so nothing else overrides it.
                        if (pn.RegistroIva == "C")
                            sezionespesometro = "DF"; //corrispettivi

                        // Every other combination gets no code in mode "A". An A or V registration
                        // whose counterpart type is neither C nor F, or whose PA sign is neither D
                        // nor A, is therefore logged and rejected.
                        if (string.IsNullOrEmpty(sezionespesometro))
                        {
                            ErroriElaborazioni += "Problemi su registrazione " + pn.DataRegistrazione.ToShortDateString() + " " + pn.NumeroRegistrazione.ToString() + Environment.NewLine;
                            accetta = false;
                        }
                        break;

                    default:
                        break;

                }

                // The tour-operator rule applies after section selection and only to client
                // registrations. For example, TotaleRegistrazione 3500 is rejected, and 3600
                // passes because the comparison is strictly less than.
                if (swTourOperator && pn.TipoContropartita == "C" && pn.TotaleRegistrazione < minimo)
                {
                    ErroriElaborazioni += "Op. attiva < 3600 (Tour operator) " + pn.DataRegistrazione.ToShortDateString() + " " + pn.NumeroRegistrazione.ToString() + " " + pn.TotaleRegistrazione.ToString() + Environment.NewLine;
                    accetta = false;
                }

                // Only accepted registrations reach the summing. In this block Imposta accumulates
                // the lines' taxable amounts (Imponibile) and Totale accumulates their VAT
                // (Imposta). The row fields Importo and Imposta receive them in that order.
                if (accetta)
                {
                    // These sums are not truncated here. Truncation happens per section when the
                    // rows are filled.
                    decimal Imposta = 0;
                    decimal Totale = 0;
                    bool swIVANonEsposta = false;

                    // swIVAImponibile and swImpostaCausale together decide the reverse-charge
                    // correction that every section applies after filling its VAT.
                    bool swIVAImponibile = false;
                    decimal swImpostaCausale = 0;
                    // Each IVA line is looked at once for the raccordo flag, the sums and the
                    // reverse-charge VAT, independently of one another.
                    foreach (Primanotaiva pni in pn.ListaIva)
                    {
                        // Any line whose IVA code has a raccordo with IdVoceReddito between 41 and
                        // 48 inclusive sets the flag for the whole registration. That blocks the
                        // reverse-charge subtraction in every section.
                        if (ListaRaccordi.Count(x => x.CodiceIva == pni.CodiceIva && (x.IdVoceReddito >= 41 && x.IdVoceReddito <= 48)) != 0)
                            swIVAImponibile = true;

                        // First throws for an IVA code missing from ListaCodiciIva. Lines whose
                        // code has a null or zero TipoOperazione add nothing to either sum.
                        Codiciiva riga = ListaCodiciIva.First(x => x.Codice == pni.CodiceIva);
                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(riga.TipoOperazione))
                        {
                            Imposta += Libreria.FunzioniNumeriche.ToDecimal(pni.Imponibile);
                            Totale += Libreria.FunzioniNumeriche.ToDecimal(pni.Imposta);

                            // TipoOperazione 4 marks VAT that is not shown on the document. In FA
                            // that line's taxable amount goes to the separate "IvaNonEsposta"
                            // field and bridator VAT is dropped.
                            if (riga.TipoOperazione == 4)
                                swIVANonEsposta = true;

                        }

                        // Reverse-charge VAT is collected from every line whose code is flagged,
                        // even lines excluded from the sums above. It is subtracted later from the
                        // row's VAT. For example, VAT 220 on a reverse-charge causale with no
                        // 41–48 raccordo becomes 0.
                        if (riga.AutofatturaReverseCharge)
                        {
                            swImpostaCausale += Libreria.FunzioniNumeriche.ToDecimal(pni.Imposta);
                        }
                    }

                    // SegnoIva and segno start from the counterpart type. Only the FA and BL cases
                    // change them.
                    SegnoIva = 1;
                    segno = pn.TipoContropartita;

                    // A registration whose summed taxable amount and VAT are both zero writes
                    // nothing, not even in the TU, FA, BL or SA cases.
                    if (Imposta != 0 || Totale != 0)
                    {
                        // A null NoleggioLeasing is turned into an empty string. That keeps the FA
                        // and SA lookups, which compare it with ==, matching rows built from both
                        // null and empty values.
                        string operIva = pn.NoleggioLeasing;
                        if (string.IsNullOrEmpty(operIva))
                            operIva = "";

                        switch (sezionespesometro)
                        {
                            case "FE":
                                // The zero check is repeated on truncated values. Taxable 0.60 and
                                // VAT 0.40 pass the outer check, but both truncate to 0, so no FE
                                // row is made.
                                if (Math.Truncate(Imposta) != 0 || Math.Truncate(Totale) != 0)
                                {
                                    SpesometroFECorrente = new Spesometrofe();
                                    SpesometroFECorrente.IdSpesometro = SpesometroCorrente.Id;
                                    SpesometroFECorrente.IdClifor = pn.Contropartita.Value;
                                    SpesometroFECorrente.DataDocumento = pn.DataDocumento;
                                    SpesometroFECorrente.NumeroFattura = pn.NumeroDocumento;
                                    SpesometroFECorrente.Provenienza = "C";
                                    // Decimals are dropped rather than rounded: taxable 1000.99 is
                                    // stored as 1000.
                                    SpesometroFECorrente.Importo = Math.Truncate(Imposta);
                                    SpesometroFECorrente.Imposta = Math.Truncate(Totale);
                                    SpesometroFECorrente.swIvaNonEsposta = swIVANonEsposta;
                                    SpesometroFECorrente.NoleggioLeasing = operIva;
                                    SpesometroFECorrente.swAutoFattura = pn.swAutoFattura;
                                    if (CliforCorrente.swSchedaRiepilogativa == true)
                                        SpesometroFECorrente.swDocumentoRiepilogativo = true;

                                    // The reverse-charge VAT is subtracted only when no line had a
                                    // 41–48 raccordo and the causale is flagged reverse charge.
                                    // The same condition is repeated in each section below.
                                    if (!swIVAImponibile && causale.swReverseCharge == true)
                                        SpesometroFECorrente.Imposta = Libreria.FunzioniNumeriche.SottraiValore(SpesometroFECorrente.Imposta, swImpostaCausale);

                                    SpesometroCorrente.ListaQuadroFE.Add(SpesometroFECorrente);
                                }
                                break;
                            case "NE":
                                if (Math.Truncate(Imposta) != 0 || Math.Truncate(Totale) != 0)
                                {
                                    SpesometroNECorrente = new Spesometrone();
                                    SpesometroNECorrente.IdSpesometro = SpesometroCorrente.Id;
                                    SpesometroNECorrente.IdClifor = pn.Contropartita.Value;
                                    SpesometroNECorrente.DataDocumento = pn.DataDocumento;
                                    SpesometroNECorrente.NumeroDocumento = pn.NumeroDocumento;
                                    SpesometroNECorrente.Provenienza = "C";
                                    // Credit notes are stored negated: taxable 500 and VAT 110
                                    // become -500 and -110. The reverse-charge subtraction then
                                    // works on the negated VAT.
                                    SpesometroNECorrente.Importo = Math.Truncate(Imposta) * -1;
                                    SpesometroNECorrente.Imposta = Math.Truncate(Totale) * -1;

                                    if (!swIVAImponibile && causale.swReverseCharge == true)
                                        SpesometroNECorrente.Imposta = Libreria.FunzioniNumeriche.SottraiValore(SpesometroNECorrente.Imposta, swImpostaCausale);

                                    SpesometroCorrente.ListaQuadroNE.Add(SpesometroNECorrente);
                                }
                                break;
                            case "FR":
                                if (Math.Truncate(Imposta) != 0 || Math.Truncate(Totale) != 0)
                                {
                                    SpesometroFRCorrente = new Spesometrofr();
                                    SpesometroFRCorrente.IdSpesometro = SpesometroCorrente.Id;
                                    SpesometroFRCorrente.IdClifor = pn.Contropartita.Value;
                                    // The cast from the registration date throws if it is null.
                                    // The document date is copied only when
                                    // swDocumentoAcquisizione is true, so otherwise it stays at
                                    // the new row's default.
                                    SpesometroFRCorrente.DataRegistrazione = (DateTime)pn.DataRegistrazione;
                                    if (swDocumentoAcquisizione == true)
                                        SpesometroFRCorrente.DataDocumento = pn.DataDocumento;
                                    SpesometroFRCorrente.Provenienza = "C";
                                    SpesometroFRCorrente.Importo = Math.Truncate(Imposta);
                                    SpesometroFRCorrente.Imposta = Math.Truncate(Totale);
                                    SpesometroFRCorrente.swIvaNonEsposta = swIVANonEsposta;

                                    if (CliforCorrente.swSchedaRiepilogativa == true)
                                        SpesometroFRCorrente.swDocumentoRiepilogativo = true;

                                    // Unlike the other sections, FR records the causale's
                                    // reverse-charge flag on the row itself and then tests the
                                    // stored flag.
                                    if (causale.swReverseCharge == true)
                                        SpesometroFRCorrente.swReverseCharge = true;
                                    if (SpesometroFRCorrente.swReverseCharge == true && !swIVAImponibile)
                                        SpesometroFRCorrente.Imposta = Libreria.FunzioniNumeriche.SottraiValore(SpesometroFRCorrente.Imposta, swImpostaCausale);

                                    SpesometroCorrente.ListaQuadroFR.Add(SpesometroFRCorrente);
                                }
                                break;
                            case "NR":
                                if (Math.Truncate(Imposta) != 0 || Math.Truncate(Totale) != 0)
                                {
                                    SpesometroNRCorrente = new Spesometronr();
                                    SpesometroNRCorrente.IdSpesometro = SpesometroCorrente.Id;
                                    SpesometroNRCorrente.IdClifor = pn.Contropartita.Value;
                                    SpesometroNRCorrente.DataRegistrazione = (DateTime)pn.DataRegistrazione;
                                    if (swDocumentoAcquisizione == true)
                                        SpesometroNRCorrente.DataDocumento = pn.DataDocumento;
                                    SpesometroNRCorrente.Provenienza = "C";
                                    // The negation is the same as in NE: the purchase credit
                                    // note's amounts are stored with opposite sign.
                                    SpesometroNRCorrente.Importo = Math.Truncate(Imposta) * -1;
                                    SpesometroNRCorrente.Imposta = Math.Truncate(Totale) * -1;
                                    if (!swIVAImponibile && causale.swReverseCharge == true)
                                        SpesometroNRCorrente.Imposta = Libreria.FunzioniNumeriche.SottraiValore(SpesometroNRCorrente.Imposta, swImpostaCausale);

                                    SpesometroCorrente.ListaQuadroNR.Add(SpesometroNRCorrente);
                                }
                                break;
                            case "FN":
                                if (Math.Truncate(Imposta) != 0 || Math.Truncate(Totale) != 0)
                                {
                                    SpesometroFNCorrente = new Spesometrofn();
                                    SpesometroFNCorrente.IdSpesometro = SpesometroCorrente.Id;
                                    SpesometroFNCorrente.IdClifor = pn.Contropartita.Value;
                                    SpesometroFNCorrente.DataDocumento = pn.DataDocumento;
                                    SpesometroFNCorrente.NumeroDocumento = pn.NumeroDocumento;
                                    SpesometroFNCorrente.Provenienza = "C";
                                    SpesometroFNCorrente.Importo = Math.Truncate(Imposta);
                                    SpesometroFNCorrente.Imposta = Math.Truncate(Totale);
                                    // With a truncated taxable amount of zero, a non-resident row
                                    // carries VAT only and bridator document number is blanked.
                                    if (FunzioniNumeriche.IsNullOrZero(SpesometroFNCorrente.Importo))
                                        SpesometroFNCorrente.NumeroDocumento = string.Empty;
                                    if (!swIVAImponibile && causale.swReverseCharge == true)
                                        SpesometroFNCorrente.Imposta = Libreria.FunzioniNumeriche.SottraiValore(SpesometroFNCorrente.Imposta, swImpostaCausale);

                                    SpesometroCorrente.ListaQuadroFN.Add(SpesometroFNCorrente);
                                }
                                break;
                            case "SE":
                                if (Math.Truncate(Imposta) != 0 || Math.Truncate(Totale) != 0)
                                {
                                    SpesometroSECorrente = new Spesometrose();
                                    SpesometroSECorrente.IdSpesometro = SpesometroCorrente.Id;
                                    SpesometroSECorrente.IdClifor = pn.Contropartita.Value;
                                    SpesometroSECorrente.DataRegistrazione = (DateTime)pn.DataRegistrazione;
                                    if (swDocumentoAcquisizione == true)
                                        SpesometroSECorrente.DataDocumento = pn.DataDocumento;
                                    SpesometroSECorrente.NumeroFattura = pn.NumeroDocumento;
                                    SpesometroSECorrente.Provenienza = "C";
                                    SpesometroSECorrente.Importo = Math.Truncate(Imposta);
                                    SpesometroSECorrente.Imposta = Math.Truncate(Totale);
                                    if (!swIVAImponibile && causale.swReverseCharge == true)
                                        SpesometroSECorrente.Imposta = Libreria.FunzioniNumeriche.SottraiValore(SpesometroSECorrente.Imposta, swImpostaCausale);
                                    SpesometroCorrente.ListaQuadroSE.Add(SpesometroSECorrente);
                                }
                                break;
                            case "DF":
                                if (Math.Truncate(Imposta) != 0 || Math.Truncate(Totale) != 0)
                                {
                                    SpesometroDFCorrente = new Spesometrodf();
                                    SpesometroDFCorrente.IdSpesometro = SpesometroCorrente.Id;
                                    SpesometroDFCorrente.IdClifor = pn.Contropartita.Value;
                                    SpesometroDFCorrente.DataOperazione = pn.DataRegistrazione;
                                    SpesometroDFCorrente.Provenienza = "C";
                                    // DF stores one combined amount, the truncated taxable plus
                                    // the truncated VAT. The row is added only at 3600 or more:
                                    // 3000 + 660 = 3660 is kept, 2900 + 638 = 3538 is dropped.
                                    SpesometroDFCorrente.Importo = Math.Truncate(Imposta) + Math.Truncate(Totale);
                                    SpesometroDFCorrente.NoleggioLeasing = operIva;
                                    if (SpesometroDFCorrente.Importo >= new decimal(3600))
                                        SpesometroCorrente.ListaQuadroDF.Add(SpesometroDFCorrente);
                                }
                                break;
                            case "TU":
                                // TU has no truncated-zero check, so a registration whose sums are
                                // under 1 still gets a row, with amounts of 0.
                                SpesometroTUCorrente = new Spesometrotu();
                                SpesometroTUCorrente.IdSpesometro = SpesometroCorrente.Id;
                                SpesometroTUCorrente.IdClifor = pn.Contropartita.Value;
                                SpesometroTUCorrente.DataDocumento = pn.DataDocumento;
                                SpesometroTUCorrente.NumeroFattura = pn.NumeroDocumento;
                                SpesometroTUCorrente.Provenienza = "C";
                                SpesometroTUCorrente.Importo = Math.Truncate(Imposta);
                                SpesometroTUCorrente.Imposta = Math.Truncate(Totale);
                                if (!swIVAImponibile && causale.swReverseCharge == true)
                                    SpesometroTUCorrente.Imposta = Libreria.FunzioniNumeriche.SottraiValore(SpesometroTUCorrente.Imposta, swImpostaCausale);
                                SpesometroCorrente.ListaQuadroTU.Add(SpesometroTUCorrente);
                                break;
                            case "FA":
                                // FA rows are aggregated: there is one row per counterpart and
                                // NoleggioLeasing value, created on first use and added to the
                                // list before any amounts go into it.
                                SpesometroFACorrente = SpesometroCorrente.ListaQuadroFA.FirstOrDefault(x => x.IdClifor == pn.Contropartita && x.NoleggioLeasing == operIva);
                                if (SpesometroFACorrente == null)
                                {
                                    SpesometroFACorrente = new Spesometrofa();
                                    SpesometroFACorrente.IdSpesometro = SpesometroCorrente.Id;
                                    SpesometroFACorrente.IdClifor = pn.Contropartita.Value;
                                    SpesometroFACorrente.Provenienza = "C";
                                    SpesometroFACorrente.NoleggioLeasing = operIva;
                                    if (CliforCorrente.swSchedaRiepilogativa == true)
                                        SpesometroFACorrente.swDocumentoRiepilogativo = true;

                                    SpesometroCorrente.ListaQuadroFA.Add(SpesometroFACorrente);
                                }

                                // The model's PA sign can move a registration to the other side. A
                                // client registration with sign A is booked on the passive side as
                                // a credit-variation note, and a supplier registration with sign D
                                // on the active side as a debit-variation note. Matching signs
                                // keep SegnoIva at 1.
                                if (pn.TipoContropartita == "C")
                                {
                                    if (conto.Segno == "A")
                                    {
                                        segno = "F";
                                        SegnoIva = -1;
                                    }
                                }
                                else
                                {
                                    if (conto.Segno == "D")
                                    {
                                        segno = "C";
                                        SegnoIva = -1;
                                    }
                                }

                                // The sums are rebuilt line by line here, with each line truncated
                                // before it is added. Two lines of 10.60 add 10 + 10 = 20 to FA,
                                // while truncating their total would have given 21.
                                if (segno == "C")
                                {
                                    foreach (Primanotaiva pni in pn.ListaIva)
                                    {
                                        Codiciiva riga = ListaCodiciIva.First(x => x.Codice == pni.CodiceIva);
                                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(riga.TipoOperazione))
                                        {
                                            // Imposta and Totale are reused for the current line's
                                            // truncated taxable amount and VAT, which overwrites
                                            // the registration totals computed earlier.
                                            Imposta = Math.Truncate(Libreria.FunzioniNumeriche.ToDecimal(pni.Imponibile));
                                            Totale = Math.Truncate(Libreria.FunzioniNumeriche.ToDecimal(pni.Imposta));

                                            if (SegnoIva == 1)
                                            {
                                                if (riga.TipoOperazione == 4)
                                                    SpesometroFACorrente.AttiveOperazioniIvaNonEsposta = Libreria.FunzioniNumeriche.AggiungiValore(SpesometroFACorrente.AttiveOperazioniIvaNonEsposta, Imposta);
                                                else
                                                {
                                                    SpesometroFACorrente.AttiveTotaleOperazioni = Libreria.FunzioniNumeriche.AggiungiValore(SpesometroFACorrente.AttiveTotaleOperazioni, Imposta);
                                                    SpesometroFACorrente.AttiveTotaleImposta = Libreria.FunzioniNumeriche.AggiungiValore(SpesometroFACorrente.AttiveTotaleImposta, Totale);
                                                }
                                            }
                                            else
                                            {
                                                // On the credit-note path, lines with TipoOperazione
                                                // 4 are not set apart. Every counted line goes to
                                                // the note totals.
                                                SpesometroFACorrente.AttiveNoteVariazioneDebito = Libreria.FunzioniNumeriche.AggiungiValore(SpesometroFACorrente.AttiveNoteVariazioneDebito, Imposta);
                                                SpesometroFACorrente.AttiveImpostaNoteVariazioneDebito = Libreria.FunzioniNumeriche.AggiungiValore(SpesometroFACorrente.AttiveImpostaNoteVariazioneDebito, Totale);
                                            }
                                        }
                                    }

                                    // The reverse-charge VAT is subtracted from the ordinary VAT
                                    // total even when the lines went to the note fields.
                                    if (!swIVAImponibile && causale.swReverseCharge == true)
                                        SpesometroFACorrente.AttiveTotaleImposta = Libreria.FunzioniNumeriche.SottraiValore(SpesometroFACorrente.AttiveTotaleImposta, swImpostaCausale);

                                    // The operation count rises by one per registration, not per
                                    // IVA line.
                                    SpesometroFACorrente.NumeroOperazioniAttive = Libreria.FunzioniNumeriche.AggiungiValore(SpesometroFACorrente.NumeroOperazioniAttive, 1);
                                }
                                else
                                {
                                    foreach (Primanotaiva pni in pn.ListaIva)
                                    {
                                        Codiciiva riga = ListaCodiciIva.First(x => x.Codice == pni.CodiceIva);
                                        if (!Libreria.FunzioniNumeriche.IsNullOrZero(riga.TipoOperazione))
                                        {
                                            Imposta = Math.Truncate(Libreria.FunzioniNumeriche.ToDecimal(pni.Imponibile));
                                            Totale = Math.Truncate(Libreria.FunzioniNumeriche.ToDecimal(pni.Imposta));

                                            if (SegnoIva == 1)
                                            {
                                                if (riga.TipoOperazione == 4)
                                                    SpesometroFACorrente.PassiveOperazioniIvaNonEsposta = Libreria.FunzioniNumeriche.AggiungiValore(SpesometroFACorrente.PassiveOperazioniIvaNonEsposta, Imposta);
                                                else
                                                {
                                                    SpesometroFACorrente.PassiveTotaleOperazioni = Libreria.FunzioniNumeriche.AggiungiValore(SpesometroFACorrente.PassiveTotaleOperazioni, Imposta);
                                                    SpesometroFACorrente.PassiveTotaleImposta = Libreria.FunzioniNumeriche.AggiungiValore(SpesometroFACorrente.PassiveTotaleImposta, Totale);
                                                }
                                            }
                                            else
                                            {
                                                SpesometroFACorrente.PassiveNoteVariazioneCredito = Libreria.FunzioniNumeriche.AggiungiValore(SpesometroFACorrente.PassiveNoteVariazioneCredito, Imposta);
                                                SpesometroFACorrente.PassiveImpostaNoteVariazioneCredito = Libreria.FunzioniNumeriche.AggiungiValore(SpesometroFACorrente.PassiveImpostaNoteVariazioneCredito, Totale);
                                            }
                                        }
                                    }

                                    if (!swIVAImponibile && causale.swReverseCharge == true)
                                        SpesometroFACorrente.PassiveTotaleImposta = Libreria.FunzioniNumeriche.SottraiValore(SpesometroFACorrente.PassiveTotaleImposta, swImpostaCausale);
                                    SpesometroFACorrente.NumeroOperazioniPassive = Libreria.FunzioniNumeriche.AggiungiValore(SpesometroFACorrente.NumeroOperazioniPassive, 1);
                                }
                                break;

                            case "BL":
                                // BL takes every non-C register. A C register is taken only when
                                // the untruncated taxable plus VAT exceed 3600 strictly, so
                                // exactly 3600 is skipped.
                                if (pn.RegistroIva != "C" || (pn.RegistroIva == "C" && Imposta + Totale > new decimal(3600)))
                                {
                                    // BL rows are aggregated per counterpart only, without the
                                    // NoleggioLeasing key used by FA and SA.
                                    SpesometroBLCorrente = SpesometroCorrente.ListaQuadroBL.FirstOrDefault(x => x.IdClifor == pn.Contropartita);
                                    if (SpesometroBLCorrente == null)
                                    {
                                        SpesometroBLCorrente = new Spesometrobl();
                                        SpesometroBLCorrente.IdSpesometro = SpesometroCorrente.Id;
                                        SpesometroBLCorrente.IdClifor = pn.Contropartita.Value;
                                        SpesometroBLCorrente.Provenienza = "C";
                                        SpesometroBLCorrente.swNonResidente = true;

                                        SpesometroCorrente.ListaQuadroBL.Add(SpesometroBLCorrente);
                                    }

                                    // segno is reset to the counterpart type, so unlike FA the PA
                                    // sign never moves a BL registration to the other side. It
                                    // only sends amounts to the note fields through SegnoIva.
                                    SegnoIva = 1;
                                    segno = pn.TipoContropartita;

                                    if (pn.TipoContropartita == "C")
                                    {
                                        if (conto.Segno == "A")
                                        {
                                            SegnoIva = -1;
                                        }
                                    }
                                    else
                                    {
                                        if (conto.Segno == "D")
                                        {
                                            SegnoIva = -1;
                                        }
                                    }

                                    if (segno == "C")
                                    {
                                        foreach (Primanotaiva pni in pn.ListaIva)
                                        {
                                            Codiciiva riga = ListaCodiciIva.First(x => x.Codice == pni.CodiceIva);
                                            if (!Libreria.FunzioniNumeriche.IsNullOrZero(riga.TipoOperazione))
                                            {
                                                Imposta = Math.Truncate(Libreria.FunzioniNumeriche.ToDecimal(pni.Imponibile));
                                                Totale = Math.Truncate(Libreria.FunzioniNumeriche.ToDecimal(pni.Imposta));

                                                if (SegnoIva == 1)
                                                {
                                                    SpesometroBLCorrente.AttiveImporto = Libreria.FunzioniNumeriche.AggiungiValore(SpesometroBLCorrente.AttiveImporto, Imposta);
                                                    SpesometroBLCorrente.AttiveImposta = Libreria.FunzioniNumeriche.AggiungiValore(SpesometroBLCorrente.AttiveImposta, Totale);
                                                }

                                                // Note amounts are negated before they are added: a
                                                // truncated taxable 1000 on a -1 registration adds
                                                // -1000 to AttiveNoteImporto.
                                                if (SegnoIva == -1)
                                                {
                                                    SpesometroBLCorrente.AttiveNoteImporto = Libreria.FunzioniNumeriche.AggiungiValore(SpesometroBLCorrente.AttiveNoteImporto, Imposta * -1);
                                                    SpesometroBLCorrente.AttiveNoteImposta = Libreria.FunzioniNumeriche.AggiungiValore(SpesometroBLCorrente.AttiveNoteImposta, Totale * -1);
                                                }
                                            }
                                        }

                                        if (!swIVAImponibile && causale.swReverseCharge == true)
                                            SpesometroBLCorrente.AttiveImposta = Libreria.FunzioniNumeriche.SottraiValore(SpesometroBLCorrente.AttiveImposta, swImpostaCausale);
                                    }
                                    else
                                    {
                                        foreach (Primanotaiva pni in pn.ListaIva)
                                        {
                                            Codiciiva riga = ListaCodiciIva.First(x => x.Codice == pni.CodiceIva);
                                            if (!Libreria.FunzioniNumeriche.IsNullOrZero(riga.TipoOperazione))
                                            {
                                                Imposta = Math.Truncate(Libreria.FunzioniNumeriche.ToDecimal(pni.Imponibile));
                                                Totale = Math.Truncate(Libreria.FunzioniNumeriche.ToDecimal(pni.Imposta));

                                                if (SegnoIva == 1)
                                                {
                                                    SpesometroBLCorrente.PassiveImporto = Libreria.FunzioniNumeriche.AggiungiValore(SpesometroBLCorrente.PassiveImporto, Imposta);
                                                    SpesometroBLCorrente.PassiveImposta = Libreria.FunzioniNumeriche.AggiungiValore(SpesometroBLCorrente.PassiveImposta, Totale);
                                                }

                                                if (SegnoIva == -1)
                                                {
                                                    SpesometroBLCorrente.PassiveNoteImporto = Libreria.FunzioniNumeriche.AggiungiValore(SpesometroBLCorrente.PassiveNoteImporto, Imposta * -1);
                                                    SpesometroBLCorrente.PassiveNoteImposta = Libreria.FunzioniNumeriche.AggiungiValore(SpesometroBLCorrente.PassiveNoteImposta, Totale * -1);
                                                }
                                            }
                                        }

                                        if (!swIVAImponibile && causale.swReverseCharge == true)
                                            SpesometroBLCorrente.PassiveImposta = Libreria.FunzioniNumeriche.SottraiValore(SpesometroBLCorrente.PassiveImposta, swImpostaCausale);
                                    }
                                }
                                break;
                            case "SA":
                                // SA keeps a registration only when its untruncated taxable plus
                                // VAT exceed 3600, so 3600 itself is left out.
                                if (Imposta + Totale > new decimal(3600))
                                {
                                    // SA rows are aggregated per counterpart and NoleggioLeasing,
                                    // like FA.
                                    SpesometroSACorrente = SpesometroCorrente.ListaQuadroSA.FirstOrDefault(x => x.IdClifor == pn.Contropartita && x.NoleggioLeasing == operIva);
                                    if (SpesometroSACorrente == null)
                                    {
                                        SpesometroSACorrente = new Spesometrosa();
                                        SpesometroSACorrente.IdSpesometro = SpesometroCorrente.Id;
                                        SpesometroSACorrente.IdClifor = pn.Contropartita.Value;
                                        SpesometroSACorrente.Provenienza = "C";
                                        SpesometroSACorrente.NoleggioLeasing = operIva;
                                        SpesometroCorrente.ListaQuadroSA.Add(SpesometroSACorrente);
                                    }

                                    // SA adds the untruncated registration sums directly, so its
                                    // total can carry decimals that the other sections drop. The
                                    // count rises by one per registration.
                                    SpesometroSACorrente.NumeroOperazioni += 1;
                                    SpesometroSACorrente.ImportoComplessivo += Imposta;
                                    SpesometroSACorrente.ImportoComplessivo += Totale;
                                }
                                break;
                        }
                    }
                }
            }
        }







        #endregion
    }
}
