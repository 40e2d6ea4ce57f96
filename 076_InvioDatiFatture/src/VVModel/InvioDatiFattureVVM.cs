/*
 * Builds the invoice-data XML file for one period from ledger entries, checks those entries before
 * sending, and prints lists of them. The constructor loads lookup lists and sets a default year
 * and period, and CalcoloDateperiodo turns these into DataInizio and DataFine. ControlloDati runs
 * InizioControlloDati on a worker thread, and Telematico runs the same check directly before
 * building. Telematico may narrow ListaPN to entries of an earlier file, then InizioTelematico
 * fills DatiFatture through CreazioneClienti or CreazioneFornitori, and FineTelematico writes and
 * validates the file. Elenco reuses the same builders without writing to the ledger, and swPeriodo
 * blocks every action while the period is invalid.
 */
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using InvioDatiFatture.DataAccess;
using InvioDatiFatture.Model;
using LibreriaContabilita;
using LibreriaContabilita.DataAccess;
using LibreriaContabilita.Model;
using System;
using System.Collections.Generic;
using System.ComponentModel;

using System.Linq;
using System.Xml.Serialization;
using Libreria;
using ControlliTelematici.VVModel;
using System.Windows;
using System.Collections.ObjectModel;
using System.Windows.Controls;
using Controlli;
using System.IO;
using Main;

namespace InvioDatiFatture.VVModel
{
    /// <summary>
    /// State is shared between methods: ListaPN is reloaded or filtered by each step and then read
    /// by the builders, ErroriElaborazioni collects text across a whole run, and the sw flags on
    /// causals, VAT codes and counterparties are set during a check and read later by StampaErrori.
    /// The methods therefore depend on the order in which they are called.
    /// </summary>
    public class InvioDatiFattureVVM : INotifyPropertyChanged
    {

        /// <summary>
        /// Source for activities, counterparties, studies, sectionals, ledger entries, the per-year
        /// town list and the legal representative.
        /// </summary>
        private DataAccess.InvioDatiFattureProvider provider;

        public Stack<UserControl> ListaUC;

        public Dgcontabilita DgContabilita { get; set; }

        public Aziende AziendaCorrente { get; set; }

        private ObservableCollection<Aziendeattivita> listaattivita;
        /// <summary>
        /// The constructor makes the first activity the current one. The check looks up each
        /// entry's activity here to reach its yearly data for AnnoInvio.
        /// </summary>
        public ObservableCollection<Aziendeattivita> ListaAttivita
        {
            get { return listaattivita; }
            set { listaattivita = value; OnPropertyChanged("ListaAttivita"); }
        }

        private Aziendeattivita attivitacorrente;
        public Aziendeattivita AttivitaCorrente
        {
            get { return attivitacorrente; }
            set { attivitacorrente = value; OnPropertyChanged("AttivitaCorrente"); }
        }

        /// <summary>
        /// Set by the builders to the number of documents written. FineTelematico treats zero as
        /// nothing to send, except for a cancellation.
        /// </summary>
        public int NumeroRighi { get; set; }

        /// <summary>
        /// Every entry's Contropartita must match an Id in this list, because the lookups use
        /// First() and throw when nothing matches. swControllo on these items is cleared at the
        /// start of each check and marks the counterparties that StampaErrori prints.
        /// </summary>
        public ObservableCollection<ClientiFornitori> ListaClientiFornitori { get; set; }

        /// <summary>
        /// Filled by InizioElenco with one row for each summary line of each document, then printed
        /// by FineElenco.
        /// </summary>
        public ObservableCollection<ElencoDocumenti> ElencoDocumenti { get; set; }

        /// <summary>
        /// The default IdStudio is the first study whose Id is not zero, so the list must contain
        /// one.
        /// </summary>
        public ObservableCollection<InvioDatiFatture.Model.Studio> ListaStudi { get; set; }

        /// <summary>
        /// An entry's sectional is found by matching RegistroIVA and SezionaleIVA from its causal,
        /// and it may be missing.
        /// </summary>
        public ObservableCollection<Sezionaliiva> ListaSezionali { get; set; }

        public ObservableCollection<Modellicontabili> ListaModelli { get; set; }


        /// <summary>
        /// Fixed code lists filled in the constructor. Their codes are the values tested later in
        /// TipoSoggettoInvio, TipoTelematico, SceltaDocumenti and TipoFornitore.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipoSoggetti { get; set; }

        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipoTelematico { get; set; }

        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaSceltaDocumenti { get; set; }

        /// <summary>
        /// During a check, swEsportaPN on a causal marks one that has no document type. Those
        /// causals are listed in the summary and make the check fail.
        /// </summary>
        public ObservableCollection<Causalicontabili> ListaCausali { get; set; }

        /// <summary>
        /// During a check, swAppoggio on a VAT code marks a code that is listed under the nature
        /// section of the summary and makes the check fail.
        /// </summary>
        public ObservableCollection<Codiciiva> ListaCodiciIva { get; set; }

        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipoFornitore { get; set; }

        /// <summary>
        /// Replaced by LeggiComuni for AnnoInvio. The check reads CodiceIntra here for foreign
        /// towns.
        /// </summary>
        public ObservableCollection<InvioDatiFatture.Model.ComuniAnno> ListaComuniAnno { get; set; }


        private int annoinvio;
        /// <summary>
        /// Setting the year does not change DataInizio, DataFine or ListaComuniAnno by itself.
        /// CalcoloDateperiodo and LeggiComuni must be called to match it.
        /// </summary>
        public int AnnoInvio
        {
            get { return annoinvio; }
            set { annoinvio = value; OnPropertyChanged("AnnoInvio"); }
        }

        /// <summary>
        /// Written only by CalcoloDateperiodo. ControlloDati, Telematico, Sblocco and Elenco return
        /// at once while it is false.
        /// </summary>
        public bool swPeriodo { get; set; }

        private int trimestreainvio;
        /// <summary>
        /// Its meaning depends on the year. For 2017 and 2018 it is a half-year (1 or 2), for 2019
        /// and 2020 a month (1 to 12), and for other years a quarter (1 to 4).
        /// </summary>
        public int TrimestreInvio
        {
            get { return trimestreainvio; }
            set { trimestreainvio = value; OnPropertyChanged("TrimestreInvio"); }
        }

        private string tiposoggettoinvio;
        /// <summary>
        /// "C" or "F". It is passed to the entry query and selects the clients builder or the
        /// suppliers builder.
        /// </summary>
        public string TipoSoggettoInvio
        {
            get { return tiposoggettoinvio; }
            set { tiposoggettoinvio = value; OnPropertyChanged("TipoSoggettoInvio"); }
        }

        private bool swinvionumerodocumento;
        /// <summary>
        /// Used only by the suppliers builder: when false, every document number is written as "0".
        /// </summary>
        public bool swInvioNumeroDocumento
        {
            get { return swinvionumerodocumento; }
            set { swinvionumerodocumento = value; OnPropertyChanged("swInvioNumeroDocumento"); }
        }

        private int idstudio;
        /// <summary>
        /// When it is not zero, Telematico takes the file name's tax code from this study, unless
        /// TipoFornitore is something other than "10".
        /// </summary>
        public int IdStudio
        {
            get { return idstudio; }
            set { idstudio = value; OnPropertyChanged("IdStudio"); }
        }

        private string tipofornitore;
        /// <summary>
        /// "01" or "10". Any value other than "10" makes the company's own tax code the one used in
        /// the file name.
        /// </summary>
        public string TipoFornitore
        {
            get { return tipofornitore; }
            set { tipofornitore = value; OnPropertyChanged("TipoFornitore"); }
        }

        private string sceltadocumenti;
        /// <summary>
        /// Chooses entries by whether they already carry a file name: "N" only entries without one,
        /// "V" only entries with one, "P" entries picked from an earlier file, "T" all entries.
        /// </summary>
        public string SceltaDocumenti
        {
            get { return sceltadocumenti; }
            set { sceltadocumenti = value; OnPropertyChanged("SceltaDocumenti"); }
        }

        private string tipotelematico;
        /// <summary>
        /// "O" for an ordinary file, "S" for a replacement and "A" for a cancellation. "S" and "A"
        /// need the number of an earlier file.
        /// </summary>
        public string TipoTelematico
        {
            get { return tipotelematico; }
            set { tipotelematico = value; OnPropertyChanged("TipoTelematico"); }
        }

        private bool swescludianagrafica;
        /// <summary>
        /// When true, the builders write no AltriDatiIdentificativi block, and the check skips the
        /// name, address and CAP tests.
        /// </summary>
        public bool swEscludiAnagrafica
        {
            get { return swescludianagrafica; }
            set { swescludianagrafica = value; OnPropertyChanged("swEscludiAnagrafica"); }
        }

        private bool swabilita;
        /// <summary>
        /// False while a worker runs. The completion handlers set it back to true.
        /// </summary>
        public bool swAbilita
        {
            get { return swabilita; }
            set { swabilita = value; OnPropertyChanged("swAbilita"); }
        }

        private bool swesitocontrollo;
        /// <summary>
        /// Reset to true at the start of each check and cleared by blocking errors. Some messages,
        /// such as a missing document number or an excluded counterparty, are listed without
        /// clearing it. Telematico builds only when it stays true.
        /// </summary>
        public bool swEsitoControllo
        {
            get { return swesitocontrollo; }
            set { swesitocontrollo = value; OnPropertyChanged("swEsitoControllo"); }
        }

        private DateTime dataregistrazione;
        /// <summary>
        /// The builders update this for each entry they reach, so after a failure it shows the last
        /// entry processed.
        /// </summary>
        public DateTime DataRegistrazione
        {
            get { return dataregistrazione; }
            set { dataregistrazione = value; OnPropertyChanged("DataRegistrazione"); }
        }

        private int numeroregistrazione;
        /// <summary>
        /// Updated by the builders together with DataRegistrazione for each entry they process.
        /// </summary>
        public int NumeroRegistrazione
        {
            get { return numeroregistrazione; }
            set { numeroregistrazione = value; OnPropertyChanged("NumeroRegistrazione"); }
        }

        private string causaleregistrazione;
        /// <summary>
        /// The code of the causal of the entry being built.
        /// </summary>
        public string CausaleRegistrazione
        {
            get { return causaleregistrazione; }
            set { causaleregistrazione = value; OnPropertyChanged("CausaleRegistrazione"); }
        }

        private ObservableCollection<Primanota> listapn;
        /// <summary>
        /// LetturaMovimentiPN reloads it, and Telematico and InizioTelematico replace it with
        /// filtered copies. The builders depend on entries of one counterparty being next to each
        /// other, which the sort in LetturaMovimentiPN provides.
        /// </summary>
        public ObservableCollection<Primanota> ListaPN
        {
            get { return listapn; }
            set { listapn = value; OnPropertyChanged("ListaPN"); }
        }

        private string errorielaboraazioni;
        /// <summary>
        /// Collects one message per line. The check, the build and the list each empty it at their
        /// start.
        /// </summary>
        public string ErroriElaborazioni
        {
            get { return errorielaboraazioni; }
            set { errorielaboraazioni = value; OnPropertyChanged("ErroriElaborazioni"); }
        }

        private DateTime datainizio;
        /// <summary>
        /// Set by CalcoloDateperiodo. It bounds the entry query together with DataFine.
        /// </summary>
        public DateTime DataInizio
        {
            get { return datainizio; }
            set { datainizio = value; OnPropertyChanged("DataInizio"); }
        }

        private DateTime datafine;
        public DateTime DataFine
        {
            get { return datafine; }
            set { datafine = value; OnPropertyChanged("DataFine"); }
        }

        private int idfile;

        /// <summary>
        /// When it is not zero and the file is a replacement, the builders add a Rettifica with
        /// this value. A cancellation always writes it into the ANN block.
        /// </summary>
        public int IdFile
        {
            get { return idfile; }
            set { idfile = value; OnPropertyChanged("IdFile"); }
        }

        /// <summary>
        /// Built as "IT", the uppercase tax code, "_DF_" and the progressive as five digits, so
        /// progressive 42 gives "..._DF_00042". Entries are stamped with this name and the saved
        /// XML takes it as its name.
        /// </summary>
        public string NomeFileInvio { get; set; }

        /// <summary>
        /// Telematico first stores here the earlier file number typed by the user. InizioTelematico
        /// then replaces it with a new number from GetNumerazione.
        /// </summary>
        public int ProgressivoInvio { get; set; }

        /// <summary>
        /// Set by Telematico from the chosen study or from the company, in uppercase.
        /// </summary>
        public string CodiceFiscale { get; set; }


        // il file che viene creato
        public DatiFatturaType DatiFatture { get; set; }


