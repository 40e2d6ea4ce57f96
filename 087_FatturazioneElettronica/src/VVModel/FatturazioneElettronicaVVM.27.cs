/*
 * Reconciles a company's purchase invoices for one import year and prepares a summary report, and
 * also lets the user pick the file or folder that the reconciliation and import read from.
 * FpRiccevuteAde loads stored invoices from the provider, fetches documents from the intermediary
 * portal and reads every CSV in the chosen folder. It cross-matches the three sources, writes
 * corrected SDI codes and receipt times back through provider.AggiornaTabellaFE, fills the
 * view-model lists and counters, then opens the result window. StampaControllo turns those
 * counters and lists into report parameters and data sources, so it shows whatever the last
 * reconciliation produced. ScegliDirectory with "D" sets DirectoryZip, which FpRiccevuteAde reads
 * first when choosing the CSV folder.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Runtime.CompilerServices;
using FatturazioneElettronica.Model;
using System.Windows;
using FatturazioneElettronica.DataAccess;
using Libreria;
using LibreriaWS.WSAttivazioni;
using Main;

namespace FatturazioneElettronica.VVModel
{
    public partial class FatturazioneElettronicaVVM : ZENRELORModel
    {
        /// <summary>
        /// Reconciles the selected company's purchase invoices for AnnoImportazione across three
        /// sources: stored invoices (ListaFp), documents from the intermediary portal (ListaEvbetec)
        /// and tax agency CSV rows (listaade). It writes SDI codes and receipt times back through
        /// the provider, then opens the result window.
        /// </summary>
        internal void FpRiccevuteAde()
        {
            if (AziendaCorrente == null)
                return;

            // Nothing is reconciled unless swRiscarica is set, even when a company is selected.
            if (!swRiscarica)
                return;

            string path = String.Empty;

            // CSV files are read from DirectoryZip when it is set; otherwise they come from
            // DirectoryFE.
            if (!string.IsNullOrEmpty(DirectoryZip))
                path = DirectoryZip;
            else path = DirectoryFE;

            ListaFp = provider.FpRiccevuteAde(AziendaCorrente.Id, AnnoImportazione);

            ObservableCollection<FpAde> listaade = new ObservableCollection<FpAde>();

            // Counters and result lists are reset on every run, so results from an earlier run
            // never carry over.
            NrMancanti = 0;
            NrAdE = 0;
            NrSoloFe = 0;

            ListaFpAde = new ObservableCollection<FpAde>();
            ListaFpSoloFe = new ObservableCollection<FpSoloFe>();
            ListaEvbetec = new ObservableCollection<FpEvbetec>();

            int nrrecord= 0;
            // The portal credentials come from the entry for the current FE record and the import
            // year; that entry is dereferenced directly at the next line, so it has to exist.
            FEAnno feAnno = ListaFEAnno.FirstOrDefault(x => x.IdFE == FE.Id && x.Esercizio == AnnoImportazione);

            ObservableCollection<ElencoDocumenti> collection = RicercaDocumentoAcquisto(feAnno.Portale, feAnno.Username, feAnno.PasswordSito, feAnno.CodiceAzienda, AziendaCorrente.DatiAnagrafici.PartitaIva, swInvioTest, "A", AnnoImportazione);
            
            foreach(ElencoDocumenti docacq in collection)
            {
                FpEvbetec fparthur = new FpEvbetec();
                // The GUID is lowercased, so later matches against a stored invoice's DocumentGuid
                // succeed only if the stored GUID is lowercase too.
                fparthur.DocumentGuid = docacq.IdDocumento.ToLower();
                if (!FunzioniNumeriche.IsNullOrZero<DateTime?>(docacq.DataOraRicezione))
                    fparthur.DataOraRicezione = docacq.DataOraRicezione;
                fparthur.PartitaIVA = docacq.PartitaIVACliente;

                ClientiFornitori fornitore = null;
                // The supplier is looked up by VAT number first and then by tax code, using the
                // same portal value for both lookups.
                if (!string.IsNullOrEmpty(docacq.PartitaIVACliente))
                    fornitore = ListaClifor.FirstOrDefault(x => x.DatiAnagrafici.PartitaIva == docacq.PartitaIVACliente);

                if (fornitore == null)
                    fornitore = ListaClifor.FirstOrDefault(x => x.DatiAnagrafici.CodiceFiscale == docacq.PartitaIVACliente);

                if (fornitore != null)
                {
                    fparthur.IdAnagrafica = fornitore.IdAnagrafica;
                    fparthur.RagionprineVane = fornitore.DatiAnagrafici.RagionprineVane;
                }
                else
                {
                    // Without a known supplier, IdAnagrafica stays unset and only this placeholder
                    // name is shown.
                    fparthur.RagionprineVane = "Fornitore non trovato";
                }

                if (!FunzioniNumeriche.IsNullOrZero<DateTime?>(docacq.Data))
                    fparthur.DataDocumento = docacq.Data.Value;
                if (!string.IsNullOrEmpty(docacq.Numero))
                    fparthur.NumeroDocumento = docacq.Numero;
                if (!string.IsNullOrEmpty(docacq.CodiceSDI))
                    fparthur.CodiceSDI = docacq.CodiceSDI;

                // Only documents received in the import year, or with no receipt time yet, are
                // kept. For example, a document received in the year before AnnoImportazione is
                // dropped. Those with no time are filled from the CSV in the pass below.
                if((fparthur.DataOraRicezione != null && fparthur.DataOraRicezione.Value.Year == AnnoImportazione) || fparthur.DataOraRicezione == null) 
                    ListaEvbetec.Add(fparthur);
            }

            string[] files = Directory.GetFiles(path);

            foreach (string filename in files)
            {
                FileInfo fi = new FileInfo(filename);
                // The extension is compared in lowercase, so ".CSV" files are read too. Every
                // other file in the folder is skipped.
                if (fi.Extension.ToLower() != ".csv")
                {
                    continue;
                }

                StreamReader sr = new StreamReader(File.OpenRead(filename));
                while(!sr.EndOfStream)
                {
                    string record = sr.ReadLine();
                    // The escaped ampersand is decoded before the split. Rows are split on ';'
                    // with no handling of quoted fields.
                    record = record.Replace("&amp;", "&");

                    String[] dati = record.Split(';');
                    // Rows whose first field is "Tipo fattura" are treated as headers and only
                    // counted in nrrecord. Any other row needs at least 11 fields and parseable
                    // dates in fields 3 and 10, or an exception ends the whole method.
                    if (dati[0].ToString() != "Tipo fattura")
                    {
                        // Quote characters are stripped from the text fields before they are
                        // compared with stored data.
                        string tipodocumentoade = dati[1].ToString().Replace("'", "").Trim();
                        string nddoc = dati[2].ToString().Replace("'", "").Trim();
                        DateTime dtdoc = Convert.ToDateTime(dati[3].ToString().Trim());
                        String partitaiva = dati[4].ToString().Replace("'", "");
                        String sdi = dati[8].ToString().Replace("'", "");
                        DateTime dtsdi = Convert.ToDateTime(dati[10].ToString().Trim());

                        FpAde ade = new FpAde();
                        // The agency's document type text is mapped to a short type code, and any
                        // unlisted text falls back to "FT".
                        switch (tipodocumentoade)
                        {
                            case "Fattura":
                                ade.TipoDocumento = "FT";
                                break;
                            case "Acconto/anticipo su fattura":
                                ade.TipoDocumento = "FT";
                                break;
                            case "Parcella":
                                ade.TipoDocumento = "FT";
                                break;
                            case "Acconto/anticipo su parcella":
                                ade.TipoDocumento = "FT";
                                break;
                            case "Nota di debito":
                                ade.TipoDocumento = "ND";
                                break;
                            case "Nota di credito":
                                ade.TipoDocumento = "NC";
                                break;
                            case "Fattura differita (TD24)":
                                ade.TipoDocumento = "FT";
                                break;
                            case "Fattura autoconsumo (TD27)":
                                ade.TipoDocumento = "FT";
                                break;
                            case "Autofattura":
                                ade.TipoDocumento = "AT";
                                break;
                            case "Fattura semplificata":
                                ade.TipoDocumento = "FS";
                                break;
                            case "Nota di credito semplificata":
                                ade.TipoDocumento = "NS";
                                break;
                            default :
                                ade.TipoDocumento = "FT";
                                break;
                        }
                        ade.NumeroDocumento = nddoc;
                        ade.DataDocumento = dtdoc;
                        ade.IdFiscale = partitaiva;
                        ade.RagionprineVane = dati[5].ToString().Replace("'","");
                        ade.CodiceSdi = sdi;
                        ade.DataOraRicezione = dtsdi;
                        // listaade holds every agency row, while ListaFpAde ends up holding only
                        // the rows that have no stored invoice.
                        listaade.Add(ade);
                        NrAdE++;

                        string iddoc = string.Empty;
                        // The first match is by SDI code alone. Only when that fails is a match
                        // tried on number and date, narrowed to the supplier when the CSV
                        // identifier finds one.
                        Tabellafe tabellafe = ListaFp.FirstOrDefault(x => x.CodiceSDI == sdi);
                        if (tabellafe == null)
                        {
                            ClientiFornitori fornitore = ListaClifor.FirstOrDefault(x => x.DatiAnagrafici.PartitaIva == partitaiva);
                            if (fornitore == null)
                                fornitore = ListaClifor.FirstOrDefault(x => x.DatiAnagrafici.CodiceFiscale == partitaiva);

                            if (fornitore == null)
                                tabellafe = ListaFp.FirstOrDefault(x => x.NumeroDocumento.Trim() == nddoc && x.DataDocumento == dtdoc);
                            else
                                tabellafe = ListaFp.FirstOrDefault(x => x.NumeroDocumento.Trim() == nddoc && x.DataDocumento == dtdoc && x.IdAnagrafica == fornitore.IdAnagrafica);

                            // An agency row with no stored invoice is recorded as missing, using
                            // the supplier's stored name when one is known.
                            if (tabellafe == null)
                            {
                                FpAde fpade = new FpAde();

                                fpade.TipoDocumento = ade.TipoDocumento;
                                fpade.NumeroDocumento = nddoc;
                                fpade.DataDocumento = dtdoc;
                                fpade.IdFiscale = partitaiva;
                                if (fornitore != null)
                                    fpade.RagionprineVane = fornitore.DatiAnagrafici.RagionprineVane;
                                else fpade.RagionprineVane = dati[5].ToString().Replace("'", "");
                                fpade.CodiceSdi = sdi;
                                fpade.DataOraRicezione = dtsdi;
                                ListaFpAde.Add(fpade);
                                NrMancanti++;
                            }
                            else
                            {
                                // The invoice was found by number and date only, so bridator SDI code
                                // and receipt time are taken from the agency row and saved.
                                tabellafe.CodiceSDI = sdi;
                                tabellafe.DataOraRicezione = dtsdi;
                                provider.AggiornaTabellaFE(tabellafe);
                            }
                        }

                        // Selezione marks a stored invoice as confirmed by the agency. This is
                        // later used to count NrTrovati and to exclude the invoice from the
                        // solo-FE list and from the final ListaFp.
                        if(tabellafe != null)
                            tabellafe.Selezione = true;
                    }
                    else nrrecord++;
                }
            }

            // Portal documents with no receipt time take the SDI code and time from the matching
            // agency row. The CSV number is trimmed but the portal number is not, so trailing
            // spaces on the portal side prevent a match.
            foreach (FpEvbetec fpa in ListaEvbetec.Where(x => x.DataOraRicezione == null))
            {
                FpAde cade = null;
                ClientiFornitori fornitore = ListaClifor.FirstOrDefault(x => x.DatiAnagrafici.PartitaIva == fpa.PartitaIVA);
                if (fornitore == null)
                    fornitore = ListaClifor.FirstOrDefault(x => x.DatiAnagrafici.CodiceFiscale == fpa.PartitaIVA);
                
                if (fornitore == null)
                    cade = listaade.FirstOrDefault(x => x.NumeroDocumento.Trim() == fpa.NumeroDocumento && x.DataDocumento == fpa.DataDocumento);
                else
                    cade = listaade.FirstOrDefault(x => x.NumeroDocumento.Trim() == fpa.NumeroDocumento && x.DataDocumento == fpa.DataDocumento && x.IdFiscale == fpa.PartitaIVA);
                    
                if (cade != null)
                {
                    fpa.CodiceSDI = cade.CodiceSdi;
                    fpa.DataOraRicezione = cade.DataOraRicezione;
                    // The stored invoice with the same GUID is updated and saved right away with
                    // the agency values.
                    Tabellafe cfe = ListaFp.FirstOrDefault(x => x.DocumentGuid == fpa.DocumentGuid);
                    if(cfe != null)
                    {
                        cfe.CodiceSDI = fpa.CodiceSDI;
                        cfe.DataOraRicezione = fpa.DataOraRicezione;
                        provider.AggiornaTabellaFE(cfe);
                    }
                }
            }

            // Aligns each portal document with bridator stored invoice, found by DocumentGuid.
            foreach (FpEvbetec fa in ListaEvbetec)
            {
                Tabellafe tfe = ListaFp.FirstOrDefault(x => x.DocumentGuid == fa.DocumentGuid);
                // A portal document with no stored invoice is flagged to stay in the final
                // ListaEvbetec, and its agency row is removed from the missing list because the
                // portal already holds it.
                if (tfe == null)
                {
                    fa.Selezione = true;
                    FpAde fpa = ListaFpAde.FirstOrDefault(x => x.CodiceSdi == fa.CodiceSDI);
                    if(fpa != null)
                        ListaFpAde.Remove(fpa);
                }
                else
                {
                    // The lookup uses the full agency list, not the missing list. When a row
                    // matches, the agency's SDI code and receipt time override the portal's
                    // values.
                    FpAde fpa = listaade.FirstOrDefault(x => x.CodiceSdi == tfe.CodiceSDI);
                    if (fpa != null)
                    {
                        if (fa.CodiceSDI != fpa.CodiceSdi)
                            fa.CodiceSDI = fpa.CodiceSdi;
                        if (fa.DataOraRicezione == null)
                            fa.DataOraRicezione = fpa.DataOraRicezione;
                        else
                        {
                            if (fa.DataOraRicezione != fpa.DataOraRicezione)
                                fa.DataOraRicezione = fpa.DataOraRicezione;
                        }
                    }
                    else
                    {
                        // Without an agency row, stored values replace the portal's only when the
                        // portal code is the literal text "NULL".
                        if(fa.CodiceSDI == "NULL")
                        {
                            if (fa.CodiceSDI != tfe.CodiceSDI)
                                fa.CodiceSDI = tfe.CodiceSDI;
                            if (fa.DataOraRicezione == null)
                                fa.DataOraRicezione = tfe.DataOraRicezione;
                            else
                            {
                                if (fa.DataOraRicezione != tfe.DataOraRicezione)
                                    fa.DataOraRicezione = tfe.DataOraRicezione;
                            }
                        }
                    }

                    // The invoice is saved only when its code or time actually differs, so
                    // invoices that are already aligned cause no provider call.
                    if(tfe.CodiceSDI != fa.CodiceSDI || tfe.DataOraRicezione != fa.DataOraRicezione)
                    {
                        tfe.CodiceSDI = fa.CodiceSDI;
                        tfe.DataOraRicezione = fa.DataOraRicezione;
                        provider.AggiornaTabellaFE(tfe);
                    }
                }
            }

            foreach (Tabellafe tfe in ListaFp)
            {
                // First throws if an invoice's IdAnagrafica has no match in ListaClifor, so every
                // stored supplier must be loaded.
                tfe.RagionprineVane = ListaClifor.First(x => x.IdAnagrafica == tfe.IdAnagrafica).DatiAnagrafici.RagionprineVane;

                FpEvbetec fpe = ListaEvbetec.FirstOrDefault(x => x.DocumentGuid == tfe.DocumentGuid);
                // Because && binds tighter than ||, an invoice counts as solo-FE when it has no
                // GUID and no CSV match, or when it has a GUID that no kept portal document
                // carries.
                if (tfe.Selezione == false && string.IsNullOrEmpty(tfe.DocumentGuid) || (!string.IsNullOrEmpty(tfe.DocumentGuid) && fpe == null))
                { 
                    FpSoloFe fse = new FpSoloFe();
                    GestioneDB.CopiaProprieta(tfe, fse);
                    fse.RagionprineVane = ListaClifor.First(x => x.IdAnagrafica == fse.IdAnagrafica).DatiAnagrafici.RagionprineVane;
                    ListaFpSoloFe.Add(fse);
                }
            }
            // Taken before ListaEvbetec is reduced to the flagged documents.
            NrEvbetec = ListaEvbetec.Count();

            // From here on, ListaEvbetec holds only the portal documents that have no stored
            // invoice.
            ListaEvbetec = new ObservableCollection<FpEvbetec>(
                    from x in ListaEvbetec
                    where x.Selezione == true
                    select x
            );
            NrFp = ListaFp.Count();
            NrSoloFe = ListaFpSoloFe.Count();
            NrTrovati = ListaFp.Count(x => x.Selezione == true);
            // Worked example: with 100 stored invoices, 95 agency rows and 3 missing, NrDifferenza
            // is (100 - 95) + 3 = 8.
            NrDifferenza = (NrFp - NrAdE) + NrMancanti;
            // ListaFp is narrowed to invoices that no agency row confirmed and whose GUID is not
            // null. An empty GUID still passes this filter.
            ListaFp = new ObservableCollection<Tabellafe>(
                   from x in ListaFp
                   where x.Selezione == false &&
                   x.DocumentGuid != null
                   select x
                );

            // The window receives this view-model, so it shows the lists and counters just
            // computed.
            WPFFatturazioneElettronicaFpAde wpf = new WPFFatturazioneElettronicaFpAde(this);
            wpf.Show();
        }

        /// <summary>
        /// Builds a control report from the counters and lists of the last FpRiccevuteAde run, so
        /// values are stale or zero if reconciliation has not run.
        /// </summary>
        internal void StampaControllo()
        {
            ParametriReport pr = new ParametriReport();
            List<ParametriReport> listaparametri = new List<ParametriReport>();
            pr.Nome = "Azienda";
            pr.Valore = AziendaCorrente.DatiAnagrafici.RagionprineVane;
            listaparametri.Add(pr);

            pr = new ParametriReport();
            pr.Nome = "NrGae";
            // The "NrGae" parameter carries NrFp, and "NrSoloGae" on the next parameter carries
            // NrSoloFe.
            pr.Valore = NrFp.ToString();
            listaparametri.Add(pr);

            pr = new ParametriReport();
            pr.Nome = "NrSoloGae";
            pr.Valore = NrSoloFe.ToString();
            listaparametri.Add(pr);

            pr = new ParametriReport();
            pr.Nome = "NrEvbetec";
            pr.Valore = NrEvbetec.ToString();
            listaparametri.Add(pr);

            pr = new ParametriReport();
            pr.Nome = "NrAde";
            pr.Valore = NrAdE.ToString();
            listaparametri.Add(pr);

            pr = new ParametriReport();
            pr.Nome = "NrTrovate";
            pr.Valore = NrTrovati.ToString();
            listaparametri.Add(pr);

            pr = new ParametriReport();
            pr.Nome = "NrMancanti";
            pr.Valore = NrMancanti.ToString();
            listaparametri.Add(pr);

            pr = new ParametriReport();
            pr.Nome = "NrDifferenza";
            pr.Valore = NrDifferenza.ToString();
            listaparametri.Add(pr);

            // The four data sources are added in a fixed order: missing agency rows, unconfirmed
            // stored invoices, solo-FE invoices, then portal-only documents.
            List<Object> listaog = new List<Object>();
            listaog.Add(ListaFpAde);
            listaog.Add(ListaFp);
            listaog.Add(ListaFpSoloFe);
            listaog.Add(ListaEvbetec);

            ElsatixRepo repo = new ElsatixRepo("FatturazioneElettronica", listaog, "FatturazioneElettronicaListaFpAde.rdlc", listaparametri, true);
            repo.Show();
        }

        /// <summary>
        /// Lets the user pick a single import file starting from the company's import folder, or
        /// from DirectoryFE when none is set.
        /// </summary>
        internal void ScegliFile()
        {
            string path;
            string[] scelte;

            if (!string.IsNullOrEmpty(AziendaCorrente.FECartellaImportFile))
                path = AziendaCorrente.FECartellaImportFile;
            else path = DirectoryFE;

            // For license "1042" and user "utente_a", the starting folder gets the "_reverse"
            // suffix.
            if (InfoGlobali.LicenzaUso == "1042" && InfoGlobali.CodiceUtente.ToLower() == "utente_a") path = path + "_reverse";
            // For user "utente_b", the fileimport field is lowercased and rewritten, while the
            // starting path stays the same.
            if (InfoGlobali.LicenzaUso == "1042" && InfoGlobali.CodiceUtente.ToLower() == "utente_b") fileimport = fileimport.ToLower().Replace("ovest", "lago_reverse");

            scelte = Varie.SceltaFile(path, "xml;*.zip; *.p7m");
            // A cancelled dialog leaves FileImport and swTuttaCartella unchanged. Otherwise only
            // the first chosen file is kept, and swTuttaCartella is cleared so the import works on
            // that file.
            if (scelte == null)
                return;
            FileImport = scelte[0];
            swTuttaCartella = false;
        }

        /// <summary>
        /// Lets the user pick a folder and stores it according to tipo. The starting folder follows
        /// the same rules as ScegliFile.
        /// </summary>
        internal void ScegliDirectory(string tipo)
        {
            string path;
            string percorso;

            if (!string.IsNullOrEmpty(AziendaCorrente.FECartellaImportFile))
                path = AziendaCorrente.FECartellaImportFile;
            else path = DirectoryFE;

            if (InfoGlobali.LicenzaUso == "1042" && InfoGlobali.CodiceUtente.ToLower() == "utente_a") path = path + "_reverse";
            if (InfoGlobali.LicenzaUso == "1042" && InfoGlobali.CodiceUtente.ToLower() == "utente_b") fileimport = fileimport.ToLower().Replace("ovest", "lago_reverse");

            percorso = Varie.SceltaDirectory(path);
            // A cancelled dialog or an unknown tipo leaves both fields unchanged.
            if(!string.IsNullOrEmpty(percorso))
            {
                switch(tipo)
                {
                    case "F":
                        FileImport = percorso;
                        break;
                    case "D":
                        // DirectoryZip then takes priority over DirectoryFE as the CSV folder in
                        // FpRiccevuteAde.
                        DirectoryZip = percorso;
                        break;
                }
            }
        }
    }
}
