/*
 * Backs the contract update screens. It pulls contract updates from the WSUpdateContratti web
 * service and from Edotto and writes their pay values to the local database through
 * UpdateContrattiProvider. Service contracts, levels and pay elements are mapped to local records
 * by code or by their IdZENRELOR link. When a link is missing, a selection dialog opened with this
 * instance lets the user pick or create one, and that choice is saved so later updates map
 * automatically. DallaDataFiltro and AllaDataFiltro bound the lists, while two mutually exclusive
 * date filters select decorrenze for one service contract.
 */
using Controlli.Command;
using Edotto;
using PriveZa;
using Libreria;
using Libreria.GestioneTabelle;
using Libreria.Menu;
using Libreria.ModelliExport;
using LibreriaWS;
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.IO;
using System.IO.Compression;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using UpdateContratti.DataAccess;
using UpdateContratti.Model;
using UpdateContratti.Converters;
using LibreriaWS.WSUpdateContratti;
using PriveZa.Converters;
using System.IO.Packaging;

namespace UpdateContratti.VVModel
{
    public class UpdateContrattiVVM : ZENRELORModel
    {
        #region PROPIETà

        /// <summary>
        /// InVigoreAlWS and ADecoorereDalWS are mutually exclusive filters for SelezionaDecorrenze:
        /// giving one a value clears the other. Clearing sets the other to null, which does not
        /// trigger the reverse clear, so the two setters never call each other in a loop.
        /// </summary>
        private DateTime? invigorealws;
        public DateTime? InVigoreAlWS
        {
            get
            {
                return invigorealws;
            }
            set
            {
                invigorealws = value;
                if (value.HasValue)
                    ADecoorereDalWS = null;
                OnPropertyChanged("InVigoreAlWS");
            }
        }

        private DateTime? adecooreredalws;
        public DateTime? ADecoorereDalWS
        {
            get { return adecooreredalws; }
            set
            {
                adecooreredalws = value;
                if (value.HasValue)
                    InVigoreAlWS = null;
                OnPropertyChanged("ADecoorereDalWS");
            }
        }

        /// <summary>
        /// The service contract whose decorrenze are listed. CaricaDecorrenzeWS and
        /// ScaricaDecorrenzeWS read its Id, so it must be set before either runs.
        /// </summary>
        private LibreriaWS.WSUpdateContratti.Contratto contrattows;
        public LibreriaWS.WSUpdateContratti.Contratto ContrattoWS
        {
            get { return contrattows; }
            set { contrattows = value; OnPropertyChanged("ContrattoWS"); }
        }

        private ObservableCollection<LibreriaWS.WSUpdateContratti.Contratto> contrattiws;
        public ObservableCollection<LibreriaWS.WSUpdateContratti.Contratto> ContrattiWS
        {
            get { return contrattiws; }
            set { contrattiws = value; OnPropertyChanged("ContrattiWS"); }
        }

        private ObservableCollection<Decorrenze> decorrenzews;
        public ObservableCollection<Decorrenze> DecorrenzeWS
        {
            get { return decorrenzews; }
            set { decorrenzews = value; OnPropertyChanged("DecorrenzeWS"); }
        }

        /// <summary>
        /// Downloads the file of the publication with Id idupdate, saves it in the temp folder
        /// under its own file name and opens it. Pubblicazioni must already hold that publication,
        /// so GetPubblicazioni has to run first. A file with the same name already in the temp
        /// folder is overwritten.
        /// </summary>
        internal void VisuallizzaLink(int? idupdate)
        {
            using (var client = EndPoints.CreaIstanzaWSUpdateContratti())
            {
                string nomefilexml = Pubblicazioni.FirstOrDefault(x => x.Id == idupdate.Value).Link;
                string fileToDelete = Path.Combine(Path.GetTempPath(), Path.GetFileName(nomefilexml));
                File.WriteAllBytes(fileToDelete, client.GetFile(idupdate.Value, nomefilexml));
                Varie.ProcessStart(fileToDelete);
            }
        }

        private List<InfoAggiornamento> pubblicazioni;

        public List<InfoAggiornamento> Pubblicazioni
        {
            get { return pubblicazioni; }
            set { pubblicazioni = value; OnPropertyChanged("Pubblicazioni"); }
        }

