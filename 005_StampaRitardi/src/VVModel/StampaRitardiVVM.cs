using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.Collections.ObjectModel;
using Controlli.Command;
using StampaRitardi.Model;
using StampaRitardi.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using System.Windows;
using System.Windows.Controls;
using System.ComponentModel;
using static Libreria.PartiteAperte;
using System.Xml.Linq;
using Main;
using System.IO;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica;
using Varie = GestioneAnagrafica.Varie;

namespace StampaRitardi.VVModel
{
    public class StampaRitardiVVM: INotifyPropertyChanged
    {

        //
        // VIEW MODEL
        //
        #region ViewModel

        public Stack<System.Windows.Controls.UserControl> ListaUC; // Gestione delle pagine

        StampaRitardiProvider provider;
        public UCStampaRitardi UCST;

        #region command

        public DelegateCommand StampaCommand { get; private set; }
        public DelegateCommand ElaboraCommand { get; private set; }
        public DelegateCommand StampaLetteraCommand { get; private set; }
        public DelegateCommand EmailLetteraCommand { get; private set; }

        #endregion

        #region liste

        public Aziende AziendaCorrente { get; set; }
        private Aziendeattivita attivitacorrente;
        public Aziendeattivita AttivitaCorrente 
        { 
            get => attivitacorrente;
            set { attivitacorrente = value; OnPropertyChanged("AttivitaCorrente"); }
        }

        private ObservableCollection<Aziendeattivita> listaattivita;
        public ObservableCollection<Aziendeattivita> ListaAttivita 
        { 
            get => listaattivita;
            set { listaattivita = value; OnPropertyChanged("ListaAttivita"); }
        }

        public ObservableCollection<ClientiFornitori> ListaClientiFornitori { get; set; }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipoRichiesta { get; set; }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipoStampa { get; set; }
        public ObservableCollection<Conticorrenti> ListaIban { get; set; }
        public ValoriTesto ValoreTesto { get; set; }

        #endregion

        #region filtri

        private DateTime? dalladatastampa;
        public DateTime? DallaDataStampa 
        { 
            get => dalladatastampa;
            set 
            {
                dalladatastampa = value;
                OnPropertyChanged("DallaDataStampa");
            }
        }

        private DateTime? alladatastampa;
        public DateTime? AllaDataStampa 
        { 
            get => alladatastampa;
            set 
            {
                alladatastampa = value;
                OnPropertyChanged("AllaDataStampa");
            }
        }

        private bool swpartitesaldatestampa;
        public bool swPartiteSaldateStampa 
        { 
            get => swpartitesaldatestampa;
            set 
            {
                swpartitesaldatestampa = value;
                OnPropertyChanged("swPartiteSaldateStampa");
            }
        }

        private string tiporichiestastampa;
        public string TipoRichiestaStampa 
        { 
            get => tiporichiestastampa;
            set 
            {
                tiporichiestastampa = value;
                OnPropertyChanged("TipoRichiestaStampa");
            }
        }

        private int? idcliforStampa;
        public int? IdCliforStampa
        {
            get => idcliforStampa;
            set
            {
                idcliforStampa = value;
                OnPropertyChanged("IdCliforStampa");
            }
        }

        private string tipostampastampa;

        public string TipoStampaStampa 
        { 
            get => tipostampastampa;
            set 
            {
                tipostampastampa = value;
                OnPropertyChanged("TipoStampaStampa");
            }
        }

        private int giorniritardostampa;
        public int GiorniRitardoStampa 
        { 
            get => giorniritardostampa;
            set 
            {
                giorniritardostampa = value;
                OnPropertyChanged("GiorniRitardoStampa");
            }
        }
        private decimal tassomorastampa;
        public decimal TassoMoraStampa 
        { 
            get => tassomorastampa;
            set 
            {
                tassomorastampa = value;
                OnPropertyChanged("TassoMoraStampa");
            }
        }
        private decimal? importominimostampa;
        public decimal? ImportoMinimoStampa 
        { 
            get => importominimostampa;
            set 
            {
                importominimostampa = value;
                OnPropertyChanged("ImportoMinimoStampa");
            }
        }

        private bool swibanstampa;
        public bool swIbanStampa 
        { 
            get => swibanstampa;
            set 
            {
                swibanstampa = value;
                OnPropertyChanged("swIbanStampa");
            }
        }

        private bool swintestazioneaziendastampa;
        public bool swIntestazioneAziendaStampa 
        { 
            get => swintestazioneaziendastampa;
            set 
            {
                swintestazioneaziendastampa = value;
                OnPropertyChanged("swIntestazioneAziendaStampa");
            }
        }

        private string ibanstampa;
        public string IbanStampa 
        { 
            get => ibanstampa;
            set 
            {
                ibanstampa = value;
                OnPropertyChanged("IbanStampa");
            }
        }

        private string testataletterastampa;
        public string TestataLetteraStampa 
        { 
            get => testataletterastampa;
            set 
            {
                testataletterastampa = value;
                OnPropertyChanged("TestataLetteraStampa");
            }
        }

        private string piedeletterastampa;
        public string PiedeLetteraStampa 
        { 
            get => piedeletterastampa;
            set 
            {
                piedeletterastampa = value;
                OnPropertyChanged("PiedeLetteraStampa");
            }
        }

        private DateTime datastampa;
        public DateTime DataStampa 
        { 
            get => datastampa;
            set 
            {
                datastampa = value;
                OnPropertyChanged("DataStampa");
            }
        }

        private FiltroClientiFornitori filtriclifor;
        public FiltroClientiFornitori FiltriClifor 
        { 
            get => filtriclifor;
            set 
            {
                filtriclifor = value;
                OnPropertyChanged("FiltriClifor");
            }
        }

        #endregion

        #region liste stampe

        private string ricercasospesimessaggi;
        public string RicercaSospesiMessaggi 
        { 
            get => ricercasospesimessaggi;
            set 
            {
                ricercasospesimessaggi = value;
                OnPropertyChanged("RicercaSospesiMessaggi");
            }
        }

        private ObservableCollection<Partite> listapartite;
        public ObservableCollection<Partite> ListaPartite 
        { 
            get => listapartite;
            set 
            {
                listapartite = value;
                OnPropertyChanged("ListaPartite");
            }
        }

        private ObservableCollection<StampaSintetica> listasintetica;
        public ObservableCollection<StampaSintetica> ListaSintetica 
        { 
            get => listasintetica; 
            set 
            {
                listasintetica = value;
                OnPropertyChanged("ListaSintetica");
            }
        }
        private ObservableCollection<StampaDettagliata> listadettagliata;
        public ObservableCollection<StampaDettagliata> ListaDettagliata 
        { 
            get => listadettagliata; 
            set 
            {
                listadettagliata = value;
                OnPropertyChanged("ListaDettagliata");
            }
        }
        private ObservableCollection<StampaInteressi> listainteressi;
        public ObservableCollection<StampaInteressi> ListaInteressi
        {
            get => listainteressi;
            set
            {
                listainteressi = value;
                OnPropertyChanged("ListaInteressi");
            }
        }
        private ObservableCollection<StampaLetteraClienti> elencolettera;
        public ObservableCollection<StampaLetteraClienti> ElencoLettera 
        { 
            get => elencolettera;
            set 
            {
                elencolettera = value;
                OnPropertyChanged("ElencoLettera");
            }
        }
        private ObservableCollection<StampaLettera> listalettera;
        public ObservableCollection<StampaLettera> ListaLettera
        {
            get => listalettera;
            set
            {
                listalettera = value;
                OnPropertyChanged("ListaLettera");
            }
        }
        private ObservableCollection<StampaLettera> elencoscadenze;
        public ObservableCollection<StampaLettera> ElencoScadenze 
        { 
            get => elencoscadenze;
            set 
            {
                elencoscadenze = value;
                OnPropertyChanged("ElencoScadenze");
            }
        }

        private ObservableCollection<StampaVerifica> listaverifica;

        public ObservableCollection<StampaVerifica> ListaVerifica
        {
            get => listaverifica;
            set
            {
                listaverifica = value;
                OnPropertyChanged("ListaVerifica");
            }
        }

        private bool swfineanno;
        public bool swFineAnno 
        { 
            get => swfineanno;
            set 
            {
                swfineanno = value;
                OnPropertyChanged("swFineAnno");
            }
        }

        #endregion

        #region Filtri Email

        public ObservableCollection<Account> ListaAccount { get; set; }

