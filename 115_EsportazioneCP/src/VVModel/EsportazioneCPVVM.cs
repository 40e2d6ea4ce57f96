/*
 * Exports payroll and company data for the selected companies to a set of semicolon-separated
 * files in an EsportazioniCP folder on the server share named in InfoGlobali, and writes a JSON
 * snapshot of the export settings to the working directory. The constructor loads the company list
 * through the provider and presets the period to the current month and year. Esporta then walks
 * the selected companies once per file, pulling each record set from the provider and building
 * every row value by value with MettiValore. CalcolaPrefisso numbers the files in write order from
 * a counter kept in DatiExport, which Esporta resets before the first file. RecuperaSelezione
 * loads a saved snapshot back as the whole DatiExport, and ImportDefinizioni feeds the header rows
 * of chosen CSV files back to the provider.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Controls;
using System.Windows.Input;
using System.IO;
using System.Windows;
using EsportazioneCP.Model;
using Libreria;
using GestioneAnagrafica.Model;
using Controlli;
using Newtonsoft.Json;
using GestioneAnagrafica.DataAccess;
using Libreria.Model;
using Aziende = EsportazioneCP.Model.Aziende;

namespace EsportazioneCP.VVModel
{
    /// <summary>
    /// View model for the export page. It holds the provider and the DatiExport settings object,
    /// and it exposes its actions as plain methods: Esporta, SelezionaStudio, ImportDefinizioni,
    /// RecuperaSelezione and AziendeDaCedolini. Everything the page does goes through the single
    /// provider passed to the constructor.
    /// </summary>
    public class EsportazioneCPVVM : ZENRELORModel
    {
        public Stack<UserControl> ListaUC;
        /// <summary>
        /// Single data source for the page. Every record set in Esporta comes from it, and it also
        /// receives the write-backs: INPS position numbers during export, imported definitions, and
        /// the transfer update at the end of a run.
        /// </summary>
        private EsportazioneCP.DataAccess.EsportazioneCPProvider provider;
        private EsportazioneCP.Model.DatiExport datiexport;
        /// <summary>
        /// Export settings and state: period (Mese, Anno), customer reference, company list with
        /// selection flags, and the file-number switch and counter. Only replacing the whole object
        /// goes through this setter and raises the change notification, as RecuperaSelezione does;
        /// changes to its members, such as the counter, do not.
        /// </summary>
        public EsportazioneCP.Model.DatiExport DatiExport { get { return datiexport; } set { datiexport = value; OnPropertyChanged("DatiExport"); } }

        /// <summary>
        /// Loads the company list once at construction. Esporta loads it again after each run,
        /// replacing whatever selection was made.
        /// </summary>
        public EsportazioneCPVVM(EsportazioneCP.DataAccess.EsportazioneCPProvider provider)
        {
            this.provider = provider;
            DatiExport = new DatiExport();
            DatiExport.ListaAziende = this.provider.CaricaAziende();
            // Month 1–12 and the four-digit year come from the system clock, so by default the
            // export covers the current month.
            DatiExport.Mese = DateTime.Now.Month;
            DatiExport.Anno = DateTime.Now.Year;
            // In debug mode the customer reference is forced to the same literal that Esporta
            // compares at its end, so a debug run does not offer the transfer update unless the
            // reference is edited first.
            if (InfoGlobali.ModalitaDebug)
            {
                DatiExport.RiferimentoCliente = "ZENRELOR";
                // Month 9 is fixed whatever the clock says, so a debug export always has Mese of 6
                // or more and writes the six historical assistance files; the year stays the
                // current one.
                DatiExport.Mese = 9;
            }
        }

        /// <summary>
        /// Allows the commands unconditionally; no state is checked.
        /// </summary>
        public bool CanCommand()
        {
            return true;
        }

        /// <summary>
        /// Closes the page through InfoGlobali using the page key.
        /// </summary>
        public void Chiudi()
        {
            InfoGlobali.ChiudiPagina("EsportazioneCP");
        }

        /// <summary>
        /// Writes every export file in a fixed order after a single confirmation, and each file
        /// covers all selected companies. Every file is opened with StreamWriter on its full path,
        /// so an existing file of the same name is overwritten; without the numeric prefix the
        /// names repeat from run to run. With numbering on, files get 001, 002 and so on in write
        /// order: 48 files when Mese is 6 or more, 42 otherwise. DATI_INAIL keeps its number 012
        /// even when January skips it.
        /// </summary>
        internal void Esporta(Controlli.ListView listView1)
        {
            // UNC path built from the server and share names; for a server SRV and share DATI it
            // gives \\SRV\DATI\EsportazioniCP. The folder is created before the confirmation
            // prompt, so it exists even if the user then answers No.
            string cartella = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\EsportazioniCP";
            if (!(Directory.Exists(cartella)))
                Directory.CreateDirectory(cartella);
            // No is the default button, so pressing Enter cancels. At that point nothing but the
            // folder has been created.
            if (MessageBox.Show("Confermi l'esportazione delle aziende selezionate?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            // The wait cursor stays on through all files and is reset to the arrow only after the
            // last one is closed.
            Mouse.OverrideCursor = Cursors.Wait;
            // The snapshot name is the customer reference plus the date and the time to the
            // second. Reference ABC at 14:32:10 gives ABC-yyyyMMdd_143210.json. The path is
            // relative to the current directory, not the server folder, and RecuperaSelezione
            // opens its chooser in that same directory.
            string nomefile = ".\\" + DatiExport.RiferimentoCliente + "-" + DateTime.Today.ToString("yyyyMMdd") + "_" + DateTime.Now.ToString("HHmmss");
            nomefile += ".json";
            StreamWriter writer = new StreamWriter(nomefile);
            // This runs before the counter is reset below, so the snapshot holds the counter value
            // left by the previous run, together with the period, the reference and the company
            // list as Json.NET serializes them.
            writer.Write(JsonConvert.SerializeObject(DatiExport));
            writer.Flush();
            writer.Close();

            // prefisso is the record-type code. It goes into the first header row and into the
            // file name, and it changes for each group of files below.
            string prefisso = "DITTE";
            // File numbering restarts at 1 for every export. CalcolaPrefisso reads and then
            // increments this counter once for each file name it builds.
            DatiExport.PrefissoNumerico = 1;
            // With numbering on this gives 001-CP-DITTE-ANAGRAFICA_BASE.csv; with it off,
            // CP-DITTE-ANAGRAFICA_BASE.csv.
            nomefile = CalcolaPrefisso() + "CP-" + prefisso + "-ANAGRAFICA_BASE.csv";
            using (StreamWriter writer2 = new StreamWriter(cartella + "\\" + nomefile))
            {
                // Every file except the last starts with three header rows: the record type, then
                // the field ids, then the field descriptions. Each data row starts with an empty
                // value so bridator columns line up under the header's leading "Non modificare questa
                // riga" column.
                writer2.WriteLine("Non modificare questa riga;" + prefisso + FunzioniStringhe.PadLeft(";", 25));
                // The 31 field ids map one to one, by position, to the 31 values each row appends
                // after its leading empty value. A column added to the row needs its id and its
                // description inserted at the same position in both header lines.
                writer2.WriteLine("Non modificare questa riga;1;2;3;4;5;6;7;8;9;11;20;12;1166;1167;13;14;15;1170;59;60;819;820;16;17;18;19;44;1197;1683;462;47");
                writer2.WriteLine("Non modificare questa riga;Riferimento del cliente;Codice azienda;Ragione sociale della ditta (1 tab);Sesso per persona fisica (1 tab);Cognome per persona fisica (1 tab);Nome per persona fisica  (1 tab);Data di nascita per persona fisica (1 tab);Comune per persona fisica (1 tab);Provincia di nascita  per persona fisica (1 tab);Partita iva (1 tab);Codice fiscale (1 tab);Indirizzo fiscale (1 tab);Tipo indirizzo;Numero civico;Comune fiscale (1 tab);Provincia fiscale (1 tab);C.a.p. fiscale (1 tab);Codice comune fiscale;Prefisso telefonico (4 tab);Numero telefonico (4 tab);Numero fax (4 tab);Indirizzo e-mail (4 tab);Indirizzo svolgimento attività (1 tab);Comune svolgimento attività (1 tab);Provincia svolgimento attività (1 tab);C.a.p. svolgimento attività (1 tab);Ditta versamento;Codice attivita nuovo;Persona fisica;Riun.ROL-exfest;TotaliF24");
                // The selection filter is evaluated again for every file, so each file walks the
                // selected companies in list order. An empty selection still produces every file,
                // with header rows only.
                foreach (Aziende azienda in DatiExport.ListaAziende.Where(x => x.Selezione))
                {
                    // The company's personal data comes from the shared registry by IdAnagrafica.
                    // The cast needs that id to be set.
                    Anagrafica anag = GestioneAnagraficaProvider.GetAnagrafica((int)azienda.IdAnagrafica);
                    Comuni comNascita = RicercaComuneProvider.GetComune(anag.LuogoNascita);
                    string riga = string.Empty;
                    // Every row starts with an empty value under the header's first column, which
                    // puts the customer reference under id 1.
                    MettiValore(ref riga, "");
                    MettiValore(ref riga, DatiExport.RiferimentoCliente);
                    MettiValore(ref riga, azienda.Codice.ToString());
                    MettiValore(ref riga, azienda.RagionprineVane);
                    // A natural person fills six personal columns: sex, surname, name, birth date,
                    // birth place and birth province. Any other subject gets six empty values, so
                    // both branches keep the row the same width.
                    if (GestioneAnagrafica.Varie.PersonaFisica(anag.TipoSoggetto))
                    {
                        MettiValore(ref riga, anag.Sesso);
                        MettiValore(ref riga, anag.Cognome);
                        MettiValore(ref riga, anag.Nome);
                        if (anag.DataNascita != null) MettiValore(ref riga, ((DateTime)anag.DataNascita).ToString("0dMMyyyy")); else MettiValore(ref riga, "");
                        // With no birth place, both place columns stay empty. Otherwise the place
                        // name is written, and its province code only when the place code does not
                        // start with Z; a Z code leaves the province empty.
                        if (anag.LuogoNascita == null)
                        {
                            MettiValore(ref riga, "");
                            MettiValore(ref riga, "");
                        }
                        else
                        {
                            MettiValore(ref riga, comNascita.Descrizione);
                            if (!(anag.LuogoNascita.StartsWith("Z")))
                                MettiValore(ref riga, comNascita.CodiceAuto);
                            else
                                MettiValore(ref riga, "");
                        }
                    }
                    else
                    {
                        MettiValore(ref riga, "");
                        MettiValore(ref riga, "");
                        MettiValore(ref riga, "");
                        MettiValore(ref riga, "");
                        MettiValore(ref riga, "");
                        MettiValore(ref riga, "");
                    }
                    // From here on the columns are common to every subject: VAT number, fiscal
                    // code, then the legal address.
                    MettiValore(ref riga, anag.PartitaIva);
                    MettiValore(ref riga, anag.CodiceFiscale);
                    MettiValore(ref riga, anag.IndirizzoLegaleCompleto);
                    // Tipo indirizzo and Numero civico (ids 1166 and 1167) are left empty. The
                    // complete address string goes into the column before them.
                    MettiValore(ref riga, "");
                    MettiValore(ref riga, "");
                    // The legal municipality name and province follow the birth-place rule: both
                    // empty for a null code, and no province for a code starting with Z.
                    if (anag.ComuneLegale == null)
                    {
                        MettiValore(ref riga, "");
                        MettiValore(ref riga, "");
                    }
                    else
                    {
                        Comuni comLegale = RicercaComuneProvider.GetComune(anag.ComuneLegale);
                        MettiValore(ref riga, comLegale.Descrizione);
                        if (!(anag.ComuneLegale.StartsWith("Z")))
                            MettiValore(ref riga, comLegale.CodiceAuto);
                        else
                            MettiValore(ref riga, "");
                    }
                    // The CAP is written as stored, then the raw municipality code fills Codice
                    // comune fiscale (id 1170), whatever the lookup above returned.
                    MettiValore(ref riga, anag.CapLegale);
                    MettiValore(ref riga, anag.ComuneLegale);
                    // The phone prefix column (id 59) is left empty; the whole number goes into
                    // the next column.
                    MettiValore(ref riga, "");
                    MettiValore(ref riga, anag.NumeroTelefono1);
                    MettiValore(ref riga, anag.NumeroFax);
                    MettiValore(ref riga, anag.IndirizzoEmail);
                    // Four empty values fill the business-activity address, municipality, province
                    // and CAP (ids 16–19).
                    MettiValore(ref riga, "");
                    MettiValore(ref riga, "");
                    MettiValore(ref riga, "");
                    MettiValore(ref riga, "");
                    // A company may have no activity record. Both activity columns are then empty,
                    // so the width stays the same.
                    aziendeattivita attivita = provider.GetAttivita(azienda.Id);
                    if (attivita != null)
                    {
                        // For Ditta versamento, a null or empty CriterioCassa, or S, gives A. Any
                        // other value, for example N, leaves the column empty.
                        if ((string.IsNullOrEmpty(attivita.CriterioCassa) || attivita.CriterioCassa == "S"))
                            MettiValore(ref riga, "A");
                        else
                            MettiValore(ref riga, "");
                        // The activity code column takes Atecofin2025 unchanged when it is
                        // present.
                        if (!string.IsNullOrEmpty(attivita.Atecofin2025))
                            MettiValore(ref riga, attivita.Atecofin2025);
                        else
                            MettiValore(ref riga, "");
                    }
                    else
                    {
                        MettiValore(ref riga, "");
                        MettiValore(ref riga, "");
                    }
                    // Persona fisica is S only for a 16-character fiscal code. An 11-digit code,
                    // or any other length, gives an empty value. CodiceFiscale must not be null
                    // here.
                    if (anag.CodiceFiscale.Length == 16)
                        MettiValore(ref riga, "S");
                    else
                        MettiValore(ref riga, "");
                    // The last two columns (ids 462 and 47) carry the same constants for every
                    // company.
                    MettiValore(ref riga, "R");
                    MettiValore(ref riga, "C");
                    writer2.WriteLine(riga);
                }
                writer2.Flush();
                writer2.Close();
            }

            // Second company file: one row per selected company, with fixed flags, leave-type
            // codes, the patron-saint day and the INAIL company code.
            nomefile = CalcolaPrefisso() + "CP-" + prefisso + "-ANAGRAFICA_ALTRO.csv";
            using (StreamWriter writer2 = new StreamWriter(cartella + "\\" + nomefile))
            {
                writer2.WriteLine("Non modificare questa riga;" + prefisso + FunzioniStringhe.PadLeft(";", 25));
                // In this file the description row repeats most ids instead of naming them. The 11
                // ids match the 11 values after the leading empty value.
                writer2.WriteLine("Non modificare questa riga;1;2;64;856;1315;68;69;70;495;496;782");
                writer2.WriteLine("Non modificare questa riga;Riferimento del cliente;Codice azienda;64;856;1315;68;69;70;495;496;782");
                foreach (Aziende azienda in DatiExport.ListaAziende.Where(x => x.Selezione))
                {
                    string riga = string.Empty;
                    MettiValore(ref riga, "");
                    MettiValore(ref riga, DatiExport.RiferimentoCliente);
                    MettiValore(ref riga, azienda.Codice.ToString());
                    // The next three columns (ids 64, 856 and 1315) hold constants for every
                    // company.
                    MettiValore(ref riga, "NA");
                    MettiValore(ref riga, "N");
                    MettiValore(ref riga, "1");
                    // Both codes start as O and keep that value if GetTipiFeriePermessi leaves its
                    // ref arguments unchanged.
                    string pf = "O";
                    string rol = "O";
                    provider.GetTipiFeriePermessi(azienda.Id, ref pf, ref rol);
                    MettiValore(ref riga, pf);
                    // The ROL code is written twice, filling ids 69 and 70.
                    MettiValore(ref riga, rol);
                    MettiValore(ref riga, rol);
                    int gp, mp;
                    // gp and mp are the day and the month from the provider. A zero day means none
                    // is set and empties both columns, whatever mp holds.
                    provider.GetGiornoPatrono(azienda.Id, out gp, out mp);
                    if (gp != 0)
                    {
                        MettiValore(ref riga, gp.ToString());
                        MettiValore(ref riga, mp.ToString());
                    }
                    else
                    {
                        MettiValore(ref riga, "");
                        MettiValore(ref riga, "");
                    }
                    // INAIL company code. Null or empty gives an empty column.
                    string ditta = provider.LeggiCodiceDittaInail(azienda.Id);
                    if (!string.IsNullOrEmpty(ditta))
                        MettiValore(ref riga, ditta);
                    else
                        MettiValore(ref riga, "");
                    writer2.WriteLine(riga);
                }
                writer2.Flush();
                writer2.Close();
            }

            prefisso = "DITTE";
            // Legal-representative file: at most one row per company, in the column order of this
            // header.
            nomefile = CalcolaPrefisso() + "CP-" + prefisso + "-RAPPRESENTANTE.csv";
            using (StreamWriter writer2 = new StreamWriter(cartella + "\\" + nomefile))
            {
                writer2.WriteLine("Non modificare questa riga;" + prefisso + FunzioniStringhe.PadLeft(";", 25));
                writer2.WriteLine("Non modificare questa riga;1;2;268;269;270;271;272;273;274;275;276;277;278;279");
                writer2.WriteLine("Non modificare questa riga;Riferimento del cliente;Codice azienda;Rapp. legale = >  Cognome (5 tab Rappresentante);Rapp. legale = >  Nome (5 tab Rappresentante);Rapp. legale = >  Sesso (5 tab Rappresentante);Rapp. legale = >  Comune di nascita (5 tab Rappresentante);Rapp. legale = >  Provincia di nascita (5 tab Rappresentante;Rapp. legale = >  Nato il (5 tab Rappresentante);Rapp. legale = >  Indirizzo residenza (5 tab Rappresentante);Rapp. legale = >  Comune residenza (5 tab Rappresentante);Rapp. legale = >  Provincia residenza (5 tab Rappresentante);Rapp. legale = >  CAP residenza (5 tab Rappresentante);Rapp. legale = >  Codice fiscale (5 tab Rappresentante);Rapp. legale = >  Carica rivestita (5 tab Rappresentante)");
                foreach (Aziende azienda in DatiExport.ListaAziende.Where(x => x.Selezione))
                {
                    // A company without a representative record gets no row, so this file can hold
                    // fewer rows than there are selected companies.
                    aziendecarichprinevani rapp = provider.CaricaRappresentante(azienda.Id);
                    if (rapp != null)
                    {
                        // The personal data is read by the id on the representative record, not by
                        // the company's own registry id.
                        Anagrafica anag = GestioneAnagraficaProvider.GetAnagrafica(rapp.IdAnagrafica);
                        Comuni comNascita = RicercaComuneProvider.GetComune(anag.LuogoNascita);
                        string riga = string.Empty;
                        MettiValore(ref riga, "");
                        MettiValore(ref riga, DatiExport.RiferimentoCliente);
                        MettiValore(ref riga, azienda.Codice.ToString());
                        // The order here is surname, name, sex, birth place and province, then
                        // birth date. In the company file sex comes before surname and the date
                        // comes before the place.
                        MettiValore(ref riga, anag.Cognome);
                        MettiValore(ref riga, anag.Nome);
                        MettiValore(ref riga, anag.Sesso);
                        // Same birth-place rule as the company file: both columns empty for no
                        // place, and no province for a Z code.
                        if (anag.LuogoNascita == null)
                        {
                            MettiValore(ref riga, "");
                            MettiValore(ref riga, "");
                        }
                        else
                        {
                            MettiValore(ref riga, comNascita.Descrizione);
                            if (!(anag.LuogoNascita.StartsWith("Z")))
                                MettiValore(ref riga, comNascita.CodiceAuto);
                            else
                                MettiValore(ref riga, "");
                        }
                        if (anag.DataNascita != null) MettiValore(ref riga, ((DateTime)anag.DataNascita).ToString("0dMMyyyy")); else MettiValore(ref riga, "");
                        MettiValore(ref riga, anag.IndirizzoLegaleCompleto);
                        // The residence columns use the legal address and municipality. A null
                        // municipality code empties the name and the province.
                        if (anag.ComuneLegale == null)
                        {
                            MettiValore(ref riga, "");
                            MettiValore(ref riga, "");
                        }
                        else
                        {
                            Comuni comLegale = RicercaComuneProvider.GetComune(anag.ComuneLegale);
                            MettiValore(ref riga, comLegale.Descrizione);
                            if (!(anag.ComuneLegale.StartsWith("Z")))
                                MettiValore(ref riga, comLegale.CodiceAuto);
                            else
                                MettiValore(ref riga, "");
                        }
                        MettiValore(ref riga, anag.CapLegale);
                        MettiValore(ref riga, anag.CodiceFiscale);
                        // A zero role code leaves the last column empty.
                        if (rapp.Carica != 0)
                        {
                            // The role code is narrowed to byte before writing, so only bridator low 8
                            // bits are kept.
                            byte carica = (byte)rapp.Carica;
                            MettiValore(ref riga, carica.ToString());
                        }
                        else
                            MettiValore(ref riga, "");
                        writer2.WriteLine(riga);
                    }
                }
                writer2.Flush();
                writer2.Close();
            }

            prefisso = "DITTAN";
            // INAIL position file: one row per position of each company, so a company with no
            // positions adds no rows.
            nomefile = CalcolaPrefisso() + "CP-" + prefisso + "-INAIL.csv";
            using (StreamWriter writer2 = new StreamWriter(cartella + "\\" + nomefile))
            {
                writer2.WriteLine("Non modificare questa riga;" + prefisso + FunzioniStringhe.PadLeft(";", 25));
                writer2.WriteLine("Non modificare questa riga;2;3;43;44;45;46;47;48;51");
                writer2.WriteLine("Non modificare questa riga;Riferimento ditta;Codice ditta;Codice (Inail);Descrizione (Inail);Posizione (Inail);Percentuale (Inail);Sede (Inail);Tipo inquadramento (Inail);Voce tariffa (Inail)");
                foreach (Aziende azienda in DatiExport.ListaAziende.Where(x => x.Selezione))
                {
                    // The flag is passed as true, and the positions are written in the order the
                    // provider returns them.
                    ObservableCollection<aziendeinailposizioni> posInail = provider.CaricaPosizioniINAIL(azienda.Id, true);
                    foreach (aziendeinailposizioni pos in posInail)
                    {
                        string riga = string.Empty;
                        MettiValore(ref riga, "");
                        MettiValore(ref riga, DatiExport.RiferimentoCliente);
                        MettiValore(ref riga, azienda.Codice.ToString());
                        // The code is zero-padded to three digits, so 7 becomes 007. The cast
                        // needs CodiceTravaso to be set.
                        MettiValore(ref riga, ((int)pos.CodiceTravaso).ToString("000"));
                        MettiValore(ref riga, pos.Descrizione);
                        // The position number is padded to eight digits and followed by the
                        // two-digit check code: 1234567 and 8 give 0123456708.
                        MettiValore(ref riga, (FunzioniNumeriche.ToInt(pos.Numero)).ToString("00000000") + (FunzioniNumeriche.ToInt(pos.ControCodice)).ToString("00"));
                        // The rate is looked up per position for the export year; the month plays
                        // no part.
                        decimal tasso = provider.PrendiTasso(pos.Id, DatiExport.Anno);
                        // decimal.ToString uses the current culture, so the decimal separator
                        // follows the machine settings. 3.5 comes out as 3,5 under an Italian
                        // locale. The same holds for every decimal written below.
                        MettiValore(ref riga, tasso.ToString());
                        if (pos.InailSede != null)
                            MettiValore(ref riga, pos.InailSede.ToString());
                        else
                            MettiValore(ref riga, "");
                        if (pos.Tipo != null)
                            MettiValore(ref riga, pos.Tipo.ToString());
                        else
                            MettiValore(ref riga, "");
                        // The tariff item is padded to four digits, so 311 becomes 0311. A null
                        // item leaves the column empty.
                        if (pos.VoceTariffa != null)
                            MettiValore(ref riga, ((int)pos.VoceTariffa).ToString("0000"));
                        else
                            MettiValore(ref riga, "");
                        writer2.WriteLine(riga);
                    }
                }
                writer2.Flush();
                writer2.Close();
            }

            prefisso = "DITTAN";
            // INPS position file: one row per position, numbered per company.
            nomefile = CalcolaPrefisso() + "CP-" + prefisso + "-POSIZIONIINPS.csv";
            using (StreamWriter writer2 = new StreamWriter(cartella + "\\" + nomefile))
            {
                writer2.WriteLine("Non modificare questa riga;" + prefisso + FunzioniStringhe.PadLeft(";", 25));
                writer2.WriteLine("Non modificare questa riga;2;3;55;57;58;59;60");
                writer2.WriteLine("Non modificare questa riga;Riferimento ditta;Codice ditta;Codice (Inps);Posizione (Inps);Sezione (Inps);csc;CodAut");
                foreach (Aziende azienda in DatiExport.ListaAziende.Where(x => x.Selezione))
                {
                    // codente restarts at 1 for each company and counts that company's positions
                    // in load order.
                    int codente = 0;
                    // An empty collection adds no rows and leaves codente at 0.
                    ObservableCollection<aziendeenti> posInps = provider.CaricaPosizioniINPS(azienda.Id);
                    foreach (aziendeenti pos in posInps)
                    {
                        codente++;
                        string riga = string.Empty;
                        MettiValore(ref riga, "");
                        MettiValore(ref riga, DatiExport.RiferimentoCliente);
                        MettiValore(ref riga, azienda.Codice.ToString());
                        MettiValore(ref riga, codente.ToString());
                        // The number is written back to the position record during the export.
                        // Each run therefore renumbers a company's INPS positions 1, 2, … in the
                        // order CaricaPosizioniINPS returns them, before the file is finished.
                        provider.AggiornaCodiceEnte(pos.Id, codente);
                        // The library helper pads the matricola to 10 for the Posizione column.
                        MettiValore(ref riga, FunzioniStringhe.PadRight(pos.Matricola, 10));
                        // For a 13-character matricola, Sezione is its last two characters, read
                        // at index 11. Any other length, or null, leaves the column empty.
                        if (pos.Matricola != null && pos.Matricola.Length == 13)
                            MettiValore(ref riga, pos.Matricola.Substring(11, 2));
                        else
                            MettiValore(ref riga, "");
                        MettiValore(ref riga, pos.Csc);
                        MettiValore(ref riga, pos.CodAutorizzazione);
                        writer2.WriteLine(riga);
                    }
                }
                writer2.Flush();
                writer2.Close();
            }

            prefisso = "DITTAN";
            // Agricultural position file: one row per position, with several columns taken from
            // the municipality record.
            nomefile = CalcolaPrefisso() + "CP-" + prefisso + "-POSIZIONIAGRICOLE.csv";
            using (StreamWriter writer2 = new StreamWriter(cartella + "\\" + nomefile))
            {
                writer2.WriteLine("Non modificare questa riga;" + prefisso + FunzioniStringhe.PadLeft(";", 25));
                writer2.WriteLine("Non modificare questa riga;2;3;5555;5556;5557;5558;5631;5571;5691;5871");
                writer2.WriteLine("Non modificare questa riga;2;3;5555;5556;5557;5558;5631;5571;5691;5871");
                foreach (Aziende azienda in DatiExport.ListaAziende.Where(x => x.Selezione))
                {
                    int codente = 0;
                    ObservableCollection<aziendeenti> posInail = provider.CaricaPosizioniAgricole(azienda.Id);
                    foreach (aziendeenti pos in posInail)
                    {
                        // The municipality lookup must succeed for every position, because its
                        // record supplies four of the columns below.
                        Comuni com = RicercaComuneProvider.GetComune(pos.DAComune);
                        codente++;
                        string riga = string.Empty;
                        MettiValore(ref riga, "");
                        MettiValore(ref riga, DatiExport.RiferimentoCliente);
                        // Only this file pads the company code, to eight digits: 123 becomes
                        // 00000123. The other files write it unpadded.
                        MettiValore(ref riga, azienda.Codice.ToString("00000000"));
                        // The municipality code is padded to six digits; the same value is written
                        // again three columns later.
                        MettiValore(ref riga, com.CodiceDmag.ToString("000000"));
                        MettiValore(ref riga, ((int)pos.DACida).ToString("00"));
                        // Both type fields are written as two digits. The first must be set; the
                        // second may be null and then leaves its column empty.
                        MettiValore(ref riga, ((int)pos.DATipoDitta1).ToString("00"));
                        if (pos.DATipoDitta2 != null)
                            MettiValore(ref riga, ((int)pos.DATipoDitta2).ToString("00"));
                        else
                            MettiValore(ref riga, "");
                        // The tariff zone is padded to two digits, so 3 becomes 03.
                        MettiValore(ref riga, com.ZonaTariffaria.ToString("00"));
                        MettiValore(ref riga, com.Descrizione);
                        MettiValore(ref riga, com.CodiceDmag.ToString("000000"));
                        MettiValore(ref riga, com.CodiceAuto);
                        writer2.WriteLine(riga);
                    }
                }
                writer2.Flush();
                writer2.Close();
            }

            prefisso = "DITTE";
            // Bank file: one row per company, with 57 values laid out in groups of seven banks.
            nomefile = CalcolaPrefisso() + "CP-" + prefisso + "-BANCHE.csv";
            using (StreamWriter writer2 = new StreamWriter(cartella + "\\" + nomefile))
            {
                writer2.WriteLine("Non modificare questa riga;" + prefisso + FunzioniStringhe.PadLeft(";", 25));
                // After ids 1 and 2 come 28 ids for four groups of seven (516–543), 21 for three
                // more groups (1175–1195), and six for the single bank kept in slot 0.
                writer2.WriteLine("Non modificare questa riga;1;2;516;517;518;519;520;521;522;523;524;525;526;527;528;529;530;531;532;533;534;535;536;537;538;539;540;541;542;543;1175;1176;1177;1178;1179;1180;1181;1182;1183;1184;1185;1186;1187;1188;1189;1190;1191;1192;1193;1194;1195;1173;1174;950;813;814;812");
                writer2.WriteLine("Non modificare questa riga;1;2;516;517;518;519;520;521;522;523;524;525;526;527;528;529;530;531;532;533;534;535;536;537;538;539;540;541;542;543;1175;1176;1177;1178;1179;1180;1181;1182;1183;1184;1185;1186;1187;1188;1189;1190;1191;1192;1193;1194;1195;1173;1174;950;813;814;812");
                foreach (Aziende azienda in DatiExport.ListaAziende.Where(x => x.Selezione))
                {
                    // The array is indexed 0 to 7 and must have at least eight entries. Slots 1–7
                    // are the seven banks written group by group; slot 0 appears only in the last
                    // six columns.
                    string[] banche = provider.CaricaBanche(azienda.Id);
                    string riga = string.Empty;
                    MettiValore(ref riga, "");
                    MettiValore(ref riga, DatiExport.RiferimentoCliente);
                    MettiValore(ref riga, azienda.Codice.ToString());
                    // Each group loops over slots 1–7 and cuts one part of the code: first 5
                    // characters at offset 5, then 5 at offset 10, then 12 at offset 15. An empty
                    // slot gives an empty value, so every group stays seven values wide.
                    for (int i = 1; i <= 7; i++)
                    {
                        if (String.IsNullOrEmpty(banche[i]))
                            MettiValore(ref riga, "");
                        else
                            MettiValore(ref riga, banche[i].Substring(5, 5));
                    }
                    for (int i = 1; i <= 7; i++)
                    {
                        if (String.IsNullOrEmpty(banche[i]))
                            MettiValore(ref riga, "");
                        else
                            MettiValore(ref riga, banche[i].Substring(10, 5));
                    }
                    for (int i = 1; i <= 7; i++)
                    {
                        if (String.IsNullOrEmpty(banche[i]))
                            MettiValore(ref riga, "");
                        else
                            MettiValore(ref riga, banche[i].Substring(15, 12));
                    }
                    // Seven empty values fill the one group that has no source data.
                    for (int i = 1; i <= 7; i++)
                    {
                        MettiValore(ref riga, "");
                    }
                    // The last three groups take 2 characters at offset 0, 2 at offset 2 and 1 at
                    // offset 4. These are the same cuts as in the employee IBAN file, so every
                    // non-empty slot needs at least 27 characters.
                    for (int i = 1; i <= 7; i++)
                    {
                        if (String.IsNullOrEmpty(banche[i]))
                            MettiValore(ref riga, "");
                        else
                            MettiValore(ref riga, banche[i].Substring(0, 2));
                    }
                    for (int i = 1; i <= 7; i++)
                    {
                        if (String.IsNullOrEmpty(banche[i]))
                            MettiValore(ref riga, "");
                        else
                            MettiValore(ref riga, banche[i].Substring(2, 2));
                    }
                    for (int i = 1; i <= 7; i++)
                    {
                        if (String.IsNullOrEmpty(banche[i]))
                            MettiValore(ref riga, "");
                        else
                            MettiValore(ref riga, banche[i].Substring(4, 1));
                    }
                    // If bank 0 is empty, bridator six columns are not written at all, so that row is
                    // six columns shorter than the header.
                    if (!String.IsNullOrEmpty(banche[0]))
                    {
                        // Slot 0 is written in a different order: the three leading parts first,
                        // then the 5-, 5- and 12-character parts.
                        MettiValore(ref riga, banche[0].Substring(0, 2));
                        MettiValore(ref riga, banche[0].Substring(2, 2));
                        MettiValore(ref riga, banche[0].Substring(4, 1));
                        MettiValore(ref riga, banche[0].Substring(5, 5));
                        MettiValore(ref riga, banche[0].Substring(10, 5));
                        MettiValore(ref riga, banche[0].Substring(15, 12));
                    }
                    writer2.WriteLine(riga);
                }
                writer2.Flush();
                writer2.Close();
            }

            prefisso = "DITTAN";
            // Union file: one row per union linked to each company.
            nomefile = CalcolaPrefisso() + "CP-" + prefisso + "-SINDACATI.csv";
            using (StreamWriter writer2 = new StreamWriter(cartella + "\\" + nomefile))
            {
                writer2.WriteLine("Non modificare questa riga;" + prefisso + FunzioniStringhe.PadLeft(";", 25));
                writer2.WriteLine("Non modificare questa riga;2;3;6;7;8;9;10;11;12;13;14;15");
                writer2.WriteLine("Non modificare questa riga;Riferimento ditta;Codice ditta;6;7;8;9;10;11;12;13;14;15");
                foreach (Aziende azienda in DatiExport.ListaAziende.Where(x => x.Selezione))
                {
                    ObservableCollection<sindacati> sindacati = provider.CaricaSindacati(azienda.Id);
                    foreach (sindacati sind in sindacati)
                    {
                        string riga = string.Empty;
                        MettiValore(ref riga, "");
                        MettiValore(ref riga, DatiExport.RiferimentoCliente);
                        MettiValore(ref riga, azienda.Codice.ToString());
                        // The union id is padded to five digits, so 42 becomes 00042. The employee
                        // SINDACATO file pads its union code the same way.
                        MettiValore(ref riga, ((int)sind.Id).ToString("00000"));
                        MettiValore(ref riga, sind.Descrizione);
                        MettiValore(ref riga, sind.CodiceUniemens);
                        MettiValore(ref riga, sind.Iban);
                        // Two empty columns (ids 10 and 11) sit between the IBAN and the address,
                        // and one more (id 13) comes before the municipality.
                        MettiValore(ref riga, "");
                        MettiValore(ref riga, "");
                        MettiValore(ref riga, sind.Indirizzo);
                        MettiValore(ref riga, "");
                        // A failed lookup gives null here and an empty municipality column, unlike
                        // the company files, which read the lookup result without this check.
                        Comuni com = RicercaComuneProvider.GetComune(sind.CodiceComune);
                        if (com != null)
                            MettiValore(ref riga, com.Descrizione);
                        else
                            MettiValore(ref riga, "");
                        // The last column holds the second Uniemens code.
                        MettiValore(ref riga, sind.CodiceUniemensRS);
                        writer2.WriteLine(riga);
                    }
                }
                writer2.Flush();
                writer2.Close();
            }

            prefisso = "DITTAN";
            // Work-site file: one row per site of each company.
            nomefile = CalcolaPrefisso() + "CP-" + prefisso + "-LSA.csv";
            // This tag goes into the TSK column (id 1), before the customer reference. Files whose
            // header starts with TSK carry such a tag; the others begin directly with the
            // reference.
            string tipo = "LSA";
            using (StreamWriter writer2 = new StreamWriter(cartella + "\\" + nomefile))
            {
                writer2.WriteLine("Non modificare questa riga;" + prefisso + FunzioniStringhe.PadLeft(";", 25));
                writer2.WriteLine("Non modificare questa riga;1;2;3;123;124;125;126;127;128;129;130;131;132;977;978;5947;5950;5951;5952");
                writer2.WriteLine("Non modificare questa riga;TSK;Rif.ditta;Codice ditta;Codice LSA;Descrizione LSA;Tipo LSA;Via LSA;Civico LSA;Cod Comune LSA;Comune LSA;Provincia LSA;CAP LSA;Unità operativa LSA;GG Pat. LSA;MM Pat. LSA;Unità produttiva LSA;Telefono LSA;Fax LSA;E-mail LSA");
                foreach (Aziende azienda in DatiExport.ListaAziende.Where(x => x.Selezione))
                {
                    // Every site must carry its anagrafica record, which supplies the name,
                    // address and contact columns.
                    ObservableCollection<aziendesedi> sedi = provider.CaricaSedi(azienda.Id);
                    foreach (aziendesedi sede in sedi)
                    {
                        string riga = string.Empty;
                        MettiValore(ref riga, "");
                        MettiValore(ref riga, tipo);
                        MettiValore(ref riga, DatiExport.RiferimentoCliente);
                        MettiValore(ref riga, azienda.Codice.ToString());
                        // The site code is padded to two digits, so 3 becomes 03.
                        MettiValore(ref riga, sede.Codice.ToString("00"));
                        MettiValore(ref riga, sede.anagrafica.RagionprineVane);
                        MettiValore(ref riga, "");
                        MettiValore(ref riga, sede.anagrafica.IndirizzoLegale);
                        MettiValore(ref riga, sede.anagrafica.NumeroCivicoLegale);
                        // The raw municipality code goes into Cod Comune, followed by the name and
                        // province from the lookup. A failed lookup empties those two.
                        MettiValore(ref riga, sede.anagrafica.ComuneLegale);
                        Comuni com = RicercaComuneProvider.GetComune(sede.anagrafica.ComuneLegale);
                        if (com != null)
                        {
                            MettiValore(ref riga, com.Descrizione);
                            MettiValore(ref riga, com.CodiceAuto);
                        }
                        else
                        {
                            MettiValore(ref riga, "");
                            MettiValore(ref riga, "");
                        }
                        MettiValore(ref riga, sede.anagrafica.CapLegale);
                        MettiValore(ref riga, sede.UnitaOperativa.ToString());
                        // GiornoPatrono packs day and month as day*100+month, so 2906 gives day 29
                        // and month 6. Null or zero empties both columns.
                        if (!FunzioniNumeriche.IsNullOrZero(sede.GiornoPatrono))
                        {
                            MettiValore(ref riga, (sede.GiornoPatrono.Value / 100).ToString());
                            MettiValore(ref riga, (sede.GiornoPatrono.Value % 100).ToString());
                        }
                        else
                        {
                            MettiValore(ref riga, "");
                            MettiValore(ref riga, "");
                        }
                        MettiValore(ref riga, sede.UnitaProduttiva.ToString());
                        MettiValore(ref riga, sede.anagrafica.NumeroTelefono1);
                        MettiValore(ref riga, sede.anagrafica.NumeroFax);
                        MettiValore(ref riga, sede.anagrafica.IndirizzoEmail);
                        writer2.WriteLine(riga);
                    }
                }
                writer2.Flush();
                writer2.Close();
            }

            prefisso = "DITTAN";
            // Building-site file: one row per site, and every value already arrives as a string
            // from the provider.
            nomefile = CalcolaPrefisso() + "CP-" + prefisso + "-CANTIERI.csv";
            // Tag for the TSK column (id 1).
            string tipo2 = "EDI";
            using (StreamWriter writer2 = new StreamWriter(cartella + "\\" + nomefile))
            {
                writer2.WriteLine("Non modificare questa riga;" + prefisso + FunzioniStringhe.PadLeft(";", 25));
                writer2.WriteLine("Non modificare questa riga;1;2;3;627;628;629;630;631;632;633;634;635;636;637;638;639;640;641;642;643;644;645;646;647;648;649;650;652;653;654;655;656;657;658;659;660;661;662;663");
                // Both header rows list the same ids; there is no row of descriptive names.
                writer2.WriteLine("Non modificare questa riga;1;2;3;627;628;629;630;631;632;633;634;635;636;637;638;639;640;641;642;643;644;645;646;647;648;649;650;652;653;654;655;656;657;658;659;660;661;662;663");
                foreach (Aziende azienda in DatiExport.ListaAziende.Where(x => x.Selezione))
                {
                    ObservableCollection<Cantieri> cantieri = provider.CaricaCantieri(azienda.Id);
                    foreach (Cantieri cantiere in cantieri)
                    {
                        string riga = string.Empty;
                        MettiValore(ref riga, "");
                        MettiValore(ref riga, tipo2);
                        MettiValore(ref riga, DatiExport.RiferimentoCliente);
                        MettiValore(ref riga, azienda.Codice.ToString());
                        // Values map to ids only by position: the first 24 fill 627–650 and the
                        // next 12 fill 652–663. The blank line in this list does not mark that
                        // split.
                        MettiValore(ref riga, cantiere.Codice);
                        MettiValore(ref riga, cantiere.Descrizione);
                        MettiValore(ref riga, cantiere.CodiceCompleto);
                        MettiValore(ref riga, cantiere.CodiceIdentificativo);
                        MettiValore(ref riga, cantiere.DataInizio);
                        MettiValore(ref riga, cantiere.TipoCommessa);
                        MettiValore(ref riga, cantiere.TipoLavoro);
                        MettiValore(ref riga, cantiere.AlterazioneProvincia);
                        MettiValore(ref riga, cantiere.TipoVia);
                        MettiValore(ref riga, cantiere.Indirizzo);
                        MettiValore(ref riga, cantiere.Civico);
                        MettiValore(ref riga, cantiere.Comune);
                        MettiValore(ref riga, cantiere.Provincia);
                        MettiValore(ref riga, cantiere.CAP);
                        MettiValore(ref riga, cantiere.CodiceFiscaleAppaltatore);
                        MettiValore(ref riga, cantiere.Appaltatore);
                        MettiValore(ref riga, cantiere.Attivita);
                        MettiValore(ref riga, cantiere.Situazione);
                        MettiValore(ref riga, cantiere.Giorno);

                        MettiValore(ref riga, cantiere.Trasferta);
                        MettiValore(ref riga, cantiere.SubAppalto);
                        MettiValore(ref riga, cantiere.Interinale);
                        MettiValore(ref riga, cantiere.DataInizioCEAV);
                        MettiValore(ref riga, cantiere.DataFineCEAV);
                        MettiValore(ref riga, cantiere.CodiceFiscaleCommittente);
                        MettiValore(ref riga, cantiere.Committente);
                        MettiValore(ref riga, cantiere.TipoViaCommittente);
                        MettiValore(ref riga, cantiere.IndirizzoCommittente);
                        MettiValore(ref riga, cantiere.CivicoCommittente);
                        MettiValore(ref riga, cantiere.ComuneCommittente);
                        MettiValore(ref riga, cantiere.CodiceComuneCommittente);
                        MettiValore(ref riga, cantiere.ProvinciaCommittente);
                        MettiValore(ref riga, cantiere.CAPCommittente);
                        MettiValore(ref riga, cantiere.CIPAppalto);
                        MettiValore(ref riga, cantiere.DataAppalto);
                        MettiValore(ref riga, cantiere.ProtocolloAppalto);

                        writer2.WriteLine(riga);
                    }
                }
                writer2.Flush();
                writer2.Close();
            }

            prefisso = "DIPTI";
            // Employee master file. It shares its base name with the first company file but has a
            // different record type, so both names exist side by side.
            nomefile = CalcolaPrefisso() + "CP-" + prefisso + "-ANAGRAFICA_BASE.csv";
            using (StreamWriter writer2 = new StreamWriter(cartella + "\\" + nomefile))
            {
                writer2.WriteLine("Non modificare questa riga;" + prefisso + FunzioniStringhe.PadLeft(";", 25));
                writer2.WriteLine("Non modificare questa riga;1;2;6;4;5;24;130;131;133;7;8;9;10;11;12;13;2035;14;2034;15;16;17;621;34;35;36;37;1785;1786;1787;19;26;28;3278;128;21;588;598;58;1784;2954;2494;3277;53;55;2887;1790;1791;873;210;2376;3478;3211;3212;123;681;1032;1909;2886;5956;1839;2442;2443;2444");
                writer2.WriteLine("Non modificare questa riga;Riferimento del cliente;Codice azienda;Matricola dipendente;Qualifica del dipendente;Subqualifica del dipendente;Tipo Rapporto;Tipo paga (5 tab);Part-time (5 tab);Tipo part time (5 tab);Cognome dipendente (1 tab);Nome dipendente (1 tab);Sesso (1 tab);Comune di nascita (1 tab);Provincia di nascita (1 tab);Data di nascita (1 tab);Codice fiscale (1 tab);Tipo indirizzo;Indirizzo Domicilio (1 tab);numero civico;Comune Domicilio (1 tab);Provincia Domicilio (1 tab);C.A.P. Domicilio (1 tab);Codice comune di residenza (1 tab);Indirizzo residenza fiscale (1 tab);Comune residenza fiscale (1 tab);Provincia residenza fiscale (1 tab);C.A.P. residenza fiscale (1 tab);Qualifica dipendente (1B tab);Sub qualifica dipendente (1B tab);Matricola dipendente (1B tab);Posizione (1B tab);Assunzione (2 tab);Cessazione (2 tab);Tipo Cessazione;Livello (5 tab);Tempo determinato;Causale scadenza;Scadenza TD;Mansione (3 tab);Posizione INAIL dipendente (1B tab);Posizione INPS (2 tab);Qualifica ISTAT;Tipo assunzione;Stato civile;Titolo di studio;LSA;1790;1791;873;210;2376;3478;3211;3212;123;681;1032;1909;2886;5956;1839;2442;2443;2444");
                foreach (Aziende azienda in DatiExport.ListaAziende.Where(x => x.Selezione))
                {
                    // Employees are loaded as of day 1 of the export month; Anno 2024 and Mese 9
                    // give day 1 of month 9 of 2024.
                    ObservableCollection<Dipendenti> dipendenti = provider.CaricaDipendenti(azienda.Id, new DateTime(DatiExport.Anno, DatiExport.Mese, 1));
                    foreach (Dipendenti dip in dipendenti)
                    {
                        string riga = string.Empty;
                        // Values are appended strictly in header order. The description row names
                        // the earlier ids and repeats the later ones as bare numbers.
                        MettiValore(ref riga, "");
                        MettiValore(ref riga, DatiExport.RiferimentoCliente);
                        MettiValore(ref riga, azienda.Codice.ToString());
                        MettiValore(ref riga, dip.Matricola);
                        MettiValore(ref riga, dip.Qualifica);
                        MettiValore(ref riga, dip.SubQualifica);
                        MettiValore(ref riga, dip.TipoRapporto);
                        MettiValore(ref riga, dip.TipoPaga);
                        MettiValore(ref riga, dip.PartTime);
                        MettiValore(ref riga, dip.TipoPartTime);
                        MettiValore(ref riga, dip.Cognome);
                        MettiValore(ref riga, dip.Nome);
                        MettiValore(ref riga, dip.Sesso);
                        MettiValore(ref riga, dip.ComuneNascita);
                        MettiValore(ref riga, dip.ProvinciaNascita);
                        MettiValore(ref riga, dip.DataNascita);
                        MettiValore(ref riga, dip.CodiceFiscale);
                        MettiValore(ref riga, dip.TipoIndirizzo);
                        MettiValore(ref riga, dip.Indirizzo);
                        MettiValore(ref riga, dip.NumeroCivico);
                        MettiValore(ref riga, dip.ComuneDomicilio);
                        MettiValore(ref riga, dip.ProvinciaDomicilio);
                        MettiValore(ref riga, dip.CapDomicilio);
                        MettiValore(ref riga, dip.CodiceComuneDomicilio);
                        MettiValore(ref riga, dip.IndirizzoResidenza);
                        MettiValore(ref riga, dip.ComuneResidenza);
                        MettiValore(ref riga, dip.ProvinciaResidenza);
                        MettiValore(ref riga, dip.CapResidenza);
                        MettiValore(ref riga, dip.Qualifica2);
                        MettiValore(ref riga, dip.SubQualifica2);
                        MettiValore(ref riga, dip.Matricola2);
                        MettiValore(ref riga, dip.Posizione);
                        MettiValore(ref riga, dip.DataAssunzione);
                        MettiValore(ref riga, dip.DataLicenziamento);
                        MettiValore(ref riga, dip.TipoCessazione);
                        MettiValore(ref riga, dip.CodiceLivello);
                        MettiValore(ref riga, dip.TempoDeterminato);
                        MettiValore(ref riga, dip.CausaleScadenza);
                        MettiValore(ref riga, dip.ScadenzaTD);
                        MettiValore(ref riga, dip.Mansione);
                        MettiValore(ref riga, dip.PosizioneINAIL);
                        MettiValore(ref riga, dip.PosizioneINPS);
                        MettiValore(ref riga, dip.QualificaISTAT);
                        MettiValore(ref riga, dip.TipoAssunzione);
                        MettiValore(ref riga, dip.StatoCivile);
                        MettiValore(ref riga, dip.TitoloStudio);
                        MettiValore(ref riga, dip.LSA);
                        MettiValore(ref riga, dip.TipoRapportoCollaboratori);
                        MettiValore(ref riga, dip.TipoAttivitaCollaboratori);
                        MettiValore(ref riga, dip.AltraAssicurazioneCollaboratori);
                        MettiValore(ref riga, dip.Aliquota);
                        // Decimal amounts are converted the same way as elsewhere, with the
                        // current culture's separator.
                        decimal compenso = dip.Compenso;
                        MettiValore(ref riga, compenso.ToString());
                        MettiValore(ref riga, dip.MatricolaProvenienza);
                        MettiValore(ref riga, dip.LiquidazioneTredicesima);
                        MettiValore(ref riga, dip.LiquidazioneQuattordicesima);
                        decimal addF = dip.AliquotaFiscaleFissa;
                        MettiValore(ref riga, addF.ToString());
                        decimal reddP = dip.RedditoPresunto;
                        MettiValore(ref riga, reddP.ToString());
                        MettiValore(ref riga, dip.TipoTrattamentoIntegrativo);
                        MettiValore(ref riga, dip.EsclusioneDetrazioni);
                        MettiValore(ref riga, dip.TipoBonusFiscale);
                        MettiValore(ref riga, dip.TipoDetrazioneBonusFiscale);
                        MettiValore(ref riga, dip.TipoLavoratoreEnpals);
                        MettiValore(ref riga, dip.MatricolaEnpals);
                        MettiValore(ref riga, dip.QualificaEnpals);
                        MettiValore(ref riga, dip.TipoRapportoEnpals);
                        writer2.WriteLine(riga);
                    }
                }
                writer2.Flush();
                writer2.Close();
            }

            // The file name and bridator numeric prefix are computed before the January check. A
            // skipped file therefore still uses up one number.
            prefisso = "DIPE2";
            nomefile = CalcolaPrefisso() + "CP-" + prefisso + "-DATI_INAIL.csv";
            // The INAIL data refer to the month before the export month: Mese 9 gives 8, and
            // January gives 0, which skips the file.
            int mese = DatiExport.Mese - 1;
            if (mese != 0)
            {
                using (StreamWriter writer2 = new StreamWriter(cartella + "\\" + nomefile))
                {
                    writer2.WriteLine("Non modificare questa riga;" + prefisso + FunzioniStringhe.PadLeft(";", 25));
                    string repeat = string.Empty;
                    // The column ids depend on the month. Each block of ten starts at its base
                    // plus (mese−1) and steps by 12. For mese 8 the first block runs 5521, 5533,
                    // …, 5629, the second starts at 5641 and the third at 5761.
                    int pos = 5514 + (mese - 1);
                    for (int i = 0; i < 10; i++)
                    {
                        repeat += ";" + (pos + (i * 12));
                    }
                    pos = 5634 + (mese - 1);
                    for (int i = 0; i < 10; i++)
                    {
                        repeat += ";" + (pos + (i * 12));
                    }
                    pos = 5754 + (mese - 1);
                    for (int i = 0; i < 10; i++)
                    {
                        repeat += ";" + (pos + (i * 12));
                    }
                    // The same computed list serves as the id row and, after the fixed names, as
                    // the description row.
                    writer2.WriteLine("Non modificare questa riga;1;2;3" + repeat);
                    writer2.WriteLine("Non modificare questa riga;Riferimento del cliente;Codice azienda;Matricola dipendente" + repeat);
                    foreach (Aziende azienda in DatiExport.ListaAziende.Where(x => x.Selezione))
                    {
                        // Data are read for the previous month, matching the ids computed above.
                        ObservableCollection<DatiInail> datiInail = provider.CaricaDatiInail(azienda.Id, DatiExport.Anno, mese);
                        foreach (DatiInail inail in datiInail)
                        {
                            string riga = string.Empty;
                            MettiValore(ref riga, "");
                            MettiValore(ref riga, DatiExport.RiferimentoCliente);
                            MettiValore(ref riga, azienda.Codice.ToString());
                            MettiValore(ref riga, inail.Matricola.ToString());
                            // Each record must carry at least ten codes, ten hour values and ten
                            // taxable amounts. Codes are padded to three digits, so 4 becomes 004.
                            for (int i = 0; i < 10; i++)
                                MettiValore(ref riga, inail.Codice[i].ToString("000"));
                            for (int i = 0; i < 10; i++)
                                MettiValore(ref riga, inail.Ore[i].ToString());
                            for (int i = 0; i < 10; i++)
                                MettiValore(ref riga, inail.Imponibile[i].ToString());
                            writer2.WriteLine(riga);
                        }
                    }
                    writer2.Flush();
                    writer2.Close();
                }
            }

            prefisso = "DIPTI";
            nomefile = CalcolaPrefisso() + "CP-" + prefisso + "-DETRAZIONI.csv";
            using (StreamWriter writer2 = new StreamWriter(cartella + "\\" + nomefile))
            {
                writer2.WriteLine("Non modificare questa riga;" + prefisso + FunzioniStringhe.PadLeft(";", 25));
                writer2.WriteLine("Non modificare questa riga;1;2;6;59;60;61;62;63;64;65;66;67;68;69;70");
                writer2.WriteLine("Non modificare questa riga;Riferimento del cliente;Codice azienda;Matricola dipendente;Detrazioni lavoro dipendente (Gen.) (4 tab);Detrazioni lavoro dipendente (Feb.) (4 tab);Detrazioni lavoro dipendente (Mar.) (4 tab);Detrazioni lavoro dipendente (Apr.) (4 tab);Detrazioni lavoro dipendente (Mag.) (4 tab);Detrazioni lavoro dipendente (Giu.) (4 tab);Detrazioni lavoro dipendente (Lug.) (4 tab);Detrazioni lavoro dipendente (Ago.) (4 tab);Detrazioni lavoro dipendente (Set.) (4 tab);Detrazioni lavoro dipendente (Ott.) (4 tab);Detrazioni lavoro dipendente (Nov.) (4 tab);Detrazioni lavoro dipendente (Dic.) (4 tab)");
                foreach (Aziende azienda in DatiExport.ListaAziende.Where(x => x.Selezione))
                {
                    // The provider gets the export year and month. Each record holds twelve
                    // monthly values, written in the header's January-to-December order (ids
                    // 59–70).
                    ObservableCollection<DatiDetrazioni> detrazioni = provider.CaricaDatiDetrazioni(azienda.Id, DatiExport.Anno, DatiExport.Mese);
                    foreach (DatiDetrazioni det in detrazioni)
                    {
                        string riga = string.Empty;
                        MettiValore(ref riga, "");
                        MettiValore(ref riga, DatiExport.RiferimentoCliente);
                        MettiValore(ref riga, azienda.Codice.ToString());
                        MettiValore(ref riga, det.Matricola.ToString());
                        for (int i = 0; i < 12; i++) MettiValore(ref riga, det.Giorni[i].ToString());
                        writer2.WriteLine(riga);
                    }
                }
                writer2.Flush();
                writer2.Close();
            }

            prefisso = "DIPTI";
            nomefile = CalcolaPrefisso() + "CP-" + prefisso + "-FERIE-PERMESSI-ROL.csv";
            using (StreamWriter writer2 = new StreamWriter(cartella + "\\" + nomefile))
            {
                writer2.WriteLine("Non modificare questa riga;" + prefisso + FunzioniStringhe.PadLeft(";", 25));
                writer2.WriteLine("Non modificare questa riga;1;2;6;575;577;579;581;583;585");
                writer2.WriteLine("Non modificare questa riga;Riferimento del cliente;Codice azienda;Matricola dipendente;Residuo A.P. Ferie (9 tab Gestione riposi);Residuo A.P. Rol/Par (9 tab Gestione riposi);Maturato A.C. Ferie (9 tab Gestione riposi);Maturato A.C. Rol/Par (9 tab Gestione riposi);Goduto A.C. Ferie (9 tab Gestione riposi);Goduto A.C. Rol/Par (9 tab Gestione riposi)");
                foreach (Aziende azienda in DatiExport.ListaAziende.Where(x => x.Selezione))
                {
                    // Previous-year residual, accrued and used amounts follow, alternating
                    // holidays and ROL, to fill ids 575–585 in pairs.
                    ObservableCollection<DatiFerieRol> feriePermesso = provider.CaricaDatiFerieRol(azienda.Id, DatiExport.Anno, DatiExport.Mese);
                    foreach (DatiFerieRol ferPer in feriePermesso)
                    {
                        string riga = string.Empty;
                        MettiValore(ref riga, "");
                        MettiValore(ref riga, DatiExport.RiferimentoCliente);
                        MettiValore(ref riga, azienda.Codice.ToString());
                        MettiValore(ref riga, ferPer.Matricola.ToString());
                        MettiValore(ref riga, ferPer.FerieAP.ToString());
                        MettiValore(ref riga, ferPer.RiposiAP.ToString());
                        MettiValore(ref riga, ferPer.FerieMaturate.ToString());
                        MettiValore(ref riga, ferPer.RiposiMaturati.ToString());
                        MettiValore(ref riga, ferPer.FerieGodute.ToString());
                        MettiValore(ref riga, ferPer.RiposiGoduti.ToString());
                        writer2.WriteLine(riga);
                    }
                }
                writer2.Flush();
                writer2.Close();
            }

            prefisso = "DIPTI";
            nomefile = CalcolaPrefisso() + "CP-" + prefisso + "-IMPONIBILE2ANNI.csv";
            using (StreamWriter writer2 = new StreamWriter(cartella + "\\" + nomefile))
            {
                writer2.WriteLine("Non modificare questa riga;" + prefisso + FunzioniStringhe.PadLeft(";", 25));
                writer2.WriteLine("Non modificare questa riga;1;2;6;298;299");
                writer2.WriteLine("Non modificare questa riga;Riferimento del cliente;Codice azienda;Matricola dipendente;Imponibile biennio prec. (1) (7 tab Altri dati);Imponibile biennio prec. (2) (7 tab Altri dati)");
                foreach (Aziende azienda in DatiExport.ListaAziende.Where(x => x.Selezione))
                {
                    // Two taxable amounts per employee, for the two previous years, fill ids 298
                    // and 299.
                    ObservableCollection<DatiBiennio> datiBiennio = provider.CaricaDatiBiennio(azienda.Id, DatiExport.Anno, DatiExport.Mese);
                    foreach (DatiBiennio biennio in datiBiennio)
                    {
                        string riga = string.Empty;
                        MettiValore(ref riga, "");
                        MettiValore(ref riga, DatiExport.RiferimentoCliente);
                        MettiValore(ref riga, azienda.Codice.ToString());
                        MettiValore(ref riga, biennio.Matricola.ToString());
                        MettiValore(ref riga, biennio.Imponibile1Anni.ToString());
                        MettiValore(ref riga, biennio.Imponibile2Anni.ToString());
                        writer2.WriteLine(riga);
                    }
                }
                writer2.Flush();
                writer2.Close();
            }

            prefisso = "STORI";
            // Record type STORI, shared with the payslip history file further down; the two file
            // names differ only in their last part.
            nomefile = CalcolaPrefisso() + "CP-" + prefisso + "-ADDIZIONALI.csv";
            using (StreamWriter writer2 = new StreamWriter(cartella + "\\" + nomefile))
            {
                writer2.WriteLine("Non modificare questa riga;" + prefisso + FunzioniStringhe.PadLeft(";", 25));
                writer2.WriteLine("Non modificare questa riga;1;2;3;232;234;236;238;240;242;233;235;237;239;241;243;408;409;410;411");
                writer2.WriteLine("Non modificare questa riga;Riferimento del cliente;Codice azienda;Matricola dipendente;232;234;236;238;240;242;233;235;237;239;241;243;408;409;410;411");
                foreach (Aziende azienda in DatiExport.ListaAziende.Where(x => x.Selezione))
                {
                    ObservableCollection<DatiAddizionali> datiAddizionali = provider.CaricaDatiAddizionali(azienda.Id, DatiExport.Anno, DatiExport.Mese);
                    foreach (DatiAddizionali dat in datiAddizionali)
                    {
                        string riga = string.Empty;
                        MettiValore(ref riga, "");
                        MettiValore(ref riga, DatiExport.RiferimentoCliente);
                        MettiValore(ref riga, azienda.Codice.ToString());
                        MettiValore(ref riga, dat.Matricola.ToString());
                        // Regional values fill the even ids 232–242, municipal values the odd ids
                        // 233–243, and the municipal advance values ids 408–411, in the header's
                        // order.
                        MettiValore(ref riga, dat.AddRegDovutaAP.ToString());
                        MettiValore(ref riga, dat.AddRegTrattenutaAP.ToString());
                        MettiValore(ref riga, dat.AddRegRateDovute.ToString());
                        MettiValore(ref riga, dat.AddRegRateTrattenute.ToString());
                        MettiValore(ref riga, dat.AddRegDovutaAC.ToString());
                        MettiValore(ref riga, dat.AddRegTrattenutaAC.ToString());
                        MettiValore(ref riga, dat.AddComDovutaAP.ToString());
                        MettiValore(ref riga, dat.AddComTrattenutaAP.ToString());
                        MettiValore(ref riga, dat.AddComRateDovute.ToString());
                        MettiValore(ref riga, dat.AddComRateTrattenute.ToString());
                        MettiValore(ref riga, dat.AddComDovutaAC.ToString());
                        MettiValore(ref riga, dat.AddComTrattenutaAC.ToString());
                        MettiValore(ref riga, dat.AddAccComDovuta.ToString());
                        MettiValore(ref riga, dat.AddAccComTrattenuta.ToString());
                        MettiValore(ref riga, dat.AddAccComRateDovute.ToString());
                        MettiValore(ref riga, dat.AddAccComRateTrattenute.ToString());
                        writer2.WriteLine(riga);
                    }
                }
                writer2.Flush();
                writer2.Close();
            }

            prefisso = "DIPTI";
            nomefile = CalcolaPrefisso() + "CP-" + prefisso + "-ELEMENTI-PAGA.csv";
            using (StreamWriter writer2 = new StreamWriter(cartella + "\\" + nomefile))
            {
                writer2.WriteLine("Non modificare questa riga;" + prefisso + FunzioniStringhe.PadLeft(";", 25));
                writer2.WriteLine("Non modificare questa riga;00001;00002;00006;00134;00135;00136;00137;00138;00139;00140;00141;00142;00143;00144;00145;00146;00147;00148;00149;00150;00151;00152;00153;00154;00155");
                writer2.WriteLine("Non modificare questa riga;Riferimento del cliente;Codice azienda;Matricola del dipendente;Elemento (1) (5 tab);Elemento (2) (5 tab);Elemento (3) (5 tab);Elemento (4) (5 tab);Elemento (5) (5 tab);Elemento (6) (5 tab);Elemento (7) (5 tab);Elemento (8) (5 tab);Elemento (9) (5 tab);Elemento (10) (5 tab);Elemento (11) (5 tab);Elemento (12) (5 tab);Elemento (13) (5 tab);Elemento (14) (5 tab);Elemento (15) (5 tab);Elemento (16) (5 tab);Elemento (17) (5 tab);Elemento (18) (5 tab);Elemento (19) (5 tab);Elemento (20) (5 tab);Numero scatti anzianità (5 tab);Data prossimo scatto (5 tab)");
                foreach (Aziende azienda in DatiExport.ListaAziende.Where(x => x.Selezione))
                {
                    // Pay elements are loaded as of day 1 of the export month.
                    ObservableCollection<ElementiPaga> elementi = provider.CaricaElementiPaga(azienda.Id, new DateTime(DatiExport.Anno, DatiExport.Mese, 1));
                    foreach (ElementiPaga elm in elementi)
                    {
                        string riga = string.Empty;
                        MettiValore(ref riga, "");
                        MettiValore(ref riga, DatiExport.RiferimentoCliente);
                        MettiValore(ref riga, azienda.Codice.ToString());
                        MettiValore(ref riga, elm.Matricola.ToString());
                        // Twenty elements per employee, so each record must hold at least twenty
                        // values. A zero element leaves its column empty instead of writing 0.
                        for (int i = 0; i < 20; i++)
                        {
                            if (elm.Valori[i] != (decimal)0)
                                MettiValore(ref riga, elm.Valori[i].ToString());
                            else
                                MettiValore(ref riga, "");
                        }
                        // Seniority step count and next step date. A zero count, or a null or zero
                        // date, leaves the column empty.
                        if (elm.NumeroScatti != 0)
                            MettiValore(ref riga, elm.NumeroScatti.ToString());
                        else
                            MettiValore(ref riga, "");
                        if (!FunzioniNumeriche.IsNullOrZero(elm.DataScatti))
                            MettiValore(ref riga, ((DateTime)elm.DataScatti).ToString("0dMMyyyy"));
                        else
                            MettiValore(ref riga, "");
                        writer2.WriteLine(riga);
                    }
                }
                writer2.Flush();
                writer2.Close();
            }

            prefisso = "STORI";
            // Payslip history. The name differs from the STOR2 file only in the record-type part,
            // so both files are kept.
            nomefile = CalcolaPrefisso() + "CP-" + prefisso + "-STORICO.csv";
            using (StreamWriter writer2 = new StreamWriter(cartella + "\\" + nomefile))
            {
                writer2.WriteLine("Non modificare questa riga;" + prefisso + FunzioniStringhe.PadLeft(";", 25));
                writer2.WriteLine("Non modificare questa riga;1;2;3;49;84;129;140;48;50;51;91;52;53;54;55;56;61;62;63;107;108;122;123;141");
                writer2.WriteLine("Non modificare questa riga;Riferimento del cliente;Codice azienda;Matricola del dipendente;49;84;129;140;48;50;51;91;52;53;54;55;56;61;62;63;107;108;122;123;141");
                foreach (Aziende azienda in DatiExport.ListaAziende.Where(x => x.Selezione))
                {
                    ObservableCollection<StoricoCedolini> storico = provider.CaricaStoricoCedolini(azienda.Id, DatiExport.Anno, DatiExport.Mese);
                    foreach (StoricoCedolini cedo in storico)
                    {
                        string riga = string.Empty;
                        MettiValore(ref riga, "");
                        MettiValore(ref riga, DatiExport.RiferimentoCliente);
                        MettiValore(ref riga, azienda.Codice.ToString());
                        MettiValore(ref riga, cedo.Matricola.ToString());
                        // Employee contributions fill both id 49 and id 84, and taxable pay fills
                        // both 129 and 140. The other 17 values map one to one to the ids that
                        // follow.
                        decimal cont = cedo.ContributiDipendente;
                        MettiValore(ref riga, cont.ToString());
                        cont = cedo.ContributiDipendente;
                        MettiValore(ref riga, cont.ToString());
                        cont = cedo.Imponibile;
                        MettiValore(ref riga, cont.ToString());
                        cont = cedo.Imponibile;
                        MettiValore(ref riga, cont.ToString());
                        cont = cedo.ImponibileFiscale;
                        MettiValore(ref riga, cont.ToString());
                        cont = cedo.ImpostaLorda;
                        MettiValore(ref riga, cont.ToString());
                        cont = cedo.ImpostaPagata;
                        MettiValore(ref riga, cont.ToString());
                        cont = cedo.ImponibileTFR;
                        MettiValore(ref riga, cont.ToString());
                        cont = cedo.TotaleDetrazioni;
                        MettiValore(ref riga, cont.ToString());
                        cont = cedo.DetrazioneDipendente;
                        MettiValore(ref riga, cont.ToString());
                        cont = cedo.DetrazioneConiuge;
                        MettiValore(ref riga, cont.ToString());
                        cont = cedo.DetrazioneFigli;
                        MettiValore(ref riga, cont.ToString());
                        cont = cedo.DetrazioneAltre;
                        MettiValore(ref riga, cont.ToString());
                        cont = cedo.BonusRecuperato;
                        MettiValore(ref riga, cont.ToString());
                        cont = cedo.ImponibileArretrati;
                        MettiValore(ref riga, cont.ToString());
                        cont = cedo.ImpostaArretrati;
                        MettiValore(ref riga, cont.ToString());
                        cont = cedo.ImponibilePremi;
                        MettiValore(ref riga, cont.ToString());
                        cont = cedo.ImpostaPremi;
                        MettiValore(ref riga, cont.ToString());
                        cont = cedo.Preavviso;
                        MettiValore(ref riga, cont.ToString());
                        cont = cedo.ContributiPreavviso;
                        MettiValore(ref riga, cont.ToString());
                        cont = cedo.IVSAggiuntivo;
                        MettiValore(ref riga, cont.ToString());
                        writer2.WriteLine(riga);
                    }
                }
                writer2.Flush();
                writer2.Close();
            }

            prefisso = "STOR2";
            nomefile = CalcolaPrefisso() + "CP-" + prefisso + "-STORICO.csv";
            using (StreamWriter writer2 = new StreamWriter(cartella + "\\" + nomefile))
            {
                writer2.WriteLine("Non modificare questa riga;" + prefisso + FunzioniStringhe.PadLeft(";", 25));
                writer2.WriteLine("Non modificare questa riga;1;2;3;209;210;222;223;248");
                writer2.WriteLine("Non modificare questa riga;Riferimento del cliente;Codice azienda;Matricola del dipendente;209;210;222;223;248");
                foreach (Aziende azienda in DatiExport.ListaAziende.Where(x => x.Selezione))
                {
                    // A second provider query with the same record class supplies the
                    // supplementary-treatment and bonus amounts for ids 209–248.
                    ObservableCollection<StoricoCedolini> storico = provider.CaricaStoricoCedolini2(azienda.Id, DatiExport.Anno, DatiExport.Mese);
                    foreach (StoricoCedolini cedo in storico)
                    {
                        string riga = string.Empty;
                        MettiValore(ref riga, "");
                        MettiValore(ref riga, DatiExport.RiferimentoCliente);
                        MettiValore(ref riga, azienda.Codice.ToString());
                        MettiValore(ref riga, cedo.Matricola.ToString());
                        decimal tratt = cedo.TrattamentoIntegrativo;
                        MettiValore(ref riga, tratt.ToString());
                        tratt = cedo.TrattamentoIntegrativoRecuperato;
                        MettiValore(ref riga, tratt.ToString());
                        tratt = cedo.TrattamentoIntegrativoDaRecuperareRate;
                        MettiValore(ref riga, tratt.ToString());
                        tratt = cedo.TrattamentoIntegrativoRecuperatoRate;
                        MettiValore(ref riga, tratt.ToString());
                        tratt = cedo.BonusFiscale;
                        MettiValore(ref riga, tratt.ToString());
                        writer2.WriteLine(riga);
                    }
                }
                writer2.Flush();
                writer2.Close();
            }

            prefisso = "DIPTI";
            nomefile = CalcolaPrefisso() + "CP-" + prefisso + "-SINDACATO.csv";
            using (StreamWriter writer2 = new StreamWriter(cartella + "\\" + nomefile))
            {
                writer2.WriteLine("Non modificare questa riga;" + prefisso + FunzioniStringhe.PadLeft(";", 25));
                writer2.WriteLine("Non modificare questa riga;1;2;6;290;291;875;876;877;878");
                writer2.WriteLine("Non modificare questa riga;Riferimento del cliente;Codice azienda;Matricola del dipendente;Codice sindacato (7 tab Trattenute sindac.);Importo (7 tab Trattenute sindac.);Modalità (7 tab Trattenute sindac.);Percentuale (7 tab Trattenute sindac.);Elemento paga 1 (7 tab Trattenute sindac.);Elemento paga 2 (7 tab Trattenute sindac.)");
                foreach (Aziende azienda in DatiExport.ListaAziende.Where(x => x.Selezione))
                {
                    // Union deductions per employee. Unlike most employee files, no period is
                    // passed to the provider.
                    ObservableCollection<SindacatiCalcolo> sindacati = provider.CaricaSindacatiCalcoli(azienda.Id);
                    foreach (SindacatiCalcolo sind in sindacati)
                    {
                        string riga = string.Empty;
                        MettiValore(ref riga, "");
                        MettiValore(ref riga, DatiExport.RiferimentoCliente);
                        MettiValore(ref riga, azienda.Codice.ToString());
                        MettiValore(ref riga, sind.Matricola.ToString());
                        // The union code is padded to five digits, as in the company union file.
                        MettiValore(ref riga, ((int)sind.Codice).ToString("00000"));
                        decimal val = sind.Importo;
                        MettiValore(ref riga, val.ToString());
                        MettiValore(ref riga, sind.Modalita);
                        val = sind.Percentuale;
                        MettiValore(ref riga, val.ToString());
                        // Each flag writes its own digit, 1 or 2, in its own column, or an empty
                        // value.
                        if (sind.swElemento1)
                            MettiValore(ref riga, "1");
                        else
                            MettiValore(ref riga, "");
                        if (sind.swElemento2)
                            MettiValore(ref riga, "2");
                        else
                            MettiValore(ref riga, "");
                        writer2.WriteLine(riga);
                    }
                }
                writer2.Flush();
                writer2.Close();
            }


            // Incentives file. Two row sources write into it for each company: incentives on
            // employment relations, then the records from CaricaDecontribuzioneSUD.
            prefisso = "DIPTIN";
            string sigla = "INC";
            nomefile = CalcolaPrefisso() + "CP-" + prefisso + "-INCENTIVI.csv";
            using (StreamWriter writer2 = new StreamWriter(cartella + "\\" + nomefile))
            {
                writer2.WriteLine("Non modificare questa riga;" + prefisso + FunzioniStringhe.PadLeft(";", 25));
                writer2.WriteLine("Non modificare questa riga;1;2;3;7;2329;2334;2339;2344;2349;2354;2330;2335;2340;2345;2350;2355");
                writer2.WriteLine("Non modificare questa riga;TSK - Scheda identificativa record;Riferimento del cliente;Codice azienda;Matricola del dipendente;2329;2334;2339;2344;2349;2354;2330;2335;2340;2345;2350;2355");
                foreach (Aziende azienda in DatiExport.ListaAziende.Where(x => x.Selezione))
                {
                    ObservableCollection<rapportilavoro> rapporti = provider.CaricaIncentivi(azienda.Id);
                    // Each relation row has two six-value incentive blocks. A block with no type
                    // becomes six empty values, which keeps the row width fixed.
                    foreach (rapportilavoro riga in rapporti)
                    {
                        string aux = string.Empty;
                        MettiValore(ref aux, "");
                        MettiValore(ref aux, sigla);
                        MettiValore(ref aux, DatiExport.RiferimentoCliente);
                        MettiValore(ref aux, azienda.Codice.ToString());
                        // ProgressivoAssunzione goes into the employee column (id 7).
                        MettiValore(ref aux, riga.ProgressivoAssunzione.ToString());
                        if (!string.IsNullOrEmpty(riga.IncentivoTipo))
                        {
                            MettiValore(ref aux, riga.IncentivoTipo);
                            MettiValore(ref aux, riga.IncentivoCodiceEnte);
                            // The paid amount is read for period Anno*100 + (Mese−1): Anno 2024
                            // and Mese 9 give 202408, and Mese 1 gives 202400.
                            decimal val = provider.CaricaIncentivoErogato(riga.Id, riga.IncentivoTipo, (DatiExport.Anno * 100 + (DatiExport.Mese - 1)));
                            MettiValore(ref aux, val.ToString());
                            MettiValore(ref aux, "");
                            MettiValore(ref aux, "");
                            // IncentivoScadenza packs month and year as month*10000+year, so 32026
                            // gives year 2026 and month 3. Adding one month to day 1, then
                            // stepping back one day, gives the last day of that month, here 31.
                            DateTime dataFine = new DateTime((int)(riga.IncentivoScadenza % 10000), (int)riga.IncentivoScadenza / 10000, 1);
                            dataFine = dataFine.AddMonths(1);
                            DateTime dataFine0 = dataFine.AddDays(-1);
                            MettiValore(ref aux, dataFine0.ToString("0dMMyyyy"));
                        }
                        else
                        {
                            MettiValore(ref aux, "");
                            MettiValore(ref aux, "");
                            MettiValore(ref aux, "");
                            MettiValore(ref aux, "");
                            MettiValore(ref aux, "");
                            MettiValore(ref aux, "");
                        }
                        // The second block repeats the same steps with the second set of incentive
                        // fields.
                        if (!string.IsNullOrEmpty(riga.IncentivoTipo2))
                        {
                            MettiValore(ref aux, riga.IncentivoTipo2);
                            MettiValore(ref aux, riga.IncentivoCodiceEnte2);
                            decimal val = provider.CaricaIncentivoErogato(riga.Id, riga.IncentivoTipo2, (DatiExport.Anno * 100 + (DatiExport.Mese - 1)));
                            MettiValore(ref aux, val.ToString());
                            MettiValore(ref aux, "");
                            MettiValore(ref aux, "");
                            DateTime dataFine = new DateTime((int)(riga.IncentivoScadenza2 % 10000), (int)riga.IncentivoScadenza2 / 10000, 1);
                            dataFine = dataFine.AddMonths(1);
                            DateTime dataFine0 = dataFine.AddDays(-1);
                            MettiValore(ref aux, dataFine0.ToString("0dMMyyyy"));
                        }
                        else
                        {
                            MettiValore(ref aux, "");
                            MettiValore(ref aux, "");
                            MettiValore(ref aux, "");
                            MettiValore(ref aux, "");
                            MettiValore(ref aux, "");
                            MettiValore(ref aux, "");
                        }
                        writer2.WriteLine(aux);
                    }
                    // These rows are appended after the same company's incentive rows.
                    rapporti = provider.CaricaDecontribuzioneSUD(azienda.Id, DatiExport.Anno, DatiExport.Mese);
                    foreach (rapportilavoro riga in rapporti)
                    {
                        string aux = string.Empty;
                        MettiValore(ref aux, "");
                        MettiValore(ref aux, sigla);
                        MettiValore(ref aux, DatiExport.RiferimentoCliente);
                        MettiValore(ref aux, azienda.Codice.ToString());
                        MettiValore(ref aux, riga.ProgressivoAssunzione.ToString());
                        string tipoDecontrSNELLIRE;
                        // The relief type depends only on the export year: DPMI after 2024, DESU
                        // otherwise.
                        if (DatiExport.Anno > 2024)
                            tipoDecontrSNELLIRE = "DPMI";
                        else
                            tipoDecontrSNELLIRE = "DESU";
                        MettiValore(ref aux, tipoDecontrSNELLIRE);
                        MettiValore(ref aux, "H00");
                        // ImportoExtra goes through ToDecimal before it is formatted.
                        decimal val = FunzioniNumeriche.ToDecimal(riga.ImportoExtra);
                        MettiValore(ref aux, val.ToString());
                        MettiValore(ref aux, "");
                        MettiValore(ref aux, "");
                        // The end date is the same constant for every relief row. These rows fill
                        // only the first six-value block, so they end six values before the
                        // incentive rows do.
                        DateTime dataFine = new DateTime(2027, 12, 31);
                        MettiValore(ref aux, dataFine.ToString("0dMMyyyy"));
                        writer2.WriteLine(aux);
                    }
                }
                writer2.Flush();
                writer2.Close();
            }


            prefisso = "DIPTIN";
            sigla = "ASF";
            // Tax-assistance file: one row per record for the export year; no month is passed.
            nomefile = CalcolaPrefisso() + "CP-" + prefisso + "-ASSISTENZAFISCALE.csv";
            using (StreamWriter writer2 = new StreamWriter(cartella + "\\" + nomefile))
            {
                writer2.WriteLine("Non modificare questa riga;" + prefisso + FunzioniStringhe.PadLeft(";", 25));
                writer2.WriteLine("Non modificare questa riga;1;2;3;7;6923;6924;6927;6931;6932;6951;6952;6936;6937;6938;6956;6957;6958;6939;6940;6941;6959;6960;6961;6933;6934;6953;6954;6935;6955;6942;6943;6944;6962;6963;6964;6945;6946;6965;6966;6947;6948;6967;6968;6949;6950;6969;6970");
                writer2.WriteLine("Non modificare questa riga;TSK - Scheda identificativa record;Riferimento del cliente;Codice azienda;Matricola del dipendente;6923;6924;6927;6931;6932;6951;6952;6936;6937;6938;6956;6957;6958;6939;6940;6941;6959;6960;6961;6933;6934;6953;6954;6935;6955;6942;6943;6944;6962;6963;6964;6945;6946;6965;6966;6947;6948;6967;6968;6949;6950;6969;6970");
                foreach (Aziende azienda in DatiExport.ListaAziende.Where(x => x.Selezione))
                {
                    ObservableCollection<Dati730> dati = provider.CaricaDati730(azienda.Id, DatiExport.Anno);
                    foreach (Dati730 dat in dati)
                    {
                        string aux = string.Empty;
                        MettiValore(ref aux, "");
                        MettiValore(ref aux, sigla);
                        MettiValore(ref aux, DatiExport.RiferimentoCliente);
                        MettiValore(ref aux, azienda.Codice.ToString());
                        MettiValore(ref aux, dat.Matricola.ToString());
                        // The assistance-centre id is padded to three digits, so 5 becomes 005. A
                        // null id leaves the column empty.
                        if (dat.IdCaaf != null)
                            MettiValore(ref aux, ((int)dat.IdCaaf).ToString("000"));
                        else
                            MettiValore(ref aux, "");
                        if (dat.DataRicezioneModello != null)
                            MettiValore(ref aux, ((DateTime)dat.DataRicezioneModello).ToString("0dMMyyyy"));
                        else
                            MettiValore(ref aux, "");
                        MettiValore(ref aux, dat.NumeroRate.ToString());
                        // Each amount pair becomes a marker followed by a value. A non-zero amount
                        // to withhold gives D; otherwise a non-zero refund gives C. When both are
                        // non-zero only the withholding is written. Every branch emits two values,
                        // so the row width does not change.
                        if (!FunzioniNumeriche.IsNullOrZero(dat.IrpefDaTrattenere))
                        {
                            MettiValore(ref aux, "D");
                            MettiValore(ref aux, dat.IrpefDaTrattenere.ToString());
                        }
                        else if (!FunzioniNumeriche.IsNullOrZero(dat.IrpefDaRimborsare))
                        {
                            MettiValore(ref aux, "C");
                            MettiValore(ref aux, dat.IrpefDaRimborsare.ToString());
                        }
                        else
                        {
                            MettiValore(ref aux, "");
                            MettiValore(ref aux, "");
                        }
                        if (!FunzioniNumeriche.IsNullOrZero(dat.IrpefDaTrattenereConiuge))
                        {
                            MettiValore(ref aux, "D");
                            MettiValore(ref aux, dat.IrpefDaTrattenereConiuge.ToString());
                        }
                        else if (!FunzioniNumeriche.IsNullOrZero(dat.IrpefDaRimborsareConiuge))
                        {
                            MettiValore(ref aux, "C");
                            MettiValore(ref aux, dat.IrpefDaRimborsareConiuge.ToString());
                        }
                        else
                        {
                            MettiValore(ref aux, "");
                            MettiValore(ref aux, "");
                        }
                        // The additional-tax blocks put a code between the marker and the amount,
                        // so they are three values wide in every branch.
                        if (!FunzioniNumeriche.IsNullOrZero(dat.AddizRegionaleDaTrattenere))
                        {
                            MettiValore(ref aux, "D");
                            MettiValore(ref aux, dat.CodAddizRegionaleDaTrattenere.ToString());
                            MettiValore(ref aux, dat.AddizRegionaleDaTrattenere.ToString());
                        }
                        else if (!FunzioniNumeriche.IsNullOrZero(dat.AddizRegionaleDaRimborsare))
                        {
                            MettiValore(ref aux, "C");
                            MettiValore(ref aux, dat.CodAddizRegionaleDaRimborsare.ToString());
                            MettiValore(ref aux, dat.AddizRegionaleDaRimborsare.ToString());
                        }
                        else
                        {
                            MettiValore(ref aux, "");
                            MettiValore(ref aux, "");
                            MettiValore(ref aux, "");
                        }
                        if (!FunzioniNumeriche.IsNullOrZero(dat.AddizRegionaleDaTrattenereConiuge))
                        {
                            MettiValore(ref aux, "D");
                            MettiValore(ref aux, dat.CodAddizRegionaleDaTrattenereConiuge.ToString());
                            MettiValore(ref aux, dat.AddizRegionaleDaTrattenereConiuge.ToString());
                        }
                        else if (!FunzioniNumeriche.IsNullOrZero(dat.AddizRegionaleDaRimborsareConiuge))
                        {
                            MettiValore(ref aux, "C");
                            MettiValore(ref aux, dat.CodAddizRegionaleDaRimborsareConiuge.ToString());
                            MettiValore(ref aux, dat.AddizRegionaleDaRimborsareConiuge.ToString());
                        }
                        else
                        {
                            MettiValore(ref aux, "");
                            MettiValore(ref aux, "");
                            MettiValore(ref aux, "");
                        }
                        if (!FunzioniNumeriche.IsNullOrZero(dat.AddizComunaleDaTrattenere))
                        {
                            MettiValore(ref aux, "D");
                            MettiValore(ref aux, dat.CodAddizComunaleDaTrattenere.ToString());
                            MettiValore(ref aux, dat.AddizComunaleDaTrattenere.ToString());
                        }
                        else if (!FunzioniNumeriche.IsNullOrZero(dat.AddizComunaleDaRimborsare))
                        {
                            MettiValore(ref aux, "C");
                            MettiValore(ref aux, dat.CodAddizComunaleDaRimborsare.ToString());
                            MettiValore(ref aux, dat.AddizComunaleDaRimborsare.ToString());
                        }
                        else
                        {
                            MettiValore(ref aux, "");
                            MettiValore(ref aux, "");
                            MettiValore(ref aux, "");
                        }
                        if (!FunzioniNumeriche.IsNullOrZero(dat.AddizComunaleDaTrattenereConiuge))
                        {
                            MettiValore(ref aux, "D");
                            MettiValore(ref aux, dat.CodAddizComunaleDaTrattenereConiuge.ToString());
                            MettiValore(ref aux, dat.AddizComunaleDaTrattenereConiuge.ToString());
                        }
                        else if (!FunzioniNumeriche.IsNullOrZero(dat.AddizComunaleDaRimborsareConiuge))
                        {
                            MettiValore(ref aux, "C");
                            MettiValore(ref aux, dat.CodAddizComunaleDaRimborsareConiuge.ToString());
                            MettiValore(ref aux, dat.AddizComunaleDaRimborsareConiuge.ToString());
                        }
                        else
                        {
                            MettiValore(ref aux, "");
                            MettiValore(ref aux, "");
                            MettiValore(ref aux, "");
                        }
                        // Six advance instalments are written as plain values, zeros included.
                        MettiValore(ref aux, dat.PrimaRataAcconto.ToString());
                        MettiValore(ref aux, dat.SecondaRataAcconto.ToString());
                        MettiValore(ref aux, dat.PrimaRataAccontoConiuge.ToString());
                        MettiValore(ref aux, dat.SecondaRataAccontoConiuge.ToString());
                        MettiValore(ref aux, dat.AccontoTassazioneSeparata.ToString());
                        MettiValore(ref aux, dat.AccontoTassazioneSeparataConiuge.ToString());
                        // Municipal advances have no refund side: either D with code and amount,
                        // or three empty values.
                        if (!FunzioniNumeriche.IsNullOrZero(dat.AccontoComunaleDaTrattenere))
                        {
                            MettiValore(ref aux, "D");
                            MettiValore(ref aux, dat.CodAccontoComunaleDaTrattenere.ToString());
                            MettiValore(ref aux, dat.AccontoComunaleDaTrattenere.ToString());
                        }
                        else
                        {
                            MettiValore(ref aux, "");
                            MettiValore(ref aux, "");
                            MettiValore(ref aux, "");
                        }
                        if (!FunzioniNumeriche.IsNullOrZero(dat.AccontoComunaleDaTrattenereConiuge))
                        {
                            MettiValore(ref aux, "D");
                            MettiValore(ref aux, dat.CodAccontoComunaleDaTrattenereConiuge.ToString());
                            MettiValore(ref aux, dat.AccontoComunaleDaTrattenereConiuge.ToString());
                        }
                        else
                        {
                            MettiValore(ref aux, "");
                            MettiValore(ref aux, "");
                            MettiValore(ref aux, "");
                        }
                        // Substitute tax on overtime: D and the amount, or two empty values.
                        if (!FunzioniNumeriche.IsNullOrZero(dat.ImpostaSostStraordinario))
                        {
                            MettiValore(ref aux, "D");
                            MettiValore(ref aux, dat.ImpostaSostStraordinario.ToString());
                        }
                        else
                        {
                            MettiValore(ref aux, "");
                            MettiValore(ref aux, "");
                        }
                        if (!FunzioniNumeriche.IsNullOrZero(dat.ImpostaSostStraordinarioConiuge))
                        {
                            MettiValore(ref aux, "D");
                            MettiValore(ref aux, dat.ImpostaSostStraordinarioConiuge.ToString());
                        }
                        else
                        {
                            MettiValore(ref aux, "");
                            MettiValore(ref aux, "");
                        }
                        // Cedolare secca uses the same D/C rule as IRPEF, two values wide.
                        if (!FunzioniNumeriche.IsNullOrZero(dat.CedolareSeccaDaTrattenere))
                        {
                            MettiValore(ref aux, "D");
                            MettiValore(ref aux, dat.CedolareSeccaDaTrattenere.ToString());
                        }
                        else if (!FunzioniNumeriche.IsNullOrZero(dat.CedolareSeccaDaRimborsare))
                        {
                            MettiValore(ref aux, "C");
                            MettiValore(ref aux, dat.CedolareSeccaDaRimborsare.ToString());
                        }
                        else
                        {
                            MettiValore(ref aux, "");
                            MettiValore(ref aux, "");
                        }
                        if (!FunzioniNumeriche.IsNullOrZero(dat.CedolareSeccaDaTrattenereConiuge))
                        {
                            MettiValore(ref aux, "D");
                            MettiValore(ref aux, dat.CedolareSeccaDaTrattenereConiuge.ToString());
                        }
                        else if (!FunzioniNumeriche.IsNullOrZero(dat.CedolareSeccaDaRimborsareConiuge))
                        {
                            MettiValore(ref aux, "C");
                            MettiValore(ref aux, dat.CedolareSeccaDaRimborsareConiuge.ToString());
                        }
                        else
                        {
                            MettiValore(ref aux, "");
                            MettiValore(ref aux, "");
                        }
                        // Four advance amounts close the row.
                        MettiValore(ref aux, dat.PrimoAccontoCedolareSecca.ToString());
                        MettiValore(ref aux, dat.SecondoAccontoCedolareSecca.ToString());
                        MettiValore(ref aux, dat.PrimoAccontoCedolareSeccaConiuge.ToString());
                        MettiValore(ref aux, dat.SecondoAccontoCedolareSeccaConiuge.ToString());
                        writer2.WriteLine(aux);
                    }
                }
                writer2.Flush();
                writer2.Close();
            }

            // Storico cedolare secca
            if (DatiExport.Mese >= 6)
            {
                // The six historical assistance files are written only when Mese is 6 or more.
                // Before that none is created and none takes a file number, so the files after
                // them keep lower numbers.
                prefisso = "DAFAC1";
                nomefile = CalcolaPrefisso() + "CP-" + prefisso + "-STORICOCEDOLARE.csv";
                using (StreamWriter writer2 = new StreamWriter(cartella + "\\" + nomefile))
                {
                    writer2.WriteLine("Non modificare questa riga;" + prefisso + FunzioniStringhe.PadLeft(";", 25));
                    // Both header rows list ids only.
                    writer2.WriteLine("Non modificare questa riga;1;2;3;632;648;680;760;696;776;728;640;720;712");
                    writer2.WriteLine("Non modificare questa riga;1;2;3;632;648;680;760;696;776;728;640;720;712");
                    foreach (Aziende azienda in DatiExport.ListaAziende.Where(x => x.Selezione))
                    {
                        ObservableCollection<StoricoCedolare> storico = provider.CaricaStoricoCedolare(azienda.Id, DatiExport.Anno, DatiExport.Mese);
                        foreach (StoricoCedolare cedo in storico)
                        {
                            string riga = string.Empty;
                            MettiValore(ref riga, "");
                            MettiValore(ref riga, DatiExport.RiferimentoCliente);
                            MettiValore(ref riga, azienda.Codice.ToString());
                            MettiValore(ref riga, cedo.Matricola.ToString());
                            // Marker 6 goes in the first column when any of the employee's four
                            // amounts is non-zero, and in the last column when any of the spouse's
                            // four is non-zero. The eight amounts in between are written even when
                            // zero.
                            if (cedo.AFCedolareSecca != 0 || cedo.AFCedolareSeccaAcconto1 != 0 || cedo.AFCedolareSeccaAcconto2 != 0 || cedo.AFCreditoCedolareSecca != 0)
                                MettiValore(ref riga, "6");
                            else
                                MettiValore(ref riga, "");
                            decimal val = cedo.AFCedolareSecca;
                            MettiValore(ref riga, val.ToString());
                            val = cedo.AFCedolareSeccaAcconto1;
                            MettiValore(ref riga, val.ToString());
                            val = cedo.AFCedolareSeccaAcconto1Coniuge;
                            MettiValore(ref riga, val.ToString());
                            val = cedo.AFCedolareSeccaAcconto2;
                            MettiValore(ref riga, val.ToString());
                            val = cedo.AFCedolareSeccaAcconto2Coniuge;
                            MettiValore(ref riga, val.ToString());
                            val = cedo.AFCedolareSeccaConiuge;
                            MettiValore(ref riga, val.ToString());
                            val = cedo.AFCreditoCedolareSecca;
                            MettiValore(ref riga, val.ToString());
                            val = cedo.AFCreditoCedolareSeccaConiuge;
                            MettiValore(ref riga, val.ToString());
                            if (cedo.AFCedolareSeccaConiuge != 0 || cedo.AFCedolareSeccaAcconto1Coniuge != 0 || cedo.AFCedolareSeccaAcconto2Coniuge != 0 || cedo.AFCreditoCedolareSeccaConiuge != 0)
                                MettiValore(ref riga, "6");
                            else
                                MettiValore(ref riga, "");
                            writer2.WriteLine(riga);
                        }
                    }
                    writer2.Flush();
                    writer2.Close();
                }

                // Storico assistenza irpef
                prefisso = "DAFAC";
                // IRPEF history, with the same marker rule. AFInteressi is written but takes no
                // part in either marker condition.
                nomefile = CalcolaPrefisso() + "CP-" + prefisso + "-STORICOASSISTENZA_IRPEF.csv";
                using (StreamWriter writer2 = new StreamWriter(cartella + "\\" + nomefile))
                {
                    writer2.WriteLine("Non modificare questa riga;" + prefisso + FunzioniStringhe.PadLeft(";", 25));
                    writer2.WriteLine("Non modificare questa riga;1;2;3;7;15;509;79;23;517;39;549;63;565;501");
                    writer2.WriteLine("Non modificare questa riga;1;2;3;7;15;509;79;23;517;39;549;63;565;501");
                    foreach (Aziende azienda in DatiExport.ListaAziende.Where(x => x.Selezione))
                    {
                        ObservableCollection<StoricoAssistenza> storico = provider.CaricaStoricoAssistenzaIrpef(azienda.Id, DatiExport.Anno, DatiExport.Mese);
                        foreach (StoricoAssistenza assist in storico)
                        {
                            string riga = string.Empty;
                            MettiValore(ref riga, "");
                            MettiValore(ref riga, DatiExport.RiferimentoCliente);
                            MettiValore(ref riga, azienda.Codice.ToString());
                            MettiValore(ref riga, assist.Matricola.ToString());
                            if (assist.AFCreditoIrpef != 0 || assist.AFIrpef != 0 || assist.AFIrpefAcconto1 != 0 || assist.AFIrpefAcconto2 != 0)
                                MettiValore(ref riga, "6");
                            else
                                MettiValore(ref riga, "");
                            decimal val = assist.AFCreditoIrpef;
                            MettiValore(ref riga, val.ToString());
                            val = assist.AFCreditoIrpefConiuge;
                            MettiValore(ref riga, val.ToString());
                            val = assist.AFInteressi;
                            MettiValore(ref riga, val.ToString());
                            val = assist.AFIrpef;
                            MettiValore(ref riga, val.ToString());
                            val = assist.AFIrpefConiuge;
                            MettiValore(ref riga, val.ToString());
                            val = assist.AFIrpefAcconto1;
                            MettiValore(ref riga, val.ToString());
                            val = assist.AFIrpefAcconto1Coniuge;
                            MettiValore(ref riga, val.ToString());
                            val = assist.AFIrpefAcconto2;
                            MettiValore(ref riga, val.ToString());
                            val = assist.AFIrpefAcconto2Coniuge;
                            MettiValore(ref riga, val.ToString());
                            if (assist.AFCreditoIrpefConiuge != 0 || assist.AFIrpefConiuge != 0 || assist.AFIrpefAcconto1Coniuge != 0 || assist.AFIrpefAcconto2Coniuge != 0)
                                MettiValore(ref riga, "6");
                            else
                                MettiValore(ref riga, "");
                            writer2.WriteLine(riga);
                        }
                    }
                    writer2.Flush();
                    writer2.Close();
                }

                // Storico assistenza TS
                prefisso = "DAFAC";
                // Separate-taxation history: one amount each for the employee and the spouse, each
                // with its own marker.
                nomefile = CalcolaPrefisso() + "CP-" + prefisso + "-STORICOASSISTENZA_TS.csv";
                using (StreamWriter writer2 = new StreamWriter(cartella + "\\" + nomefile))
                {
                    writer2.WriteLine("Non modificare questa riga;" + prefisso + FunzioniStringhe.PadLeft(";", 25));
                    writer2.WriteLine("Non modificare questa riga;1;2;3;213;221;253;245");
                    writer2.WriteLine("Non modificare questa riga;1;2;3;213;221;253;245");
                    foreach (Aziende azienda in DatiExport.ListaAziende.Where(x => x.Selezione))
                    {
                        ObservableCollection<StoricoAssistenza> storico = provider.CaricaStoricoAssistenzaTS(azienda.Id, DatiExport.Anno, DatiExport.Mese);
                        foreach (StoricoAssistenza assist in storico)
                        {
                            string riga = string.Empty;
                            MettiValore(ref riga, "");
                            MettiValore(ref riga, DatiExport.RiferimentoCliente);
                            MettiValore(ref riga, azienda.Codice.ToString());
                            MettiValore(ref riga, assist.Matricola.ToString());
                            if (assist.AFTassazioneSeparata != 0)
                                MettiValore(ref riga, "6");
                            else
                                MettiValore(ref riga, "");
                            decimal val = assist.AFTassazioneSeparata;
                            MettiValore(ref riga, val.ToString());
                            val = assist.AFTassazioneSeparataConiuge;
                            MettiValore(ref riga, val.ToString());
                            if (assist.AFTassazioneSeparataConiuge != 0)
                                MettiValore(ref riga, "6");
                            else
                                MettiValore(ref riga, "");
                            writer2.WriteLine(riga);
                        }
                    }
                    writer2.Flush();
                    writer2.Close();
                }

                // Storico assistenza AddReg
                prefisso = "DAFAC";
                // Regional surcharge history. Each person gets a marker, a credit, an amount and a
                // region code; the spouse part mirrors the employee part.
                nomefile = CalcolaPrefisso() + "CP-" + prefisso + "-STORICOASSISTENZA_ADDREG.csv";
                using (StreamWriter writer2 = new StreamWriter(cartella + "\\" + nomefile))
                {
                    writer2.WriteLine("Non modificare questa riga;" + prefisso + FunzioniStringhe.PadLeft(";", 25));
                    writer2.WriteLine("Non modificare questa riga;1;2;3;95;103;111;143;151;159;167;199");
                    writer2.WriteLine("Non modificare questa riga;1;2;3;95;103;111;143;151;159;167;199");
                    foreach (Aziende azienda in DatiExport.ListaAziende.Where(x => x.Selezione))
                    {
                        ObservableCollection<StoricoAssistenza> storico = provider.CaricaStoricoAssistenzaAddReg(azienda.Id, DatiExport.Anno, DatiExport.Mese);
                        foreach (StoricoAssistenza assist in storico)
                        {
                            string riga = string.Empty;
                            MettiValore(ref riga, "");
                            MettiValore(ref riga, DatiExport.RiferimentoCliente);
                            MettiValore(ref riga, azienda.Codice.ToString());
                            MettiValore(ref riga, assist.Matricola.ToString());
                            if (assist.AFCreditoIrpefRegionale != 0 || assist.AFIrpefRegionale != 0)
                                MettiValore(ref riga, "6");
                            else
                                MettiValore(ref riga, "");
                            decimal val = assist.AFCreditoIrpefRegionale;
                            MettiValore(ref riga, val.ToString());
                            val = assist.AFIrpefRegionale;
                            MettiValore(ref riga, val.ToString());
                            // The region code is written only when one of bridator amounts is non-zero.
                            if (assist.AFCreditoIrpefRegionale != 0 || assist.AFIrpefRegionale != 0)
                                MettiValore(ref riga, assist.CodiceRegione);
                            else
                                MettiValore(ref riga, "");
                            // The spouse part tests the spouse's own two amounts.
                            if (assist.AFCreditoIrpefRegionaleConiuge != 0 || assist.AFIrpefRegionaleConiuge != 0)
                                MettiValore(ref riga, "6");
                            else
                                MettiValore(ref riga, "");
                            val = assist.AFCreditoIrpefRegionaleConiuge;
                            MettiValore(ref riga, val.ToString());
                            val = assist.AFIrpefRegionaleConiuge;
                            MettiValore(ref riga, val.ToString());
                            if (assist.AFCreditoIrpefRegionaleConiuge != 0 || assist.AFIrpefRegionaleConiuge != 0)
                                MettiValore(ref riga, assist.CodiceRegioneConiuge);
                            else
                                MettiValore(ref riga, "");
                            writer2.WriteLine(riga);
                        }
                    }
                    writer2.Flush();
                    writer2.Close();
                }

                // Storico assistenza AddCom
                prefisso = "DAFAC";
                // Municipal surcharge history. Each person gets a marker, two amounts, then the
                // municipality and region codes, which are written only when one of those amounts
                // is non-zero.
                nomefile = CalcolaPrefisso() + "CP-" + prefisso + "-STORICOASSISTENZA_ADDCOM.csv";
                using (StreamWriter writer2 = new StreamWriter(cartella + "\\" + nomefile))
                {
                    writer2.WriteLine("Non modificare questa riga;" + prefisso + FunzioniStringhe.PadLeft(";", 25));
                    writer2.WriteLine("Non modificare questa riga;1;2;3;277;285;293;317;325;333;341;349;373;381");
                    writer2.WriteLine("Non modificare questa riga;1;2;3;277;285;293;317;325;333;341;349;373;381");
                    foreach (Aziende azienda in DatiExport.ListaAziende.Where(x => x.Selezione))
                    {
                        ObservableCollection<StoricoAssistenza> storico = provider.CaricaStoricoAssistenzaAddCom(azienda.Id, DatiExport.Anno, DatiExport.Mese);
                        foreach (StoricoAssistenza assist in storico)
                        {
                            string riga = string.Empty;
                            MettiValore(ref riga, "");
                            MettiValore(ref riga, DatiExport.RiferimentoCliente);
                            MettiValore(ref riga, azienda.Codice.ToString());
                            MettiValore(ref riga, assist.Matricola.ToString());
                            if (assist.AFCreditoIrpefComunale != 0 || assist.AFIrpefComunale != 0)
                                MettiValore(ref riga, "6");
                            else
                                MettiValore(ref riga, "");
                            decimal val = assist.AFCreditoIrpefComunale;
                            MettiValore(ref riga, val.ToString());
                            val = assist.AFIrpefComunale;
                            MettiValore(ref riga, val.ToString());
                            if (assist.AFCreditoIrpefComunale != 0 || assist.AFIrpefComunale != 0)
                            {
                                MettiValore(ref riga, assist.CodiceComune);
                                MettiValore(ref riga, assist.CodiceRegione);
                            }
                            else
                            {
                                MettiValore(ref riga, "");
                                MettiValore(ref riga, "");
                            }
                            if (assist.AFCreditoIrpefComunaleConiuge != 0 || assist.AFIrpefComunaleConiuge != 0)
                                MettiValore(ref riga, "6");
                            else
                                MettiValore(ref riga, "");
                            val = assist.AFCreditoIrpefComunaleConiuge;
                            MettiValore(ref riga, val.ToString());
                            // The spouse amount is formatted directly rather than through val; the
                            // ToString result is the same.
                            MettiValore(ref riga, assist.AFIrpefComunaleConiuge.ToString());
                            if (assist.AFCreditoIrpefComunaleConiuge != 0 || assist.AFIrpefComunaleConiuge != 0)
                            {
                                MettiValore(ref riga, assist.CodiceComuneConiuge);
                                MettiValore(ref riga, assist.CodiceRegioneConiuge);
                            }
                            else
                            {
                                MettiValore(ref riga, "");
                                MettiValore(ref riga, "");
                            }
                            writer2.WriteLine(riga);
                        }
                    }
                    writer2.Flush();
                    writer2.Close();
                }

                // Storico assistenza AccAddCom
                prefisso = "DAFAC";
                // Municipal advance history: one amount per person, with its marker and both codes
                // decided by that amount alone.
                nomefile = CalcolaPrefisso() + "CP-" + prefisso + "-STORICOASSISTENZA_ACCADDCOM.csv";
                using (StreamWriter writer2 = new StreamWriter(cartella + "\\" + nomefile))
                {
                    writer2.WriteLine("Non modificare questa riga;" + prefisso + FunzioniStringhe.PadLeft(";", 25));
                    writer2.WriteLine("Non modificare questa riga;1;2;3;389;405;429;437;445;461;485;493");
                    writer2.WriteLine("Non modificare questa riga;1;2;3;389;405;429;437;445;461;485;493");
                    foreach (Aziende azienda in DatiExport.ListaAziende.Where(x => x.Selezione))
                    {
                        ObservableCollection<StoricoAssistenza> storico = provider.CaricaStoricoAssistenzaAccAddCom(azienda.Id, DatiExport.Anno, DatiExport.Mese);
                        foreach (StoricoAssistenza assist in storico)
                        {
                            string riga = string.Empty;
                            MettiValore(ref riga, "");
                            MettiValore(ref riga, DatiExport.RiferimentoCliente);
                            MettiValore(ref riga, azienda.Codice.ToString());
                            MettiValore(ref riga, assist.Matricola.ToString());
                            if (assist.AFAccontoIrpefComunale != 0)
                                MettiValore(ref riga, "6");
                            else
                                MettiValore(ref riga, "");
                            MettiValore(ref riga, assist.AFAccontoIrpefComunale.ToString());
                            if (assist.AFAccontoIrpefComunale != 0)
                            {
                                MettiValore(ref riga, assist.CodiceComune);
                                MettiValore(ref riga, assist.CodiceRegione);
                            }
                            else
                            {
                                MettiValore(ref riga, "");
                                MettiValore(ref riga, "");
                            }
                            if (assist.AFAccontoIrpefComunaleConiuge != 0)
                                MettiValore(ref riga, "6");
                            else
                                MettiValore(ref riga, "");
                            MettiValore(ref riga, assist.AFAccontoIrpefComunaleConiuge.ToString());
                            if (assist.AFAccontoIrpefComunaleConiuge != 0)
                            {
                                MettiValore(ref riga, assist.CodiceComuneConiuge);
                                MettiValore(ref riga, assist.CodiceRegioneConiuge);
                            }
                            else
                            {
                                MettiValore(ref riga, "");
                                MettiValore(ref riga, "");
                            }
                            writer2.WriteLine(riga);
                        }
                    }
                    writer2.Flush();
                    writer2.Close();
                }
            }

            // Famigliari
            prefisso = "DIPTI";
            // Family members, in ten slots per employee.
            nomefile = CalcolaPrefisso() + "CP-" + prefisso + "-FAMILIARI.csv";
            using (StreamWriter writer2 = new StreamWriter(cartella + "\\" + nomefile))
            {
                writer2.WriteLine("Non modificare questa riga;" + prefisso + FunzioniStringhe.PadLeft(";", 25));
                writer2.WriteLine("Non modificare questa riga;1;2;6;2143;2149;2155;2161;2167;2173;2179;2185;2191;2197;2680;2681;2682;2683;2684;2685;2686;2687;2688;2689;2690;2691;2692;2693;2694;2695;2696;2697;2698;2699;2700;2701;2702;2703;2704;2705;2706;2707;2708;2709;2710;2711;2712;2713;2714;2715;2716;2717;2718;2719;2720;2721;2722;2723;2724;2725;2726;2727;2728;2729;2730;2731;2732;2733;2734;2735;2736;2737;2738;2739;2740;2741;2742;2743;2744;2745;2746;2747;2748;2749;2750;2751;2752;2753;2754;2755;2756;2757;2758;2759;2760;2761;2762;2763;2764;2765;2766;2767;2768;2769;2770;2771;2772;2773;2774;2775;2776;2777;2778;2779;2780;2781;2782;2783;2784;2785;2786;2787;2788;2789;2790;2791;2792;2793;2794;2795;2796;2797;2798;2799;2142;2148;2154;2160;2166;2172;2178;2184;2190;2196");
                writer2.WriteLine("Non modificare questa riga;1;2;6;2143;2149;2155;2161;2167;2173;2179;2185;2191;2197;2680;2681;2682;2683;2684;2685;2686;2687;2688;2689;2690;2691;2692;2693;2694;2695;2696;2697;2698;2699;2700;2701;2702;2703;2704;2705;2706;2707;2708;2709;2710;2711;2712;2713;2714;2715;2716;2717;2718;2719;2720;2721;2722;2723;2724;2725;2726;2727;2728;2729;2730;2731;2732;2733;2734;2735;2736;2737;2738;2739;2740;2741;2742;2743;2744;2745;2746;2747;2748;2749;2750;2751;2752;2753;2754;2755;2756;2757;2758;2759;2760;2761;2762;2763;2764;2765;2766;2767;2768;2769;2770;2771;2772;2773;2774;2775;2776;2777;2778;2779;2780;2781;2782;2783;2784;2785;2786;2787;2788;2789;2790;2791;2792;2793;2794;2795;2796;2797;2798;2799;2142;2148;2154;2160;2166;2172;2178;2184;2190;2196");
                foreach (Aziende azienda in DatiExport.ListaAziende.Where(x => x.Selezione))
                {
                    ObservableCollection<Familiari> famigliari = provider.CaricaFamiliari(azienda.Id, DatiExport.Anno, DatiExport.Mese);
                    foreach (Familiari fam in famigliari)
                    {
                        string riga = string.Empty;
                        MettiValore(ref riga, "");
                        MettiValore(ref riga, DatiExport.RiferimentoCliente);
                        MettiValore(ref riga, azienda.Codice.ToString());
                        MettiValore(ref riga, fam.Matricola.ToString());
                        // Ten fiscal codes fill ids 2143–2197 in steps of 6.
                        MettiValore(ref riga, fam.CodiceFiscale01);
                        MettiValore(ref riga, fam.CodiceFiscale02);
                        MettiValore(ref riga, fam.CodiceFiscale03);
                        MettiValore(ref riga, fam.CodiceFiscale04);
                        MettiValore(ref riga, fam.CodiceFiscale05);
                        MettiValore(ref riga, fam.CodiceFiscale06);
                        MettiValore(ref riga, fam.CodiceFiscale07);
                        MettiValore(ref riga, fam.CodiceFiscale08);
                        MettiValore(ref riga, fam.CodiceFiscale09);
                        MettiValore(ref riga, fam.CodiceFiscale10);
                        // Next come 120 percentages: twelve monthly values for member 1, then for
                        // member 2, and so on, filling ids 2680–2799. Each array must hold twelve
                        // entries.
                        for (int n = 0; n < 12; n++) MettiValore(ref riga, fam.Percentuale01[n].ToString());
                        for (int n = 0; n < 12; n++) MettiValore(ref riga, fam.Percentuale02[n].ToString());
                        for (int n = 0; n < 12; n++) MettiValore(ref riga, fam.Percentuale03[n].ToString());
                        for (int n = 0; n < 12; n++) MettiValore(ref riga, fam.Percentuale04[n].ToString());
                        for (int n = 0; n < 12; n++) MettiValore(ref riga, fam.Percentuale05[n].ToString());
                        for (int n = 0; n < 12; n++) MettiValore(ref riga, fam.Percentuale06[n].ToString());
                        for (int n = 0; n < 12; n++) MettiValore(ref riga, fam.Percentuale07[n].ToString());
                        for (int n = 0; n < 12; n++) MettiValore(ref riga, fam.Percentuale08[n].ToString());
                        for (int n = 0; n < 12; n++) MettiValore(ref riga, fam.Percentuale09[n].ToString());
                        for (int n = 0; n < 12; n++) MettiValore(ref riga, fam.Percentuale10[n].ToString());
                        // Ten relationship codes close the row, filling ids 2142–2196 in steps of
                        // 6.
                        MettiValore(ref riga, fam.Parentela01);
                        MettiValore(ref riga, fam.Parentela02);
                        MettiValore(ref riga, fam.Parentela03);
                        MettiValore(ref riga, fam.Parentela04);
                        MettiValore(ref riga, fam.Parentela05);
                        MettiValore(ref riga, fam.Parentela06);
                        MettiValore(ref riga, fam.Parentela07);
                        MettiValore(ref riga, fam.Parentela08);
                        MettiValore(ref riga, fam.Parentela09);
                        MettiValore(ref riga, fam.Parentela10);
                        writer2.WriteLine(riga);
                    }
                }
                writer2.Flush();
                writer2.Close();
            }

            // Dati TFR
            prefisso = "DIPTI";
            // Severance (TFR) data: 32 values per employee after the matricola, in header order.
            nomefile = CalcolaPrefisso() + "CP-" + prefisso + "-DATI-TFR.csv";
            using (StreamWriter writer2 = new StreamWriter(cartella + "\\" + nomefile))
            {
                writer2.WriteLine("Non modificare questa riga;" + prefisso + FunzioniStringhe.PadLeft(";", 25));
                writer2.WriteLine("Non modificare questa riga;1;2;6;1985;1986;1987;1988;971;961;962;2041;2042;975;932;933;934;935;992;2043;2044;972;976;973;997;998;938;960;951;966;940;941;944;945;319;323");
                writer2.WriteLine("Non modificare questa riga;1;2;6;1985;1986;1987;1988;971;961;962;2041;2042;975;932;933;934;935;992;2043;2044;972;976;973;997;998;938;960;951;966;940;941;944;945;319;323");
                foreach (Aziende azienda in DatiExport.ListaAziende.Where(x => x.Selezione))
                {
                    ObservableCollection<DatiTFR> dati = provider.CaricaDatiTFR(azienda.Id, DatiExport.Anno, DatiExport.Mese);
                    foreach (DatiTFR tfr in dati)
                    {
                        string riga = string.Empty;
                        MettiValore(ref riga, "");
                        MettiValore(ref riga, DatiExport.RiferimentoCliente);
                        MettiValore(ref riga, azienda.Codice.ToString());
                        MettiValore(ref riga, tfr.Matricola.ToString());
                        // The first four values already arrive as strings; the rest go through
                        // ToString.
                        MettiValore(ref riga, tfr.TipoScelta);
                        MettiValore(ref riga, tfr.DataRicezione);
                        MettiValore(ref riga, tfr.DataIscrizionePrevObbl);
                        MettiValore(ref riga, tfr.TipoIscrizioneFondo);
                        MettiValore(ref riga, tfr.AccantonamentoComplessivoAl2000.ToString());
                        MettiValore(ref riga, tfr.MesiAnzianitaAl2000.ToString());
                        MettiValore(ref riga, tfr.MesiAbbattimento.ToString());
                        MettiValore(ref riga, tfr.MesiAnzianitaPTAl2000.ToString());
                        MettiValore(ref riga, tfr.MesiAbbattimentoPT.ToString());
                        MettiValore(ref riga, tfr.AccantonamentoFondiAl2000.ToString());
                        MettiValore(ref riga, tfr.AnticipiAP.ToString());
                        MettiValore(ref riga, tfr.ImpostaAnticipiAP.ToString());
                        MettiValore(ref riga, tfr.AccontiAP.ToString());
                        MettiValore(ref riga, tfr.ImpostaAccontiAP.ToString());
                        MettiValore(ref riga, tfr.AccantonamentoTesoreriaAP.ToString());
                        MettiValore(ref riga, tfr.AnzianitaPTDal2001.ToString());
                        MettiValore(ref riga, tfr.AnzianitaMesiUtiliPTDal2001.ToString());
                        MettiValore(ref riga, tfr.AccantonamentoComplessivoDal2001.ToString());
                        MettiValore(ref riga, tfr.FondiDal2001.ToString());
                        MettiValore(ref riga, tfr.RivalutazioneDal2001.ToString());
                        MettiValore(ref riga, tfr.AccantonamentoComplessivoDal2007.ToString());
                        MettiValore(ref riga, tfr.FondiDal2007.ToString());
                        MettiValore(ref riga, tfr.AccantonamentoComplessivoAC.ToString());
                        MettiValore(ref riga, tfr.FondiAC.ToString());
                        MettiValore(ref riga, tfr.RivalutazioneAC.ToString());
                        MettiValore(ref riga, tfr.ImpostaSostitutivaAC.ToString());
                        MettiValore(ref riga, tfr.AnticipiAC.ToString());
                        MettiValore(ref riga, tfr.ImpostaAnticipiAC.ToString());
                        MettiValore(ref riga, tfr.AccontiAC.ToString());
                        MettiValore(ref riga, tfr.ImpostaAccontiAC.ToString());
                        MettiValore(ref riga, tfr.Anzianita.ToString());
                        MettiValore(ref riga, tfr.AnzianitaMesi.ToString());
                        writer2.WriteLine(riga);
                    }
                }
                writer2.Flush();
                writer2.Close();
            }

            // Dati maturato TFR
            prefisso = "DIPTIN";
            // Tag FPC for the TSK column.
            sigla = "FPC";
            nomefile = CalcolaPrefisso() + "CP-" + prefisso + "-MATURATO-TFR.csv";
            using (StreamWriter writer2 = new StreamWriter(cartella + "\\" + nomefile))
            {
                writer2.WriteLine("Non modificare questa riga;" + prefisso + FunzioniStringhe.PadLeft(";", 25));
                writer2.WriteLine("Non modificare questa riga;1;2;3;7;1213;1214;1215;1216;1217;1218;1219;1220;1221;1222;1223;1224;1225;1226;1227;1228;1229;1230;1231;1232;1233;1234;1235;1236;1237;1238;1239;1240;1241;1242;1243;1244;1245;1246;1247;1248;1249;1250;1251;1252;1253;1254;1255;1256;1257;1258;1259;1260;1261");
                writer2.WriteLine("Non modificare questa riga;1;2;3;7;1213;1214;1215;1216;1217;1218;1219;1220;1221;1222;1223;1224;1225;1226;1227;1228;1229;1230;1231;1232;1233;1234;1235;1236;1237;1238;1239;1240;1241;1242;1243;1244;1245;1246;1247;1248;1249;1250;1251;1252;1253;1254;1255;1256;1257;1258;1259;1260;1261");
                foreach (Aziende azienda in DatiExport.ListaAziende.Where(x => x.Selezione))
                {
                    ObservableCollection<MaturatoTFR> dati = provider.CaricaMaturatoTFR(azienda.Id, DatiExport.Anno, DatiExport.Mese);
                    foreach (MaturatoTFR mat in dati)
                    {
                        string riga = string.Empty;
                        MettiValore(ref riga, "");
                        MettiValore(ref riga, sigla);
                        MettiValore(ref riga, DatiExport.RiferimentoCliente);
                        MettiValore(ref riga, azienda.Codice.ToString());
                        MettiValore(ref riga, mat.Matricola.ToString());
                        // Four series of twelve monthly values, written in this order: Maturato,
                        // Fondi, Tesoreria and Ditta.
                        for (int n = 0; n < 12; n++) MettiValore(ref riga, mat.Maturato[n].ToString());
                        for (int n = 0; n < 12; n++) MettiValore(ref riga, mat.Fondi[n].ToString());
                        for (int n = 0; n < 12; n++) MettiValore(ref riga, mat.Tesoreria[n].ToString());
                        for (int n = 0; n < 12; n++) MettiValore(ref riga, mat.Ditta[n].ToString());
                        writer2.WriteLine(riga);
                    }
                }
                writer2.Flush();
                writer2.Close();
            }

            // Dati anticipi TFR
            prefisso = "DIPE1";
            // Record type DIPE1. Two series of twelve, advances then treasury, fill ids 5042–5065.
            nomefile = CalcolaPrefisso() + "CP-" + prefisso + "-ANTICIPI-TFR.csv";
            using (StreamWriter writer2 = new StreamWriter(cartella + "\\" + nomefile))
            {
                writer2.WriteLine("Non modificare questa riga;" + prefisso + FunzioniStringhe.PadLeft(";", 25));
                writer2.WriteLine("Non modificare questa riga;1;2;3;5042;5043;5044;5045;5046;5047;5048;5049;5050;5051;5052;5053;5054;5055;5056;5057;5058;5059;5060;5061;5062;5063;5064;5065");
                writer2.WriteLine("Non modificare questa riga;1;2;3;5042;5043;5044;5045;5046;5047;5048;5049;5050;5051;5052;5053;5054;5055;5056;5057;5058;5059;5060;5061;5062;5063;5064;5065");
                foreach (Aziende azienda in DatiExport.ListaAziende.Where(x => x.Selezione))
                {
                    ObservableCollection<AnticipiTFR> dati = provider.CaricaAnticipiTFR(azienda.Id, DatiExport.Anno, DatiExport.Mese);
                    foreach (AnticipiTFR ant in dati)
                    {
                        string riga = string.Empty;
                        MettiValore(ref riga, "");
                        MettiValore(ref riga, DatiExport.RiferimentoCliente);
                        MettiValore(ref riga, azienda.Codice.ToString());
                        MettiValore(ref riga, ant.Matricola.ToString());
                        for (int n = 0; n < 12; n++) MettiValore(ref riga, ant.Anticipi[n].ToString());
                        for (int n = 0; n < 12; n++) MettiValore(ref riga, ant.Tesoreria[n].ToString());
                        writer2.WriteLine(riga);
                    }
                }
                writer2.Flush();
                writer2.Close();
            }

            // Dati liquidato TFR
            prefisso = "DIPTI";
            // Paid-out severance: 15 values per employee after the matricola, in the header's id
            // order.
            nomefile = CalcolaPrefisso() + "CP-" + prefisso + "-LIQUIDATO-TFR.csv";
            using (StreamWriter writer2 = new StreamWriter(cartella + "\\" + nomefile))
            {
                writer2.WriteLine("Non modificare questa riga;" + prefisso + FunzioniStringhe.PadLeft(";", 25));
                writer2.WriteLine("Non modificare questa riga;1;2;6;942;946;950;952;953;954;967;969;970;980;987;951;966;1003;1004");
                writer2.WriteLine("Non modificare questa riga;1;2;6;942;946;950;952;953;954;967;969;970;980;987;951;966;1003;1004");
                foreach (Aziende azienda in DatiExport.ListaAziende.Where(x => x.Selezione))
                {
                    ObservableCollection<LiquidatoTFR> dati = provider.CaricaLiquidatoTFR(azienda.Id, DatiExport.Anno, DatiExport.Mese);
                    foreach (LiquidatoTFR liquidato in dati)
                    {
                        string riga = string.Empty;
                        MettiValore(ref riga, "");
                        MettiValore(ref riga, DatiExport.RiferimentoCliente);
                        MettiValore(ref riga, azienda.Codice.ToString());
                        MettiValore(ref riga, liquidato.Matricola.ToString());
                        MettiValore(ref riga, liquidato.MeseAnticipi.ToString());
                        MettiValore(ref riga, liquidato.MeseLiquidazione.ToString());
                        MettiValore(ref riga, liquidato.TFRLiquidato2000.ToString());
                        MettiValore(ref riga, liquidato.Abbattimento.ToString());
                        MettiValore(ref riga, liquidato.ImpostaComplessiva.ToString());
                        MettiValore(ref riga, liquidato.ImpostaPagata.ToString());
                        MettiValore(ref riga, liquidato.Riduzione.ToString());
                        MettiValore(ref riga, liquidato.TFRLiquidato2001.ToString());
                        MettiValore(ref riga, liquidato.ImpostaNetta.ToString());
                        MettiValore(ref riga, liquidato.RivalutazioneNetta.ToString());
                        MettiValore(ref riga, liquidato.RecuperoTesoreria.ToString());
                        MettiValore(ref riga, liquidato.Rivalutazione.ToString());
                        MettiValore(ref riga, liquidato.ImpostaSostitutiva.ToString());
                        MettiValore(ref riga, liquidato.RivalutazioneTesoreria.ToString());
                        MettiValore(ref riga, liquidato.ImpostaSostitutivaTesoreria.ToString());
                        writer2.WriteLine(riga);
                    }
                }
                writer2.Flush();
                writer2.Close();
            }

            prefisso = "DIPTIN";
            sigla = "RAT";
            // Accrual file, tagged RAT.
            nomefile = CalcolaPrefisso() + "CP-" + prefisso + "-RATEI.csv";
            using (StreamWriter writer2 = new StreamWriter(cartella + "\\" + nomefile))
            {
                writer2.WriteLine("Non modificare questa riga;" + prefisso + FunzioniStringhe.PadLeft(";", 25));
                writer2.WriteLine("Non modificare questa riga;1;2;3;7;165;9;10;11;12;13;14;15;16;17;18;19;20;21;22;23;24;25;26;27;28;29;30;31;32;33;34;35;36;37;38;39;40;41;42;43;44;45;46;47;48;49;50;51;52;53;54;55;56;57;58;59;60;61;62;63;64;65;66;67;68");
                writer2.WriteLine("Non modificare questa riga;1;2;3;7;165;9;10;11;12;13;14;15;16;17;18;19;20;21;22;23;24;25;26;27;28;29;30;31;32;33;34;35;36;37;38;39;40;41;42;43;44;45;46;47;48;49;50;51;52;53;54;55;56;57;58;59;60;61;62;63;64;65;66;67;68");
                foreach (Aziende azienda in DatiExport.ListaAziende.Where(x => x.Selezione))
                {
                    ObservableCollection<Ratei> ratei = provider.CaricaRatei(azienda.Id, DatiExport.Anno, DatiExport.Mese);
                    foreach (Ratei rateo in ratei)
                    {
                        string riga = string.Empty;
                        MettiValore(ref riga, "");
                        MettiValore(ref riga, sigla);
                        MettiValore(ref riga, DatiExport.RiferimentoCliente);
                        MettiValore(ref riga, azienda.Codice.ToString());
                        MettiValore(ref riga, rateo.Matricola.ToString());
                        // The export year fills id 165, before the 60 monthly values.
                        MettiValore(ref riga, DatiExport.Anno.ToString());
                        // Five series of twelve in this order fill ids 9–68; each array must hold
                        // twelve entries.
                        for (int n = 0; n < 12; n++) MettiValore(ref riga, rateo.Ferie[n].ToString());
                        for (int n = 0; n < 12; n++) MettiValore(ref riga, rateo.ExFestivita[n].ToString());
                        for (int n = 0; n < 12; n++) MettiValore(ref riga, rateo.ROL[n].ToString());
                        for (int n = 0; n < 12; n++) MettiValore(ref riga, rateo.Tredicesime[n].ToString());
                        for (int n = 0; n < 12; n++) MettiValore(ref riga, rateo.Quattordicesime[n].ToString());
                        writer2.WriteLine(riga);
                    }
                }
                writer2.Flush();
                writer2.Close();
            }

            // Dati Occupazione/Media 
            prefisso = "DITTAN";
            // Average-employment file: one row per record, with no employee column.
            nomefile = CalcolaPrefisso() + "CP-" + prefisso + "-MEDIA.csv";
            sigla = "MED";
            using (StreamWriter writer2 = new StreamWriter(cartella + "\\" + nomefile))
            {
                writer2.WriteLine("Non modificare questa riga;" + prefisso + FunzioniStringhe.PadLeft(";", 25));
                writer2.WriteLine("Non modificare questa riga;1;2;3;5507;5508;5509;5510;5511;5512;5513;5514;5515;5516;5517;5518;5519;5520;5521;5522;5523;5524;5525;5526;5527;5528;5529;5530;5531;5532;5533;5534;5535;5536;5537;5538;5539;5540;5541;5542;5543;5544;5545;5546;5547;5548;5549;5550;5551;5552;5553;5554;5943;5944;5945;5946");
                writer2.WriteLine("Non modificare questa riga;TSK;Riferimento ditta;Codice ditta;5507;5508;5509;5510;5511;5512;5513;5514;5515;5516;5517;5518;5519;5520;5521;5522;5523;5524;5525;5526;5527;5528;5529;5530;5531;5532;5533;5534;5535;5536;5537;5538;5539;5540;5541;5542;5543;5544;5545;5546;5547;5548;5549;5550;5551;5552;5553;5554;5943;5944;5945;5946");
                foreach (Aziende azienda in DatiExport.ListaAziende.Where(x => x.Selezione))
                {
                    ObservableCollection<MediaOccupazione> med = provider.CaricaMediaOccupazione(azienda.Id, DatiExport.Anno, DatiExport.Mese);
                    foreach (MediaOccupazione mediaocc in med)
                    {
                        string riga = string.Empty;
                        MettiValore(ref riga, "");
                        MettiValore(ref riga, sigla);
                        MettiValore(ref riga, DatiExport.RiferimentoCliente);
                        MettiValore(ref riga, azienda.Codice.ToString());
                        // Four series of twelve monthly averages fill ids 5507–5554.
                        for (int n = 0; n < 12; n++) MettiValore(ref riga, mediaocc.MediaAC[n].ToString());
                        for (int n = 0; n < 12; n++) MettiValore(ref riga, mediaocc.MediaFisAC[n].ToString());
                        for (int n = 0; n < 12; n++) MettiValore(ref riga, mediaocc.MediaAP[n].ToString());
                        for (int n = 0; n < 12; n++) MettiValore(ref riga, mediaocc.MediaFisAP[n].ToString());
                        // Then come the export year and the previous year, each followed by the
                        // same Posizione value. Anno 2024 with position p gives 2024, p, 2023, p.
                        MettiValore(ref riga, DatiExport.Anno.ToString());
                        MettiValore(ref riga, mediaocc.Posizione.ToString());
                        MettiValore(ref riga, (DatiExport.Anno - 1).ToString());
                        MettiValore(ref riga, mediaocc.Posizione.ToString());
                        writer2.WriteLine(riga);
                    }
                }
                writer2.Flush();
                writer2.Close();
            }

            // IBAN
            prefisso = "DIPTI";
            // Employee IBAN file: one row per employee returned for the export month.
            nomefile = CalcolaPrefisso() + "CP-" + prefisso + "-IBAN.csv";
            using (StreamWriter writer2 = new StreamWriter(cartella + "\\" + nomefile))
            {
                writer2.WriteLine("Non modificare questa riga;" + prefisso + FunzioniStringhe.PadLeft(";", 25));
                writer2.WriteLine("Non modificare questa riga;1;2;6;43;45;46;47;48;1119;1120;1121");
                writer2.WriteLine("Non modificare questa riga;1;2;6;43;45;46;47;48;1119;1120;1121");
                foreach (Aziende azienda in DatiExport.ListaAziende.Where(x => x.Selezione))
                {
                    // Employees are loaded as of day 1 of the export month.
                    ObservableCollection<Dipendenti> dipendenti = provider.CaricaIbanDipendenti(azienda.Id, new DateTime(DatiExport.Anno, DatiExport.Mese, 1));
                    foreach (Dipendenti dip in dipendenti)
                    {
                        string riga = string.Empty;
                        MettiValore(ref riga, "");
                        MettiValore(ref riga, DatiExport.RiferimentoCliente);
                        MettiValore(ref riga, azienda.Codice.ToString());
                        MettiValore(ref riga, dip.Matricola);
                        // Constant 1 fills id 43; another 1 follows in id 48.
                        MettiValore(ref riga, "1");
                        // The IBAN is cut at Italian IBAN offsets: account, 12 characters at 15;
                        // ABI, 5 at 5; CAB, 5 at 10; then country, 2 at 0; check digits, 2 at 2;
                        // and CIN at 4. Each IBAN must be non-null and at least 27 characters
                        // long.
                        MettiValore(ref riga, dip.Iban.Substring(15, 12));
                        MettiValore(ref riga, dip.Iban.Substring(5, 5));
                        MettiValore(ref riga, dip.Iban.Substring(10, 5));
                        MettiValore(ref riga, "1");
                        MettiValore(ref riga, dip.Iban.Substring(0, 2));
                        MettiValore(ref riga, dip.Iban.Substring(2, 2));
                        MettiValore(ref riga, dip.Iban.Substring(4, 1));
                        writer2.WriteLine(riga);
                    }
                }
                writer2.Flush();
                writer2.Close();
            }

            // Prestiti
            prefisso = "DIPTIN";
            sigla = "PRE";
            // Loans file, tagged PRE.
            nomefile = CalcolaPrefisso() + "CP-" + prefisso + "-PRESTITI.csv";
            using (StreamWriter writer2 = new StreamWriter(cartella + "\\" + nomefile))
            {
                writer2.WriteLine("Non modificare questa riga;" + prefisso + FunzioniStringhe.PadLeft(";", 25));
                writer2.WriteLine("Non modificare questa riga;1;2;3;7;1945;1946;1947;1948;1949;1950;1951;1952;1953;1954;1955;1956;1957;1958;1959;1960;1961;1962;1963;1964;1965;1966;1967;1968;1969;1970;1971;1972;1973;1974;1985;1986;1987;1988;1989;1990;1991;1992;1993;1994;2015;2016;2017;2018;2019;2020;2021;2022;2023;2024;2035;2036;2037;2038;2039;2040;2041;2042;2043;2044");
                writer2.WriteLine("Non modificare questa riga;1;2;3;7;1945;1946;1947;1948;1949;1950;1951;1952;1953;1954;1955;1956;1957;1958;1959;1960;1961;1962;1963;1964;1965;1966;1967;1968;1969;1970;1971;1972;1973;1974;1985;1986;1987;1988;1989;1990;1991;1992;1993;1994;2015;2016;2017;2018;2019;2020;2021;2022;2023;2024;2035;2036;2037;2038;2039;2040;2041;2042;2043;2044");
                foreach (Aziende azienda in DatiExport.ListaAziende.Where(x => x.Selezione))
                {
                    ObservableCollection<Prestiti> prestiti = provider.CaricaPrestiti(azienda.Id, new DateTime(DatiExport.Anno, DatiExport.Mese, 1));
                    foreach (Prestiti pre in prestiti)
                    {
                        string riga = string.Empty;
                        MettiValore(ref riga, "");
                        MettiValore(ref riga, sigla);
                        MettiValore(ref riga, DatiExport.RiferimentoCliente);
                        MettiValore(ref riga, azienda.Codice.ToString());
                        MettiValore(ref riga, pre.Matricola.ToString());
                        // Seven parallel arrays of ten loan slots are written series by series:
                        // amount, withheld quotas, instalment count, instalment amount, start,
                        // status and description. Each array must hold ten entries.
                        for (int n = 0; n < 10; n++) MettiValore(ref riga, pre.Importo[n].ToString());
                        for (int n = 0; n < 10; n++) MettiValore(ref riga, pre.QuoteTrattenute[n].ToString());
                        for (int n = 0; n < 10; n++) MettiValore(ref riga, pre.NumeroRate[n].ToString());
                        for (int n = 0; n < 10; n++) MettiValore(ref riga, pre.ImportoRata[n].ToString());
                        for (int n = 0; n < 10; n++) MettiValore(ref riga, pre.DataInizio[n]);
                        for (int n = 0; n < 10; n++) MettiValore(ref riga, pre.Situazione[n]);
                        for (int n = 0; n < 10; n++) MettiValore(ref riga, pre.Descrizione[n]);
                        writer2.WriteLine(riga);
                    }
                }
                writer2.Flush();
                writer2.Close();
            }

            // Scadenze determinato
            prefisso = "DIPTIN";
            sigla = "SCA";
            // Fixed-term expiry file, tagged SCA: one row per relation returned for the export
            // month.
            nomefile = CalcolaPrefisso() + "CP-" + prefisso + "-SCADENZE.csv";
            using (StreamWriter writer2 = new StreamWriter(cartella + "\\" + nomefile))
            {
                writer2.WriteLine("Non modificare questa riga;" + prefisso + FunzioniStringhe.PadLeft(";", 25));
                writer2.WriteLine("Non modificare questa riga;1;2;3;7;166;216;266");
                writer2.WriteLine("Non modificare questa riga;1;2;3;7;166;216;266");
                foreach (Aziende azienda in DatiExport.ListaAziende.Where(x => x.Selezione))
                {
                    ObservableCollection<rapportilavoro> scad = provider.CaricaScadenze(azienda.Id, new DateTime(DatiExport.Anno, DatiExport.Mese, 1));
                    foreach (rapportilavoro riga in scad)
                    {
                        string aux = string.Empty;
                        MettiValore(ref aux, "");
                        MettiValore(ref aux, sigla);
                        MettiValore(ref aux, DatiExport.RiferimentoCliente);
                        MettiValore(ref aux, azienda.Codice.ToString());
                        MettiValore(ref aux, riga.ProgressivoAssunzione.ToString());
                        // The constants T and TD fill ids 166 and 216, and the expected end date
                        // fills id 266. The cast needs DataTerminePrevista set on every returned
                        // relation.
                        MettiValore(ref aux, "T");
                        MettiValore(ref aux, "TD");
                        MettiValore(ref aux, ((DateTime)riga.DataTerminePrevista).ToString("0dMMyyyy"));
                        writer2.WriteLine(aux);
                    }
                }
                writer2.Flush();
                writer2.Close();
            }

            // Tributi erario
            prefisso = "VERACN";
            nomefile = CalcolaPrefisso() + "CP-" + prefisso + "-ERARIO.csv";
            sigla = "ER1";
            // conta numbers the rows of one file across all companies and is reset to 0 before
            // each tax file. Progressivo therefore runs 1, 2, 3 through the whole file, not per
            // company.
            int conta = 0;
            using (StreamWriter writer2 = new StreamWriter(cartella + "\\" + nomefile))
            {
                writer2.WriteLine("Non modificare questa riga;" + prefisso + FunzioniStringhe.PadLeft(";", 25));
                writer2.WriteLine("Non modificare questa riga;1;2;3;4;6;7;8;9;10;11;12;13;14");
                writer2.WriteLine("Non modificare questa riga;TSK;Riferimento ditta;Codice ditta;Progressivo;6;7;8;9;10;11;12;13;14");
                foreach (Aziende azienda in DatiExport.ListaAziende.Where(x => x.Selezione))
                {
                    // The last two arguments choose the tax body ("E", "I", "R", "EL", "IN") and
                    // debit "D" or credit "C". Each combination has bridator own file and marker.
                    ObservableCollection<TributiTravasi> contributi = provider.CaricaTributiTravasi(azienda.Id, DatiExport.Anno, DatiExport.Mese, "E", "D");
                    foreach (TributiTravasi riga in contributi)
                    {
                        conta++;
                        string aux = string.Empty;
                        MettiValore(ref aux, "");
                        MettiValore(ref aux, sigla);
                        MettiValore(ref aux, DatiExport.RiferimentoCliente);
                        MettiValore(ref aux, azienda.Codice.ToString());
                        MettiValore(ref aux, conta.ToString());
                        MettiValore(ref aux, riga.MeseAnno.ToString());
                        MettiValore(ref aux, riga.Codice);
                        // MeseAnno packs month and year as month*10000+year: 92024 gives month 9
                        // and year 2024. Both parts are written after the packed value itself.
                        MettiValore(ref aux, (riga.MeseAnno / 10000).ToString());
                        MettiValore(ref aux, (riga.MeseAnno % 10000).ToString());
                        MettiValore(ref aux, riga.Debito.ToString());
                        MettiValore(ref aux, riga.Credito.ToString());
                        // A constant 0 fills id 12, between the credit and the amount.
                        MettiValore(ref aux, "0");
                        MettiValore(ref aux, riga.Importo.ToString());
                        // The payment date uses ToShortDateString, so its format follows the
                        // current culture rather than a fixed pattern.
                        if (riga.DataVersamento != null)
                            MettiValore(ref aux, ((DateTime)riga.DataVersamento).ToShortDateString());
                        else
                            MettiValore(ref aux, "");
                        writer2.WriteLine(aux);
                    }
                }
                writer2.Flush();
                writer2.Close();
            }

            // Tributi inps
            prefisso = "VERACN";
            // INPS payments: sede, code, matricola and period from/to, with no amount column.
            nomefile = CalcolaPrefisso() + "CP-" + prefisso + "-INPS.csv";
            sigla = "IP1";
            conta = 0;
            using (StreamWriter writer2 = new StreamWriter(cartella + "\\" + nomefile))
            {
                writer2.WriteLine("Non modificare questa riga;" + prefisso + FunzioniStringhe.PadLeft(";", 25));
                writer2.WriteLine("Non modificare questa riga;1;2;3;4;80;81;82;83;84;85;86;87;88");
                writer2.WriteLine("Non modificare questa riga;TSK;Riferimento ditta;Codice ditta;Progressivo;80;81;82;83;84;85;86;87;88");
                foreach (Aziende azienda in DatiExport.ListaAziende.Where(x => x.Selezione))
                {
                    ObservableCollection<TributiTravasi> contributi = provider.CaricaTributiTravasi(azienda.Id, DatiExport.Anno, DatiExport.Mese, "I", "D");
                    foreach (TributiTravasi riga in contributi)
                    {
                        conta++;
                        string aux = string.Empty;
                        MettiValore(ref aux, "");
                        MettiValore(ref aux, sigla);
                        MettiValore(ref aux, DatiExport.RiferimentoCliente);
                        MettiValore(ref aux, azienda.Codice.ToString());
                        MettiValore(ref aux, conta.ToString());
                        MettiValore(ref aux, riga.MeseAnno.ToString());
                        MettiValore(ref aux, riga.SedeRegione);
                        MettiValore(ref aux, riga.Codice);
                        MettiValore(ref aux, riga.Matricola);
                        MettiValore(ref aux, riga.PeriodoDa);
                        MettiValore(ref aux, riga.PeriodoA);
                        MettiValore(ref aux, riga.Debito.ToString());
                        MettiValore(ref aux, riga.Credito.ToString());
                        if (riga.DataVersamento != null)
                            MettiValore(ref aux, ((DateTime)riga.DataVersamento).ToShortDateString());
                        else
                            MettiValore(ref aux, "");
                        writer2.WriteLine(aux);
                    }
                }
                writer2.Flush();
                writer2.Close();
            }

            // Tributi regionali
            prefisso = "VERACN";
            // Regional payments: the Erario layout with SedeRegione added and without the constant
            // 0.
            nomefile = CalcolaPrefisso() + "CP-" + prefisso + "-REGIONALI.csv";
            sigla = "RE1";
            conta = 0;
            using (StreamWriter writer2 = new StreamWriter(cartella + "\\" + nomefile))
            {
                writer2.WriteLine("Non modificare questa riga;" + prefisso + FunzioniStringhe.PadLeft(";", 25));
                writer2.WriteLine("Non modificare questa riga;1;2;3;4;89;90;91;92;93;94;95;96;97");
                writer2.WriteLine("Non modificare questa riga;TSK;Riferimento ditta;Codice ditta;Progressivo;89;90;91;92;93;94;95;96;97");
                foreach (Aziende azienda in DatiExport.ListaAziende.Where(x => x.Selezione))
                {
                    ObservableCollection<TributiTravasi> contributi = provider.CaricaTributiTravasi(azienda.Id, DatiExport.Anno, DatiExport.Mese, "R", "D");
                    foreach (TributiTravasi riga in contributi)
                    {
                        conta++;
                        string aux = string.Empty;
                        MettiValore(ref aux, "");
                        MettiValore(ref aux, sigla);
                        MettiValore(ref aux, DatiExport.RiferimentoCliente);
                        MettiValore(ref aux, azienda.Codice.ToString());
                        MettiValore(ref aux, conta.ToString());
                        MettiValore(ref aux, riga.MeseAnno.ToString());
                        MettiValore(ref aux, riga.SedeRegione);
                        MettiValore(ref aux, riga.Codice);
                        MettiValore(ref aux, (riga.MeseAnno / 10000).ToString());
                        MettiValore(ref aux, (riga.MeseAnno % 10000).ToString());
                        MettiValore(ref aux, riga.Debito.ToString());
                        MettiValore(ref aux, riga.Credito.ToString());
                        MettiValore(ref aux, riga.Importo.ToString());
                        if (riga.DataVersamento != null)
                            MettiValore(ref aux, ((DateTime)riga.DataVersamento).ToShortDateString());
                        else
                            MettiValore(ref aux, "");
                        writer2.WriteLine(aux);
                    }
                }
                writer2.Flush();
                writer2.Close();
            }

            // Tributi comunali
            prefisso = "VERACN";
            // Municipal payments, with body EL, in the regional file's layout.
            nomefile = CalcolaPrefisso() + "CP-" + prefisso + "-COMUNALI.csv";
            sigla = "CO1";
            conta = 0;
            using (StreamWriter writer2 = new StreamWriter(cartella + "\\" + nomefile))
            {
                writer2.WriteLine("Non modificare questa riga;" + prefisso + FunzioniStringhe.PadLeft(";", 25));
                writer2.WriteLine("Non modificare questa riga;1;2;3;4;163;164;170;171;172;173;174;175;176");
                writer2.WriteLine("Non modificare questa riga;TSK;Riferimento ditta;Codice ditta;Progressivo;163;164;170;171;172;173;174;175;176");
                foreach (Aziende azienda in DatiExport.ListaAziende.Where(x => x.Selezione))
                {
                    ObservableCollection<TributiTravasi> contributi = provider.CaricaTributiTravasi(azienda.Id, DatiExport.Anno, DatiExport.Mese, "EL", "D");
                    foreach (TributiTravasi riga in contributi)
                    {
                        conta++;
                        string aux = string.Empty;
                        MettiValore(ref aux, "");
                        MettiValore(ref aux, sigla);
                        MettiValore(ref aux, DatiExport.RiferimentoCliente);
                        MettiValore(ref aux, azienda.Codice.ToString());
                        MettiValore(ref aux, conta.ToString());
                        MettiValore(ref aux, riga.MeseAnno.ToString());
                        MettiValore(ref aux, riga.SedeRegione);
                        MettiValore(ref aux, riga.Codice);
                        MettiValore(ref aux, (riga.MeseAnno / 10000).ToString());
                        MettiValore(ref aux, (riga.MeseAnno % 10000).ToString());
                        MettiValore(ref aux, riga.Debito.ToString());
                        MettiValore(ref aux, riga.Credito.ToString());
                        MettiValore(ref aux, riga.Importo.ToString());
                        if (riga.DataVersamento != null)
                            MettiValore(ref aux, ((DateTime)riga.DataVersamento).ToShortDateString());
                        else
                            MettiValore(ref aux, "");
                        writer2.WriteLine(aux);
                    }
                }
                writer2.Flush();
                writer2.Close();
            }

            // Tributi INAIL
            prefisso = "VERACN";
            // INAIL payments, with body IN: the period start only, and the code after it.
            nomefile = CalcolaPrefisso() + "CP-" + prefisso + "-INAIL.csv";
            sigla = "IN1";
            conta = 0;
            using (StreamWriter writer2 = new StreamWriter(cartella + "\\" + nomefile))
            {
                writer2.WriteLine("Non modificare questa riga;" + prefisso + FunzioniStringhe.PadLeft(";", 25));
                writer2.WriteLine("Non modificare questa riga;1;2;3;4;242;243;244;245;246;247;248;249;250");
                writer2.WriteLine("Non modificare questa riga;TSK;Riferimento ditta;Codice ditta;Progressivo;242;243;244;245;246;247;248;249;250");
                foreach (Aziende azienda in DatiExport.ListaAziende.Where(x => x.Selezione))
                {
                    ObservableCollection<TributiTravasi> contributi = provider.CaricaTributiTravasi(azienda.Id, DatiExport.Anno, DatiExport.Mese, "IN", "D");
                    foreach (TributiTravasi riga in contributi)
                    {
                        conta++;
                        string aux = string.Empty;
                        MettiValore(ref aux, "");
                        MettiValore(ref aux, sigla);
                        MettiValore(ref aux, DatiExport.RiferimentoCliente);
                        MettiValore(ref aux, azienda.Codice.ToString());
                        MettiValore(ref aux, conta.ToString());
                        MettiValore(ref aux, riga.MeseAnno.ToString());
                        MettiValore(ref aux, riga.SedeRegione);
                        // The INAIL matricola is split into bridator body and bridator last two characters.
                        // It must have at least two characters.
                        MettiValore(ref aux, riga.Matricola.Substring(0, riga.Matricola.Length - 2));
                        MettiValore(ref aux, riga.Matricola.Substring(riga.Matricola.Length - 2));
                        MettiValore(ref aux, riga.PeriodoDa);
                        MettiValore(ref aux, riga.Codice);
                        MettiValore(ref aux, riga.Debito.ToString());
                        MettiValore(ref aux, riga.Credito.ToString());
                        if (riga.DataVersamento != null)
                            MettiValore(ref aux, ((DateTime)riga.DataVersamento).ToShortDateString());
                        else
                            MettiValore(ref aux, "");
                        writer2.WriteLine(aux);
                    }
                }
                writer2.Flush();
                writer2.Close();
            }

            // Crediti Erario
            prefisso = "VERACN";
            // The credit files mirror the debit ones, with C as the last query argument and their
            // own tags. This one uses the Erario layout without the constant 0.
            nomefile = CalcolaPrefisso() + "CP-" + prefisso + "-CREDITI_ERARIO.csv";
            sigla = "CER";
            conta = 0;
            using (StreamWriter writer2 = new StreamWriter(cartella + "\\" + nomefile))
            {
                writer2.WriteLine("Non modificare questa riga;" + prefisso + FunzioniStringhe.PadLeft(";", 25));
                writer2.WriteLine("Non modificare questa riga;1;2;3;4;331;332;333;334;335;336;363;383");
                writer2.WriteLine("Non modificare questa riga;TSK;Riferimento ditta;Codice ditta;Progressivo;331;332;333;334;335;336;363;383");
                foreach (Aziende azienda in DatiExport.ListaAziende.Where(x => x.Selezione))
                {
                    ObservableCollection<TributiTravasi> contributi = provider.CaricaTributiTravasi(azienda.Id, DatiExport.Anno, DatiExport.Mese, "E", "C");
                    foreach (TributiTravasi riga in contributi)
                    {
                        conta++;
                        string aux = string.Empty;
                        MettiValore(ref aux, "");
                        MettiValore(ref aux, sigla);
                        MettiValore(ref aux, DatiExport.RiferimentoCliente);
                        MettiValore(ref aux, azienda.Codice.ToString());
                        MettiValore(ref aux, conta.ToString());
                        MettiValore(ref aux, riga.MeseAnno.ToString());
                        MettiValore(ref aux, riga.Codice);
                        MettiValore(ref aux, (riga.MeseAnno / 10000).ToString());
                        MettiValore(ref aux, (riga.MeseAnno % 10000).ToString());
                        MettiValore(ref aux, riga.Debito.ToString());
                        MettiValore(ref aux, riga.Credito.ToString());
                        MettiValore(ref aux, riga.Importo.ToString());
                        if (riga.DataVersamento != null)
                            MettiValore(ref aux, ((DateTime)riga.DataVersamento).ToShortDateString());
                        else
                            MettiValore(ref aux, "");
                        writer2.WriteLine(aux);
                    }
                }
                writer2.Flush();
                writer2.Close();
            }

            // Crediti INPS
            prefisso = "VERACN";
            // INPS credits add an amount column after the credit, which the INPS debit file does
            // not have.
            nomefile = CalcolaPrefisso() + "CP-" + prefisso + "-CREDITI_INPS.csv";
            sigla = "CIP";
            conta = 0;
            using (StreamWriter writer2 = new StreamWriter(cartella + "\\" + nomefile))
            {
                writer2.WriteLine("Non modificare questa riga;" + prefisso + FunzioniStringhe.PadLeft(";", 25));
                writer2.WriteLine("Non modificare questa riga;1;2;3;4;403;404;405;406;407;408;409;410;431;451");
                writer2.WriteLine("Non modificare questa riga;TSK;Riferimento ditta;Codice ditta;Progressivo;403;404;405;406;407;408;409;410;431;451");
                foreach (Aziende azienda in DatiExport.ListaAziende.Where(x => x.Selezione))
                {
                    ObservableCollection<TributiTravasi> contributi = provider.CaricaTributiTravasi(azienda.Id, DatiExport.Anno, DatiExport.Mese, "I", "C");
                    foreach (TributiTravasi riga in contributi)
                    {
                        conta++;
                        string aux = string.Empty;
                        MettiValore(ref aux, "");
                        MettiValore(ref aux, sigla);
                        MettiValore(ref aux, DatiExport.RiferimentoCliente);
                        MettiValore(ref aux, azienda.Codice.ToString());
                        MettiValore(ref aux, conta.ToString());
                        MettiValore(ref aux, riga.MeseAnno.ToString());
                        MettiValore(ref aux, riga.SedeRegione);
                        MettiValore(ref aux, riga.Codice);
                        MettiValore(ref aux, riga.Matricola);
                        MettiValore(ref aux, riga.PeriodoDa);
                        MettiValore(ref aux, riga.PeriodoA);
                        MettiValore(ref aux, riga.Debito.ToString());
                        MettiValore(ref aux, riga.Credito.ToString());
                        MettiValore(ref aux, riga.Importo.ToString());
                        if (riga.DataVersamento != null)
                            MettiValore(ref aux, ((DateTime)riga.DataVersamento).ToShortDateString());
                        else
                            MettiValore(ref aux, "");
                        writer2.WriteLine(aux);
                    }
                }
                writer2.Flush();
                writer2.Close();
            }

            // Crediti Regionali
            prefisso = "VERACN";
            // Regional credits carry the same values as the regional debit file.
            nomefile = CalcolaPrefisso() + "CP-" + prefisso + "-CREDITI_REGIONALI.csv";
            sigla = "CRE";
            conta = 0;
            using (StreamWriter writer2 = new StreamWriter(cartella + "\\" + nomefile))
            {
                writer2.WriteLine("Non modificare questa riga;" + prefisso + FunzioniStringhe.PadLeft(";", 25));
                writer2.WriteLine("Non modificare questa riga;1;2;3;4;471;472;473;474;475;476;477;503;523");
                writer2.WriteLine("Non modificare questa riga;TSK;Riferimento ditta;Codice ditta;Progressivo;471;472;473;474;475;476;477;503;523");
                foreach (Aziende azienda in DatiExport.ListaAziende.Where(x => x.Selezione))
                {
                    ObservableCollection<TributiTravasi> contributi = provider.CaricaTributiTravasi(azienda.Id, DatiExport.Anno, DatiExport.Mese, "R", "C");
                    foreach (TributiTravasi riga in contributi)
                    {
                        conta++;
                        string aux = string.Empty;
                        MettiValore(ref aux, "");
                        MettiValore(ref aux, sigla);
                        MettiValore(ref aux, DatiExport.RiferimentoCliente);
                        MettiValore(ref aux, azienda.Codice.ToString());
                        MettiValore(ref aux, conta.ToString());
                        MettiValore(ref aux, riga.MeseAnno.ToString());
                        MettiValore(ref aux, riga.SedeRegione);
                        MettiValore(ref aux, riga.Codice);
                        MettiValore(ref aux, (riga.MeseAnno / 10000).ToString());
                        MettiValore(ref aux, (riga.MeseAnno % 10000).ToString());
                        MettiValore(ref aux, riga.Debito.ToString());
                        MettiValore(ref aux, riga.Credito.ToString());
                        MettiValore(ref aux, riga.Importo.ToString());
                        if (riga.DataVersamento != null)
                            MettiValore(ref aux, ((DateTime)riga.DataVersamento).ToShortDateString());
                        else
                            MettiValore(ref aux, "");
                        writer2.WriteLine(aux);
                    }
                }
                writer2.Flush();
                writer2.Close();
            }

            // Crediti Comunali
            prefisso = "VERACN";
            // Municipal credits carry the same values as the municipal debit file.
            nomefile = CalcolaPrefisso() + "CP-" + prefisso + "-CREDITI_COMUNALI.csv";
            sigla = "CCO";
            conta = 0;
            using (StreamWriter writer2 = new StreamWriter(cartella + "\\" + nomefile))
            {
                writer2.WriteLine("Non modificare questa riga;" + prefisso + FunzioniStringhe.PadLeft(";", 25));
                writer2.WriteLine("Non modificare questa riga;1;2;3;4;543;544;550;551;552;553;554;580;600");
                writer2.WriteLine("Non modificare questa riga;TSK;Riferimento ditta;Codice ditta;Progressivo;543;544;550;551;552;553;554;580;600");
                foreach (Aziende azienda in DatiExport.ListaAziende.Where(x => x.Selezione))
                {
                    ObservableCollection<TributiTravasi> contributi = provider.CaricaTributiTravasi(azienda.Id, DatiExport.Anno, DatiExport.Mese, "EL", "C");
                    foreach (TributiTravasi riga in contributi)
                    {
                        conta++;
                        string aux = string.Empty;
                        MettiValore(ref aux, "");
                        MettiValore(ref aux, sigla);
                        MettiValore(ref aux, DatiExport.RiferimentoCliente);
                        MettiValore(ref aux, azienda.Codice.ToString());
                        MettiValore(ref aux, conta.ToString());
                        MettiValore(ref aux, riga.MeseAnno.ToString());
                        MettiValore(ref aux, riga.SedeRegione);
                        MettiValore(ref aux, riga.Codice);
                        MettiValore(ref aux, (riga.MeseAnno / 10000).ToString());
                        MettiValore(ref aux, (riga.MeseAnno % 10000).ToString());
                        MettiValore(ref aux, riga.Debito.ToString());
                        MettiValore(ref aux, riga.Credito.ToString());
                        MettiValore(ref aux, riga.Importo.ToString());
                        if (riga.DataVersamento != null)
                            MettiValore(ref aux, ((DateTime)riga.DataVersamento).ToShortDateString());
                        else
                            MettiValore(ref aux, "");
                        writer2.WriteLine(aux);
                    }
                }
                writer2.Flush();
                writer2.Close();
            }

            // This file has no record-type rows and no leading empty column. Bridator single header row
            // lists readable column names.
            nomefile = CalcolaPrefisso() + "CP-INTEGRAZIONI-COLLOCAMENTO.csv";
            using (StreamWriter writer2 = new StreamWriter(cartella + "\\" + nomefile))
            {
                // The 19 readable names match the 19 values in each row. Rows still end with the
                // trailing semicolon that MettiValore adds, which this header line does not have.
                string riga = "Riferimento del cliente;Codice azienda;Matricola;TipoPermessoSoggiorno;Numero Permesso;Scadenza permesso;Motivo Permesso;Questura";
                riga += ";Retributivo UNILAV;Stagionale;LavoroAgricolo  S/N;lavorazione Agricola;GG previste in Agricoltura;Posizione INAIL";
                riga += ";Codice CCNL UNILAV;Codice livello UNILAV;Tipologia contratto UNILAV;Codice ente UNILAV;Livello istruzione";
                writer2.WriteLine(riga);
                foreach (Aziende azienda in DatiExport.ListaAziende.Where(x => x.Selezione))
                {
                    ObservableCollection<DatiCollocamento> dati = provider.CaricaDatiCollocamento(azienda.Id);
                    foreach (DatiCollocamento dat in dati)
                    {
                        // Rows start directly with the customer reference, with no leading empty
                        // value.
                        riga = string.Empty;
                        MettiValore(ref riga, DatiExport.RiferimentoCliente);
                        MettiValore(ref riga, azienda.Codice.ToString());
                        MettiValore(ref riga, dat.Matricola.ToString());
                        MettiValore(ref riga, dat.TipoDocumentoEC);
                        MettiValore(ref riga, dat.NumeroDocumentoEC);
                        // The permit expiry uses the culture's short date format; null gives an
                        // empty column.
                        if (dat.ScadenzaPermessoEC != null)
                            MettiValore(ref riga, ((DateTime)dat.ScadenzaPermessoEC).ToShortDateString());
                        else
                            MettiValore(ref riga, "");
                        MettiValore(ref riga, dat.TipoPermessoEC);
                        MettiValore(ref riga, dat.QuesturaDocumentoEC);
                        MettiValore(ref riga, dat.Retributivo.ToString());
                        MettiValore(ref riga, dat.Stagionale);
                        MettiValore(ref riga, dat.Agricolo);
                        MettiValore(ref riga, dat.Lavorazione);
                        MettiValore(ref riga, dat.Giornate.ToString());
                        MettiValore(ref riga, dat.PosizioneINAIL);
                        MettiValore(ref riga, dat.CodiceCCNLUnilav);
                        MettiValore(ref riga, dat.CodiceLivelloUnilav);
                        MettiValore(ref riga, dat.TipologiaContrattoUnilav);
                        MettiValore(ref riga, dat.CodiceEnteUnilav);
                        MettiValore(ref riga, dat.LivelloIstruzione);
                        writer2.WriteLine(riga);
                    }
                }
                writer2.Flush();
                writer2.Close();
            }

            // The cursor reset and the completion message come only after the last file is closed.
            Mouse.OverrideCursor = Cursors.Arrow;
            MessageBox.Show("Fine esportazione!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            // The transfer-update prompt is skipped for the debug reference set in the
            // constructor. Otherwise Yes is the default, and AggiornaTravasiCP receives the whole
            // DatiExport.
            if (DatiExport.RiferimentoCliente != "ZENRELOR")
            {
                if (MessageBox.Show("Aggiorno i dati dei travasi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                    provider.AggiornaTravasiCP(DatiExport);
            }
            // The company list is replaced by a new load from the provider. This run's selection
            // can be restored from its JSON snapshot through RecuperaSelezione.
            DatiExport.ListaAziende = this.provider.CaricaAziende();
        }

        /// <summary>
        /// Returns the next file-number prefix, or an empty string when numbering is off. With
        /// PrefissoNumerico at 1 it returns 001- and leaves 2. Past 999 the number just gets more
        /// digits, as in 1000-. Each call uses up one number, so it must be called exactly once per
        /// file name.
        /// </summary>
        private string CalcolaPrefisso()
        {
            // When numbering is off the counter is not touched, so it stays at the 1 that Esporta
            // set.
            if (!(DatiExport.swPrefissoNumerico))
                return string.Empty;
            else
            {
                string prefisso = DatiExport.PrefissoNumerico.ToString("000") + "-";
                DatiExport.PrefissoNumerico++;
                return prefisso;
            }
        }

        /// <summary>
        /// Appends one value and its separator, so a row of n values has n semicolons, including a
        /// trailing one. C# concatenation treats null as empty, so null fields come out as empty
        /// columns. Values are not quoted, so a value containing ; or a line break must not occur
        /// if the columns are to line up.
        /// </summary>
        private void MettiValore(ref string riga, string valore)
        {
            riga += valore + ";";
        }

        /// <summary>
        /// Replaces the current selection with all companies of one studio. Every company is
        /// unselected first, then selected if its IdStudio equals the entered number, so entering 3
        /// leaves only studio-3 companies selected. Cancelling the box leaves the selection
        /// untouched.
        /// </summary>
        internal void SelezionaStudio()
        {
            InputBox box = new InputBox("Imposta lo studio", TipoTexbox.K4, 2);
            if (box.ShowDialog() && box.Valore != null)
            {
                // ValoreIntero is read only after the dialog has been confirmed with a non-null
                // value.
                int stud = box.ValoreIntero;
                foreach (Aziende azi in this.DatiExport.ListaAziende)
                {
                    azi.Selezione = false;
                    if (azi.IdStudio == stud)
                        azi.Selezione = true;
                }
            }
        }

        internal void ImportDefinizioni()
        {
            ObservableCollection<exportcp> lista = new ObservableCollection<exportcp>();
            // The chooser is filtered on csv. Cancelling, or choosing no file, returns before the
            // cursor is changed.
            string[] fileselected = Libreria.Varie.SceltaFile("csv");
            if (fileselected == null || fileselected.Count() == 0)
                return;
            Mouse.OverrideCursor = Cursors.Wait;
            foreach (string err in fileselected)
            {
                StreamReader reader = new StreamReader(err);
                string data = reader.ReadLine();
                // Only field 1 of the first line is used; the rest of that line is ignored.
                string[] id = data.Split(';');
                string sigla = id[1];
                data = reader.ReadLine();
                id = data.Split(';');
                data = reader.ReadLine();
                string[] riga = data.Split(';');
                // Index 0, the marker column, is skipped. Every id from index 1 on must parse as
                // an integer, and the id line must be at least as long as the description line.
                for (int i = 1; i < riga.Length; i++)
                {
                    provider.RegistraDefinizione(sigla, Convert.ToInt32(id[i]), riga[i]);
                }
                reader.Close();
            }
            Mouse.OverrideCursor = Cursors.Arrow;
            MessageBox.Show("Fine importazione definizioni!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }

        /// <summary>
        /// Replaces the whole DatiExport with one deserialized from a chosen JSON file, such as a
        /// snapshot written by Esporta. The property setter raises the change notification.
        /// </summary>
        internal void RecuperaSelezione()
        {
            // The chooser starts in the current directory, where Esporta writes its snapshots, and
            // only the first chosen file is read.
            string[] fileselected = Libreria.Varie.SceltaFile(Environment.CurrentDirectory, "json");
            // A null result returns with DatiExport unchanged.
            if (fileselected == null)
                return;
            string filename = fileselected[0];
            StreamReader reader = new StreamReader(filename);
            string jsonString = reader.ReadToEnd();
            reader.Close();
            DatiExport = JsonConvert.DeserializeObject<DatiExport>(jsonString);
        }

        /// <summary>
        /// Passes the whole DatiExport to the provider, which works on it directly; this method
        /// neither reloads nor raises any notification.
        /// </summary>
        internal void AziendeDaCedolini()
        {
            provider.AziendeDaCedolini(DatiExport);
        }
    }
}