        /// <summary>
        /// Needs a current company id, at least one activity and at least one study with a non-zero
        /// Id, because Value and First() throw otherwise. The defaults must be set before
        /// CalcoloDateperiodo runs, since it reads AnnoInvio and TrimestreInvio.
        /// </summary>
        public InvioDatiFattureVVM(InvioDatiFattureProvider provider)
        {
            this.provider = provider;

            // Nullable Value throws when no current company is set, so the view-model cannot be
            // built without one.
            AziendaCorrente = RicercaAziendaProvider.GetAzienda(Libreria.InfoGlobali.IdAziendaCorrente.Value);

            DgContabilita = ArchiviProvider.GetDgContabilita();

            ListaTipoSoggetti = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaTipoSoggetti.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "C", Descrizione = "Clienti" });
            ListaTipoSoggetti.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "F", Descrizione = "Fornitori" });

            ListaTipoFornitore = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaTipoFornitore.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "01", Descrizione = "Soggetto che invia la propria comunicazione" });
            ListaTipoFornitore.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "10", Descrizione = "Intermediari" });

            ListaTipoTelematico = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaTipoTelematico.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "O", Descrizione = "Comunicazione ordinaria" });
            ListaTipoTelematico.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "S", Descrizione = "Comunicazione sostitutiva" });
            ListaTipoTelematico.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "A", Descrizione = "Comunicazione da annullare" });

            ListaSceltaDocumenti = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaSceltaDocumenti.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "N", Descrizione = "Documenti mai inviati" });
            ListaSceltaDocumenti.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "V", Descrizione = "Documenti già inviati" });
            ListaSceltaDocumenti.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "P", Descrizione = "Reinvio parziale" });
            ListaSceltaDocumenti.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "T", Descrizione = "Tutti" });

            ListaAttivita = this.provider.CaricaAttivita();
            // The activity list must not be empty, or First() throws here.
            AttivitaCorrente = ListaAttivita.First();

            ListaClientiFornitori = provider.GetClientiFornitori();

            ListaStudi = this.provider.LeggiStudi();

            ListaSezionali = provider.GetSezionali();

            ListaModelli = ArchiviProvider.LeggiModelliCausali(AziendaCorrente.StrutturaBilancio);

            ListaCausali = ArchiviProvider.GetCausali(false);

            ListaCodiciIva = ArchiviProvider.GetCodiciIva();

            swAbilita = true;

            // The company's current fiscal year is the starting year, and the period starts at 1.
            AnnoInvio = AziendaCorrente.EsercizioCorrente.Value;
            TrimestreInvio = 1;

            // From January to June the previous year is proposed with period 2. From July to
            // December the starting year and period 1 stay. For example, with a current fiscal
            // year of 2022 in March, AnnoInvio becomes 2021 and TrimestreInvio 2, which
            // CalcoloDateperiodo turns into the April to June quarter.
            switch (DateTime.Now.Month)
            {
                case 1:
                case 2:
                case 3:
                case 4:
                case 5:
                case 6:
                    AnnoInvio--;
                    TrimestreInvio = 2;
                    break;
                case 7:
                case 8:
                case 9:
                case 10:
                case 11:
                case 12:
                    break;
                default:
                    break;
            }

            TipoSoggettoInvio = "C";
            swInvioNumeroDocumento = true;
            TipoTelematico = "O";
            SceltaDocumenti = "T";
            // The study with Id zero is skipped. If no other study exists, First() throws.
            IdStudio = ListaStudi.Where(x => x.Id != 0).First().Id;
            TipoFornitore = "01";
            swEscludiAnagrafica = true;

            // Sets DataInizio, DataFine and swPeriodo from the defaults above. An invalid period
            // shows a message and leaves swPeriodo false.
            CalcoloDateperiodo();

            // Loaded after AnnoInvio has its final value, because the town list depends on the
            // year.
            LeggiComuni();
        }

        /// <summary>
        /// Replaces the whole list for AnnoInvio. The property raises no change notification, so a
        /// bound view does not see the new list by itself.
        /// </summary>
        internal void LeggiComuni()
        {
            ListaComuniAnno = provider.GetStati(AnnoInvio);
        }

        /// <summary>
        /// Does nothing while the period is invalid. Otherwise it disables the commands and runs
        /// InizioControlloDati on a BackgroundWorker, and FineControlloDati enables them again.
        /// </summary>
        public void ControlloDati()
        {
            if (!this.swPeriodo) return;

            swAbilita = false;
            BackgroundWorker worker = new BackgroundWorker();
            worker.DoWork += new DoWorkEventHandler(InizioControlloDati);
            worker.RunWorkerCompleted += new RunWorkerCompletedEventHandler(FineControlloDati);
            worker.RunWorkerAsync();
        }

        /// <summary>
        /// Worker entry point that only forwards to the check.
        /// </summary>
        void InizioControlloDati(object sender, DoWorkEventArgs e)
        {
            InizioControlloDati();
        }

        /// <summary>
        /// Reloads the period's entries, then checks each entry and its counterparty, causal and
        /// VAT lines. It appends messages to ErroriElaborazioni and clears swEsitoControllo on
        /// blocking errors. At the end it lists the causals and VAT codes marked during the loop.
        /// Telematico also calls it directly, on the calling thread.
        /// </summary>
        void InizioControlloDati()
        {
            this.swEsitoControllo = true;
            this.ErroriElaborazioni = string.Empty;
            // The entries are read again here, so the check always matches the current year, dates
            // and subject type.
            LetturaMovimentiPN();

            // Marks left by a previous check are cleared, so the summary and StampaErrori reflect
            // only this run.
            foreach (var c in ListaCausali)
            {
                c.swEsportaPN = false;
            }

            foreach(Codiciiva c in ListaCodiciIva)
            {
                c.swAppoggio = false;
            }

            foreach (var c in ListaClientiFornitori)
            {
                c.swControllo = false;
            }

            // Each entry is checked on its own, so a counterparty with several entries can produce
            // the same message several times.
            foreach (var item in ListaPN)
            {
                var pn = item;

                // First() throws if the entry's activity or bridator data for the send year is missing,
                // and that failure ends the whole check on the worker thread.
                Aziendeattivitadatiannuali aadati = ListaAttivita.OrderBy(x => x.Codice).Where(x => x.Id == pn.IdAttivita).First().ListaEsercizi.Where(x => x.Anno == this.AnnoInvio).First();
                // First() throws when the entry's causal is not in ListaCausali.
                Causalicontabili causale = ListaCausali.Where(x => x.Id == pn.IdCausaleContabile).First();
                // Can be null when no sectional matches, and every test that uses it checks for
                // null first.
                Sezionaliiva sezionale = ListaSezionali.Where(x => x.RegistroIVA == causale.RegistroIVA && x.Sezionale == causale.SezionaleIVA).FirstOrDefault();

                ClientiFornitori clifor = ListaClientiFornitori.Where(x => x.Id == pn.Contropartita).First();
                // The master data is read again for each entry, not once per counterparty.
                Anagrafica anagraficaclifor = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(clifor.IdAnagrafica);

                // For send years after 2018 only counterparties whose legal town code starts with
                // "Z" are checked, and the others are skipped without a message. The builders
                // apply the same test, so the check and the file cover the same counterparties.
                if (this.AnnoInvio > 2018 && ( anagraficaclifor.ComuneLegale == null || !anagraficaclifor.ComuneLegale.StartsWith("Z")))
                {
                    continue;
                }

                // An excluded counterparty gets a message but does not fail the check.
                if (SoggettoEscluso(clifor))
                {
                    continue;
                }

                // Applies only to entries whose TipoContropartita is "F".
                if (FornitoreCodiceFiscale(clifor, pn.TipoContropartita))
                {
                    continue;
                }

                // Skips a counterparty whose VAT number looks like an association code. That case
                // also fails the check inside SoggettoAssociazione.
                if (SoggettoAssociazione(clifor, anagraficaclifor))
                {
                    continue;
                }

                // A missing document number is listed but does not clear swEsitoControllo.
                if (string.IsNullOrEmpty(pn.NumeroDocumento)) this.ErroriElaborazioni += "Registrazione senza numero documento : " + pn.DataRegistrazione.ToShortDateString() + " - " + pn.NumeroRegistrazione.ToString() + Environment.NewLine;

                // controllo se manca il tipo documento
                if (string.IsNullOrEmpty(causale.TipoDocumento)) causale.swEsportaPN = true;
                // When both the causal and the entry lack a type, tipodocumento stays empty, and
                // the type tests below treat it as a type not in their lists.
                string tipodocumento = causale.TipoDocumento;
                // A document type set on the entry overrides the one on bridator posting template.
                if (!string.IsNullOrEmpty(pn.TipoDocumento)) tipodocumento = pn.TipoDocumento;


                // controllo nazione del fornitore con il tipo documento
                if (sezionale!= null && sezionale.swIntraAcquisti == true && causale.RegistroIVA == "A")
                {
                    // An intra-EU purchase sectional on the "A" register accepts only TD10, TD11
                    // and TD04. Any other type is listed but does not fail the check.
                    if (tipodocumento != "TD10" && tipodocumento != "TD11" && tipodocumento != "TD04")
                    {
                        this.ErroriElaborazioni += "Tipo documento non coerente con nazione : " + pn.DataRegistrazione.ToShortDateString() + " - " + pn.NumeroRegistrazione.ToString() + " - " + clifor.Codice.ToString() + " - " + clifor.RagionprineVane + Environment.NewLine;
                    }
                }

                // controllo documento duplicato (numerocon piu spazi)
                Primanota pnduplicato = new();
                // A duplicate is another entry with the same counterparty, the same trimmed
                // number, the same document date, a different Id and the same effective document
                // type. For example, "12 " and "12" match after Trim. Each entry of a pair finds
                // the other, so a pair is reported twice.
                bool swtrovato = false;
                if (!string.IsNullOrEmpty(pn.NumeroDocumento))
                {
                    // Searches all of ListaPN for every entry, so the time grows with the square
                    // of the number of entries.
                    foreach (var item1 in ListaPN.Where(x => x.Contropartita == pn.Contropartita && x.NumeroDocumento != null && x.NumeroDocumento.Trim() == pn.NumeroDocumento.Trim() && x.DataDocumento == pn.DataDocumento && x.Id != pn.Id ))
                    {
                        Causalicontabili causaleduplicato = ListaCausali.Where(x => x.Id == item1.IdCausaleContabile).First();

                        string tipodocumento1 = causaleduplicato.TipoDocumento;
                        // The entry's own type overrides its causal's type here too, as it does
                        // for the current entry.
                        if (!string.IsNullOrEmpty(item1.TipoDocumento)) tipodocumento1 = item1.TipoDocumento;

                        // When several entries match, the last one found is the one reported.
                        if (tipodocumento1 == tipodocumento)
                        {
                            pnduplicato = item1;
                            swtrovato = true;
                        }
                    }
                    // Without a match the placeholder is discarded, so it cannot be reported as a
                    // duplicate.
                    if (!swtrovato)
                        pnduplicato = null;


                    // The Id test also guards against a match whose Id is zero.
                    if (pnduplicato != null && pnduplicato.Id != 0)
                    {
                        this.ErroriElaborazioni += "Documento duplicato " + pn.DataRegistrazione.ToShortDateString() + " - " + pn.NumeroRegistrazione.ToString()   + 
                            " - " + pn.DataDocumento.Value.ToShortDateString() + " - " + pn.NumeroDocumento + "   -   "  +
                            pnduplicato.DataRegistrazione.ToShortDateString() + " - " + pnduplicato.NumeroRegistrazione.ToString() + Environment.NewLine;
                        // A duplicate document fails the check.
                        this.swEsitoControllo = false;
                    }
                }


                // Applies only to subjects that are not natural persons.
                if (!GestioneAnagrafica.Varie.PersonaFisica(anagraficaclifor.TipoSoggetto))
                {
                    // verifico se inserita partita IVA
                    if (string.IsNullOrEmpty(anagraficaclifor.PartitaIva) && !string.IsNullOrEmpty(anagraficaclifor.ComuneLegale) && !anagraficaclifor.ComuneLegale.StartsWith("Z") &&
                        !string.IsNullOrEmpty(anagraficaclifor.CodiceFiscale) && !anagraficaclifor.CodiceFiscale.StartsWith("8") && !anagraficaclifor.CodiceFiscale.StartsWith("9"))
                    {
                        // Fails when an Italian-town subject has a tax code not starting with "8"
                        // or "9" and no VAT number.
                        this.ErroriElaborazioni += "Persona giuridica senza Partita IVA " + clifor.Codice.ToString() + " - " + clifor.RagionprineVane + Environment.NewLine;
                        this.swEsitoControllo = false;
                        clifor.swControllo = true;
                    }
                }

                // controllo clienti esteri
                Comuni comunecifor = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.Where(x => x.CodiceCatastale == anagraficaclifor.ComuneLegale).FirstOrDefault();
                // The type tests below need both a legal town code and a matching entry in the
                // general town list.
                if (!string.IsNullOrEmpty(anagraficaclifor.ComuneLegale))
                {
                    // controllo tipo documento
                    if (comunecifor != null)
                    {
                        ComuniAnno comuneanno = null;
                        // comuneanno is looked up only for foreign codes starting with "Z", and
                        // stays null for Italian towns.
                        if (anagraficaclifor.ComuneLegale.StartsWith("Z")) comuneanno = ListaComuniAnno.Where(x => x.CodiceCatastale == anagraficaclifor.ComuneLegale).FirstOrDefault();

                        // inserito tipo documento per estero
                        if (anagraficaclifor.ComuneLegale.StartsWith("Z") && comuneanno != null)
                        {

                            // inserito tipo documento intra UE e non è stabile organizzazione
                            if (!string.IsNullOrEmpty(comuneanno.CodiceIntra) && (tipodocumento != "TD10" && tipodocumento != "TD11" && tipodocumento != "TD04" && tipodocumento != "TD05") && causale.RegistroIVA == "A" && anagraficaclifor.swDomicilioStabileOrganizzazione != true)
                            {
                                // A foreign counterparty with an intra code, on the "A" register
                                // and without the permanent-establishment flag, must use TD10,
                                // TD11, TD04 or TD05.
                                this.ErroriElaborazioni += "Tipo documento non coerente " + pn.DataRegistrazione.ToShortDateString() + " - " + pn.NumeroRegistrazione.ToString() + "  " + clifor.Codice.ToString() + " - " + clifor.RagionprineVane + Environment.NewLine;
                                this.swEsitoControllo = false;
                            }
                            // inserito tipo documento estero extraUE
                            if (string.IsNullOrEmpty(comuneanno.CodiceIntra) && (tipodocumento == "TD10" || tipodocumento == "TD11") && causale.RegistroIVA == "A")
                            {
                                // A foreign counterparty without an intra code on the "A" register
                                // may not use TD10 or TD11.
                                this.ErroriElaborazioni += "Tipo documento non coerente " + pn.DataRegistrazione.ToShortDateString() + " - " + pn.NumeroRegistrazione.ToString() + "  " + clifor.Codice.ToString() + " - " + clifor.RagionprineVane + Environment.NewLine;
                                this.swEsitoControllo = false;
                            }

                        }
                        else
                        {
                            // Reached for Italian towns, and for foreign towns missing from
                            // ListaComuniAnno, and tests the type against TD10 and TD11.
                            if (tipodocumento == "TD10" || tipodocumento == "TD11" && causale.RegistroIVA == "A")
                            {
                                this.ErroriElaborazioni += "Tipo documento non coerente " + pn.DataRegistrazione.ToShortDateString() + " - " + pn.NumeroRegistrazione.ToString() + "  " + clifor.Codice.ToString() + " - " + clifor.RagionprineVane + Environment.NewLine;
                                this.swEsitoControllo = false;
                            }
                        }
                    }
                }


                // The condition works out as "town missing, or town Italian". A counterparty in a
                // foreign town may therefore lack both a VAT number and a tax code.
                if (string.IsNullOrEmpty(anagraficaclifor.PartitaIva) && string.IsNullOrEmpty(anagraficaclifor.CodiceFiscale) && 
                    (!(anagraficaclifor.ComuneLegale == null || anagraficaclifor.ComuneLegale.StartsWith("Z")) || anagraficaclifor.ComuneLegale == null))
                {
                    this.ErroriElaborazioni += "Manca partita IVA e/o codice fiscale su clifor " + clifor.Codice.ToString() + " - " + clifor.RagionprineVane + Environment.NewLine;
                    this.swEsitoControllo = false;
                    clifor.swControllo = true;
                }

                // controllo sulla partirta iva
                if (!string.IsNullOrEmpty(anagraficaclifor.PartitaIva) && !string.IsNullOrEmpty(anagraficaclifor.ComuneLegale) && !anagraficaclifor.ComuneLegale.StartsWith("Z"))
                {
                    // A VAT number is checked only for Italian towns, using the same Validita
                    // routine as tax codes.
                    if (!GestioneAnagrafica.Varie.CodiceFiscale.Validita(anagraficaclifor.PartitaIva))
                    {
                        this.ErroriElaborazioni += "Partita IVA errata su clifor " + clifor.Codice.ToString() + " - " + clifor.RagionprineVane + Environment.NewLine;
                        this.swEsitoControllo = false;
                        clifor.swControllo = true;
                    }
                }

                // controllo sul codice fiscale
                if (!string.IsNullOrEmpty(anagraficaclifor.CodiceFiscale) && !GestioneAnagrafica.Varie.CodiceFiscale.Validita(anagraficaclifor.CodiceFiscale))
                {
                    // A tax code is checked wherever the counterparty is located.
                    this.ErroriElaborazioni += "Codice Fiscale errato su clifor " + clifor.Codice.ToString() + " - " + clifor.RagionprineVane + Environment.NewLine;
                    this.swEsitoControllo = false;
                    clifor.swControllo = true;
                }

                // controllo sul comune legale
                Comuni comunelegale = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.Where(x => x.CodiceCatastale == anagraficaclifor.ComuneLegale).FirstOrDefault();
                // The condition works out as "town not found and the counterparty's VAT number is
                // not 99999999999". An empty VAT number therefore also needs a town. The VAT
                // number tested is the one on the counterparty, not the one in the master data.
                if (comunelegale == null && ((!string.IsNullOrEmpty(clifor.PartitaIva) && clifor.PartitaIva != "99999999999") || string.IsNullOrEmpty(clifor.PartitaIva)))
                {
                    this.ErroriElaborazioni += "Manca comune legale su clifor " + clifor.Codice.ToString() + " - " + clifor.RagionprineVane + Environment.NewLine;
                    this.swEsitoControllo = false;
                    clifor.swControllo = true;
                }
                // The code "Z000" is rejected even when it exists in the town list.
                if (comunelegale != null && anagraficaclifor.ComuneLegale== "Z000")
                {
                    this.ErroriElaborazioni += "Comune legale errato su clifor " + clifor.Codice.ToString() + " - " + clifor.RagionprineVane + Environment.NewLine;
                    this.swEsitoControllo = false;
                    clifor.swControllo = true;
                }

                // These tests run only when identifying data will be written to the file.
                if (!swEscludiAnagrafica)
                {
                    // A natural person needs both a surname and a first name, and any other
                    // subject needs a company name.
                    if (GestioneAnagrafica.Varie.PersonaFisica(anagraficaclifor.TipoSoggetto))
                    {
                        if (string.IsNullOrEmpty(anagraficaclifor.Cognome))
                        {
                            this.ErroriElaborazioni += "Manca cognome su clifor " + clifor.Codice.ToString() + " - " + clifor.RagionprineVane + Environment.NewLine;
                            this.swEsitoControllo = false;
                            clifor.swControllo = true;
                        }

                        if (string.IsNullOrEmpty(anagraficaclifor.Nome))
                        {
                            this.ErroriElaborazioni += "Manca nome su clifor " + clifor.Codice.ToString() + " - " + clifor.RagionprineVane + Environment.NewLine;
                            this.swEsitoControllo = false;
                            clifor.swControllo = true;
                        }
                    }
                    else
                    {
                        if (string.IsNullOrEmpty(anagraficaclifor.RagionprineVane))
                        {
                            this.ErroriElaborazioni += "Manca ragione sociale su clifor " + clifor.Codice.ToString() + " - " + clifor.RagionprineVane + Environment.NewLine;
                            this.swEsitoControllo = false;
                            clifor.swControllo = true;
                        }
                    }

                    // do errori indirizzo residenza,comune residenza e cap
                    if (string.IsNullOrEmpty(anagraficaclifor.IndirizzoLegale))
                    {
                        // A missing address is listed and flags the counterparty, but it does not
                        // fail the check, because the file writes "Dato assente" in bridator place.
                        this.ErroriElaborazioni += "Manca indirizzo " + clifor.Codice.ToString() + " - " + clifor.RagionprineVane + Environment.NewLine;
                        // The counterparty is still flagged, so it appears in StampaErrori.
                        clifor.swControllo = true;
                    }
                    // The CAP is checked only for Italian towns, and only when it is filled in.
                    // "00100 " passes after Trim, while "0010" fails.
                    if (!string.IsNullOrEmpty(anagraficaclifor.ComuneLegale) && !anagraficaclifor.ComuneLegale.StartsWith("Z"))
                    {
                        if (!string.IsNullOrEmpty(anagraficaclifor.CapLegale))
                        {
                            if (anagraficaclifor.CapLegale.Trim().Length != 5)
                            {
                                this.ErroriElaborazioni += "Cap errato su clifor " + clifor.Codice.ToString() + " - " + clifor.RagionprineVane + Environment.NewLine;
                                this.swEsitoControllo = false;
                                clifor.swControllo = true;
                            }
                        }
                    }
                }


                // controllo codici iva
                foreach (var item2 in pn.ListaIva)
                {
                    // The loop variable is copied so that the lambda below captures a fresh
                    // variable for each line.
                    var pni = item2;

                    // First() throws when the line's VAT code is not in ListaCodiciIva.
                    Codiciiva codiva = ListaCodiciIva.Where(x => x.Codice == pni.CodiceIva).First();

                    // natura del codice iva
                    if (string.IsNullOrEmpty(codiva.Natura))
                    {
                        // For a code without a nature, a zero or missing tax amount marks it. The
                        // final summary then fails the check.
                        if (pni.Imposta.IsNullOrZero()) codiva.swAppoggio = true;
                        // A code without a nature is also marked when the causal is reverse charge
                        // and the code is set for self-invoicing.
                        if (causale.swReverseCharge == true && codiva.AutofatturaReverseCharge)  codiva.swAppoggio = true;
                        // A code without a nature is also marked when it has a travel-agency value
                        // and the activity's yearly VAT regime is "T".
                        if (!string.IsNullOrEmpty(codiva.AgenziaViaggi) && aadati.RegimeIVA == "T") codiva.swAppoggio = true;

                        // controllo se la nato non e corretta con la natura
                        if (sezionale != null && (sezionale.swIntraAcquisti == true || sezionale.swIntraVendite == true))
                        {
                            // An intra sectional with a code that has no nature fails the check at
                            // once, besides marking the code.
                            this.ErroriElaborazioni += "Natura codice IVA non coerente " + pn.DataRegistrazione.ToShortDateString() + " - " + pn.NumeroRegistrazione.ToString() + "  " + clifor.Codice.ToString() + " - " + clifor.RagionprineVane + Environment.NewLine;
                            this.swEsitoControllo = false;
                            codiva.swAppoggio = true;
                        }
                    }

                    // controllo se natura N6 e dati non corretti incongruenza 2021
                    if (pn.RegistroIva == "A" && (!string.IsNullOrEmpty(codiva.Natura) && codiva.Natura.StartsWith("N6") && (!codiva.Aliquota.IsNullOrZero() && pni.Imposta.IsNullOrZero())))
                    {
                        // On the "A" register, an N6 code with a non-zero rate but zero tax on the
                        // line fails the check.
                        this.ErroriElaborazioni += "Natura N6 presente a fronte di Aliquota diversa da zero ed imposta uguale a zero " + 
                            pn.DataRegistrazione.ToShortDateString() + " - " + pn.NumeroRegistrazione.ToString() + "  " + clifor.Codice.ToString() + " - " + clifor.RagionprineVane + Environment.NewLine;
                        this.swEsitoControllo = false;
                    }

                    // controllo se c'è la natura e l'aliquota non è zero
                    if (!codiva.Aliquota.IsNullOrZero() && pni.Imposta.IsNullOrZero() && !string.IsNullOrEmpty(codiva.Natura) && codiva.Natura != "N5")
                    {
                        // A nature other than N5 together with a non-zero rate and zero tax fails
                        // the check and marks the code. N6 lines on purchases can therefore
                        // produce both this message and the one above.
                        this.ErroriElaborazioni += "Natura presente a fronte di Aliquota diversa da zero  " + pn.DataRegistrazione.ToShortDateString() + " - " + pn.NumeroRegistrazione.ToString() + "  " + clifor.Codice.ToString() + " - " + clifor.RagionprineVane + Environment.NewLine;
                        this.swEsitoControllo = false;
                        codiva.swAppoggio = true;
                    }

                    // controllo se registro vendite con imposta diversa da zero e natura presente
                    if (pn.RegistroIva =="V" && !pni.Imposta.IsNullOrZero() && !string.IsNullOrEmpty(codiva.Natura) && codiva.Natura !="N0") codiva.swAppoggio = true;
                }

            }

            // A blank line separates the entry messages from the summary sections, and it is added
            // only when something failed.
            if (!this.swEsitoControllo) this.ErroriElaborazioni += Environment.NewLine;

            // Any causal marked during the loop fails the check and is listed, sorted by code and
            // padded to ten characters.
            if (ListaCausali.Where(x => x.swEsportaPN == true).Count() > 0)
            {
                this.swEsitoControllo = false;

                this.ErroriElaborazioni += "Causali con tipo documento mancante" + Environment.NewLine;
                foreach (var item in ListaCausali.Where(x => x.swEsportaPN == true).OrderBy(x => x.Codice))
                {
                    if (item.swEsportaPN == true)
                        this.ErroriElaborazioni += Libreria.FunzioniStringhe.PadRight(item.Codice, 10) + " - " + item.Descrizione + Environment.NewLine;
                }

                this.ErroriElaborazioni += Environment.NewLine;
            }

            // Any VAT code marked during the loop fails the check and is listed in the same way.
            if (ListaCodiciIva.Where(x => x.swAppoggio == true).Count() > 0)
            {
                this.swEsitoControllo = false;

                this.ErroriElaborazioni += "Codici IVA con natura mancante" + Environment.NewLine;
                foreach (var item in ListaCodiciIva.Where(x => x.swAppoggio == true).OrderBy(x => x.Codice))
                {
                    if (item.swAppoggio == true)
                        this.ErroriElaborazioni += Libreria.FunzioniStringhe.PadRight(item.Codice, 10) + " - " + item.Descrizione + Environment.NewLine;
                }

                this.ErroriElaborazioni += Environment.NewLine;
            }

            // Always appended, so an empty list of errors still ends with this line.
            this.ErroriElaborazioni += "Fine controllo" + Environment.NewLine;
        }


        /// <summary>
        /// Returns true for an "F" counterparty with no VAT number and a tax code of 16 or 11
        /// characters after trim. Such a supplier is left out of the file, and a message is added
        /// without failing the check.
        /// </summary>
        private bool FornitoreCodiceFiscale(ClientiFornitori clifor, string tipocontropartita)
        {
            bool swescluso = false;
            if (tipocontropartita == "F" && string.IsNullOrEmpty(clifor.PartitaIva) && !string.IsNullOrEmpty(clifor.CodiceFiscale) &&
                (clifor.CodiceFiscale.Trim().Length == 16 || clifor.CodiceFiscale.Trim().Length == 11))
            {
                this.ErroriElaborazioni += "Fornitore con solo CODICE FISCALE escluso dall'invio " + clifor.Codice.ToString() + " - " + clifor.RagionprineVane + Environment.NewLine;
                swescluso = true;
            }
            return swescluso;
        }

        /// <summary>
        /// Looks only at Italian-town counterparties. With just an 11-character tax code starting
        /// with "8" or "9", it asks for subject type "11" but still includes the counterparty. With
        /// a VAT number of that shape, it fails the check, flags the counterparty and returns true
        /// to skip it.
        /// </summary>
        private bool SoggettoAssociazione(ClientiFornitori clifor,Anagrafica anagraficaclifor)
        {
            bool swescluso = false;
            if (!string.IsNullOrEmpty(anagraficaclifor.ComuneLegale) && !anagraficaclifor.ComuneLegale.StartsWith("Z"))
            {
                if (string.IsNullOrEmpty(clifor.PartitaIva) && !string.IsNullOrEmpty(clifor.CodiceFiscale))
                {
                    if (clifor.CodiceFiscale.Length == 11 && (clifor.CodiceFiscale.StartsWith("8") || clifor.CodiceFiscale.StartsWith("9")))
                    {
                        if (anagraficaclifor.TipoSoggetto != "11")  this.ErroriElaborazioni += "Impostare tipo soggetto 'Ente no commerciale ' " + clifor.Codice.ToString() + " - " + clifor.RagionprineVane + Environment.NewLine;
                    }
                }
                if (!string.IsNullOrEmpty(clifor.PartitaIva))
                {
                    if (clifor.PartitaIva.Length == 11 && (clifor.PartitaIva.StartsWith("8") || clifor.PartitaIva.StartsWith("9")))
                    {
                        this.ErroriElaborazioni += "Ente no commerciale : spostare la partita IVA nel codice fiscale " + clifor.Codice.ToString() + " - " + clifor.RagionprineVane + Environment.NewLine;
                        this.swEsitoControllo = false;
                        clifor.swControllo = true;
                        swescluso = true;
                    }
                }
            }
            return swescluso;
        }

        /// <summary>
        /// A counterparty is excluded when bridator send flag is null or false, so sending must be
        /// switched on for each one.
        /// </summary>
        private bool SoggettoEscluso(ClientiFornitori clifor)
        {
            // Each call appends a message, and the callers call it once per entry. A counterparty
            // with several entries is therefore listed several times.
            bool swescluso = false;
            if (clifor.swInvioDatiFatture == null || clifor.swInvioDatiFatture == false)
            {
                this.ErroriElaborazioni += "Soggetto escluso dall'invio " + clifor.Codice.ToString() + " - " + clifor.RagionprineVane + Environment.NewLine;
                swescluso = true;
            }
            return swescluso;
        }

        /// <summary>
        /// Runs when the worker ends. A worker exception is thrown again here, before the commands
        /// are enabled again.
        /// </summary>
        private void FineControlloDati(object sender, RunWorkerCompletedEventArgs e)
        {
            if (e.Error != null)
            {
                throw e.Error;
            }

            MessageBox.Show("Fine controllo", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);

            swAbilita = true;
        }

        /// <summary>
        /// Builds one list for the error report from the marks left by the last check, so it gives
        /// results only after ControlloDati or Telematico has run.
        /// </summary>
        public void StampaErrori()
        {
            ObservableCollection<InvioDatiFatture.Model.ElencoMessaggi> listaerrori = new ObservableCollection<InvioDatiFatture.Model.ElencoMessaggi>();
            // The three section headers are always added, one before each group.
            listaerrori.Add(new InvioDatiFatture.Model.ElencoMessaggi { Descrizione = "Causali" });
            foreach (var item in ListaCausali.Where(x => x.swEsportaPN == true))
            {
                listaerrori.Add(new InvioDatiFatture.Model.ElencoMessaggi { Codice = item.Codice, Descrizione = item.Descrizione });
            }

            listaerrori.Add(new InvioDatiFatture.Model.ElencoMessaggi { Descrizione = "Codici IVA" });
            foreach (var item in ListaCodiciIva.Where(x => x.swAppoggio))
            {
                listaerrori.Add(new InvioDatiFatture.Model.ElencoMessaggi { Codice = item.Codice, Descrizione = item.Descrizione });
            }

            listaerrori.Add(new InvioDatiFatture.Model.ElencoMessaggi { Descrizione = "Clienti/Fornitori" });
            foreach (var item in ListaClientiFornitori.Where(x=>x.swControllo == true))
            {
                listaerrori.Add(new InvioDatiFatture.Model.ElencoMessaggi { Codice = item.Codice.ToString(), Descrizione = item.RagionprineVane });
            }

            // More than three items means at least one causal, code or counterparty was marked.
            // Otherwise no report is shown.
            if (listaerrori.Count() > 3)
            {
                ElsatixRepo elsatix = new ElsatixRepo("InvioDatiFatture", listaerrori, "InvioDatiFattureErrori.rdlc");
                elsatix.ShowDialog();
            }
        }


        #region Fatture

        /// <summary>
        /// Runs on the calling thread up to the confirmation. It rejects an invalid or late period,
        /// runs the full check, picks the tax code for the file name, and for a replacement,
        /// cancellation or partial resend selects entries of an earlier file. Only then does it
        /// start the build on a worker.
        /// </summary>
        public void Telematico()
        {
            if (!this.swPeriodo) return;

            // Periods ending after the cutoff date in the code are refused with a message before
            // any check runs.
            if (this.DataInizio > new DateTime(2022,6,30) || this.DataFine > new DateTime(2022,6,30))
            {
                MessageBox.Show("In questo periodo non è più attivo l'invio dell'esterometro", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }


            // The same check as ControlloDati, run directly, and it also reloads ListaPN for the
            // period.
            InizioControlloDati();
            if (!this.swEsitoControllo)
            {
                MessageBox.Show("Correggere prima gli errori e poi creare il file", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                return;
            }


            // Both values are reset so that nothing from a previous run leaks into the file name.
            this.ProgressivoInvio = 0;
            this.CodiceFiscale = string.Empty;

            // A study's tax code is used only when a study is selected. The test that follows then
            // replaces it with the company's code unless TipoFornitore is "10".
            if (!IdStudio.IsNullOrZero())
            {
                Studio studio = ListaStudi.Where(x => x.Id == IdStudio).First();
                CodiceFiscale = studio.CodiceFiscale.ToUpper();
            }

            // Sono fornitore in proprio
            if (this.TipoFornitore != "10") CodiceFiscale = AziendaCorrente.CodiceFiscale.ToUpper();

            #region Lettura progressivo da usare

            // Replacement, cancellation and partial resend all need the number of an earlier file.
            // Bridator entries are found by the rebuilt file name.
            if (this.TipoTelematico == "S" || this.TipoTelematico == "A" || this.SceltaDocumenti == "P")
            {
                // Asks for a number of up to 8 characters. An empty answer keeps ProgressivoInvio
                // at 0 and skips the selection, and the flow goes on to the confirmation.
                InputBox numero = new InputBox("Numero file", Controlli.TipoTexbox.Numero, 8);
                numero.ShowDialog();
                if (!string.IsNullOrEmpty(numero.Valore.ToString()))
                {
                    this.ProgressivoInvio = Convert.ToInt32(numero.Valore);

                    // Zero is treated as no earlier file, and the selection is skipped.
                    if (ProgressivoInvio != 0)
                    {
                        // leggo tutte le pn per vedere numero file invio
                        LetturaMovimentiPN();

                        // Rebuilds the earlier file's name from the typed number, so 123 gives
                        // "IT" + tax code + "_DF_00123". Only entries stamped with exactly that
                        // name are kept.
                        string nomefile = "IT" + this.CodiceFiscale.Trim().ToUpper() + "_DF_" + this.ProgressivoInvio.ToString("00000");
                        // carico dalla lista soltante i movimenti che hanno il codice uguale
                        ListaPN = new ObservableCollection<Primanota>(ListaPN.Where(x => x.NomefileInvioDatiFatture == nomefile));

                        // apro il dialog per la scelta dei documenti
                        WPFInvioDatiFattureScelta wpfscelta = new WPFInvioDatiFattureScelta(this);
                        // After the dialog closes, only entries whose swSelezione is true are
                        // kept. LetturaMovimentiPN cleared that flag on all of them beforehand.
                        wpfscelta.ShowDialog();

                        // leggo solo le registrazioni che sono state selezionate
                        ListaPN = new ObservableCollection<Primanota>(ListaPN.Where(x => x.swSelezione));

                        // A replacement that is not a partial resend needs exactly one entry. Two
                        // entries, or none, stop the process with a message.
                        if ((ListaPN.Count() > 1 || ListaPN.Count() == 0) && this.TipoTelematico == "S" && this.SceltaDocumenti != "P")
                        {
                            MessageBox.Show("Selezionare un solo documento", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                            return;
                        }

                        // A cancellation accepts no entry or one entry, and more than one stops
                        // the process.
                        if (ListaPN.Count() > 1 && this.TipoTelematico == "A")
                        {
                            MessageBox.Show("Selezionare nessuno e/o un solo documento", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                            return;
                        }

                        // A partial resend needs at least one selected entry.
                        if (ListaPN.Count() == 0 && this.SceltaDocumenti == "P")
                        {
                            MessageBox.Show("Selezionare almeno un documento", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                            return;
                        }
                    }
                }
            }

            #endregion

            // Yes is the default button, and only No cancels.
            if (MessageBox.Show("Confermi la creazione?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No) return;

            // The commands stay disabled until FineTelematico.
            swAbilita = false;

            BackgroundWorker worker = new BackgroundWorker();
            worker.DoWork += new DoWorkEventHandler(InizioTelematico);
            worker.RunWorkerCompleted += new RunWorkerCompletedEventHandler(FineTelematico);
            worker.RunWorkerAsync();
        }

        /// <summary>
        /// Loads the period's entries for the current subject type and sets each one's counterparty
        /// name. The final order is counterparty, then registration date, then registration number.
        /// That grouping by counterparty is what the builders rely on.
        /// </summary>
        void LetturaMovimentiPN()
        {
            ListaPN = provider.GetListaPN(AziendaCorrente.Id, this.AnnoInvio, this.DataInizio, this.DataFine, this.TipoSoggettoInvio);

            ListaPN = new ObservableCollection<Primanota>(ListaPN.OrderBy(x => x.Contropartita));

            foreach (var item in ListaPN)
            {
                var pn = item;
                // First() throws when an entry's counterparty is missing from
                // ListaClientiFornitori.
                pn.DescrizionePartita = ListaClientiFornitori.Where(x => x.Id == pn.Contropartita).First().RagionprineVane;
                // Clearing the selection here lets the selection dialog start with nothing ticked.
                pn.swSelezione = false;
            }

            ListaPN = new ObservableCollection<Primanota>(ListaPN.OrderBy(x => x.Contropartita).ThenBy(y => y.DataRegistrazione).ThenBy(z => z.NumeroRegistrazione));
        }

        void InizioTelematico(object sender, DoWorkEventArgs e)
        {
            // Worker entry point that only forwards to the build.
            InizioTelematico();
        }

        /// <summary>
        /// Fills DatiFatture for the current TipoTelematico using ListaPN. An ordinary file reloads
        /// and filters the entries itself, unless it is a partial resend. A replacement or
        /// cancellation uses the list already narrowed by Telematico.
        /// </summary>
        void InizioTelematico()
        {
            // Clears the messages from the check in Telematico, so after a build the text holds
            // only the build's messages.
            this.ErroriElaborazioni = string.Empty;

            // leggo il consiglio di amministrazione
            Aziendecarichprinevani aziendecarichprinevani = provider.LeggiRappresentante();

            // Only ordinary files filter by SceltaDocumenti here. For "P" the list selected in
            // Telematico is kept.
            switch (TipoTelematico)
            {
                case "O":
                    // leggo i movimenti
                    if (this.SceltaDocumenti != "P") LetturaMovimentiPN();

                    switch (SceltaDocumenti)
                    {
                        // documenti mai mandati
                        case "N":
                            // Keeps entries never stamped with a file name.
                            ListaPN = new ObservableCollection<Primanota>(ListaPN.Where(x => x.NomefileInvioDatiFatture == null));
                            break;
                        // documenti (già trasmessi)
                        case "V":
                            // Keeps entries already stamped with a file name.
                            ListaPN = new ObservableCollection<Primanota>(ListaPN.Where(x => x.NomefileInvioDatiFatture != null));
                            break;
                        // reinvio parziale
                        case "P":
                            break;
                        // tutti
                        case "T":
                            break;
                        default:
                            break;
                    }
                    break;
                case "S":
                case "A":
                    // A replacement or cancellation with no earlier file number builds nothing, so
                    // NomeFileInvio keeps bridator old value.
                    if (this.ProgressivoInvio == 0) return;
                    // With a non-zero earlier number, the build continues with the entries
                    // selected in Telematico.
                    break;
                default:
                    break;
            }

            // calcolo il progressivo
            this.ProgressivoInvio = Libreria.Varie.GetNumerazione("DF", 0, 0, 0, 0, "", true);
            // The new progressive gives the new file name. The earlier number was needed only to
            // select entries in Telematico.
            NomeFileInvio = "IT" + CodiceFiscale.Trim().ToUpper() + "_DF_" + this.ProgressivoInvio.ToString("00000");


            // creazione file xml
            DatiFatture = new DatiFatturaType();
            DatiFatture.DatiFatturaHeader = new DatiFatturaHeaderType();
            // The header carries the same progressive as ten digits, so 42 becomes "0000000042".
            DatiFatture.DatiFatturaHeader.ProgressivoInvio = this.ProgressivoInvio.ToString("0000000000");
            DatiFatture.DatiFatturaHeader.Dichiarante = new DichiaranteType();
            // Without a legal representative the header has no Dichiarante block at all.
            if (aziendecarichprinevani != null)
            {
                DatiFatture.DatiFatturaHeader.Dichiarante.CodiceFiscale = aziendecarichprinevani.AnagraficaRappresentante.CodiceFiscale.ToUpper();
                DatiFatture.DatiFatturaHeader.Dichiarante.Carica = aziendecarichprinevani.Carica.ToString();
            }
            else
                DatiFatture.DatiFatturaHeader.Dichiarante = null;


            // creazione documenti invio clienti
            if (TipoSoggettoInvio == "C" && TipoTelematico != "A")
            {
                // Clients produce a DTE block.
                DatiFatture.Item = CreazioneClienti("T");
            }

            // creazione documenti invio fornitori
            if (TipoSoggettoInvio == "F" && TipoTelematico != "A")
            {
                // Suppliers produce a DTR block.
                DatiFatture.Item = CreazioneFornitori("T");
            }

            // A cancellation carries only IdFile and, when an entry was selected, that entry's
            // position in the earlier file.
            if (TipoTelematico == "A")
            {
                ANNType annulla = new ANNType();
                Primanota pn = ListaPN.FirstOrDefault();
                annulla.IdFile = IdFile.ToString();
                if (pn != null) annulla.Posizione = pn.ProgressivoInvioDatiFatture.ToInt().ToString();
                DatiFatture.Item = annulla;
            }

        }


        /// <summary>
        /// Groups ListaPN by counterparty into one CessionarioCommittente per accepted
        /// counterparty, with one body per entry and VAT summaries merged by rate, nature and
        /// chargeability. With tipocreazione "T" on an ordinary file, each entry is stamped in the
        /// ledger. Elenco passes "S" and leaves the ledger unchanged.
        /// </summary>
        DTEType CreazioneClienti(string tipocreazione)
        {
            int NumSoggetti = 0;
            int NumDocumenti = 0;
            string esigibilita = string.Empty;
            int progressivoinvio = 0;
            // Reset first, so a build that throws leaves NumeroRighi at zero.
            this.NumeroRighi = 0;

            DTEType dte = new DTEType();

            // la mia anagrafica
            dte.CedentePrestatoreDTE = new CedentePrestatoreDTEType();
            // In the clients file the company itself is the seller.
            dte.CedentePrestatoreDTE.IdentificativiFiscali = ImpostaIdentificativiFiscali(dte.CedentePrestatoreDTE.IdentificativiFiscali, AziendaCorrente.IdAnagrafica);
            if (this.swEscludiAnagrafica) dte.CedentePrestatoreDTE.AltriDatiIdentificativi = null;
            else dte.CedentePrestatoreDTE.AltriDatiIdentificativi = AltriDatiIdentificativi(dte.CedentePrestatoreDTE.AltriDatiIdentificativi, AziendaCorrente.IdAnagrafica, null);

            // leggo il file
            List<CessionarioCommittenteDTEType> listaccdte = new List<CessionarioCommittenteDTEType>();
            // Zero means no counterparty group is open yet, which assumes no counterparty has Id
            // 0.
            int idcontropartita = 0;
            CessionarioCommittenteDTEType ccdte = null;
            ClientiFornitori cliforlettura = null;
            List<DatiFatturaBodyDTEType> listabodydte = null;

            // lettura di tutte le pn
            foreach (var item in ListaPN)
            {
                var pn = item;
                DataRegistrazione = pn.DataRegistrazione;
                NumeroRegistrazione = pn.NumeroRegistrazione;

                // Counterparty checks run only when the counterparty changes. This is correct only
                // because ListaPN is grouped by counterparty.
                if (idcontropartita != pn.Contropartita)
                {
                    cliforlettura = ListaClientiFornitori.Where(x => x.Id == pn.Contropartita).First();
                    Anagrafica anagraficaclifor = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(cliforlettura.IdAnagrafica);

                    // A skip here leaves idcontropartita unchanged, so the next entry for the same
                    // excluded counterparty runs all the checks again. Each of those runs appends
                    // bridator exclusion message once more.
                    if (this.AnnoInvio > 2018 && (anagraficaclifor.ComuneLegale ==null || !anagraficaclifor.ComuneLegale.StartsWith("Z")))
                    {
                        continue;
                    }

                    if (SoggettoEscluso(cliforlettura))
                    {
                        continue;
                    }

                    if (SoggettoAssociazione(cliforlettura, anagraficaclifor))
                    {
                        continue;
                    }

                    // Counted once per accepted counterparty group.
                    NumSoggetti++;

                    // The previous group is closed and stored before a new one is opened. The last
                    // group is closed after the loop.
                    if (idcontropartita != 0)
                    {
                        ccdte.DatiFatturaBodyDTE = listabodydte.ToArray();
                        listaccdte.Add(ccdte);
                    }

                    ccdte = new CessionarioCommittenteDTEType();

                    ccdte.IdentificativiFiscali = ImpostaIdentificativiFiscali(ccdte.IdentificativiFiscali, cliforlettura.IdAnagrafica);
                    if (this.swEscludiAnagrafica) ccdte.AltriDatiIdentificativi = null;
                    else ccdte.AltriDatiIdentificativi = AltriDatiIdentificativi(ccdte.AltriDatiIdentificativi, cliforlettura.IdAnagrafica, cliforlettura.IdRappresentanteFiscale);

                    // The open group is now this counterparty, so the following entries for it
                    // skip the checks above.
                    idcontropartita = pn.Contropartita.Value;
                    listabodydte = new List<DatiFatturaBodyDTEType>();

                }

                switch (this.TipoTelematico)
                {
                    case "O":
                        // aggiorno la prima nota solo se creazione normale
                        if (tipocreazione == "T")
                        {
                            // Positions run 1, 2, 3 in the order entries are written, and a
                            // cancellation or replacement later refers to an entry by this number.
                            // Each entry is saved as soon as it is reached, so an exception later
                            // in the loop leaves the earlier entries stamped with this file name.
                            progressivoinvio++;
                            pn.NomefileInvioDatiFatture = this.NomeFileInvio;
                            pn.ProgressivoInvioDatiFatture = progressivoinvio;
                            MovimentiContabili.AggiornaPN(pn);
                        }
                        break;
                    case "S":
                    case "A":
                        break;
                    default:
                        break;
                }

                Causalicontabili causale = ListaCausali.Where(x => x.Id == pn.IdCausaleContabile).First();

                Sezionaliiva sezionaleiva = ListaSezionali.Where(x => x.RegistroIVA == causale.RegistroIVA && x.Sezionale == causale.SezionaleIVA).FirstOrDefault();
                // An empty sectional stands in when none matches, so the IvaCassaTipoSezionale
                // test below cannot fail on null.
                if (sezionaleiva == null) sezionaleiva = new Sezionaliiva();
  
                this.CausaleRegistrazione = causale.Codice;
                // Counted for every entry written, including those with no summary lines.
                NumDocumenti++;

                DatiFatturaBodyDTEType fb = new DatiFatturaBodyDTEType();
                fb.DatiGenerali = new DatiGeneraliDTEType();

                if (!string.IsNullOrEmpty(pn.TipoDocumento)) fb.DatiGenerali.TipoDocumento = pn.TipoDocumento;
                else fb.DatiGenerali.TipoDocumento = causale.TipoDocumento;
                // DataDocumento must have a value, or Value throws.
                fb.DatiGenerali.Data = pn.DataDocumento.Value.Date;
                fb.DatiGenerali.Numero = pn.NumeroDocumento;

                List<DatiRiepilogoType> listadrv = new List<DatiRiepilogoType>();
                // Lines whose code has nature N0 are left out. The rest are added to a summary row
                // in listadrv.
                foreach (var item1 in pn.ListaIva)
                {
                    var pni = item1;
                    esigibilita = string.Empty;

                    Codiciiva codiva = ListaCodiciIva.Where(x => x.Codice == pni.CodiceIva).First();
                    // N0 codes produce no summary row at all.
                    if (codiva.Natura != "N0")
                    {

                        decimal imponibile = pni.Imponibile.ToDecimal();
                        decimal imposta = pni.Imposta.ToDecimal();
                        // For N5 the tax is moved into the base. A line with 100 base and 22 tax
                        // is written as 122 base, 0 tax and rate 0.
                        if (codiva.Natura == "N5")
                        {
                            imponibile += imposta;
                            imposta = 0;
                        }
                        if (!string.IsNullOrEmpty(codiva.Natura)) imposta = 0;
                        // For clients, any nature also zeroes the tax amount just above this step.
                        decimal aliquota = pni.Aliquota;
                        // A line with tax but no base and no rate gets rate 99.
                        if (imponibile == 0 && imposta != 0 && aliquota == 0) aliquota = 99;
                        if (codiva.Natura == "N5") aliquota = 0;


                        if (codiva.DescrizioneStampa == "SPLIT PAYMENT - SCISSIONE DEI PAGAMENTI") esigibilita = "S";
                        // Both tests can match, and "D" from the sectional then wins over "S".
                        if (sezionaleiva.IvaCassaTipoSezionale == "FT") esigibilita = "D";


                        DatiRiepilogoType drv = null;
                        // The rate is written with two decimals and a dot, whatever the culture,
                        // so 22 becomes "22.00". A zero rate becomes "0.00".
                        string aliquotacar = aliquota.ToString("#0.00");
                        if (FunzioniNumeriche.IsNullOrZero(aliquota)) aliquotacar = "0.00";
                        aliquotacar = aliquotacar.Replace(",", ".");
                        // A line joins an existing row with the same rate text, nature and
                        // chargeability. Two lines at 22% with bases 100 and 50 give one row of
                        // 150.00.
                        drv = listadrv.Where(x => x.DatiIVA.Aliquota == aliquotacar && x.Natura.ToString() == codiva.Natura && x.EsigibilitaIVA == esigibilita).FirstOrDefault();
                        decimal importocar = 0;
                        if (drv != null) importocar = LeggiImporto(drv.ImponibileImporto);
                        // A line whose sign differs from the row it would join starts a new row. A
                        // 150.00 row followed by a -30 line gives a second row for -30.00.
                        if (drv != null && ((importocar > 0 && imponibile <= 0) || (importocar < 0 && imponibile >= 0)))
                            drv = null;

                        if (drv == null)
                        {
                            drv = new DatiRiepilogoType();
                            drv.DatiIVA = new DatiIVAType();
                            listadrv.Add(drv);
                        }

                        importocar += imponibile;
                        // Amounts are kept as strings in the XML types, so each addition reads,
                        // adds and writes back.
                        drv.ImponibileImporto = ScriviImporto(importocar);

                        decimal impostacar = LeggiImporto(drv.DatiIVA.Imposta);
                        impostacar += imposta;
                        // Imposta and Aliquota are always written, including zero values.
                        drv.DatiIVA.ImpostaSpecified = true;
                        drv.DatiIVA.Imposta = ScriviImporto(impostacar);
                        drv.DatiIVA.AliquotaSpecified = true;
                        drv.DatiIVA.Aliquota = aliquotacar;
                        if (!string.IsNullOrEmpty(codiva.Natura))
                        {
                            drv.NaturaSpecified = true;
                            // Enum.Parse throws when the code's nature is not a member name of
                            // NaturaType.
                            drv.Natura = (NaturaType)Enum.Parse(typeof(NaturaType), codiva.Natura);
                        }
                        if (!string.IsNullOrEmpty(esigibilita))
                        {
                            // Chargeability is written only when one of the two rules above set
                            // it.
                            drv.EsigibilitaIVA = esigibilita;
                            drv.EsigibilitaIVASpecified = true;
                        }
                    }
                }

                // A document whose lines are all N0 still gets a body, with no summary rows.
                fb.DatiRiepilogo = listadrv.ToArray();


                listabodydte.Add(fb);

                if (TipoTelematico == "S" && this.IdFile != 0)
                {
                    // For a replacement with a known earlier IdFile, each entry overwrites the
                    // same Rettifica, so the position of the last entry is kept. Telematico allows
                    // only one entry in that case unless it is a partial resend.
                    RettificaType rettifica = new RettificaType();
                    rettifica.IdFile = this.IdFile.ToString();
                    rettifica.Posizione = pn.ProgressivoInvioDatiFatture.ToInt().ToString();
                    dte.Rettifica = rettifica;
                }

            }

            if (idcontropartita != 0)
            {
                // Closes the last open group, which the loop never closes itself.
                ccdte.DatiFatturaBodyDTE = listabodydte.ToArray();
                listaccdte.Add(ccdte);
            }
            dte.CessionarioCommittenteDTE = listaccdte.ToArray();

            // The counts are appended after any exclusion messages the builder produced.
            this.ErroriElaborazioni += "Soggetti elaborati " + NumSoggetti.ToString() + "  Documenti elaborati " + NumDocumenti.ToString() + Environment.NewLine;
            this.NumeroRighi = NumDocumenti;
            return dte;
        }

        /// <summary>
        /// Works like CreazioneClienti with the roles swapped: the company is the buyer, and one
        /// CedentePrestatore is opened per accepted supplier. It adds a registration date, the
        /// document-number option, FornitoreCodiceFiscale exclusions and separate handling of N3
        /// and N6.
        /// </summary>
        DTRType CreazioneFornitori(string tipocreazione)
        {
            int NumSoggetti = 0;
            int NumDocumenti = 0;
            decimal detraibilita = 0;
            string esigibilita = string.Empty;
            int progressivoinvio = 0;

            this.NumeroRighi = 0;
            DTRType dtr = new DTRType();

            // la mia anagrafica
            dtr.CessionarioCommittenteDTR = new CessionarioCommittenteDTRType();
            // In the suppliers file the company itself is the buyer.
            dtr.CessionarioCommittenteDTR.IdentificativiFiscali = ImpostaIdentificativiFiscali(dtr.CessionarioCommittenteDTR.IdentificativiFiscali, AziendaCorrente.IdAnagrafica);
            if (this.swEscludiAnagrafica) dtr.CessionarioCommittenteDTR.AltriDatiIdentificativi = null;
            else dtr.CessionarioCommittenteDTR.AltriDatiIdentificativi = AltriDatiIdentificativi(dtr.CessionarioCommittenteDTR.AltriDatiIdentificativi, AziendaCorrente.IdAnagrafica, null);

            // leggo il file
            List<CedentePrestatoreDTRType> listacptdte = new List<CedentePrestatoreDTRType>();
            int idcontropartita = 0;
            CedentePrestatoreDTRType cptdtr = null;
            ClientiFornitori cliforlettura = null;
            List<DatiFatturaBodyDTRType> listabodydtr = null;

            foreach (var item in ListaPN)
            {
                var pn = item;
                DataRegistrazione = pn.DataRegistrazione;
                NumeroRegistrazione = pn.NumeroRegistrazione;

                if (idcontropartita != pn.Contropartita)
                {
                    cliforlettura = ListaClientiFornitori.Where(x => x.Id == pn.Contropartita).First();
                    Anagrafica anagraficaclifor = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(cliforlettura.IdAnagrafica);

                    // This is the same Italian-town skip as in the check, and a skip leaves the
                    // group key unchanged, so the tests run again for each of the counterparty's
                    // entries.
                    if (this.AnnoInvio > 2018 && (anagraficaclifor.ComuneLegale == null || !anagraficaclifor.ComuneLegale.StartsWith("Z")))
                    {
                        continue;
                    }

                    if (SoggettoEscluso(cliforlettura))
                    {
                        continue;
                    }

                    if (SoggettoAssociazione(cliforlettura, anagraficaclifor))
                    {
                        continue;
                    }

                    // Suppliers identified only by a tax code are left out here. In the check this
                    // test comes before SoggettoAssociazione, and here it comes after.
                    if (FornitoreCodiceFiscale(cliforlettura, pn.TipoContropartita))
                    {
                        continue;
                    }

                    NumSoggetti++;

                    if (idcontropartita != 0)
                    {
                        cptdtr.DatiFatturaBodyDTR = listabodydtr.ToArray();
                        listacptdte.Add(cptdtr);
                    }

                    cptdtr = new CedentePrestatoreDTRType();

                    cptdtr.IdentificativiFiscali = ImpostaIdentificativiFiscali(cptdtr.IdentificativiFiscali, cliforlettura.IdAnagrafica);

                    if (this.swEscludiAnagrafica) cptdtr.AltriDatiIdentificativi = null;
                    else cptdtr.AltriDatiIdentificativi = AltriDatiIdentificativi(cptdtr.AltriDatiIdentificativi, cliforlettura.IdAnagrafica, cliforlettura.IdRappresentanteFiscale);


                    idcontropartita = pn.Contropartita.Value;
                    listabodydtr = new List<DatiFatturaBodyDTRType>();

                }

                switch (this.TipoTelematico)
                {
                    case "O":
                        // aggiorno la prima nota solo se creazione normale
                        if (tipocreazione == "T")
                        {
                            // The same ledger stamping as in the clients builder, with positions
                            // counted per file.
                            progressivoinvio++;
                            pn.NomefileInvioDatiFatture = this.NomeFileInvio;
                            pn.ProgressivoInvioDatiFatture = progressivoinvio;
                            MovimentiContabili.AggiornaPN(pn);
                        }
                        break;
                    case "S":
                    case "A":
                        break;
                    default:
                        break;
                }

                Causalicontabili causale = ListaCausali.Where(x => x.Id == pn.IdCausaleContabile).First();

                Sezionaliiva sezionaleiva = ListaSezionali.Where(x => x.RegistroIVA == causale.RegistroIVA && x.Sezionale == causale.SezionaleIVA).FirstOrDefault();
                if (sezionaleiva == null) sezionaleiva = new Sezionaliiva();

                this.CausaleRegistrazione = causale.Codice;
                NumDocumenti++;

                DatiFatturaBodyDTRType fb = new DatiFatturaBodyDTRType();
                fb.DatiGenerali = new DatiGeneraliDTRType();

                if (!string.IsNullOrEmpty(pn.TipoDocumento)) fb.DatiGenerali.TipoDocumento = pn.TipoDocumento;
                else fb.DatiGenerali.TipoDocumento = causale.TipoDocumento;
                // Supplier bodies carry the registration date as well as the document date.
                fb.DatiGenerali.DataRegistrazione = pn.DataRegistrazione;
                fb.DatiGenerali.Data = pn.DataDocumento.Value.Date;
                fb.DatiGenerali.DataSpecified = true;
                fb.DatiGenerali.Numero = pn.NumeroDocumento;
                if (!string.IsNullOrEmpty(pn.NumeroDocumento)) pn.NumeroDocumento = pn.NumeroDocumento.Trim();
                // The number becomes "0" when the entry has none, has only spaces, or
                // swInvioNumeroDocumento is false.
                if (string.IsNullOrEmpty(pn.NumeroDocumento) || string.IsNullOrEmpty(pn.NumeroDocumento.Trim()) ||
                    !this.swInvioNumeroDocumento) fb.DatiGenerali.Numero = "0";


                List<DatiRiepilogoType> listadrv = new List<DatiRiepilogoType>();
                foreach (var item1 in pn.ListaIva)
                {
                    var pni = item1;
                    esigibilita = string.Empty;
                    // detraibilita is reset for each line and takes part in the row match and in
                    // the optional Detraibile field.
                    detraibilita = 0;


                    Codiciiva codiva = ListaCodiciIva.Where(x => x.Codice == pni.CodiceIva).First();
                    if (codiva.Natura != "N0")
                    {
                        decimal imponibile = pni.Imponibile.ToDecimal();
                        decimal imposta = pni.Imposta.ToDecimal();
                        if (codiva.Natura == "N5")
                        {
                            imponibile += imposta;
                            imposta = 0;
                        }
                        // On purchases N6 keeps its tax. Any other nature zeroes the tax, so a 22
                        // tax on an N6 line stays 22.
                        if (!string.IsNullOrEmpty(codiva.Natura) && !codiva.Natura.StartsWith("N6")) imposta = 0;
                        decimal aliquota = pni.Aliquota;
                        if (imponibile == 0 && imposta != 0 && aliquota == 0) aliquota = 99;
                        // N5 and any nature starting with "N3" force a zero rate.
                        if (!string.IsNullOrEmpty(codiva.Natura) && (codiva.Natura == "N5" || codiva.Natura.StartsWith("N3"))) aliquota = 0;

                        if (codiva.DescrizioneStampa == "SPLIT PAYMENT - SCISSIONE DEI PAGAMENTI") esigibilita = "S";
                        if (sezionaleiva.IvaCassaTipoSezionale == "FT") esigibilita = "D";

                        DatiRiepilogoType drv = null;
                        string aliquotacar = aliquota.ToString("#0.00");
                        if (FunzioniNumeriche.IsNullOrZero(aliquota)) aliquotacar = "0.00";
                        aliquotacar = aliquotacar.Replace(",", ".");
                        // Unlike in the clients builder, rows must also match on detraibilita.
                        drv = listadrv.Where(x => x.DatiIVA.Aliquota == aliquotacar && x.Natura.ToString() == codiva.Natura && x.EsigibilitaIVA == esigibilita && x.Detraibile == detraibilita).FirstOrDefault();
                        decimal importocar = 0;
                        if (drv != null) importocar = LeggiImporto(drv.ImponibileImporto);
                        if (drv != null && ((importocar > 0 && imponibile <= 0) || (importocar < 0 && imponibile >= 0)))
                            drv = null;

                        if (drv == null)
                        {
                            drv = new DatiRiepilogoType();
                            drv.DatiIVA = new DatiIVAType();
                            listadrv.Add(drv);
                        }

                        importocar += imponibile;
                        drv.ImponibileImporto = ScriviImporto(importocar);

                        decimal impostacar = LeggiImporto(drv.DatiIVA.Imposta);
                        impostacar += imposta;
                        drv.DatiIVA.ImpostaSpecified = true;
                        drv.DatiIVA.Imposta = ScriviImporto(impostacar);
                        drv.DatiIVA.AliquotaSpecified = true;
                        drv.DatiIVA.Aliquota = aliquotacar;

                        // dal 2021 la natura n6 è usata solo nelle importazioni
                        if (this.AnnoInvio < 2021)
                        {
                            // For years before 2021 every nature is written. From 2021 the N6
                            // natures are omitted from the row, while their tax and rate stay.
                            if (!string.IsNullOrEmpty(codiva.Natura))
                            {
                                drv.NaturaSpecified = true;
                                drv.Natura = (NaturaType)Enum.Parse(typeof(NaturaType), codiva.Natura);
                            }
                        }
                        else
                        {
                            if (!string.IsNullOrEmpty(codiva.Natura) && !codiva.Natura.StartsWith("N6"))
                            {
                                drv.NaturaSpecified = true;
                                drv.Natura = (NaturaType)Enum.Parse(typeof(NaturaType), codiva.Natura);
                            }
                        }

                        // Detraibile is written only when detraibilita is not zero.
                        if (!detraibilita.IsNullOrZero())
                        {
                            drv.Detraibile = Convert.ToDecimal(detraibilita);
                            drv.DetraibileSpecified = true;
                        }
                        if (!string.IsNullOrEmpty(esigibilita))
                        {
                            drv.EsigibilitaIVA = esigibilita;
                            drv.EsigibilitaIVASpecified = true;
                        }
                    }
                }

                fb.DatiRiepilogo = listadrv.ToArray();

                listabodydtr.Add(fb);

                // Same Rettifica rule as for clients: for a replacement the last entry's position
                // is kept.
                if (TipoTelematico == "S" && this.IdFile != 0)
                {
                    RettificaType rettifica = new RettificaType();
                    rettifica.IdFile = this.IdFile.ToString();
                    rettifica.Posizione = pn.ProgressivoInvioDatiFatture.ToInt().ToString();
                    dtr.Rettifica = rettifica;
                }

            }

            if (idcontropartita != 0)
            {
                // Closes the last supplier group.
                cptdtr.DatiFatturaBodyDTR = listabodydtr.ToArray();
                listacptdte.Add(cptdtr);
            }
            dtr.CedentePrestatoreDTR = listacptdte.ToArray();

            this.ErroriElaborazioni += "Soggetti elaborati " + NumSoggetti.ToString() + "  Documenti elaborati " + NumDocumenti.ToString() + Environment.NewLine;
            this.NumeroRighi = NumDocumenti;
            return dtr;
        }


        /// <summary>
        /// Always builds and returns a new object and ignores the one passed in, so callers must
        /// use the return value. A VAT number comes first, a tax code second, and with neither the
        /// company name is used as the code.
        /// </summary>
        IdentificativiFiscaliType ImpostaIdentificativiFiscali(IdentificativiFiscaliType identificativiFiscali, int idanagrafica)
        {
            Anagrafica anagrafica = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(idanagrafica);

            Comuni comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.Where(x => x.CodiceCatastale == anagrafica.ComuneLegale).FirstOrDefault();

            identificativiFiscali = new IdentificativiFiscaliType();
            identificativiFiscali.IdFiscaleIVA = new IdFiscaleType();
            // inserisco la partita IVA
            if (!string.IsNullOrEmpty(anagrafica.PartitaIva))
            {
                // When the town is unknown, IdPaese stays unset for a VAT number, except for the
                // special cases below.
                if (comune != null)
                {
                    if (comune.CodiceCatastale.StartsWith("Z"))
                    {
                        // The ISO code "GR" is written as "EL", and other foreign towns use their
                        // ISO code as it is.
                        if (comune.CodiceIso2 == "GR")
                            identificativiFiscali.IdFiscaleIVA.IdPaese = "EL";
                        else
                            identificativiFiscali.IdFiscaleIVA.IdPaese = comune.CodiceIso2;
                    }
                    else
                    {
                        // Towns not starting with "Z" are Italian and give "IT".
                        identificativiFiscali.IdFiscaleIVA.IdPaese = "IT";
                    }
                }

                identificativiFiscali.IdFiscaleIVA.IdCodice = anagrafica.PartitaIva;

                // The all-nines VAT number always gets IdPaese "OO", whatever the town.
                if (anagrafica.PartitaIva == "99999999999") identificativiFiscali.IdFiscaleIVA.IdPaese = "OO";
            }
            else
            {
                // inserisco il codice fiscale
                if (string.IsNullOrEmpty(anagrafica.CodiceFiscale))
                {
                    // With neither a VAT number nor a tax code, the country comes from the town
                    // list.
                    if (comune.CodiceIso2 == "GR")
                        identificativiFiscali.IdFiscaleIVA.IdPaese = "EL";
                    else
                        identificativiFiscali.IdFiscaleIVA.IdPaese = comune.CodiceIso2;

                    // The name becomes the identifying code, cut to its first 28 characters, so a
                    // 40-character name keeps 28.
                    if (anagrafica.RagionprineVane.Length > 28)
                        identificativiFiscali.IdFiscaleIVA.IdCodice = anagrafica.RagionprineVane.Substring(0, 28);
                    else
                        identificativiFiscali.IdFiscaleIVA.IdCodice = anagrafica.RagionprineVane;
                }
                else
                {
                    // With only a tax code the VAT identifier is removed, and CodiceFiscale is
                    // written in uppercase.
                    identificativiFiscali.IdFiscaleIVA = null;

                    identificativiFiscali.CodiceFiscale = anagrafica.CodiceFiscale.ToUpper(); 
                }
            }

            // For town codes E621 and B513 any VAT identifier gets IdPaese "OO". A subject with
            // only a tax code is left unchanged.
            if (comune != null && (comune.CodiceCatastale == "E621" || comune.CodiceCatastale == "B513"))
                if (identificativiFiscali.IdFiscaleIVA != null) identificativiFiscali.IdFiscaleIVA.IdPaese = "OO";


            return identificativiFiscali;
        }

        /// <summary>
        /// Always returns a new block and ignores the one passed in. It fills the name, the
        /// registered office from the legal town, an optional permanent establishment from the
        /// domicile fields, and an optional fiscal representative.
        /// </summary>
        AltriDatiIdentificativiType AltriDatiIdentificativi(AltriDatiIdentificativiType altridati,int idanagrafica, int? idrappresennante)
        {

            Anagrafica anagrafica = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(idanagrafica);
            altridati = new AltriDatiIdentificativiType();

            // persona fisica senza partita IVA
            if (GestioneAnagrafica.Varie.PersonaFisica(anagrafica.TipoSoggetto) && string.IsNullOrEmpty(anagrafica.PartitaIva))
            {
                // Only a natural person without a VAT number is written by first name and surname.
                // Anyone else is written by company name.
                altridati.Nome = anagrafica.Nome;
                altridati.Cognome = anagrafica.Cognome;
            }
            else
            {
                altridati.Denominazione = anagrafica.RagionprineVane;
            }

            Comuni comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.Where(x => x.CodiceCatastale == anagrafica.ComuneLegale).FirstOrDefault();
            // inserisco la sede (residenza del soggetto)
            if (comune != null)
            {
                altridati.Sede = new IndirizzoType();
                // A missing address is written as "Dato assente", which is why the check does not
                // fail on a missing address.
                if (string.IsNullOrEmpty(anagrafica.IndirizzoLegaleCompleto))
                    altridati.Sede.Indirizzo = "Dato assente";
                else
                    altridati.Sede.Indirizzo = anagrafica.IndirizzoLegaleCompleto;
                // The CAP is written only for Italian towns.
                if (!string.IsNullOrEmpty(anagrafica.CapLegale) && !anagrafica.ComuneLegale.StartsWith("Z")) altridati.Sede.CAP = anagrafica.CapLegale.Trim();
                altridati.Sede.Comune = comune.Descrizione;
                if (comune.CodiceCatastale.StartsWith("Z"))
                {
                    if (comune.CodiceIso2 == "GR")
                        altridati.Sede.Nazione = "EL";
                    else
                        altridati.Sede.Nazione = comune.CodiceIso2;
                }
                else
                {
                    // Italian towns carry the province from CodiceAuto and the country "IT".
                    // Foreign towns carry only the ISO country, with "GR" written as "EL".
                    altridati.Sede.Provincia = comune.CodiceAuto;
                    altridati.Sede.Nazione = "IT";
                }
            }
            else
            {
                // When the town is unknown, fixed placeholders fill every required field of the
                // office.
                altridati.Sede = new IndirizzoType();
                altridati.Sede.Indirizzo = "Dato assente";
                altridati.Sede.Comune = "Dato assente";
                altridati.Sede.Provincia = "DA";
                altridati.Sede.Nazione = "IT";
            }


            // vedo se utilizzare la sede operativa
            altridati.StabileOrganizzazione = null;
            // The permanent establishment is written only when the flag is explicitly true.
            if (anagrafica.swDomicilioStabileOrganizzazione == true)
            {

                    altridati.StabileOrganizzazione = new IndirizzoType();

                    // inserisco la sede operativa
                    altridati.StabileOrganizzazione.Indirizzo = anagrafica.IndirizzoDomicilio;
                    // The domicile CAP is numeric and written without padding, and it is omitted
                    // when zero or missing.
                    if (!anagrafica.CapDomicilio.IsNullOrZero()) altridati.StabileOrganizzazione.CAP = anagrafica.CapDomicilio.Value.ToString();
                    Comuni comunedomicilio = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.Where(x => x.CodiceCatastale == anagrafica.ComuneDomicilio).FirstOrDefault();
                    // The domicile town follows the same Italian and foreign rules as the
                    // registered office, with the same placeholders when it is not found.
                    if (comunedomicilio != null)
                    {
                        altridati.StabileOrganizzazione.Comune = comunedomicilio.Descrizione;
                     
                        if (comunedomicilio.CodiceCatastale.StartsWith("Z"))
                        {
                            if (comunedomicilio.CodiceIso2 == "GR")
                                altridati.StabileOrganizzazione.Nazione = "EL";
                            else
                                altridati.StabileOrganizzazione.Nazione = comunedomicilio.CodiceIso2;
                        }
                        else
                        {
                            altridati.StabileOrganizzazione.Provincia = comunedomicilio.CodiceAuto;
                            altridati.StabileOrganizzazione.Nazione = "IT";
                        }

                    }
                    else
                    {
                        altridati.StabileOrganizzazione.Comune = "Dato assente";
                        altridati.StabileOrganizzazione.Provincia = "DA";
                        altridati.StabileOrganizzazione.Nazione = "IT";
                    }

            }

            // rappresentante fiscale 
            altridati.RappresentanteFiscale = null;
            // The fiscal representative always starts as "IT" with bridator VAT number. Bridator country is
            // changed only when bridator town code starts with "Z".
            if (!idrappresennante.IsNullOrZero())
            {
                // Only a non-zero representative id adds this block.
                Anagrafica rappresentante = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(idrappresennante.Value);
                altridati.RappresentanteFiscale = new RappresentanteFiscaleType();
                altridati.RappresentanteFiscale.IdFiscaleIVA = new IdFiscaleType();
                altridati.RappresentanteFiscale.IdFiscaleIVA.IdPaese = "IT";
                altridati.RappresentanteFiscale.IdFiscaleIVA.IdCodice = rappresentante.PartitaIva;
                // persona fisica senza partita IVA
                if (GestioneAnagrafica.Varie.PersonaFisica(rappresentante.TipoSoggetto) && string.IsNullOrEmpty(rappresentante.PartitaIva))
                {
                    altridati.RappresentanteFiscale.Nome = rappresentante.Nome;
                    altridati.RappresentanteFiscale.Cognome = rappresentante.Cognome;
                }
                else
                {
                    altridati.RappresentanteFiscale.Denominazione = rappresentante.RagionprineVane;
                }

                Comuni comunerappresentante = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.Where(x => x.CodiceCatastale == rappresentante.ComuneLegale).FirstOrDefault();
                if (comunerappresentante != null)
                {
                    if (comunerappresentante.CodiceCatastale.StartsWith("Z"))
                    {
                        if (comunerappresentante.CodiceIso2 == "GR")
                            altridati.RappresentanteFiscale.IdFiscaleIVA.IdPaese = "EL";
                        else
                            altridati.RappresentanteFiscale.IdFiscaleIVA.IdPaese = comunerappresentante.CodiceIso2;
                    }
                }
            }


            // The caller stores this only when swEscludiAnagrafica is false.
            return altridati;
        }


        /// <summary>
        /// Runs when the build worker ends. A worker exception is thrown again here. Otherwise it
        /// writes DatiFatture as XML to the shared folder, runs the format check on the file and
        /// enables the commands again.
        /// </summary>
        void FineTelematico(object sender, RunWorkerCompletedEventArgs e)
        {
            if (e.Error != null)
            {
                throw e.Error;
            }

            // With no documents, no file is written for an ordinary file or a replacement. A
            // cancellation has no documents, so it continues.
            if (this.NumeroRighi == 0 && this.TipoTelematico != "A")
            {
                MessageBox.Show("Nessun documento presente", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                swAbilita = true;
                return;
            }

            // An empty file name means no build set one, so nothing is written.
            if (!string.IsNullOrEmpty(this.NomeFileInvio))
            {
                // salvo il file telematico
                string cartellatelematici = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Telematici\" +
                InfoGlobali.DatabaseCorrente + @"\DatiFatture";
                string nomefile = string.Empty;
                // SalvaFile receives the folder, the file name and the extension, and returns the
                // full path that the writer below opens.
                nomefile = Libreria.Varie.SalvaFile(cartellatelematici, this.NomeFileInvio, "XML");

                // The folder is created when it does not exist.
                if (!Directory.Exists(cartellatelematici))
                    Directory.CreateDirectory(cartellatelematici);

                // dichiaro un serializer per creare il tutto
                XmlSerializer xsDatifatture = new XmlSerializer(DatiFatture.GetType());

                // creo un nuovo file di output
                StreamWriter swDatiFatture = new StreamWriter(nomefile);

                // serializzo il tutto
                xsDatifatture.Serialize(swDatiFatture, DatiFatture);
                // The writer is closed before the checker reads the file.
                swDatiFatture.Close();

                // effettuo i controlli su file creato 
                ControlliTelematiciVVM controllitelematicivvm = new ControlliTelematiciVVM();

                // The format code passed to the checker is "DTF" followed by the first two
                // characters of versione.
                string versione = "17";
                switch (AnnoInvio)
                {
                    case 2017:
                    case 2018:
                    case 2019:
                    case 2020:
                        versione = "17";
                        break;
                    default:
                        break;
                }

                // Validates the saved file for the company and send year, with the last argument
                // false.
                controllitelematicivvm.ControllaFile("DTF" + versione.Substring(0, 2), nomefile, AziendaCorrente.Id, this.AnnoInvio, false);

                MessageBox.Show("Fine creazione file telematico", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);

            }



            // Runs whether or not a file was written.
            swAbilita = true;
        }


        /// <summary>
        /// Formats with two decimals and no thousands separator, then turns a comma into a dot.
        /// 1234.5 gives "1234.50", -10 gives "-10.00", and zero gives "0.00".
        /// </summary>
        string ScriviImporto(decimal importo)
        {
            string importocar = importo.ToString("###########0.00");
            if (FunzioniNumeriche.IsNullOrZero(importo)) importocar = "0.00";

            importocar = importocar.Replace(",", ".");
            return importocar;
        }

        decimal LeggiImporto(string importocar)
        {
            // A null or empty string gives 0, so a new row with no Imposta starts from zero.
            decimal importo = 0;

            if (!string.IsNullOrEmpty(importocar))
            {
                // This is the reverse of ScriviImporto: the dot becomes a comma before
                // Convert.ToDecimal, so the parse assumes a culture that uses a comma as bridator
                // decimal separator.
                string importo1 = importocar.Replace(".", ",");
                importo = Convert.ToDecimal(importo1);
            }
            return importo;
        }

        # endregion

        #region Sblocco

        /// <summary>
        /// Clears the file name and position on every entry of the period and subject type,
        /// whatever file it belonged to. Afterwards "N" selects all of them again.
        /// </summary>
        public void Sblocco()
        {
            if (!this.swPeriodo) return;

            // No is the default button here, so the user must choose Yes explicitly.
            if (MessageBox.Show("Confermi lo sblocco?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            // leggo tutti i movimenti
            LetturaMovimentiPN();

            foreach (var item in ListaPN)
            {
                item.NomefileInvioDatiFatture = null;
                item.ProgressivoInvioDatiFatture = null;
                // Each entry is saved on its own, so an interruption leaves part of the period
                // cleared.
                MovimentiContabili.AggiornaPN(item);
            }

            MessageBox.Show("Sblocco terminato", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
        }

        #endregion

        #region Agenzia delle entrate

        public void AgenziaEntrate()
        {
            // Opens a fixed page of the tax agency's web service through the shared process
            // launcher.
            Libreria.Varie.ProcessStart("https://ivaservizi.agenziaentrate.gov.it/ser/datifatture/#/supporto/controllo-fattura");
        }

        #endregion

        #region Elenco documenti per trimestre

        /// <summary>
        /// Available only for ordinary files and a valid period, and it runs InizioElenco on a
        /// worker.
        /// </summary>
        public void Elenco()
        {
            if (this.TipoTelematico != "O") return;

            if (!this.swPeriodo) return;

            swAbilita = false;

            BackgroundWorker worker = new BackgroundWorker();
            worker.DoWork += new DoWorkEventHandler(InizioElenco);
            worker.RunWorkerCompleted += new RunWorkerCompletedEventHandler(FineElenco);
            worker.RunWorkerAsync();
        }

        void InizioElenco(object sender, DoWorkEventArgs e)
        {
            // Worker entry point that only forwards to the list.
            InizioElenco();
        }

        /// <summary>
        /// Reloads and filters the entries, runs the matching builder with "S" so the ledger is not
        /// stamped, and flattens the result into ElencoDocumenti rows.
        /// </summary>
        void InizioElenco()
        {
            ErroriElaborazioni = string.Empty;

            // leggo i movimenti
            LetturaMovimentiPN();

            switch (SceltaDocumenti)
            {
                // documenti mai mandati
                case "N":
                    ListaPN = new ObservableCollection<Primanota>(ListaPN.Where(x => x.NomefileInvioDatiFatture == null));
                    break;
                // documenti (già trasmessi)
                case "V":
                // Unlike the build, a partial resend here lists every entry already sent, with no
                // selection step.
                case "P":
                    ListaPN = new ObservableCollection<Primanota>(ListaPN.Where(x => x.NomefileInvioDatiFatture != null));
                    break;
                // tutti
                case "T":
                    break;
                default:
                    break;
            }


            // Counts documents across all counterparties, so the numbering runs on from one
            // counterparty to the next.
            int NumDocumenti = 0;


            // creazione documenti invio clienti
            if (this.TipoSoggettoInvio == "C")
            {

                // Builder messages such as exclusions and counts still go into ErroriElaborazioni.
                DTEType dte = CreazioneClienti("S");

                ElencoDocumenti = new ObservableCollection<ElencoDocumenti>();
                foreach (var ccdte in dte.CessionarioCommittenteDTE)
                {
                    foreach (var fb in ccdte.DatiFatturaBodyDTE)
                    {
                        NumDocumenti++;

                        foreach (var item in fb.DatiRiepilogo)
                        {
                            var drv = item;
                            ElencoDocumenti elencoDocumenti = new ElencoDocumenti();
                            // Each summary row carries bridator document's running number, so one
                            // document with several rates prints several rows under one number.
                            elencoDocumenti.NumeroRigo = NumDocumenti;
                            elencoDocumenti.DataDocumento = fb.DatiGenerali.Data;
                            elencoDocumenti.NumeroDocumento = fb.DatiGenerali.Numero;
                            elencoDocumenti.TipoDocumento = fb.DatiGenerali.TipoDocumento;
                            if (ccdte.AltriDatiIdentificativi != null)
                            {
                                elencoDocumenti.DescrizionePartita = ccdte.AltriDatiIdentificativi.Denominazione;
                                // Without a company name the row shows " " followed by surname and
                                // first name, with no space between them. When swEscludiAnagrafica
                                // is true the identifying block is null and the name stays empty.
                                if (string.IsNullOrEmpty(ccdte.AltriDatiIdentificativi.Denominazione)) elencoDocumenti.DescrizionePartita = elencoDocumenti.DescrizionePartita + " " + ccdte.AltriDatiIdentificativi.Cognome + ccdte.AltriDatiIdentificativi.Nome;
                            }
                            // Amounts are read back from the strings the builder wrote, so a row
                            // shows exactly what the file would contain.
                            elencoDocumenti.Imponibile = LeggiImporto(drv.ImponibileImporto);
                            elencoDocumenti.Imposta = LeggiImporto(drv.DatiIVA.Imposta);
                            elencoDocumenti.Aliquota = drv.DatiIVA.Aliquota;
                            elencoDocumenti.Natura = drv.Natura.ToString();
                            elencoDocumenti.Detraibilita = drv.Detraibile;
                            elencoDocumenti.Esigibilita = drv.EsigibilitaIVA;

                            ElencoDocumenti.Add(elencoDocumenti);
                        }


                    }


                }

            }

            // creazione documenti invio fornitori
            if (this.TipoSoggettoInvio == "F")
            {
                // The suppliers list also carries the registration date, and its names keep a
                // space between surname and first name.
                DTRType dtr = CreazioneFornitori("S");

                ElencoDocumenti = new ObservableCollection<ElencoDocumenti>();
                foreach (var cptdtr in dtr.CedentePrestatoreDTR)
                {
                    foreach (var fb in cptdtr.DatiFatturaBodyDTR)
                    {
                        NumDocumenti++;

                        foreach (var item in fb.DatiRiepilogo)
                        {
                            var drv = item;
                            ElencoDocumenti elencoDocumenti = new ElencoDocumenti();
                            elencoDocumenti.NumeroRigo = NumDocumenti;
                            elencoDocumenti.DataRegistrazione = fb.DatiGenerali.DataRegistrazione;
                            elencoDocumenti.DataDocumento = fb.DatiGenerali.Data;
                            elencoDocumenti.NumeroDocumento = fb.DatiGenerali.Numero;
                            elencoDocumenti.TipoDocumento = fb.DatiGenerali.TipoDocumento;
                            if (cptdtr.AltriDatiIdentificativi != null)
                            {
                                elencoDocumenti.DescrizionePartita = cptdtr.AltriDatiIdentificativi.Denominazione;
                                if (string.IsNullOrEmpty(cptdtr.AltriDatiIdentificativi.Denominazione)) elencoDocumenti.DescrizionePartita = elencoDocumenti.DescrizionePartita + " " + cptdtr.AltriDatiIdentificativi.Cognome + " " + cptdtr.AltriDatiIdentificativi.Nome;
                            }
                            elencoDocumenti.Imponibile = LeggiImporto(drv.ImponibileImporto);
                            elencoDocumenti.Imposta = LeggiImporto(drv.DatiIVA.Imposta);
                            elencoDocumenti.Aliquota = drv.DatiIVA.Aliquota;
                            elencoDocumenti.Natura = drv.Natura.ToString();
                            elencoDocumenti.Detraibilita = drv.Detraibile;
                            elencoDocumenti.Esigibilita = drv.EsigibilitaIVA;

                            ElencoDocumenti.Add(elencoDocumenti);
                        }


                    }


                }
            }


        }

        /// <summary>
        /// Runs when the list worker ends. A worker exception is thrown again here. Otherwise the
        /// report is shown only when rows exist, and the commands are enabled again in both cases.
        /// </summary>
        void FineElenco(object sender, RunWorkerCompletedEventArgs e)
        {
            if (e.Error != null)
            {
                throw e.Error;
            }


            if (this.ElencoDocumenti != null && this.ElencoDocumenti.Count() > 0)
            {
                // Company address data for the report header comes from the master record of the
                // current company.
                AnagraficaStampe anagraficaazienda = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);

                List<ParametriReport> listaparamentriazienda = new List<ParametriReport>();

                ParametriReport parametroaz1 = new ParametriReport();
                parametroaz1.Nome = "RagionprineVaneAzienda";
                parametroaz1.Valore = AziendaCorrente.RagionprineVane;
                listaparamentriazienda.Add(parametroaz1);

                ParametriReport parametroaz2 = new ParametriReport();
                parametroaz2.Nome = "IndirizzoAzienda";
                parametroaz2.Valore = anagraficaazienda.Indirizzo;
                listaparamentriazienda.Add(parametroaz2);

                ParametriReport parametroaz3 = new ParametriReport();
                parametroaz3.Nome = "LocalitaAzienda";
                parametroaz3.Valore = anagraficaazienda.Localita;
                listaparamentriazienda.Add(parametroaz3);

                ParametriReport parametroaz4 = new ParametriReport();
                parametroaz4.Nome = "DallaData";
                parametroaz4.Valore = this.DataInizio.ToShortDateString();
                listaparamentriazienda.Add(parametroaz4);

                ParametriReport parametroaz5 = new ParametriReport();
                parametroaz5.Nome = "AllaData";
                parametroaz5.Valore = this.DataFine.ToShortDateString();
                listaparamentriazienda.Add(parametroaz5);

                ParametriReport parametroaz6 = new ParametriReport();
                parametroaz6.Nome = "TipoStampa";
                // Clients get the clients title, and any other subject type gets the suppliers
                // title.
                if (this.TipoSoggettoInvio == "C")
                    parametroaz6.Valore = "Elenco documenti clienti";
                else
                    parametroaz6.Valore = "Elenco documenti fornitori";
                listaparamentriazienda.Add(parametroaz6);

                ElsatixRepo elsatix = new ElsatixRepo("InvioDatiFatture", this.ElencoDocumenti, "InvioDatiFattureElenco.rdlc", listaparamentriazienda);
                elsatix.ShowDialog();
            }

            swAbilita = true;
        }


        # endregion

        #region Utilities

        /// <summary>
        /// Turns AnnoInvio and TrimestreInvio into DataInizio and DataFine, sets swPeriodo and
        /// returns the same result. An invalid period shows a message.
        /// </summary>
        internal bool CalcoloDateperiodo()
        {
            bool swcorretto = true;
            // Years before 2017 are marked invalid, but the default branch below still sets
            // quarter dates for them.
            if (this.AnnoInvio < 2017) swcorretto = false;

            switch (this.AnnoInvio)
            {
                case 2017:
                case 2018:
                    // Half-years: period 2 of 2018 runs from July 1 to December 31, and values
                    // other than 1 and 2 are invalid.
                    switch (TrimestreInvio)
                    {
                        case 1:
                            DataInizio = new DateTime(AnnoInvio, 01, 01);
                            DataFine = new DateTime(AnnoInvio, 06, 30);
                            break;
                        case 2:
                            DataInizio = new DateTime(AnnoInvio, 07, 01);
                            DataFine = new DateTime(AnnoInvio, 12, 31);
                            break;
                        default:
                            swcorretto = false;
                            break;
                    }
                    break;
                case 2019:
                case 2020:
                    // The period is a month: 2020 with 5 runs from May 1 to May 31, and February's
                    // length comes from DaysInMonth. A value outside 1 to 12 makes the DateTime
                    // constructor throw instead of returning false.
                    DataInizio = new DateTime(AnnoInvio, this.TrimestreInvio, 01);
                    DataFine = new DateTime(AnnoInvio, this.TrimestreInvio, DateTime.DaysInMonth(AnnoInvio, this.TrimestreInvio));
                    break;
                default:
                    // Quarters: period 3 of 2021 runs from July 1 to September 30, and values
                    // other than 1 to 4 are invalid.
                    switch (TrimestreInvio)
                    {
                        case 1:
                            DataInizio = new DateTime(AnnoInvio, 01, 01);
                            DataFine = new DateTime(AnnoInvio, 03, 31);
                            break;
                        case 2:
                            DataInizio = new DateTime(AnnoInvio, 04, 01);
                            DataFine = new DateTime(AnnoInvio, 06, 30);
                            break;
                        case 3:
                            DataInizio = new DateTime(AnnoInvio, 07, 01);
                            DataFine = new DateTime(AnnoInvio, 09, 30);
                            break;
                        case 4:
                            DataInizio = new DateTime(AnnoInvio, 10, 01);
                            DataFine = new DateTime(AnnoInvio, 12, 31);
                            break;
                        default:
                            swcorretto = false;
                            break;
                    }
                    break;
            }


            if (!swcorretto)
                MessageBox.Show("Inserire periodo corretto", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);

            // Every command that needs the period reads this flag, so the result must be stored
            // here before they run.
            this.swPeriodo = swcorretto;

            return swcorretto;
        }


        #endregion

        #region IPropertyNotifyChanged
        public event PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// Raises the event only when someone is subscribed, and the name passed must match the
        /// property for bindings to refresh.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            // Notifica di cambiamento del valore di una proprietà
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        #endregion

    }

}