        private Visibility visibilityupdate;

        public Visibility VisibilityUpdate
        {
            get { return visibilityupdate; }
            set { visibilityupdate = value; OnPropertyChanged("VisibilityUpdate"); }
        }

        public ObservableCollection<Model.ElementoRetributivo> ElementiRetributivi { get; set; }

        public ObservableCollection<Model.Livello> Livelli { get; set; }

        /// <summary>
        /// Navigation stack of pages; CaricaDatiStorici passes it to InfoPage.VediPage when it
        /// shows the history page.
        /// </summary>
        public Stack<UserControl> ListaUC;

        /// <summary>
        /// DallaDataFiltro and AllaDataFiltro bound the publications fetched by GetPubblicazioni
        /// and the renewals that CaricaAggiornamenti requests from Edotto.
        /// </summary>
        private DateTime dalladatafiltro;

        public DateTime DallaDataFiltro
        {
            get { return dalladatafiltro; }
            set { dalladatafiltro = value; OnPropertyChanged("DallaDataFiltro"); }
        }

        private DateTime alladatafiltro;

        public DateTime AllaDataFiltro
        {
            get { return alladatafiltro; }
            set { alladatafiltro = value; OnPropertyChanged("AllaDataFiltro"); }
        }

        private ObservableCollection<Tabelle> ListaElementi { get; set; }

        private ObservableCollection<Info> datistorici;

        public ObservableCollection<Info> DatiStorici
        {
            get { return datistorici; }
            set { datistorici = value; OnPropertyChanged("DatiStorici"); }
        }

        private ObservableCollection<Info> datidaimportare;

        public ObservableCollection<Info> DatiDaImportare
        {
            get { return datidaimportare; }
            set { datidaimportare = value; OnPropertyChanged("DatiDaImportare"); }
        }

        private ObservableCollection<InfoContratto> listacontrattidnr;

        public ObservableCollection<InfoContratto> ListaContrattiZENRELOR
        {
            get { return listacontrattidnr; }
            set { listacontrattidnr = value; OnPropertyChanged("ListaContrattiZENRELOR"); }
        }

        private ObservableCollection<InfoContratto> listacontratti;

        public ObservableCollection<InfoContratto> ListaContratti
        {
            get { return listacontratti; }
            set { listacontratti = value; OnPropertyChanged("ListaContratti"); }
        }

        private ObservableCollection<Tabelle> listasettori;

        public ObservableCollection<Tabelle> ListaSettori
        {
            get { return listasettori; }
            set { listasettori = value; OnPropertyChanged("ListaSettori"); }
        }

        private InfoContratto contrattofiltro;

        public InfoContratto ContrattoFiltro
        {
            get { return contrattofiltro; }
            set { contrattofiltro = value; OnPropertyChanged("ContrattoFiltro"); }
        }


        /// <summary>
        /// The contract chosen in the WPFSelezioneContratto dialog. aggiornacontrattoZENRELOR reads
        /// it after the dialog closes and treats null as a cancellation.
        /// </summary>
        private InfoContratto contrattosincro;

        public InfoContratto ContrattoSincro
        {
            get { return contrattosincro; }
            set { contrattosincro = value; OnPropertyChanged("ContrattoSincro"); }
        }

        private Tabelle settoresincro;

        public Tabelle SettoreSincro
        {
            get { return settoresincro; }
            set { settoresincro = value; OnPropertyChanged("SettoreSincro"); }
        }

        /// <summary>
        /// Prefilled by aggiornacontrattoZENRELOR with the service contract's description before
        /// the user is asked to match it.
        /// </summary>
        private InfoContratto contrattodnr;

        public InfoContratto ContrattoZENRELOR
        {
            get { return contrattodnr; }
            set { contrattodnr = value; OnPropertyChanged("ContrattoZENRELOR"); }
        }

        private ObservableCollection<Tabelle> tipiexport;

        public ObservableCollection<Tabelle> TipiExport
        {
            get { return tipiexport; }
            set { tipiexport = value; OnPropertyChanged("TipiExport"); }
        }

        private Tabelle tipofiltro;