        private int? idaccountfiltro;
        public int? IdAccountFiltro 
        { 
            get => idaccountfiltro;
            set 
            {
                idaccountfiltro = value;
                OnPropertyChanged("IdAccountFiltro");
            }
        }
        private string oggettoemail;
        public string OggettoEmail 
        { 
            get => oggettoemail;
            set 
            {
                oggettoemail = value;
                OnPropertyChanged("OggettoEmail");
            }
        }
        private string corpoemail;

        public string CorpoEmail 
        { 
            get => corpoemail; 
            set 
            {
                corpoemail = value;
                OnPropertyChanged("CorpoEmail");
            }
        }

        #endregion

        #endregion

        //
        // Metodi
        //

        #region init e generali

        public StampaRitardiVVM(StampaRitardiProvider provider)
        {
            this.provider = provider;

            // The cast throws if no current company is set.
            this.AziendaCorrente = GestioneAnagrafica.DataAccess.RicercaAziendaProvider.GetAzienda((int)InfoGlobali.IdAziendaCorrente);

            this.ListaTipoRichiesta = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            this.ListaTipoRichiesta.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "C", Descrizione = "Cliente" });
            this.ListaTipoRichiesta.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "F", Descrizione = "Fornitore" });

            this.ListaTipoStampa = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            this.ListaTipoStampa.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "S", Descrizione = "Sintetica" });
            this.ListaTipoStampa.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "D", Descrizione = "Dettagliata" });
            this.ListaTipoStampa.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "I", Descrizione = "Interesse di mora" });
            this.ListaTipoStampa.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "L", Descrizione = "Lettera di sollecito" });
            this.ListaTipoStampa.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "SS", Descrizione = "Situazione sospesi" });
            this.ListaTipoStampa.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "VC", Descrizione = "Verifica contabile" });

            this.ListaAttivita = provider.CaricaAttivita();
            this.ListaClientiFornitori = provider.GetClientiFornitori();

            this.ListaIban = provider.GetContiCorrente(AziendaCorrente.IdAnagrafica);
            this.ListaAccount = provider.GetaAccount();

            this.ctrTesto();

            // First throws if the company has no activities.
            this.AttivitaCorrente = this.ListaAttivita.First();
            this.DallaDataStampa = null;
            // By default only documents up to 15 days ago are considered.
            this.AllaDataStampa = DateTime.Today.AddDays(-15);
            this.swPartiteSaldateStampa = true;
            this.TipoRichiestaStampa = "C";
            this.IdCliforStampa = null;
            this.TipoStampaStampa = "D";
            this.GiorniRitardoStampa = 1;
            // Default annual late-interest rate in percent, used at 846.
            this.TassoMoraStampa = 8;
            this.ImportoMinimoStampa = 0;
            this.DataStampa = DateTime.Today;
            this.IbanStampa = string.Empty;
            this.IdAccountFiltro = provider.AccountIniziale(ListaAccount); 

            if (this.ListaIban.Count > 0)
            {
                // The default account is preferred, otherwise the first one. IbanStampa stays
                // empty when the company has none.
                var datoiban = this.ListaIban.FirstOrDefault(x => x.swPredefinito == true);
                if (datoiban == null)
                {
                    datoiban = this.ListaIban.FirstOrDefault();
                }
                if (datoiban != null)
                {
                    this.IbanStampa = datoiban.Iban;
                }
            }


            #region Command

            StampaCommand = new DelegateCommand(o => Stampa(),
                                                 O => AbilitaStampaCommand());

            ElaboraCommand = new DelegateCommand(o => ElaboraLettere(),
                                                 o => AbilitaElaboraCommand());

            #endregion

        }

        private void ctrTesto()
        {
            #region Campi di stampa predefiniti

            TestataLetteraStampa = "Vi preghiamo volerci rimettere il pagamento relativo ai documenti elencati che a tutto oggi, non risultano ancora saldati";
            PiedeLetteraStampa = "Nel caso abbiate già provveduto, vogliate considerare la presente quale ringraziamento per la collaborazione offertaci.";

            // Letter header and footer texts found in this shared XML file are read and then
            // removed, and the file is saved. On later runs they come from the defaults or the
            // parameter table.
            string percorso = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\server.zenrelor";
            if (File.Exists(percorso))
            {
                var GestioneXml = XElement.Load(percorso);
                if (GestioneXml.Elements().FirstOrDefault(x => x.Name == "TestataSollecito") != null)
                {
                    TestataLetteraStampa = GestioneXml.Element("TestataSollecito").Value;
                    GestioneXml.Element("TestataSollecito").Remove();
                }
                if (GestioneXml.Elements().FirstOrDefault(x => x.Name == "PiedeSollecito") != null)
                {
                    PiedeLetteraStampa = GestioneXml.Element("PiedeSollecito").Value;
                    GestioneXml.Element("PiedeSollecito").Remove();
                }
                GestioneXml.Save(percorso);
            }

            var valoretesto = TabellaParametri.LetturaTabella("RITARDI ", new ValoriTesto());
            foreach (var item in valoretesto)
            {
                // The parameter row is chosen by licence code. If none matches, a new one is
                // created with that code so SalvaTestoLettera has a row to update.
                if (item.Codice == InfoGlobali.LicenzaUso)
                {
                    ValoreTesto = item;
                    break;
                }
            }
            if (ValoreTesto == null)
            {
                ValoreTesto = new ValoriTesto();
                ValoreTesto.Codice = InfoGlobali.LicenzaUso;
            }
            // Non-empty table values override both the defaults and the XML file.
            if (!string.IsNullOrEmpty(ValoreTesto.Testata))
            {
                TestataLetteraStampa = ValoreTesto.Testata;
            }
            if (!string.IsNullOrEmpty(ValoreTesto.Piede))
            {
                PiedeLetteraStampa = ValoreTesto.Piede;
            }


            #endregion
        }

        internal void SelezioneCliente(object clienteselezionato)
        {
            var idclifor = ((StampaLetteraClienti)clienteselezionato).IdClifor;
            // Shows only the due dates of the clicked customer. The argument must be a
            // StampaLetteraClienti.
            this.ElencoScadenze = new ObservableCollection<StampaLettera>(ListaLettera.Where(x => x.IdClifor == idclifor));
        }

        #endregion

        #region Lettera Cliente

        internal void SelezioneStampaCliente(int idclifor, bool swselezione)
        {
            var elenco = ListaLettera.Where(x => x.IdClifor == idclifor);
            foreach (var item in elenco)
            {
                item.swStampa = swselezione;
            }

            var elencov = ListaVerifica.Where(x => x.IdClifor == idclifor);
            foreach (var item in elencov)
            {
                item.swStampa = swselezione;
            }
            // The due-date list is rebuilt so the grid shows the changed selection.
            this.ElencoScadenze = new ObservableCollection<StampaLettera>(ListaLettera.Where(x => x.IdClifor == idclifor));
        }

        internal void SalvaTestoLettera()
        {
            // The current texts are saved, then the row is read back so ValoreTesto reflects what
            // is stored.
            ValoreTesto.Testata = TestataLetteraStampa;
            ValoreTesto.Piede = PiedeLetteraStampa;
            TabellaParametri.AggiornaTabella(ValoreTesto, "RITARDI");
            var valoretesto = TabellaParametri.LetturaTabella("RITARDI ", new ValoriTesto());
            ValoreTesto = valoretesto.FirstOrDefault(x => x.Codice == InfoGlobali.LicenzaUso);
        }

        internal void SelezioneTutti(bool swselezione)
        {
            var elenco = ListaLettera;
            foreach (var item in elenco)
            {
                item.swStampa = swselezione;
            }
            var elencoc = ElencoLettera;
            foreach (var item in elencoc)
            {
                item.swStampa = swselezione;
            }
            var elencov = ListaVerifica;
            foreach (var item in elencov)
            {
                item.swStampa = swselezione;
            }
            if (ElencoScadenze != null)
            {
                foreach (var item in ElencoScadenze)
                {
                    item.swStampa = swselezione;
                }
            }

            // Reassigning the collections raises PropertyChanged, so bound lists redraw with the
            // new check states. ElencoScadenze must not be null here.
            ListaLettera = new ObservableCollection<StampaLettera>(ListaLettera);
            ElencoLettera = new ObservableCollection<StampaLetteraClienti>(ElencoLettera);
            ElencoScadenze = new ObservableCollection<StampaLettera>(ElencoScadenze);
        }

        #endregion

        #region Abilitazioni

        /// <summary>
        /// Print is for the direct reports S, D and I. L, SS and VC go through ElaboraCommand.
        /// </summary>
        private bool AbilitaStampaCommand()
        {
            var swok = true;

            switch (TipoStampaStampa)
            {
                case "L":
                case "SS":
                case "VC":
                    swok = false;
                    break;
            }

            return swok;
        }

        /// <summary>
        /// Processing is for L, SS and VC, and only for customers (TipoRichiestaStampa "C").
        /// </summary>
        private bool AbilitaElaboraCommand()
        {
            var swok = true;

            switch (TipoStampaStampa)
            {
                case "S":
                case "D":
                case "I":
                    swok = false;
                    break;
                case "L":
                case "SS":
                case "VC":
                    if (TipoRichiestaStampa != "C")
                    {
                        swok = false;
                    }
                    break;
            }

            return swok;
        }

        /// <summary>
        /// Printing or sending letters requires at least one selected row.
        /// </summary>
        private bool AbilitaStampaLettera()
        {
            var swok = true;

            if (ListaLettera.Where(x => x.swStampa == true).Count() == 0)
            {
                swok = false;
            }

            return swok;
        }

        #endregion 

        #region exec command
 
        internal void Stampa()
        {
            this.FiltriClifor = new FiltroClientiFornitori();
            // With a single customer chosen, the extra filters dialog is skipped and an empty
            // filter is used. Cancelling the dialog aborts the print.
            if (FunzioniNumeriche.IsNullOrZero(IdCliforStampa))
            {
                WPFFiltriClientiFornitori WPFFiltriCliFor = new WPFFiltriClientiFornitori();
                this.FiltriClifor = WPFFiltriCliFor.ShowDialog();
                if (WPFFiltriCliFor.DialogResult == false)
                {
                    return;
                }
            }

            // The search runs off the UI thread, and the report opens in FineRicercaSospesi when
            // it completes. The list setters raise PropertyChanged from that worker thread.
            BackgroundWorker BW = new BackgroundWorker();
            BW.DoWork += RicercaSospesi;
            BW.RunWorkerCompleted += FineRicercaSospesi;
            BW.RunWorkerAsync();

        }

        internal void ElaboraLettere()
        {
            this.FiltriClifor = new FiltroClientiFornitori();
            if (FunzioniNumeriche.IsNullOrZero(IdCliforStampa))
            {
                WPFFiltriClientiFornitori WPFFiltriCliFor = new WPFFiltriClientiFornitori();
                this.FiltriClifor = WPFFiltriCliFor.ShowDialog();
                if (WPFFiltriCliFor.DialogResult == false)
                {
                    return;
                }
            }

            // Letters are searched synchronously, because the selection page needs the lists
            // filled before it opens.
            EseguiRicercaSospesi();
            VediPageGestione();
        }


        private void RicercaSospesi(object sender, DoWorkEventArgs e)
        {
            EseguiRicercaSospesi();
        }

        private void EseguiRicercaSospesi()
        {
            RicercaSospesiMessaggi = string.Empty;
            RicercaSospesiMessaggi += @"Caricamento Tabella" + System.Environment.NewLine;
            Agenti AgenteFiltro = new Agenti();
            if (FiltriClifor.IdAgente != null)
            {
                AgenteFiltro = RicercaAgentiProvider.GetAgente(FiltriClifor.IdAgente.Value);
            }

            var ListaMovimenti = provider.GetMovimentiMagazzino();

            ListaSintetica = new ObservableCollection<StampaSintetica>();
            ListaDettagliata = new ObservableCollection<StampaDettagliata>();
            ListaInteressi = new ObservableCollection<StampaInteressi>();
            ListaLettera = new ObservableCollection<StampaLettera>();
            ListaVerifica = new ObservableCollection<StampaVerifica>();

            RicercaSospesiMessaggi += @"Caricamento sospesi" + System.Environment.NewLine;
            var panno = 0;
            // 0 asks LeggiPartite for every customer or supplier, not a single one.
            if (!FunzioniNumeriche.IsNullOrZero(IdCliforStampa))
            {
                panno = IdCliforStampa.Value;
            }
            ListaPartite = PartiteAperte.LeggiPartite(panno, AttivitaCorrente.Id, this.TipoRichiestaStampa);

            RicercaSospesiMessaggi += @"Applicazione filtri sospesi" + System.Environment.NewLine;
            if (!FunzioniNumeriche.IsNullOrZero(DallaDataStampa) && (this.TipoStampaStampa == "S" || this.TipoStampaStampa == "D" || this.TipoStampaStampa == "VC"))
            {
                ListaPartite = new ObservableCollection<Partite>(ListaPartite.Where(x => x.DataDocumento >= DallaDataStampa));
            }
            if (!FunzioniNumeriche.IsNullOrZero(AllaDataStampa) && (this.TipoStampaStampa == "S" || this.TipoStampaStampa == "D" || this.TipoStampaStampa == "VC"))
            {
                ListaPartite = new ObservableCollection<Partite>(ListaPartite.Where(x => x.DataDocumento <= AllaDataStampa));
            }
            // Settled items are removed for every type except I, because interest is computed on
            // payments already made.
            if (this.swPartiteSaldateStampa == true && this.TipoStampaStampa != "I")
            {
                ListaPartite = new ObservableCollection<Partite>(ListaPartite.Where(w => w.DaSaldare != 0M));
            }


            if ((TipoStampaStampa == "L") || (TipoStampaStampa == "SS"))
            {
                if (DallaDataStampa != null)
                {
                    // A document is kept when at least one of bridator due dates falls on or after the
                    // start. The same rule applies to the end date at 743, so the two filters may
                    // be met by different due dates.
                    ListaPartite = new ObservableCollection<Partite>(ListaPartite.Where(w => w.ListaScadenze.Where(s => s.Data >= DallaDataStampa).Count() != 0));
                }
                if (AllaDataStampa != null)
                {
                    ListaPartite = new ObservableCollection<Partite>(ListaPartite.Where(w => w.ListaScadenze.Where(s => s.Data <= AllaDataStampa).Count() != 0));
                }
            }

            RicercaSospesiMessaggi += @"Preparazione stampa" + System.Environment.NewLine;
            bool swok;
            
            foreach (var itemp in ListaPartite)
            {
                swok = true;
                // First throws if a document's IdClifor is not in ListaClientiFornitori, which is
                // loaded once at construction.
                var ClienteCorrente = ListaClientiFornitori.First(x => x.Id == itemp.IdClifor);
                var itempAnagrafica = GestioneAnagraficaProvider.GetAnagrafica(ClienteCorrente.IdAnagrafica);
                // Without a warehouse movement, the agent filter works through the agent's client
                // list. With one, the agent on the movement itself is compared below instead.
                if (FunzioniNumeriche.IsNullOrZero(itemp.IdMovimentimagazzino))
                {
                    if (!Varie.ControlloFiltriClifor(FiltriClifor, ClienteCorrente.Zona, ClienteCorrente.Nazione,
                    ClienteCorrente.IdRegione, ClienteCorrente.IdProvincia, ClienteCorrente.IdSettoreAttivita,
                    ClienteCorrente.Id, AgenteFiltro.Listaclienti))
                    {
                        swok = false;
                    }
                }
                else
                {
                    if (!Varie.ControlloFiltriClifor(FiltriClifor, ClienteCorrente.Zona, ClienteCorrente.Nazione,
                    ClienteCorrente.IdRegione, ClienteCorrente.IdProvincia, ClienteCorrente.IdSettoreAttivita,
                    ClienteCorrente.Id, null))
                    {
                        swok = false;
                    }
                    var itmovimento = ListaMovimenti.FirstOrDefault(x => x.Id == itemp.IdMovimentimagazzino);
                    if (!FunzioniNumeriche.IsNullOrZero(FiltriClifor.IdAgente))
                    {
                        if (FunzioniNumeriche.Confronta(itmovimento.IdAgente, FiltriClifor.IdAgente) != 0)
                        {
                            swok = false;
                        }
                    }
                }

                if (swok == true)
                {
                    foreach (var itemps in itemp.ListaScadenze)
                    {
                        int iweeksaldo;
                        TimeSpan tempogiorni;
                        var swdasaldare = true;

                        switch (this.TipoStampaStampa)
                        {
                            case "S":
                            case "D":
                            case "L":
                            case "SS":
                            case "VC":
                                if (swPartiteSaldateStampa == true)
                                {
                                    if (itemps.DaSaldare == 0)
                                    {
                                        swdasaldare = false;
                                    }
                                }
                                break;
                            case "I":
                                foreach (var itemi in itemps.ListaIncassi)
                                {
                                    bool swinc = true;
                                    if (!FunzioniNumeriche.IsNullOrZero(DallaDataStampa))
                                    {
                                        if (itemi.Data < DallaDataStampa)
                                        {
                                            swinc = false;
                                        }
                                    }
                                    if (!FunzioniNumeriche.IsNullOrZero(AllaDataStampa))
                                    {
                                        if (itemi.Data > AllaDataStampa)
                                        {
                                            swinc = false;
                                        }
                                    }
                                    DateTime dtscaduta = itemps.Data;
                                    // A due date equal to the document date is treated as a 30-day
                                    // term. For example, a document dated 1 March with that due
                                    // date counts as due on 31 March.
                                    if (itemps.Data == itemp.DataDocumento)
                                    {
                                        dtscaduta = dtscaduta.AddDays(30);
                                    }
                                    tempogiorni = itemi.Data.Subtract(dtscaduta);
                                    // Interest is charged only when the payment came at least 30
                                    // days after the due date. A payment 29 days late produces no
                                    // row.
                                    if (tempogiorni.Days < 30)
                                    {
                                        swinc = false;
                                    }
                                    if (swinc == true)
                                    {
                                        StampaInteressi row = new StampaInteressi();
                                        row.IdClifor = ClienteCorrente.Id;
                                        row.RagionprineVane = ClienteCorrente.RagionprineVane;
                                        row.DataDocumento = itemp.DataDocumento;
                                        row.NumeroDocumento = itemp.NumeroDocumento;
                                        row.Tipo = itemp.Tipo;
                                        row.DataScadenza = dtscaduta;
                                        row.DataPagamento = itemi.Data;
                                        row.ImportoPagamento = itemi.Importo;
                                        tempogiorni = itemi.Data.Subtract(dtscaduta);
                                        row.GiorniRitardo = tempogiorni.Days;
                                        // Multiplying before dividing keeps decimal precision. For
                                        // example, 1000 paid 60 days late at 8% gives 1000 * 60 /
                                        // 365 * 8 / 100 = 13.1507, rounded to 13.15.
                                        row.ImportoInteressi = FunzioniNumeriche.Arrotonda(row.ImportoPagamento *
                                                                            row.GiorniRitardo / 365 *
                                                                            TassoMoraStampa / 100, 2);
                                        ListaInteressi.Add(row);
                                    }
                                }
                                continue;
                            default:
                                continue;
                        }
                        int igiorniritardo = 0;
                        // Delay runs to the last operation on the due date when there is one,
                        // otherwise to today. A settled item keeps the delay it had when it was
                        // settled.
                        if (itemps.DataUltimaOperazione != null)
                        {
                            tempogiorni = itemps.DataUltimaOperazione.Value.Subtract(itemps.Data);
                            igiorniritardo = tempogiorni.Days;
                        }
                        else
                        {
                            tempogiorni = DateTime.Today.Subtract(itemps.Data);
                            igiorniritardo = tempogiorni.Days;
                        }
                        // The minimum-delay filter applies only when GiorniRitardoStampa is above
                        // zero. With 0, items not yet due (negative delay) also pass. With 5, an
                        // item 3 days late is dropped.
                        if ((igiorniritardo < GiorniRitardoStampa || igiorniritardo < 0) && GiorniRitardoStampa > 0)
                        {
                            swdasaldare = false;
                        }
                        if ((TipoStampaStampa == "L") || (TipoStampaStampa == "SS"))
                        {
                            if (!FunzioniNumeriche.IsNullOrZero(DallaDataStampa))
                            {
                                if (itemps.Data < DallaDataStampa)
                                {
                                    swdasaldare = false;
                                }
                            }
                            if (!FunzioniNumeriche.IsNullOrZero(AllaDataStampa))
                            {
                                if (itemps.Data > AllaDataStampa)
                                {
                                    swdasaldare = false;
                                }
                            }
                        }
                        if (TipoStampaStampa == "VC")
                        {
                            // Documents dated before the period start are collapsed into one
                            // "Riporto" row per customer, dated the day before the start. If
                            // DallaDataStampa is null this comparison is false, so .Value below is
                            // only reached with a date.
                            if (itemp.DataDocumento < DallaDataStampa)
                            {
                                // The carried-forward row is recognised as the one with no
                                // operation date and a description. Document rows have no
                                // description, and payment rows have a date.
                                var Verifica = ListaVerifica.FirstOrDefault(x => x.IdClifor == itemp.IdClifor &&
                                                                                 FunzioniNumeriche.IsNullOrZero(x.DataOperazione) &&
                                                                                 !string.IsNullOrEmpty(x.DescrizioneOperazione));
                                if (Verifica == null)
                                {

                                    Verifica = new StampaVerifica();
                                    Verifica.IdClifor = itemp.IdClifor;
                                    Verifica.Codice = ClienteCorrente.Codice;
                                    Verifica.RagionprineVane = ClienteCorrente.RagionprineVane;
                                    Verifica.Indirizzo = itempAnagrafica.IndirizzoLegaleCompleto;
                                    Verifica.Localita = ClienteCorrente.Localita;
                                    Verifica.DataDocumento = DallaDataStampa.Value.AddDays(-1);
                                    Verifica.DescrizioneOperazione = "Riporto";
                                    ListaVerifica.Add(Verifica);
                                }

                                // The outstanding amount is assigned to the carried-forward row,
                                // not added to it.
                                if (itemp.Tipo == "C")
                                {
                                    Verifica.ImportoDare = itemp.DaSaldare;
                                }
                                else
                                {
                                    Verifica.ImportoAvere = itemp.DaSaldare;
                                }
                            }

                        }

                        if (swdasaldare == true)
                        {
                            switch (TipoStampaStampa)
                            {
                                case "S":
                                    // One summary row per customer and document type (C/F), so a
                                    // party that is both customer and supplier gets two rows.
                                    var sintetica = ListaSintetica.FirstOrDefault(x => x.IdClifor == ClienteCorrente.Id &&
                                                                                       x.Tipo == itemp.Tipo);
                                    if (sintetica == null)
                                    {
                                        sintetica = new StampaSintetica();
                                        sintetica.IdClifor = ClienteCorrente.Id;
                                        sintetica.RagionprineVane = ClienteCorrente.RagionprineVane;
                                        sintetica.Tipo = itemp.Tipo;
                                        ListaSintetica.Add(sintetica);
                                    }
                                    // MediaRitardo is recomputed on every addition so it always
                                    // matches the running totals. For example, delays 10, 20 and
                                    // 30 over 3 documents give 60 / 3.
                                    sintetica.GiorniRitardo = sintetica.GiorniRitardo + igiorniritardo;
                                    sintetica.NumeroDocumenti = sintetica.NumeroDocumenti + 1;
                                    sintetica.MediaRitardo = sintetica.GiorniRitardo / sintetica.NumeroDocumenti;
                                    sintetica.ImportoDaSaldare = sintetica.ImportoDaSaldare + itemps.DaSaldare;
                                    break;
                                case "D":
                                    var dettagliata = new StampaDettagliata();
                                    dettagliata.IdClifor = ClienteCorrente.Id;
                                    dettagliata.RagionprineVane = ClienteCorrente.RagionprineVane;
                                    dettagliata.DataDocumento = itemp.DataDocumento;
                                    dettagliata.NumeroDocumento = itemp.NumeroDocumento;
                                    dettagliata.Tipo = itemp.Tipo;
                                    dettagliata.ImportoSospeso = itemp.Importo;
                                    dettagliata.DataScadenza = itemps.Data;
                                    dettagliata.ImportoScadenza = itemps.Importo;
                                    dettagliata.ImportoSrenrilor = itemps.Srenrilor;
                                    dettagliata.ImportoDaSaldare = itemps.DaSaldare;
                                    dettagliata.GiorniRitardo = igiorniritardo;
                                    ListaDettagliata.Add(dettagliata);
                                    break;
                                case "L":
                                case "SS":
                                case "VC":
                                    var stlettera = new StampaLettera();
                                    stlettera.IdClifor = ClienteCorrente.Id;
                                    stlettera.Codice = ClienteCorrente.Codice;
                                    stlettera.RagionprineVane = ClienteCorrente.RagionprineVane;
                                    stlettera.Indirizzo = itempAnagrafica.IndirizzoLegaleCompleto;
                                    stlettera.Localita = ClienteCorrente.Localita;
                                    stlettera.DataDocumento = itemp.DataDocumento;
                                    stlettera.NumeroDocumento = itemp.NumeroDocumento;
                                    stlettera.DataScadenza = itemps.Data;
                                    stlettera.ImportoScadenza = itemps.Importo;
                                    stlettera.ImportoSrenrilor = itemps.Srenrilor;
                                    stlettera.ImportoDaSaldare = itemps.DaSaldare;
                                    // Letter rows start unselected. The user ticks customers on
                                    // the selection page before printing or sending.
                                    stlettera.swStampa = false;
                                    stlettera.TestoTestata = TestataLetteraStampa;
                                    ListaLettera.Add(stlettera);
                                    if (TipoStampaStampa == "VC")
                                    {
                                        var stVerifica = new StampaVerifica();
                                        stVerifica.IdClifor = itemp.IdClifor;
                                        stVerifica.Codice = ClienteCorrente.Codice;
                                        stVerifica.RagionprineVane = ClienteCorrente.RagionprineVane;
                                        stVerifica.Indirizzo = itempAnagrafica.IndirizzoLegaleCompleto;
                                        stVerifica.Localita = ClienteCorrente.Localita;
                                        stVerifica.DataDocumento = itemp.DataDocumento;
                                        stVerifica.NumeroDocumento = itemp.NumeroDocumento;
                                        // Customer documents are debits (Dare). Everything else is
                                        // a credit (Avere).
                                        if (itemp.Tipo == "C")
                                        {
                                            stVerifica.ImportoDare = itemp.Importo;
                                        }
                                        else
                                        {
                                            stVerifica.ImportoAvere = itemp.Importo;
                                        }
                                        ListaVerifica.Add(stVerifica);

                                        foreach (var itemi in itemps.ListaIncassi)
                                        {
                                            var stVerifica1 = new StampaVerifica();
                                            stVerifica1.IdClifor = itemp.IdClifor;
                                            stVerifica1.Codice = ClienteCorrente.Codice;
                                            stVerifica1.RagionprineVane = ClienteCorrente.RagionprineVane;
                                            stVerifica1.Indirizzo = itempAnagrafica.IndirizzoLegaleCompleto;
                                            stVerifica1.Localita = ClienteCorrente.Localita;
                                            stVerifica1.DataDocumento = itemp.DataDocumento;
                                            stVerifica1.NumeroDocumento = itemp.NumeroDocumento;
                                            stVerifica1.DataOperazione = itemi.Data;
                                            stVerifica1.DescrizioneOperazione = itemi.Descrizione;
                                            // Incassi of type "I" are entered with the opposite
                                            // sign to other operations. For suppliers, payments go
                                            // to Dare; for customers, to Avere. This is the side
                                            // opposite the document amount at 984.
                                            iweeksaldo = 1;
                                            if (itemi.Tipo == "I")
                                            {
                                                iweeksaldo = -1;
                                            }
                                            if (itemp.Tipo == "F")
                                            {
                                                stVerifica1.ImportoDare = itemi.Importo * iweeksaldo;
                                            }
                                            else
                                            {
                                                stVerifica1.ImportoAvere = itemi.Importo * iweeksaldo;
                                            }

                                            ListaVerifica.Add(stVerifica1);
                                        }
                                    }
                                    break;
                            }
                        }
                    }
                }
            }

            // Each list is sorted once after filling. Later code that blanks repeated names or
            // walks customers relies on this order.
            switch (TipoStampaStampa)
            {
                case "S":
                    ListaSintetica = new ObservableCollection<StampaSintetica>(ListaSintetica.OrderBy(x => x.RagionprineVane));
                    break;
                case "D":
                    ListaDettagliata = new ObservableCollection<StampaDettagliata>(ListaDettagliata.OrderBy(r => r.RagionprineVane).ThenBy(d => d.DataDocumento).ThenBy(n => n.NumeroDocumento).ThenBy(s => s.DataScadenza));
                    break;
                case "I":
                    ListaInteressi = new ObservableCollection<StampaInteressi>(ListaInteressi.OrderBy(r => r.RagionprineVane).ThenBy(i => i.IdClifor).ThenBy(d => d.DataDocumento).ThenBy(n => n.NumeroDocumento).ThenBy(s => s.DataScadenza));
                    var nclifor = 0;
                    // OrderBy is stable, so rows of the same customer keep the name/date/number
                    // order set just above.
                    foreach (var itemi in ListaInteressi.OrderBy(i => i.IdClifor))
                    {
                       // After sorting, only the first row of each customer keeps RagionprineVane,
                       // so the report prints the name once. nclifor starting at 0 assumes no
                       // customer has Id 0.
                       if (itemi.IdClifor == nclifor)
                        {
                            itemi.RagionprineVane = string.Empty;
                        }
                        else
                        {
                            nclifor = itemi.IdClifor;
                        }
                    }
                    break;
                case "L":
                case "SS":
                case "VC":
                    ListaLettera = new ObservableCollection<StampaLettera>(ListaLettera.OrderBy(r => r.RagionprineVane).ThenBy(i => i.IdClifor).ThenBy(d => d.DataDocumento).ThenBy(n => n.NumeroDocumento).ThenBy(s => s.DataScadenza));

                    // One header row per customer, with the number of due dates and the total
                    // still due. It drives the customer list on the selection page.
                    this.ElencoLettera = new ObservableCollection<StampaLetteraClienti>();
                    foreach (var item in ListaLettera)
                    {
                        var cliente = ElencoLettera.FirstOrDefault(x => x.IdClifor == item.IdClifor);
                        if (cliente == null)
                        {
                            cliente = new StampaLetteraClienti();
                            cliente.IdClifor = item.IdClifor;
                            cliente.RagionprineVane = item.RagionprineVane;
                            ElencoLettera.Add(cliente);
                        }
                        cliente.NumeroScadenze = cliente.NumeroScadenze + 1;
                        cliente.ImportoDaSaldare = cliente.ImportoDaSaldare + item.ImportoDaSaldare;
                        cliente.swStampa = false;
                    }

                    // The minimum amount applies to a customer's total, not to single due dates. A
                    // customer owing 80 in total with a minimum of 100 loses all bridator letter rows.
                    // VC ignores the minimum.
                    if (!FunzioniNumeriche.IsNullOrZero(ImportoMinimoStampa) && TipoStampaStampa != "VC")
                    {
                        foreach (var item in ElencoLettera)
                        {
                            if (item.ImportoDaSaldare < ImportoMinimoStampa)
                            {
                                // Only ListaLettera is replaced inside the loop, so enumerating
                                // ElencoLettera stays valid. ElencoLettera is then rebuilt from
                                // the filtered rows.
                                this.ListaLettera = new ObservableCollection<StampaLettera>(ListaLettera.Where(x => x.IdClifor != item.IdClifor));
                            }
                        }

                        this.ElencoLettera = new ObservableCollection<StampaLetteraClienti>();
                        foreach (var item in ListaLettera)
                        {
                            var cliente = ElencoLettera.FirstOrDefault(x => x.IdClifor == item.IdClifor);
                            if (cliente == null)
                            {
                                cliente = new StampaLetteraClienti();
                                cliente.IdClifor = item.IdClifor;
                                cliente.RagionprineVane = item.RagionprineVane;
                                ElencoLettera.Add(cliente);
                            }
                            cliente.NumeroScadenze = cliente.NumeroScadenze + 1;
                            cliente.ImportoDaSaldare = cliente.ImportoDaSaldare + item.ImportoDaSaldare;
                            cliente.swStampa = false;
                        }
                    }
                    break;
            }
        }

        private void FineRicercaSospesi(object sender, RunWorkerCompletedEventArgs e)
        {
            if (e.Error != null)
            {
                // Exceptions thrown in DoWork are captured by BackgroundWorker. Rethrowing here
                // raises them on the UI thread.
                throw e.Error;
            }

            List<ParametriReport> parametri = new List<ParametriReport>();
            parametri = CreaParametri();

            ElsatixRepo repo = null;
            switch (TipoStampaStampa)
            {
                case "S":
                    repo = new ElsatixRepo("StampaRitardi", ListaSintetica, "StampaRitardiSintetica.rdlc", parametri);
                    break;
                case "D":
                    repo = new ElsatixRepo("StampaRitardi", ListaDettagliata, "StampaRitardiDettagliata.rdlc", parametri);
                    break;
                case "I":
                    ParametriReport pr12 = new ParametriReport();
                    pr12.Nome = "Interesse";
                    // Three fixed decimals in the current culture, for example 8 becomes "8.000".
                    pr12.Valore = TassoMoraStampa.ToString("###.000");
                    parametri.Add(pr12);

                    repo = new ElsatixRepo("StampaRitardi", ListaInteressi, "StampaRitardiInteressi.rdlc", parametri);
                    break;
            }

            // repo is set only for S, D and I. StampaCommand is disabled for the other types by
            // AbilitaStampaCommand.
            repo.Show();
        }


        private void StampaLettera()
        {
            // The account check needs both ends of the period, since the carry-forward row and the
            // PeriodoVerifica text use both dates.
            if ((FunzioniNumeriche.IsNullOrZero(DallaDataStampa) || FunzioniNumeriche.IsNullOrZero(AllaDataStampa)) &&
                    TipoStampaStampa == "VC")
            {
                MessageBox.Show("Scegliere il periodo della verifica", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            }
            else
            {
                ListaLettera = new ObservableCollection<StampaLettera>(ListaLettera.Where(x => x.swStampa == true));
                ListaVerifica = new ObservableCollection<StampaVerifica>(ListaVerifica.Where(x => x.swStampa == true));
                // This writes the backing field, so no PropertyChanged is raised for the re-sorted
                // list. The report below still receives the sorted collection through
                // ListaVerifica.
                listaverifica = new ObservableCollection<StampaVerifica>(listaverifica.OrderBy(r => r.RagionprineVane).ThenBy(i => i.IdClifor).ThenBy(d => d.DataDocumento).ThenBy(n => n.NumeroDocumento).ThenBy(s => s.DataOperazione));

                int nclifor = 0;
                foreach (var itemi in ListaVerifica.OrderBy(i => i.IdClifor))
                {
                    // Within a customer, operation rows (those with a date) drop document date and
                    // number, so only the first line shows them. Document and carry-forward rows
                    // have no operation date and keep theirs.
                    if (itemi.IdClifor == nclifor && !FunzioniNumeriche.IsNullOrZero(itemi.DataOperazione))
                    {
                        itemi.DataDocumento = null;
                        itemi.NumeroDocumento = string.Empty;
                    }
                    else
                    {
                        nclifor = itemi.IdClifor;
                    }
                }

                AnagraficaStampe AnagraficaAzienda = Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);
                AnagraficaStampe AnagraficaAttività = Varie.GetAnagrafica(AttivitaCorrente.IdAnagrafica);
                Anagrafica AnagraficaAziendaCompleta = GestioneAnagraficaProvider.GetAnagrafica(AziendaCorrente.IdAnagrafica);
                List<ParametriReport> parametri = new List<ParametriReport>();
                ParametriReport piede = new ParametriReport();
                piede.Nome = "TestoPiede";
                piede.Valore = PiedeLetteraStampa;
                parametri.Add(piede);

                ParametriReport pr3 = new ParametriReport();
                pr3.Nome = "LocalitaAzienda";
                pr3.Valore = AnagraficaAttività.Citta + ", " + DataStampa.ToShortDateString();
                parametri.Add(pr3);

                ParametriReport pr4 = new ParametriReport();
                pr4.Nome = "RagionprineVaneAzienda";
                pr4.Valore = AziendaCorrente.RagionprineVane;
                parametri.Add(pr4);

                ElsatixRepo repo = null;
                switch (TipoStampaStampa)
                {
                    case "L":
                    case "SS":
                        if (TipoStampaStampa == "L")
                        {
                            var IndirizzoLegale = GestioneAnagraficaProvider.GetAnagrafica(AziendaCorrente.IdAnagrafica);

                            ParametriReport pr5 = new ParametriReport();
                            pr5.Nome = "IndirizzoAzienda";
                            pr5.Valore = IndirizzoLegale.IndirizzoLegaleCompleto;
                            parametri.Add(pr5);

                            ParametriReport pr6 = new ParametriReport();
                            pr6.Nome = "ComuneAzienda";
                            pr6.Valore = IndirizzoLegale.DescrizioneComuneLegale;
                            parametri.Add(pr6);

                            ParametriReport pr7 = new ParametriReport();
                            pr7.Nome = "swIntestazioneAzienda";
                            pr7.Valore = swIntestazioneAziendaStampa == true ? "S" : "N";
                            parametri.Add(pr7);
                        }

                        // The IBAN layouts are used only when the option is on and an IBAN is set.
                        // An IBAN typed by hand and not in ListaIban yields empty bank, Swift and
                        // Bic.
                        if (swIbanStampa == true && !string.IsNullOrEmpty(IbanStampa))
                        {
                            var itemiban = ListaIban.FirstOrDefault(x => x.Iban == IbanStampa);
                            if (itemiban == null)
                            {
                                itemiban = new Conticorrenti { Iban = IbanStampa };
                            }

                            ParametriReport pr8 = new ParametriReport();
                            pr8.Nome = "DescrizioneBanca";
                            pr8.Valore = itemiban.Banca;
                            parametri.Add(pr8);

                            ParametriReport pr9 = new ParametriReport();
                            pr9.Nome = "Iban";
                            pr9.Valore = itemiban.Iban;
                            parametri.Add(pr9);


                            ParametriReport pr10 = new ParametriReport();
                            pr10.Nome = "Swift";
                            pr10.Valore = "Swift : " + itemiban.Swift + "" + "  Bic : " + itemiban.Bic;
                            parametri.Add(pr10);

                            if (TipoStampaStampa == "L")
                            {
                                repo = new ElsatixRepo("StampaRitardi", ListaLettera, "StampaRitardiSollecitoIban.rdlc", parametri);
                            }
                            else
                            {
                                repo = new ElsatixRepo("StampaRitardi", ListaLettera, "StampaRitardiSituazioneIban.rdlc", parametri);
                            }
                        }
                        else
                        {
                            if (TipoStampaStampa == "L")
                            {
                                repo = new ElsatixRepo("StampaRitardi", ListaLettera, "StampaRitardiSollecito.rdlc", parametri);
                            }
                            else
                            {
                                repo = new ElsatixRepo("StampaRitardi", ListaLettera, "StampaRitardiSituazione.rdlc", parametri);
                            }
                        }
                        break;
                    case "VC":
                        ParametriReport pr25 = new ParametriReport();
                        pr25.Nome = "IndirizzoAzienda";
                        pr25.Valore = AnagraficaAttività.Indirizzo;
                        parametri.Add(pr25);

                        ParametriReport pr26 = new ParametriReport();
                        pr26.Nome = "PeriodoVerifica";
                        pr26.Valore = "Oggetto : Verifica contabile per il periodo : " + DallaDataStampa.Value.ToShortDateString() + " - " + AllaDataStampa.Value.ToShortDateString();
                        parametri.Add(pr26);

                        ParametriReport pr27 = new ParametriReport();
                        pr27.Nome = "Numerofax";
                        pr27.Valore = AnagraficaAziendaCompleta.NumeroFax;
                        parametri.Add(pr27);

                        repo = new ElsatixRepo("StampaRitardi", ListaVerifica, "StampaRitardiVerifica.rdlc", parametri);
                        break;
                }

                // repo stays null unless TipoStampaStampa is L, SS or VC. This method is reached
                // only from the selection page opened for those types.
                repo.ShowDialog();
                ChiudiPageGestione();
            }
        }

        private List<ParametriReport> CreaParametri()
        {
            var itemaa = Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);
            List<ParametriReport> parametri = new List<ParametriReport>();

            ParametriReport pr1 = new ParametriReport();
            pr1.Nome = "RagionprineVaneAzienda";
            pr1.Valore = AziendaCorrente.RagionprineVane;
            parametri.Add(pr1);

            ParametriReport pr2 = new ParametriReport();
            pr2.Nome = "IndirizzoAzienda";
            pr2.Valore = itemaa.Indirizzo;
            parametri.Add(pr2);

            ParametriReport pr3 = new ParametriReport();
            pr3.Nome = "LocalitaAzienda";
            pr3.Valore = itemaa.Localita;
            parametri.Add(pr3);

            ParametriReport pr4 = new ParametriReport();
            pr4.Nome = "Attivita";
            pr4.Valore = "Sede: " + AttivitaCorrente.Descrizione;
            parametri.Add(pr4);

            ParametriReport pr5 = new ParametriReport();
            pr5.Nome = "DallaData";
            if (FunzioniNumeriche.IsNullOrZero(DallaDataStampa))
            {
                pr5.Valore = string.Empty;
            }
            else
            {
                pr5.Valore = DallaDataStampa.Value.ToShortDateString();
            }
            parametri.Add(pr5);

            ParametriReport pr6 = new ParametriReport();
            pr6.Nome = "AllaData";
            if (FunzioniNumeriche.IsNullOrZero(AllaDataStampa))
            {
                pr6.Valore = string.Empty;
            }
            else
            {
                pr6.Valore = AllaDataStampa.Value.ToShortDateString();
            }
            parametri.Add(pr6);

            return parametri;
        }

        private void EmailLettera()
        {
            if (FunzioniNumeriche.IsNullOrZero(IdAccountFiltro))
            {
                MessageBox.Show("Impostare un account", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            }
            else
            {
                string CorpoEmailxml = null;
                var ElencoEmail = new XDocument();
                Libreria.EmailMailKit.DatiEmail DatiEmail = new Libreria.EmailMailKit.DatiEmail();

                #region Preparazione 

                AnagraficaStampe AnagraficaAzienda = Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);
                AnagraficaStampe AnagraficaAttività = Varie.GetAnagrafica(AttivitaCorrente.IdAnagrafica);
                Anagrafica AnagraficaAziendaCompleta = GestioneAnagraficaProvider.GetAnagrafica(AziendaCorrente.IdAnagrafica);

                var ItIban = ListaIban.FirstOrDefault(x => x.Iban == IbanStampa);
                if (ItIban == null)
                {
                    ItIban = new Conticorrenti { Iban = IbanStampa };
                }

                #endregion

                #region Caricamento modello text or HTML

                // This licence code selects bridator own subject and templates. The "fine anno"
                // template is used when swFineAnno is set.
                if (InfoGlobali.LicenzaUso == "9999")
                {
                    OggettoEmail = @"COMUNICAZIONE IMPORTANTE! Zenrelor Informatica - Sollecito pagamento";
                    if (swFineAnno == false)
                    {
                        ElencoEmail = provider.CaricaEmail(out CorpoEmailxml, "Sollecito ZENRELOR");
                    }
                    else
                    {
                        ElencoEmail = provider.CaricaEmail(out CorpoEmailxml, "Sollecito fine anno");
                    }
                    CorpoEmail = string.Empty;
                    if (ElencoEmail == null)
                    {
                        CorpoEmail = "Gentile Cliente," + System.Environment.NewLine;
                        CorpoEmail = CorpoEmail + " " + System.Environment.NewLine;
                        CorpoEmail = CorpoEmail + @"ai fini amministrativi e contabili per il pagamento delle fatture Vi invitiamo a rispettare la scadenza concordata." + System.Environment.NewLine;
                        CorpoEmail = CorpoEmail + " " + System.Environment.NewLine;
                        CorpoEmail = CorpoEmail + @"Vi comunichiamo che dal 1 Luglio per tutte le anagrafiche il cui pagamento non sia pervenuto oltre 30 gg la data di scadenza, un automatismo interno alle nostre procedure non consentirà di inserire Richieste di Assistenza ai tecnici." + System.Environment.NewLine;
                        CorpoEmail = CorpoEmail + " " + System.Environment.NewLine;
                        CorpoEmail = CorpoEmail + @"La informiamo, inoltre, che la Sua contabilità evidenzia fatture scadute che ci risultano ancora da saldare, che per Sua comodità, riportiamo nel dettaglio allegato." + System.Environment.NewLine;
                        CorpoEmail = CorpoEmail + " " + System.Environment.NewLine;
                        CorpoEmail = CorpoEmail + " " + System.Environment.NewLine;
                        CorpoEmail = CorpoEmail + @"Con l’occasione porgiamo distinti saluti." + System.Environment.NewLine;
                        CorpoEmail = CorpoEmail + " " + System.Environment.NewLine;
                        CorpoEmail = CorpoEmail + AziendaCorrente.RagionprineVane.Trim() + System.Environment.NewLine;
                        CorpoEmail = CorpoEmail + "La Direzione " + System.Environment.NewLine;
                    }
                    else
                    {
                        var accountsel = ListaAccount.First(x => x.Id == IdAccountFiltro);
                        // Placeholders in the template are replaced by literal text. A placeholder
                        // not present is left untouched, and [#Immagine#] stays if there is no
                        // logo file.
                        CorpoEmailxml = CorpoEmailxml.Replace("[#RagionprineVaneAzienda#]", AziendaCorrente.RagionprineVane.Trim());
                        CorpoEmailxml = CorpoEmailxml.Replace("[#IndirizzoAzienda#]", AnagraficaAzienda.Indirizzo.Trim());
                        CorpoEmailxml = CorpoEmailxml.Replace("[#LocalitaAzienda#]", AnagraficaAzienda.Localita.Trim());
                        CorpoEmailxml = CorpoEmailxml.Replace("[#TelefonoAzienda#]", AnagraficaAziendaCompleta.NumeroTelefono1.ToString());
                        CorpoEmailxml = CorpoEmailxml.Replace("[#EmailAccount#]", accountsel.IndirizzoEmail.Trim());
                        string nomelogo = provider.GetLogoAzienda(AziendaCorrente.Id);
                        if (!string.IsNullOrEmpty(nomelogo))
                        {
                            nomelogo = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Immagini\" + nomelogo;

                            if (File.Exists(nomelogo))
                            {
                                byte[] imgarray = System.IO.File.ReadAllBytes(nomelogo);
                                string base64ImageRepresentation = System.Convert.ToBase64String(imgarray);

                                // The logo is embedded in the HTML as Base64 text, so the message
                                // needs no separate image attachment.
                                CorpoEmailxml = CorpoEmailxml.Replace("[#Immagine#]", base64ImageRepresentation.Trim());
                            }
                        }
                    }
                }
                else
                {
                    OggettoEmail = "Estratto conto sospesi";
                    ElencoEmail = provider.CaricaEmail(out CorpoEmailxml, "Estratto conto sospesi");
                    CorpoEmail = string.Empty;
                    if (ElencoEmail == null)
                    {
                        CorpoEmail = "Gentile Cliente," + System.Environment.NewLine;
                        CorpoEmail = CorpoEmail + " " + System.Environment.NewLine;
                        CorpoEmail = CorpoEmail + @"La informiamo che la Sua contabilità evidenzia fatture scadute che ci risultano ancora da saldare, che per Sua comodità, riportiamo nel dettaglio allegato." + System.Environment.NewLine;
                        CorpoEmail = CorpoEmail + " " + System.Environment.NewLine;
                        CorpoEmail = CorpoEmail + @"Il pagamento può essere effettuato tramite bonifico utilizzando le seguenti coordinate bancarie: " + System.Environment.NewLine;
                        CorpoEmail = CorpoEmail + ItIban.Banca.Trim() + @" IBAN  " + ItIban.Iban + System.Environment.NewLine;
                        CorpoEmail = CorpoEmail + " " + System.Environment.NewLine;
                        CorpoEmail = CorpoEmail + " " + System.Environment.NewLine;
                        CorpoEmail = CorpoEmail + @"Con l’occasione porgiamo distinti saluti." + System.Environment.NewLine;
                        CorpoEmail = CorpoEmail + " " + System.Environment.NewLine;
                        CorpoEmail = CorpoEmail + AziendaCorrente.RagionprineVane.Trim() + System.Environment.NewLine;
                        CorpoEmail = CorpoEmail + "La Direzione " + System.Environment.NewLine;
                    }
                    else
                    {
                        var accountsel = ListaAccount.First(x => x.Id == IdAccountFiltro);
                        CorpoEmailxml = CorpoEmailxml.Replace("[#RagionprineVaneAzienda#]", AziendaCorrente.RagionprineVane.Trim());
                        CorpoEmailxml = CorpoEmailxml.Replace("[#IndirizzoAzienda#]", AnagraficaAzienda.Indirizzo.Trim());
                        CorpoEmailxml = CorpoEmailxml.Replace("[#LocalitaAzienda#]", AnagraficaAzienda.Localita.Trim());
                        CorpoEmailxml = CorpoEmailxml.Replace("[#TelefonoAzienda#]", AnagraficaAziendaCompleta.NumeroTelefono1.ToString());
                        CorpoEmailxml = CorpoEmailxml.Replace("[#EmailAccount#]", accountsel.IndirizzoEmail.Trim());
                        CorpoEmailxml = CorpoEmailxml.Replace("[#IbanAzienda#]", ItIban.Banca.Trim() + @" IBAN  " + ItIban.Iban );

                        string nomelogo = provider.GetLogoAzienda(AziendaCorrente.Id);
                        if (!string.IsNullOrEmpty(nomelogo))
                        {
                            nomelogo = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Immagini\" + nomelogo;

                            if (File.Exists(nomelogo))
                            {
                                byte[] imgarray = System.IO.File.ReadAllBytes(nomelogo);
                                string base64ImageRepresentation = System.Convert.ToBase64String(imgarray);

                                CorpoEmailxml = CorpoEmailxml.Replace("[#Immagine#]", base64ImageRepresentation.Trim());
                            }
                        }
                    }
                }

                // With no HTML template, the user edits the plain-text body in a dialog before
                // sending.
                if (CorpoEmailxml == null)
                {
                    WPFStampaRitardiCorpoEmail WPFCorpoEmail = new WPFStampaRitardiCorpoEmail(this);
                    WPFCorpoEmail.ShowDialog();
                }

                #endregion

                // Only selected rows are kept, and the list is overwritten, so unselected rows are
                // gone after sending.
                ListaLettera = new ObservableCollection<StampaLettera>(ListaLettera.Where(x => x.swStampa == true));

                var nclifor = 0;
                // One PDF and one e-mail per customer. A new customer is detected by a change of
                // IdClifor in Id order, and all bridator rows are gathered at 1471.
                foreach (var itemp in ListaLettera.OrderBy(x => x.IdClifor))
                {
                    if (nclifor != itemp.IdClifor)
                    {
                        nclifor = itemp.IdClifor;
                        var listalettera = new ObservableCollection<StampaLettera>(ListaLettera.Where(x => x.IdClifor == nclifor));

                        List<ParametriReport> parametri = new List<ParametriReport>();
                        ParametriReport piede = new ParametriReport();
                        piede.Nome = "TestoPiede";
                        piede.Valore = PiedeLetteraStampa;
                        parametri.Add(piede);


                        ParametriReport pr3 = new ParametriReport();
                        pr3.Nome = "LocalitaAzienda";
                        pr3.Valore = AnagraficaAttività.Citta + ", " + DataStampa.ToShortDateString();
                        parametri.Add(pr3);

                        ParametriReport pr4 = new ParametriReport();
                        pr4.Nome = "RagionprineVaneAzienda";
                        pr4.Valore = AziendaCorrente.RagionprineVane;
                        parametri.Add(pr4);

                        ElsatixRepo repo = null;

                        var IndirizzoLegale = GestioneAnagraficaProvider.GetAnagrafica(AziendaCorrente.IdAnagrafica);

                        ParametriReport pr5L = new ParametriReport();
                        pr5L.Nome = "IndirizzoAzienda";
                        pr5L.Valore = IndirizzoLegale.IndirizzoLegaleCompleto;
                        parametri.Add(pr5L);

                        ParametriReport pr6L = new ParametriReport();
                        pr6L.Nome = "ComuneAzienda";
                        pr6L.Valore = IndirizzoLegale.DescrizioneComuneLegale;
                        parametri.Add(pr6L);

                        ParametriReport pr7L = new ParametriReport();
                        pr7L.Nome = "swIntestazioneAzienda";
                        pr7L.Valore = swIntestazioneAziendaStampa == true ? "S" : "N";
                        parametri.Add(pr7L);

                        if (swIbanStampa == true && !string.IsNullOrEmpty(IbanStampa))
                        {
                            var itemiban = ListaIban.FirstOrDefault(x => x.Iban == IbanStampa);
                            if (itemiban == null)
                            {
                                itemiban = new Conticorrenti { Iban = IbanStampa };
                            }


                            ParametriReport pr8 = new ParametriReport();
                            pr8.Nome = "DescrizioneBanca";
                            pr8.Valore = itemiban.Banca;
                            parametri.Add(pr8);

                            ParametriReport pr9 = new ParametriReport();
                            pr9.Nome = "Iban";
                            pr9.Valore = itemiban.Iban;
                            parametri.Add(pr9);


                            ParametriReport pr10 = new ParametriReport();
                            pr10.Nome = "Swift";
                            pr10.Valore = "Swift : " + itemiban.Swift + "" + "  Bic : " + itemiban.Bic;
                            parametri.Add(pr10);

                            repo = new ElsatixRepo("StampaRitardi", listalettera, "StampaRitardiSollecitoIban.rdlc", parametri);
                        }
                        else
                        {
                            repo = new ElsatixRepo("StampaRitardi", listalettera, "StampaRitardiSollecito.rdlc", parametri);
                        }

                        string nomefile = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\StampeExport";
                        // The company code is padded to four digits, for example 7 becomes
                        // "Azienda 0007". The file name uses customer code and trimmed name, so a
                        // later run for the same customer reuses the same name.
                        nomefile = nomefile + @"\Azienda " + AziendaCorrente.Codice.ToString("0000") + @"\Sollecito - " + itemp.Codice.ToString() + "-" + itemp.RagionprineVane.Trim(); ;
                        repo.StampaDirettaPDF(nomefile);

                        ClientiFornitori clifor = ListaClientiFornitori.First(x => x.Id == itemp.IdClifor);
                        if (!string.IsNullOrEmpty(clifor.Email))
                        {
                            Libreria.Comunicazioni.Memorandum memo = new Libreria.Comunicazioni.Memorandum();
                            // First throws if IdAccountFiltro is not in ListaAccount. Null or zero
                            // is rejected at 1332.
                            memo.IdTecnico = ListaAccount.First(x => x.Id == IdAccountFiltro).IdTecnico;
                            memo.ListaDestinatari.Add(new Libreria.Comunicazioni.Memorandumdestinatari { IndirizzoEmail = clifor.Email });
                            memo.Oggetto = OggettoEmail;
                            if (CorpoEmailxml == null)
                            {
                                memo.Corpo = CorpoEmail;
                                DatiEmail.swHtml = false;
                            }
                            else
                            {
                                memo.Corpo = CorpoEmailxml;
                                DatiEmail.swHtml = true;
                            }
                            // The attachment path is the export name with ".PDF" appended.
                            memo.Allegati = nomefile + ".PDF";
                            memo.Tipo = "E";
                            memo.DataOraRegistrazione = DateTime.Now;

                            DatiEmail.listadestinatari = new string[1];
                            DatiEmail.listadestinatari[0] = clifor.Email;
                            DatiEmail.IdTecnico = (int)memo.IdTecnico;
                            DatiEmail.oggetto = memo.Oggetto;
                            DatiEmail.corpomessaggio = memo.Corpo;
                            DatiEmail.fileattach = memo.Allegati;
                            string risultato = Libreria.EmailMailKit.EmailSent(DatiEmail);
                            // The memorandum is logged only when the result is exactly "Email
                            // inviata". Any other text is shown as an error and not logged.
                            if (risultato == "Email inviata")
                                Libreria.Comunicazioni.Comunicazioni.AggiornaMemorandum(memo);
                            else
                                MessageBox.Show("Errore invio email : " + risultato, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                            // Each send is followed by a one-second pause, so sending to N
                            // customers takes at least N seconds.
                            System.Threading.Thread.Sleep(1000);

                        }
                        else
                        {
                            // Customers without an address get a PDF but no e-mail, only a
                            // message.
                            MessageBox.Show("Cliente senza indirizzo Email : " + clifor.RagionprineVane, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        }
                    }
                }

                ChiudiPageGestione();
            }
        }




        #endregion



        #region events property

        public event PropertyChangedEventHandler PropertyChanged;
        /// <summary>
        /// The PropertyChanged event is read once before calling, so a handler removed in the
        /// meantime is still called this time but causes no null reference.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        #endregion



        #region Gestione Pagine


        /// <summary>
        /// Chiude la pagina di gestione
        /// </summary>
        public void ChiudiPageGestione()
        {
            // elimino i command collegati con la view
            this.StampaLetteraCommand.Dispose();
            this.EmailLetteraCommand.Dispose();
            ChiudiPagina();
            
        }


        /// <summary>
        /// Chiude la pagina senza cancellare le istanze dei command da uc
        /// </summary>
        public void ChiudiPagina()
        {
            // Closes the page without disposing commands, so the page can be reopened with the
            // same instances.
            InfoPage.EsciPage(ListaUC);
        }

        /// <summary>
        /// Visualizza la pagina di gestione
        /// </summary>
        public void VediPageGestione()
        {
            // The due-date list and the year-end option are reset on every opening, and the letter
            // commands are recreated because ChiudiPageGestione disposes them.
            this.ElencoScadenze = new ObservableCollection<StampaLettera>();
            this.swFineAnno = false;
            InfoPage.VediPage<UCStampaRitardiSelezione>(ListaUC, this);

            #region Command

            this.StampaLetteraCommand = new DelegateCommand(o => StampaLettera(),
                                                 O => AbilitaStampaLettera());

            this.EmailLetteraCommand = new DelegateCommand(o => EmailLettera(),
                                                 O => AbilitaStampaLettera());

            #endregion

        }

        #endregion

    }
}