        public Tabelle TipoFiltro
        {
            get { return tipofiltro; }
            set { tipofiltro = value; OnPropertyChanged("TipoFiltro"); }
        }



        #endregion PROPIETà

        #region COMMAND
        public DelegateCommand AggiornaCommand { get; private set; }
        public DelegateCommand StoricoCommand { get; private set; }
        public DelegateCommand AggiornaDaStoricoCommand { get; private set; }

        #endregion COMMAND


        private UpdateContrattiProvider provider;
        /// <summary>
        /// Renewals listed by Edotto for the filter range. It starts empty and is replaced on each
        /// CaricaAggiornamenti call.
        /// </summary>
        private List<CcnlDto> contrattiscaricati = new List<CcnlDto>();

        #region CONSTRUCTOR

        public UpdateContrattiVVM(UpdateContrattiProvider provider)
        {
            this.provider = provider;
            // The first entry is a blank Tabelle, placed ahead of the four typed entries with ids
            // 0 to 3.
            TipiExport = new ObservableCollection<Tabelle>();
            TipiExport.Add(new Tabelle());
            TipiExport.Add(new Tabelle() { Id = 0, Descrizione = "Contratto" });
            TipiExport.Add(new Tabelle() { Id = 1, Descrizione = "Livelli" });
            TipiExport.Add(new Tabelle() { Id = 2, Descrizione = "Elementi" });
            TipiExport.Add(new Tabelle() { Id = 3, Descrizione = "Apprendistato" });
            ListaContrattiZENRELOR = provider.GetContrattiZENRELOR();
            ListaContratti = provider.GetContratti();
            ListaSettori = provider.GetSettori();
            ListaElementi = GestoreTabelle.GetTabelle(112);
            AggiornaCommand = new DelegateCommand(o => UpdateContratti(), o => AbilitaAggiornaContratti());
            AggiornaDaStoricoCommand = new DelegateCommand(o => UpdateContrattiDaStorico(), o => AbilitaAggiornaContrattiDaStorico());
            StoricoCommand = new DelegateCommand(o => CaricaDatiStorici(), o => true);

            // The filter defaults to the whole current month: day 1 plus one month, minus one day,
            // gives the last day, so a 30-day month runs from day 1 to day 30. GetPubblicazioni
            // below reads these values, so they must be set before it is called.
            DallaDataFiltro = new DateTime(DateTime.Now.Year, DateTime.Now.Month, 1);
            AllaDataFiltro = DallaDataFiltro.AddMonths(1).AddDays(-1);
            GetPubblicazioni();
            VisibilityUpdate = checkVisibiltyUpdate();
        }

        /// <summary>
        /// The update controls are shown only when the license code equals 9999 or debug mode is
        /// on.
        /// </summary>
        private Visibility checkVisibiltyUpdate()
        {
            if (InfoGlobali.LicenzaUso == "9999" || InfoGlobali.ModalitaDebug)
                return Visibility.Visible;
            return Visibility.Collapsed;
        }

        #endregion CONSTRUCTOR

        /// <summary>
        /// The import command is enabled only while at least one row to import is selected. Before
        /// CaricaAggiornamenti runs, the list is null and the command stays disabled.
        /// </summary>
        private bool AbilitaAggiornaContratti()
        {
            if (DatiDaImportare == null)
                return false;
            return DatiDaImportare.Count(x => x.Selezionata) > 0;
        }

        /// <summary>
        /// The same rule applies to the history rows loaded by CaricaDatiStorici.
        /// </summary>
        private bool AbilitaAggiornaContrattiDaStorico()
        {
            if (DatiStorici == null)
                return false;
            return DatiStorici.Count(x => x.Selezionata) > 0;
        }

        /// <summary>
        /// Loads the history rows before navigating, so the page opens with DatiStorici already
        /// filled.
        /// </summary>
        private void CaricaDatiStorici()
        {
            DatiStorici = provider.GetDatiStorici();
            InfoPage.VediPage<UcStoricoContratti>(ListaUC, this);
        }

        private void UpdateContratti()
        {
        }

        private void UpdateContrattiDaStorico()
        {
        }

        int GetIdSettore(int codicecontratto)
        {
            return provider.GetIdSettore(codicecontratto);
        }

        /// <summary>
        /// Builds the import list from the Edotto renewals in the filter range and marks the ones
        /// already applied. Every renewal becomes a row, selected by default.
        /// </summary>
        internal void CaricaAggiornamenti()
        {
            List<InfoAggiornamenti> daaggiornare = provider.GetDatiAggiornamenti();
            contrattiscaricati = Edotto.Istance.GetRinnovi(new RequestRinnoviDto { DataIn = DallaDataFiltro, DateOut = AllaDataFiltro });
            DatiDaImportare = new ObservableCollection<Info>();

            foreach (var contratto in contrattiscaricati)
            {
                Info info = new Info();
                info.DataPubblicazione = contratto.CreateDate;
                info.NomeLogico = contratto.Descrizione;
                info.Note = contratto.Descrizione;
                info.Codice = contratto.CodCont;
                info.Selezionata = true;

                try
                {
                    // A renewal counts as already applied when a local record has its external
                    // code as CCNL and a publication date on the same calendar day, with times
                    // ignored. Such rows are unselected and show the recorded update date. With an
                    // empty local list the check is skipped and rows stay selected. Any exception
                    // raised here is swallowed, and the row keeps its selection.
                    if (daaggiornare == null || daaggiornare.Count() > 0)
                    {
                        var esiste = daaggiornare.FirstOrDefault(x => x.CCNL == contratto.CodEsterno && x.DataPubblicazione.Value.Date == contratto.CreateDate.Date);
                        if (esiste != null)
                        {
                            info.Selezionata = false;
                            info.DataAggiornamento = esiste.DataAggionamento;
                        }
                        else
                            info.Selezionata = true;
                    }
                }
                catch
                { }

                DatiDaImportare.Add(info);
            }
        }

        /// <summary>
        /// Applies one service update to a local contract and returns true once the values are
        /// written. The contract, each level and each element are mapped to local records, and any
        /// unmatched one goes through a selection dialog. Cancelling at any prompt returns false
        /// before any pay value is written, but links saved at earlier prompts stay saved.
        /// </summary>
        private bool aggiornacontrattoZENRELOR(Aggiornamento aggiornamento)
        {
            var esito = false;
            int idcontratto = provider.GetContratto(aggiornamento.Contratto.CCNL);
            ObservableCollection<Model.daaggiornare> daaggiornare = new ObservableCollection<Model.daaggiornare>();

            // No local contract carries this CCNL code, so the user picks one. The code is then
            // stored on that contract so the next update finds it directly.
            if (idcontratto == 0)
            {
                ContrattoZENRELOR = new InfoContratto();
                ContrattoZENRELOR.Descrizione = aggiornamento.Contratto.Descrizione;
                WPFSelezioneContratto selezione = new WPFSelezioneContratto(this);
                selezione.ShowDialog();
                if (ContrattoSincro != null)
                {
                    idcontratto = ContrattoSincro.Id;
                    if (!string.IsNullOrEmpty(aggiornamento.Contratto.CCNL))
                        provider.AggiornaCCNL(idcontratto, aggiornamento.Contratto.CCNL);
                }
                else
                {
                    MessageBox.Show("Aggiornamento contratto annullato dall'utente");
                    return false;
                }
            }
            Livelli = provider.GetLivelli(idcontratto);

            // Values without an amount are ignored, and so are values whose level is missing from
            // the update's own level list.
            foreach (var retribuzione in aggiornamento.Valori.Where(x => x.Valore.HasValue))
            {
                var livelloupdate = aggiornamento.Contratto.Livelli.FirstOrDefault(x => x.Id == retribuzione.IdLivello);
                if (livelloupdate == null)
                    continue;
                // Example: a value with IdLivello 7 maps to the local level whose IdZENRELOR is 7
                // and contributes that level's local Id.
                var livello = Livelli.FirstOrDefault(x => x.IdZENRELOR == livelloupdate.Id);
                int idlivello = 0;
                if (livello == null)
                {
                    WPFSelezioneLivello wpf = new WPFSelezioneLivello(this, livelloupdate.Codice, livelloupdate.Descrizione);
                    // The dialog returns 0 to cancel, -1 to create a new local level from the
                    // service one, or the Id of an existing local level, which is then linked to
                    // the service level. Levels are reloaded afterwards so later values for the
                    // same level match without asking again.
                    idlivello = wpf.ShowDialog();
                    if (idlivello != 0)
                    {
                        if (idlivello == -1)
                            idlivello = provider.NuovoLivello(idcontratto, livelloupdate);
                        else
                            provider.AggiornaLivello(idlivello, livelloupdate.Id);
                        Livelli = provider.GetLivelli(idcontratto);
                    }
                    else
                    {
                        MessageBox.Show("Aggiornamento contratto annullato dall'utente");
                        return false;
                    }
                }
                else
                    idlivello = livello.Id;

                // Elements are reloaded for every value, so links created in earlier iterations
                // are seen.
                ElementiRetributivi = provider.GetElementi(idcontratto);

                LibreriaWS.WSUpdateContratti.ElementoRetributivo elementoupdate = aggiornamento.Elementi.FirstOrDefault(e => e.Id == retribuzione.IdElemento);
                Model.ElementoRetributivo elemento = ElementiRetributivi.FirstOrDefault(x => x.IdZENRELOR == elementoupdate.Id);

                int idelemento = elemento == null ? 0 : elemento.Id;

                if (idelemento == 0)
                {
                    WPFSelezioneElemento selezioneelemento = new WPFSelezioneElemento(this, elementoupdate.Codice);
                    // Same convention as for levels: 0 cancels, -1 creates a new element, and any
                    // other id links that existing element to the service element.
                    idelemento = selezioneelemento.ShowDialog();

                    if (idelemento != 0)
                    {
                        if (idelemento == -1)
                            idelemento = provider.NuovoElemento(elementoupdate, idcontratto);
                        else
                            provider.SalvaCodiceZENRELOR(idelemento, elementoupdate.Id);
                        ElementiRetributivi = provider.GetElementi(idcontratto);
                    }
                    else
                    {
                        MessageBox.Show("Aggiornamento contratti annullato dall'utente");
                        return false;
                    }
                }
                try
                {
                    daaggiornare.Add(new daaggiornare
                    {
                        Decorrenza = retribuzione.Decorrenza,
                        IdContratto = idcontratto,
                        IdElemento = idelemento,
                        IdLivelloZENRELOR = idlivello,
                        Valore = Convert.ToDecimal(retribuzione.Valore.Value)
                    });
                }
                catch (NullReferenceException)
                { }
            }

            // Each distinct decorrenza, taken oldest first, that already exists for the contract
            // needs a Yes from the user before it is collected into decorrenzeda.
            List<DateTime> decorrenzeda = new List<DateTime>();
            foreach (var decorrenza in daaggiornare.Select(x => x.Decorrenza).Distinct().OrderBy(x => x))
            {
                if (provider.EsisteDecorrenza(idcontratto, decorrenza))
                {
                    MessageBoxResult result = MessageBox.Show("Esiste già una decorrenza " + decorrenza.ToString() + "Confermi l'aggiornamento dei dati per questa decorrenza?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                    if (result == MessageBoxResult.Yes)
                    {
                        decorrenzeda.Add(decorrenza);
                    }
                }
            }

            if (decorrenzeda.Count > 0)
            {
                foreach (var item in decorrenzeda)
                {
                    daaggiornare = new ObservableCollection<daaggiornare>(daaggiornare.SkipWhile(x => x.Decorrenza == item));
                }
            }
            // All collected values are written in a single call, then AggiornaDatiInfo is called
            // with the contract and the current time.
            provider.CreaValorePaga(daaggiornare);
            provider.AggiornaDatiInfo(idcontratto,DateTime.Now);
            esito = true;
            return esito;
        }

        public void AggiornaEdotto(string nomefile)
        {
            var newfile = File.ReadAllLines(nomefile);
        }

        /// <summary>
        /// Loads the publications for the filter range from the web service; VisuallizzaLink looks
        /// files up in this list.
        /// </summary>
        internal void GetPubblicazioni()
        {
            var client = EndPoints.CreaIstanzaWSUpdateContratti();
            Pubblicazioni = client.GetAggiornamentiByDate(DallaDataFiltro, AllaDataFiltro).ToList();
        }

        /// <summary>
        /// Fetches the update of one publication and applies it. The success message appears only
        /// when aggiornacontrattoZENRELOR returns true; a cancelled update has already shown its
        /// own message.
        /// </summary>
        internal void ScaricaAggiornamentoZENRELOR(int idupdate)
        {
            using (var client = EndPoints.CreaIstanzaWSUpdateContratti())
            {
                var update = client.GetUpdateContrattoByIdPubblicazione(idupdate);
                if (aggiornacontrattoZENRELOR(update))
                    MessageBox.Show("Contratto aggiornato con successo");
            }
        }

        internal void GetWSContratti()
        {
            using (var client = EndPoints.CreaIstanzaWSUpdateContratti())
            {
                ContrattiWS = new ObservableCollection<Contratto>(client.GetContratti());
            }
        }

        /// <summary>
        /// Lists every decorrenza of ContrattoWS, one row per date and element, all unselected.
        /// Rows are ordered newest first, then by element within the same date, and
        /// SelezionaDecorrenze relies on that order.
        /// </summary>
        internal void CaricaDecorrenzeWS()
        {
            ObservableCollection<Decorrenze> decorrenze = new ObservableCollection<Decorrenze>();
            using (var client = EndPoints.CreaIstanzaWSUpdateContratti())
            {
                var listadecorrenze = client.GetDecorrenzeContratto(ContrattoWS.Id).ToList();
                foreach (var decorrenza in listadecorrenze)
                {
                    decorrenze.Add(new Decorrenze
                    {
                        Selezionata = false,
                        Decorrenza = decorrenza.Data,
                        Elemento = decorrenza.Elemento,
                        IdElemento = decorrenza.IdElemento
                    });
                }
            }
            DecorrenzeWS = new ObservableCollection<Decorrenze>(decorrenze.OrderByDescending(x => x.Decorrenza).ThenBy(x => x.Elemento));
        }

        /// <summary>
        /// Fetches and applies one update per selected row, in list order, and each one may open
        /// its own selection dialogs. esito is overwritten by each call, so the final message
        /// follows the result of the last row.
        /// </summary>
        internal void ScaricaDecorrenzeWS()
        {
            bool esito = true;
            using (var client = EndPoints.CreaIstanzaWSUpdateContratti())
            {
                foreach (var selezionata in DecorrenzeWS.Where(x => x.Selezionata))
                {
                    var aggiornamento = client.GetUpdateContrattoByDecorrenza(ContrattoWS.Id, selezionata.IdElemento, selezionata.Decorrenza);
                    esito = aggiornacontrattoZENRELOR(aggiornamento);
                }
                if (esito)
                    MessageBox.Show("Contratto aggiornato con successo");
            }
        }

        /// <summary>
        /// Recomputes the selection from the date filters, starting with every row cleared.
        /// </summary>
        internal void SelezionaDecorrenze()
        {
            if (DecorrenzeWS == null)
                return;
            foreach (var item in DecorrenzeWS)
                item.Selezionata = false;

            // For each element, picks the latest decorrenza in force on InVigoreAlWS. Ordering by
            // the flag Decorrenza <= date puts in-force rows first, and the stable sort keeps the
            // newest-first order set by CaricaDecorrenzeWS within them. Example: an element with
            // decorrenze in months 6, 3 and 1 and InVigoreAlWS in month 4 gets flags false, true,
            // true. It is reordered to 3, 1, 6, so month 3 is selected. If no row is in force, the
            // element's newest row is selected.
            if (InVigoreAlWS.HasValue)
            {
                var elementi = DecorrenzeWS.Select(x => x.Elemento).Distinct();
                foreach (var elemento in elementi)
                {
                    var lista = DecorrenzeWS.OrderByDescending(x => x.Decorrenza <= InVigoreAlWS).Where(x => x.Elemento == elemento);
                    var first = lista.FirstOrDefault(x => x.Elemento == elemento);
                    first.Selezionata = true;
                }
            }
            // Selects every row from ADecoorereDalWS onward, that date included.
            if (ADecoorereDalWS.HasValue)
            {
                foreach (var item in DecorrenzeWS.Where(x => x.Decorrenza >= ADecoorereDalWS))
                    item.Selezionata = true;
            }
        }
    }
}
