/*
 * Backs a charges print screen by holding the filter choices and lookup lists that a view binds
 * to, then turning fetched charge rows into report data. The constructor loads structures,
 * services, departments, channel lists, users, product groups, entities and customers from the
 * injected provider, picks default selections, and builds the fixed lists of report types and sort
 * orders. Each property setter raises PropertyChanged so that bound controls refresh. At print
 * time StampaAddebiti passes the whole object to the provider to fetch rows. Depending on
 * TipoStampa it then sorts those rows or folds them into ListaRiepilogo, and opens or prints an
 * ElsatixRepo report with a list of header parameters.
 */
using AddebitiStampe.DataAccess;
using AddebitiStampe.Model;
using Controlli;
using Libreria;
using LibreriaHotel;
using Libreria.GestioneTabelle;
using Main;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.ComponentModel;
using System.Windows.Controls;

namespace AddebitiStampe.VVModel
{
    /// <summary>
    /// Every public property follows one pattern: a private backing field, and a setter that stores
    /// the value and raises PropertyChanged with the property's own name, even when the new value
    /// equals the old one. The name strings must match the property names exactly, or WPF bindings
    /// on that property will not refresh.
    /// </summary>
    public class AddebitiStampeVVM : INotifyPropertyChanged
    {
        public Stack<UserControl> ListaUC;

        /// <summary>
        /// Set once in the constructor and used for every data load. PrendiAddebiti and
        /// PrendiAddebitiComande receive this view model itself, so the filter properties below are
        /// the query inputs handed over at print time.
        /// </summary>
        private AddebitiStampeProvider provider;

        public event PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// Loaded in the constructor from VarieHotel.GetObviTix(). Its DataLavoro seeds both ends
        /// of the date filter, so it must be assigned before those dates are set.
        /// </summary>
        public LibreriaHotel.Model.Obvitix DatiGeneraliHotel
        {
            get;
            set;
        }

        private Strutturericettive strutturafiltro;
        /// <summary>
        /// Defaults to the current structure from InfoGlobali when that structure is in
        /// ListaStrutture, and otherwise to the first loaded entry. Its Descrizione goes into the
        /// Intestazione1 header of every report, so it must not be null when printing.
        /// </summary>
        public Strutturericettive StrutturaFiltro
        {
            get { return strutturafiltro; }
            set
            {
                strutturafiltro = value;
                OnPropertyChanged("StrutturaFiltro");
            }
        }

        private ObservableCollection<Strutturericettive> listastrutture;
        /// <summary>
        /// When the provider returns more than one structure, the constructor appends an extra
        /// entry with Id 0 and description TUTTE after the loaded ones. With a single structure,
        /// that structure is the only choice.
        /// </summary>
        public ObservableCollection<Strutturericettive> ListaStrutture
        {
            get { return listastrutture; }
            set
            {
                listastrutture = value;
                OnPropertyChanged("ListaStrutture");
            }
        }

        private DateTime datainiziofiltro;
        /// <summary>
        /// Together with DataFineFiltro this bounds the fetch. StampaAddebiti refuses to run when
        /// the end date is before this one, but equal dates are accepted and give a one-day range.
        /// Both dates start at the hotel working date.
        /// </summary>
        public DateTime DataInizioFiltro
        {
            get { return datainiziofiltro; }
            set
            {
                datainiziofiltro = value;
                OnPropertyChanged("DataInizioFiltro");
            }
        }

        private DateTime datafinefiltro;
        public DateTime DataFineFiltro
        {
            get { return datafinefiltro; }
            set
            {
                datafinefiltro = value;
                OnPropertyChanged("DataFineFiltro");
            }
        }

        private ObservableCollection<Servizi> listaservizi;
        /// <summary>
        /// Filled once by the constructor. No default is chosen for ServizioFiltro, so it stays
        /// null until the view sets it.
        /// </summary>
        public ObservableCollection<Servizi> ListaServizi
        {
            get { return listaservizi; }
            set
            {
                listaservizi = value;
                OnPropertyChanged("ListaServizi");
            }
        }

        private Servizi serviziofiltro;
        public Servizi ServizioFiltro
        {
            get { return serviziofiltro; }
            set
            {
                serviziofiltro = value;
                OnPropertyChanged("ServizioFiltro");
            }
        }

        private ObservableRepartiList listarepartigestionecombo;
        /// <summary>
        /// Holds Clone() results of the ListaReparti entries whose TipoProduzione is not 6. The
        /// print logic reads IsSelected on these items, and exactly one selected item switches the
        /// S and Q summary to a per-department layout.
        /// </summary>
        public ObservableRepartiList ListaRepartiGestioneCombo
        {
            get { return listarepartigestionecombo; }
            set
            {
                listarepartigestionecombo = value;
                OnPropertyChanged("ListaRepartiGestioneCombo");
            }
        }

        private ObservableCollection<Reparti> listareparti;
        /// <summary>
        /// Full department list from the provider, including the entries left out of
        /// ListaRepartiGestioneCombo.
        /// </summary>
        public ObservableCollection<Reparti> ListaReparti
        {
            get { return listareparti; }
            set
            {
                listareparti = value;
                OnPropertyChanged("ListaReparti");
            }
        }

        private ObservableCollection<Canali> listacanaliristorazione;
        /// <summary>
        /// Loaded with type code R, while ListaCanali uses C and ListaMercati uses M. Each list's
        /// first entry becomes its default filter, so an empty result from any of the three makes
        /// the constructor throw on index 0.
        /// </summary>
        public ObservableCollection<Canali> ListaCanaliRistorazione
        {
            get { return listacanaliristorazione; }
            set
            {
                listacanaliristorazione = value;
                OnPropertyChanged("ListaCanaliRistorazione");
            }
        }

        private ObservableCollection<Canali> listacanali;
        public ObservableCollection<Canali> ListaCanali
        {
            get { return listacanali; }
            set
            {
                listacanali = value;
                OnPropertyChanged("ListaCanali");
            }
        }

        private ObservableCollection<Canali> listamercati;
        public ObservableCollection<Canali> ListaMercati
        {
            get { return listamercati; }
            set
            {
                listamercati = value;
                OnPropertyChanged("ListaMercati");
            }
        }

        private Canali canaleristorazionefiltro;
        public Canali CanaleRistorazioneFiltro
        {
            get { return canaleristorazionefiltro; }
            set
            {
                canaleristorazionefiltro = value;
                OnPropertyChanged("CanaleRistorazioneFiltro");
            }
        }

        private Canali canalefiltro;
        public Canali CanaleFiltro
        {
            get { return canalefiltro; }
            set
            {
                canalefiltro = value;
                OnPropertyChanged("CanaleFiltro");
            }
        }

        private Canali mercatofiltro;
        public Canali MercatoFiltro
        {
            get { return mercatofiltro; }
            set
            {
                mercatofiltro = value;
                OnPropertyChanged("MercatoFiltro");
            }
        }

        private ObservableCollection<Tabelle> listautenti;
        /// <summary>
        /// Filled by the constructor; UtenteCorrente is not given a default here and stays null
        /// until set from outside.
        /// </summary>
        public ObservableCollection<Tabelle> ListaUtenti
        {
            get { return listautenti; }
            set
            {
                listautenti = value;
                OnPropertyChanged("ListaUtenti");
            }
        }
        private Tabelle utentecorrente;
        public Tabelle UtenteCorrente
        {
            get { return utentecorrente; }
            set
            {
                utentecorrente = value;
                OnPropertyChanged("UtenteCorrente");
            }
        }

        private ObservableGruppiMerceList listagruppimercegestionecombo;
        /// <summary>
        /// Holds Clone() results of every ListaGruppimerce entry, with no entries excluded, unlike
        /// the department combo.
        /// </summary>
        public ObservableGruppiMerceList ListaGruppiMerceGestioneCombo
        {
            get { return listagruppimercegestionecombo; }
            set
            {
                listagruppimercegestionecombo = value;
                OnPropertyChanged("ListaGruppiMerceGestioneCombo");
            }
        }

        private ObservableCollection<Gruppimerce> listagruppimerce;
        /// <summary>
        /// Source list for the G report's walk up the IdParent links. Every group id met during
        /// that walk must be present here.
        /// </summary>
        public ObservableCollection<Gruppimerce> ListaGruppimerce
        {
            get { return listagruppimerce; }
            set
            {
                listagruppimerce = value;
                OnPropertyChanged("ListaGruppimerce");
            }
        }

        private ObservableCollection<Tabelle> listatipistampa;
        /// <summary>
        /// Fixed codes that the print switch matches: D and C list rows, T lists rows by
        /// department, S, Q and P total by service, and R, M and G total by department. A code
        /// outside these still triggers the fetch but produces no report.
        /// </summary>
        public ObservableCollection<Tabelle> ListaTipiStampa
        {
            get { return listatipistampa; }
            set
            {
                listatipistampa = value;
                OnPropertyChanged("ListaTipiStampa");
            }
        }
        private string tipostampa;
        /// <summary>
        /// Holds a Codice from ListaTipiStampa and defaults to D. The value C also switches the
        /// fetch to PrendiAddebitiComande instead of PrendiAddebiti.
        /// </summary>
        public string TipoStampa
        {
            get { return tipostampa; }
            set
            {
                tipostampa = value;
                OnPropertyChanged("TipoStampa");
            }
        }

        private ObservableCollection<Tabelle> listaordinestampa;
        /// <summary>
        /// Sort keys read only by the D, C and T reports: D sorts by charge date, R by registration
        /// time, B by voucher, and C by room, then date, then voucher.
        /// </summary>
        public ObservableCollection<Tabelle> ListaOrdineStampa
        {
            get { return listaordinestampa; }
            set
            {
                listaordinestampa = value;
                OnPropertyChanged("ListaOrdineStampa");
            }
        }
        private string ordinestampa;
        /// <summary>
        /// Defaults to the first code, D, and is forced to C when the licence code equals one
        /// specific value. Any code not in the list leaves rows in the order the provider returned
        /// them.
        /// </summary>
        public string OrdineStampa
        {
            get { return ordinestampa; }
            set
            {
                ordinestampa = value;
                OnPropertyChanged("OrdineStampa");
            }
        }

        private ObservableCollection<AddebitiStampe.Model.AddebitiStampe> listaaddebiti;
        /// <summary>
        /// Replaced on each print with the fetched rows, then replaced again by a sorted copy for
        /// the D, C and T reports. Summary reports read it but publish their totals in
        /// ListaRiepilogo.
        /// </summary>
        public ObservableCollection<AddebitiStampe.Model.AddebitiStampe> ListaAddebiti
        {
            get { return listaaddebiti; }
            set
            {
                listaaddebiti = value;
                OnPropertyChanged("ListaAddebiti");
            }
        }

        private ObservableCollection<Destinatari> listaentita;
        public ObservableCollection<Destinatari> ListaEntita
        {
            get { return listaentita; }
            set
            {
                listaentita = value;
                OnPropertyChanged("ListaEntita");
            }
        }

        private Destinatari entitafiltro;
        public Destinatari EntitaFiltro
        {
            get { return entitafiltro; }
            set
            {
                entitafiltro = value;
                OnPropertyChanged("EntitaFiltro");
            }
        }

        private Tabelle addebitonuovo;
        public Tabelle AddebitoNuovo
        {
            get { return addebitonuovo; }
            set
            {
                addebitonuovo = value;
                OnPropertyChanged("AddebitoNuovo");
            }
        }

        private bool swincassatiperiodo;
        /// <summary>
        /// This class does not read these switches, SezionaleFiltro, or the room, card, customer,
        /// entity and time filters itself. They reach the query only because the provider receives
        /// the whole view model.
        /// </summary>
        public bool swIncassatiPeriodo
        {
            get { return swincassatiperiodo; }
            set
            {
                swincassatiperiodo = value;
                OnPropertyChanged("swIncassatiPeriodo");
            }
        }

        private bool swerogatiperiodo;
        public bool swErogatiPeriodo
        {
            get { return swerogatiperiodo; }
            set
            {
                swerogatiperiodo = value;
                OnPropertyChanged("swErogatiPeriodo");
            }
        }

        private byte sezionalefiltro;
        public byte SezionaleFiltro
        {
            get { return sezionalefiltro; }
            set
            {
                sezionalefiltro = value;
                OnPropertyChanged("SezionaleFiltro");
            }
        }

        private bool swescludiincassati;
        public bool swEscludiIncassati
        {
            get { return swescludiincassati; }
            set
            {
                swescludiincassati = value;
                OnPropertyChanged("swEscludiIncassati");
            }
        }

        private bool swescludinonincassati;
        public bool swEscludiNonIncassati
        {
            get { return swescludinonincassati; }
            set
            {
                swescludinonincassati = value;
                OnPropertyChanged("swEscludiNonIncassati");
            }
        }

        private bool swescludiarrangiamenti;
        public bool swEscludiArrangiamenti
        {
            get { return swescludiarrangiamenti; }
            set
            {
                swescludiarrangiamenti = value;
                OnPropertyChanged("swEscludiArrangiamenti");
            }
        }

        private bool swescludifuoriproduzione;
        public bool swEscludiFuoriProduzione
        {
            get { return swescludifuoriproduzione; }
            set
            {
                swescludifuoriproduzione = value;
                OnPropertyChanged("swEscludiFuoriProduzione");
            }
        }

        private bool swsolofuoriproduzione;
        public bool swSoloFuoriProduzione
        {
            get { return swsolofuoriproduzione; }
            set
            {
                swsolofuoriproduzione = value;
                OnPropertyChanged("swSoloFuoriProduzione");
            }
        }

        private bool swescludientita;
        public bool swEscludiEntita
        {
            get { return swescludientita; }
            set
            {
                swescludientita = value;
                OnPropertyChanged("swEscludiEntita");
            }
        }

        private ObservableCollection<AddebitiRiepilogo> listariepilogo;
        /// <summary>
        /// Rebuilt from a new collection by each summary report. Rows accumulate Quantita and
        /// Totale with +=, so starting empty each time keeps totals from piling up across
        /// successive prints.
        /// </summary>
        public ObservableCollection<AddebitiRiepilogo> ListaRiepilogo
        {
            get { return listariepilogo; }
            set
            {
                listariepilogo = value;
                OnPropertyChanged("ListaRiepilogo");
            }
        }

        private string camerafiltro;
        public string CameraFiltro
        {
            get { return camerafiltro; }
            set
            {
                camerafiltro = value;
                OnPropertyChanged("CameraFiltro");
            }
        }

        private string cartafiltro;
        public string CartaFiltro
        {
            get { return cartafiltro; }
            set
            {
                cartafiltro = value;
                OnPropertyChanged("CartaFiltro");
            }
        }

        private int? prenotazionefiltro;
        /// <summary>
        /// Setting a non-null, non-zero reservation number asks the user whether to align the
        /// period to that reservation. On Yes, the current dates go to provider.AggiornaDate by
        /// ref, and whatever the provider leaves in them is written back through the date setters,
        /// which raise their own notifications. Null or 0 only stores the value and raises the
        /// change.
        /// </summary>
        public int? PrenotazioneFiltro
        {
            get { return prenotazionefiltro; }
            set
            {
                prenotazionefiltro = value;
                OnPropertyChanged("PrenotazioneFiltro");
                if (value != null && value != 0)
                {
                    if (System.Windows.MessageBox.Show("Adeguo il periodo alla prenotazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.Yes)
                    {
                        // Local copies are required because C# cannot pass properties by ref.
                        // Assigning them back afterwards is what updates the bound date fields.
                        DateTime dal = DataInizioFiltro, al = DataFineFiltro;
                        provider.AggiornaDate(PrenotazioneFiltro, ref dal, ref al);
                        DataInizioFiltro = dal;
                        DataFineFiltro = al;
                    }
                }
            }
        }

        private ObservableCollection<Clifor> listaclifor;
        public ObservableCollection<Clifor> ListaClifor
        {
            get { return listaclifor; }
            set
            {
                listaclifor = value;
                OnPropertyChanged("ListaClifor");
            }
        }

        private Clifor cliforfiltro;
        public Clifor CliforFiltro
        {
            get { return cliforfiltro; }
            set
            {
                cliforfiltro = value;
                OnPropertyChanged("CliforFiltro");
            }
        }

        private TimeSpan? orainiziale;
        public TimeSpan? OraIniziale
        {
            get { return orainiziale; }
            set
            {
                orainiziale = value;
                OnPropertyChanged("OraIniziale");
            }
        }

        private TimeSpan? orafinale;
        public TimeSpan? OraFinale
        {
            get { return orafinale; }
            set
            {
                orafinale = value;
                OnPropertyChanged("OraFinale");
            }
        }

        /// <summary>
        /// Order matters here. The provider is stored first because every load below goes through
        /// it, and DatiGeneraliHotel is loaded before the dates read DataLavoro.
        /// </summary>
        public AddebitiStampeVVM(AddebitiStampeProvider provider)
        {
            this.provider = provider;
            DatiGeneraliHotel = VarieHotel.GetObviTix();
            DataInizioFiltro = DatiGeneraliHotel.DataLavoro;
            DataFineFiltro = DatiGeneraliHotel.DataLavoro;

            ListaStrutture = this.provider.CaricaStrutture();
            // Because TUTTE is appended after the loaded entries, index 0 below is the first
            // loaded structure, not the added entry. An empty list from the provider would make
            // that index throw.
            if (ListaStrutture.Count() > 1)
                ListaStrutture.Add(new Strutturericettive { Id = 0, Descrizione = "TUTTE" });
            StrutturaFiltro = ListaStrutture[0];
            // The current structure wins only when its id is non-zero and present in the list. The
            // FirstOrDefault check guards the First call that follows, which would throw on a
            // missing id.
            if (!FunzioniNumeriche.IsNullOrZero(InfoGlobali.IdStrutturaRicettivaCorrente)
                && ListaStrutture.FirstOrDefault(x => x.Id == InfoGlobali.IdStrutturaRicettivaCorrente) != null)
                StrutturaFiltro = ListaStrutture.First(x => x.Id == InfoGlobali.IdStrutturaRicettivaCorrente);
            ListaServizi = this.provider.CaricaServizi();
            ListaReparti = this.provider.CaricaReparti();
            // One loader fills three lists with different type codes, and each default takes index
            // 0 of its list.
            ListaCanaliRistorazione = this.provider.CaricaCanali("R");
            CanaleRistorazioneFiltro = ListaCanaliRistorazione[0];
            ListaCanali = this.provider.CaricaCanali("C");
            CanaleFiltro = ListaCanali[0];
            ListaMercati = this.provider.CaricaCanali("M");
            MercatoFiltro = ListaMercati[0];
            ListaUtenti = this.provider.CaricaUtenti();

            ListaRepartiGestioneCombo = new ObservableRepartiList();
            // Departments with TipoProduzione 6 stay in ListaReparti but are not offered for
            // selection in the combo.
            foreach (Reparti reparto in ListaReparti.Where(x => x.TipoProduzione != 6))
                ListaRepartiGestioneCombo.Add((Reparti)reparto.Clone());

            ListaGruppimerce = this.provider.CaricaGruppimerce();
            ListaGruppiMerceGestioneCombo = new ObservableGruppiMerceList();
            foreach (Gruppimerce gruppomerce in ListaGruppimerce)
                ListaGruppiMerceGestioneCombo.Add((Gruppimerce)gruppomerce.Clone());

            ListaEntita = this.provider.CaricaEntita();

            ListaTipiStampa = new ObservableCollection<Tabelle>();
            ListaTipiStampa.Add(new Tabelle { Codice = "D", Descrizione = "DETTAGLIO MOVIMENTI" });
            ListaTipiStampa.Add(new Tabelle { Codice = "S", Descrizione = "RIEPILOGO PER SERVIZIO" });
            ListaTipiStampa.Add(new Tabelle { Codice = "R", Descrizione = "RIEPILOGO PER REPARTO" });
            ListaTipiStampa.Add(new Tabelle { Codice = "Q", Descrizione = "QUANTITA' PER SERVIZIO" });
            ListaTipiStampa.Add(new Tabelle { Codice = "T", Descrizione = "DETTAGLIO MOVIMENTI PER REPARTO" });
            ListaTipiStampa.Add(new Tabelle { Codice = "M", Descrizione = "RIEPILOGO PER REPARTO E PER MESE" });
            ListaTipiStampa.Add(new Tabelle { Codice = "C", Descrizione = "DETTAGLIO MOVIMENTI (LIBERA TAVOLO)" });
            ListaTipiStampa.Add(new Tabelle { Codice = "P", Descrizione = "RIEPILOGO PER SERVIZIO E PER MESE" });
            ListaTipiStampa.Add(new Tabelle { Codice = "G", Descrizione = "RIEPILOGO PER REPARTO E GR. MERCE I LIVELLO" });
            TipoStampa = ListaTipiStampa[0].Codice;

            ListaOrdineStampa = new ObservableCollection<Tabelle>();
            ListaOrdineStampa.Add(new Tabelle { Codice = "D", Descrizione = "DATA ADDEBITO" }); //pre-impostato
            ListaOrdineStampa.Add(new Tabelle { Codice = "R", Descrizione = "DATA REGISTRAZIONE" });
            ListaOrdineStampa.Add(new Tabelle { Codice = "B", Descrizione = "BUONO" });
            ListaOrdineStampa.Add(new Tabelle { Codice = "C", Descrizione = "CAMERA" });
            // FirstOrDefault always finds the D entry just added, so reading Codice here is on a
            // non-null item.
            OrdineStampa = ListaOrdineStampa.FirstOrDefault().Codice;
            if (InfoGlobali.LicenzaUso == "93")
                OrdineStampa = "C";

            ListaClifor = this.provider.GetClifor();

            // Debug-only preset that applies before a fixed cutoff day. It overrides the period,
            // marks the department with Id 15 as selected, and switches to the S report. Outside
            // debug mode, or after the cutoff, none of it runs and the defaults above stand.
            if (InfoGlobali.ModalitaDebug && DateTime.Today <= new DateTime(2018, 3, 3))
            {
                DataInizioFiltro = new DateTime(2017, 3, 1);
                DataFineFiltro = new DateTime(2017, 12, 31);
                ListaRepartiGestioneCombo.FirstOrDefault(x => x.Id == 15).IsSelected = true;
                TipoStampa = "S";
            }
        }

        /// <summary>
        /// Does nothing when no handler is attached, for example before the view binds. Every
        /// setter in this class routes its notification through here.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        /// <summary>
        /// Shortcut that passes no printer name, zero copies and no preview. Every report therefore
        /// falls through to its ShowDialog branch, and the copy count is never read.
        /// </summary>
        public void StampaAddebiti(string repartifiltro)
        {
            StampaAddebiti("", 0, false, repartifiltro);
        }
        /// <summary>
        /// Fetches rows, then the TipoStampa switch picks one report. repartifiltro is only display
        /// text appended to the header and does not filter rows here. S, Q, D, C and P honour the
        /// printer arguments: with a printer name, swanteprima opens the preview dialog, and
        /// otherwise StampaDiretta prints numerocopie copies on that printer; without a name they
        /// show the dialog. R, M, T and G always show the dialog.
        /// </summary>
        public void StampaAddebiti(string nomestampante, short numerocopie, bool swanteprima, string repartifiltro)
        {
            // An inverted range shows an error and leaves without fetching, so ListaAddebiti and
            // ListaRiepilogo keep their previous contents.
            if (DataFineFiltro < DataInizioFiltro)
            {
                MessageBox.Show("Date errate", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            }
            else
            {
                // Type "C" reads bridator rows through a separate provider query. Every other type
                // shares PrendiAddebiti, and the cases below only regroup or reorder those rows in
                // memory.
                if (TipoStampa != "C")
                    ListaAddebiti = provider.PrendiAddebiti(this);
                else
                    ListaAddebiti = provider.PrendiAddebitiComande(this);

                // Working variables shared by all cases; each case assigns them before reading
                // them.
                AddebitiRiepilogo addebitoservizio;
                AddebitiRiepilogo addebitoreparto;
                AddebitiRiepilogo addebitomese;
                List<ParametriReport> listaparametri;
                ParametriReport par;
                ElsatixRepo diastarepo;
                switch (TipoStampa)
                {
                    // S and Q share one grouping. Example: two rows for service 7 in department 2,
                    // one with quantity 1 and total 10 and one with quantity 2 and total 20, fold
                    // into a single row with quantity 3 and total 30.
                    case "S":
                    case "Q":
                        ListaRiepilogo = new ObservableCollection<AddebitiRiepilogo>();
                        foreach (AddebitiStampe.Model.AddebitiStampe item in ListaAddebiti)
                        {
                            // Rows are keyed by service together with department. The same service
                            // charged in two departments gives two rows, one each with bridator own
                            // quantity and total.
                            addebitoservizio = ListaRiepilogo.FirstOrDefault(x => x.Servizio.Id == item.Servizio.Id && x.IdReparto == item.IdReparto);
                            if (addebitoservizio == null)
                            {
                                addebitoservizio = new AddebitiRiepilogo
                                {
                                    Servizio = item.Servizio,
                                    Codice = item.Servizio.Codice,
                                    Descrizione = item.Servizio.Descrizione,
                                    IdReparto = item.IdReparto,
                                    DescrizioneReparto = item.DescrizioneReparto,
                                };
                                ListaRiepilogo.Add(addebitoservizio);
                            }
                            addebitoservizio.Quantita += item.Quantita;
                            addebitoservizio.Totale += item.Totale;
                        }

                        // Each parameter is a Nome/Valore pair that goes to ElsatixRepo together
                        // with the data collection and the report file name.
                        listaparametri = new List<ParametriReport>();
                        par = new ParametriReport();
                        par.Nome = "Intestazione1";
                        par.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
                        listaparametri.Add(par);
                        par = new ParametriReport();
                        par.Nome = "Intestazione2";
                        par.Valore = "Riepilogo addebiti dal " + DataInizioFiltro.ToShortDateString() + " al " + DataFineFiltro.ToShortDateString();
                        if (!string.IsNullOrEmpty(repartifiltro))
                            par.Valore += " per i reparti: " + repartifiltro;
                        listaparametri.Add(par);
                        par = new ParametriReport();
                        // Tells the shared report whether to show only quantities: S when the Q
                        // report was chosen, N for S.
                        par.Nome = "swSoloQuantita";
                        if (TipoStampa == "Q")
                            par.Valore = "S";
                        else
                            par.Valore = "N";
                        listaparametri.Add(par);
                        // Exactly one selected department picks AddebitiStampaReparto.rdlc. Zero
                        // or several selected departments use AddebitiStampaRiepilogo.rdlc.
                        if (ListaRepartiGestioneCombo.Where(x => x.IsSelected).Count() == 1)
                        {
                            par.Valore += " per il reparto " + ListaRepartiGestioneCombo.First(x => x.IsSelected).Descrizione;
                            diastarepo = new ElsatixRepo("AddebitiStampe", ListaRiepilogo, "AddebitiStampaReparto.rdlc", listaparametri);
                        }
                        else
                        {
                            diastarepo = new ElsatixRepo("AddebitiStampe", ListaRiepilogo, "AddebitiStampaRiepilogo.rdlc", listaparametri);
                        }
                        if (!string.IsNullOrEmpty(nomestampante))
                        {
                            if (swanteprima)
                            {
                                diastarepo.ShowDialog();
                            }
                            else
                            {
                                diastarepo.NomeStampante = nomestampante;
                                diastarepo.NumeroCopie = numerocopie;
                                diastarepo.StampaDiretta(false);
                            }
                        }
                        else
                        {
                            diastarepo.ShowDialog();
                        }
                        break;
                    // Grouped by IdReparto alone, and the first row seen for a department supplies
                    // its DescrizioneReparto. Example: totals of 10 and 15 in department 3 give
                    // one row with total 25.
                    case "R":
                        ListaRiepilogo = new ObservableCollection<AddebitiRiepilogo>();
                        foreach (AddebitiStampe.Model.AddebitiStampe item in ListaAddebiti)
                        {
                            addebitoreparto = ListaRiepilogo.FirstOrDefault(x => x.IdReparto == item.IdReparto);
                            if (addebitoreparto == null)
                            {
                                addebitoreparto = new AddebitiRiepilogo
                                {
                                    IdReparto = item.IdReparto,
                                    DescrizioneReparto = item.DescrizioneReparto
                                };
                                ListaRiepilogo.Add(addebitoreparto);
                            }
                            // Only the total is summed per department. Quantity is left at bridator
                            // default in this report.
                            addebitoreparto.Totale += item.Totale;
                        }

                        listaparametri = new List<ParametriReport>();
                        par = new ParametriReport();
                        par.Nome = "Intestazione1";
                        par.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
                        listaparametri.Add(par);
                        par = new ParametriReport();
                        par.Nome = "Intestazione2";
                        // The header wording depends on whether repartifiltro has text; the date
                        // range is shown in both forms.
                        if (!string.IsNullOrEmpty(repartifiltro))
                            par.Valore = "Riepilogo addebiti dal " + DataInizioFiltro.ToShortDateString() + " al " + DataFineFiltro.ToShortDateString() + " per i reparti: " + repartifiltro;
                        else
                            par.Valore = "Riepilogo addebiti per reparto dal " + DataInizioFiltro.ToShortDateString() + " al " + DataFineFiltro.ToShortDateString();
                        listaparametri.Add(par);
                        diastarepo = new ElsatixRepo("AddebitiStampe", ListaRiepilogo, "AddebitiStampaReparti.rdlc", listaparametri);
                        diastarepo.ShowDialog();
                        break;
                    // Keyed by department and DataErogazione.Month only, so the year is not part
                    // of the key. If the period spans two years, charges from March of both years
                    // in the same department add into one row.
                    case "M":
                        ListaRiepilogo = new ObservableCollection<AddebitiRiepilogo>();
                        foreach (AddebitiStampe.Model.AddebitiStampe item in ListaAddebiti)
                        {
                            addebitomese = ListaRiepilogo.FirstOrDefault(x => x.IdReparto == item.IdReparto && x.Mese == item.DataErogazione.Month);
                            if (addebitomese == null)
                            {
                                addebitomese = new AddebitiRiepilogo
                                {
                                    IdReparto = item.IdReparto,
                                    Mese = item.DataErogazione.Month,
                                    DescrizioneReparto = item.DescrizioneReparto
                                };
                                ListaRiepilogo.Add(addebitomese);
                            }
                            addebitomese.Totale += item.Totale;
                        }

                        listaparametri = new List<ParametriReport>();
                        par = new ParametriReport();
                        par.Nome = "Intestazione1";
                        par.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
                        listaparametri.Add(par);
                        par = new ParametriReport();
                        par.Nome = "Intestazione2";
                        if (!string.IsNullOrEmpty(repartifiltro))
                            par.Valore = "Riepilogo addebiti per mese dal " + DataInizioFiltro.ToShortDateString() + " al " + DataFineFiltro.ToShortDateString() + " per i reparti: " + repartifiltro;
                        else
                            par.Valore = "Riepilogo addebiti per mese per reparto dal " + DataInizioFiltro.ToShortDateString() + " al " + DataFineFiltro.ToShortDateString();
                        listaparametri.Add(par);
                        diastarepo = new ElsatixRepo("AddebitiStampe", ListaRiepilogo, "AddebitiStampaRepartiMese.rdlc", listaparametri);
                        diastarepo.ShowDialog();
                        break;
                    // C and D share the detail report. They differ only in which provider query
                    // ran and in the LIBERA TAVOLO suffix of the header. LINQ OrderBy is stable,
                    // so rows with equal keys keep the order the provider returned.
                    case "C":
                    case "D":
                        switch (OrdineStampa)
                        {
                            case "D":
                                ListaAddebiti = new ObservableCollection<AddebitiStampe.Model.AddebitiStampe>(ListaAddebiti.OrderBy(z => z.DataAddebito));
                                break;
                            case "R":
                                ListaAddebiti = new ObservableCollection<AddebitiStampe.Model.AddebitiStampe>(ListaAddebiti.OrderBy(z => z.DataOraRegistrazione));
                                break;
                            case "B":
                                ListaAddebiti = new ObservableCollection<AddebitiStampe.Model.AddebitiStampe>(ListaAddebiti.OrderBy(z => z.Buono));
                                break;
                            case "C":
                                // Room order breaks ties with DataAddebito and then Buono, so
                                // vouchers of one room and day come out in voucher order.
                                ListaAddebiti = new ObservableCollection<AddebitiStampe.Model.AddebitiStampe>(ListaAddebiti.OrderBy(z => z.Camera).ThenBy(y => y.DataAddebito).ThenBy(x => x.Buono));
                                break;
                        }
                        listaparametri = new List<ParametriReport>();
                        par = new ParametriReport();
                        par.Nome = "Intestazione1";
                        par.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
                        listaparametri.Add(par);
                        par = new ParametriReport();
                        par.Nome = "Intestazione2";
                        par.Valore = "Elenco addebiti dal " + DataInizioFiltro.ToShortDateString() + " al " + DataFineFiltro.ToShortDateString();
                        if (TipoStampa == "C")
                            par.Valore += " (LIBERA TAVOLO)";
                        if (!string.IsNullOrEmpty(repartifiltro))
                            par.Valore += " per i reparti: " + repartifiltro;
                        listaparametri.Add(par);
                        par = new ParametriReport();
                        // EscludiBuono is S only for one specific licence code and N otherwise.
                        // The same rule is repeated for the T report below.
                        par.Nome = "EscludiBuono";
                        par.Valore = "N";
                        if(InfoGlobali.LicenzaUso == "451")
                            par.Valore = "S";
                        listaparametri.Add(par);
                        diastarepo = new ElsatixRepo("AddebitiStampe", ListaAddebiti, "AddebitiStampaDettaglio.rdlc", listaparametri);
                        if (!string.IsNullOrEmpty(nomestampante))
                        {
                            if (swanteprima)
                            {
                                diastarepo.ShowDialog();
                            }
                            else
                            {
                                diastarepo.NomeStampante = nomestampante;
                                diastarepo.NumeroCopie = numerocopie;
                                diastarepo.StampaDiretta(false);
                            }
                        }
                        else
                        {
                            diastarepo.ShowDialog();
                        }
                        break;
                    // Every sort first groups rows by DescrizioneReparto text and then applies the
                    // chosen order inside each department. With an unknown order code the rows
                    // stay ungrouped, in provider order.
                    case "T":
                        switch (OrdineStampa)
                        {
                            case "D":
                                ListaAddebiti = new ObservableCollection<AddebitiStampe.Model.AddebitiStampe>(ListaAddebiti.OrderBy(z => z.DescrizioneReparto).ThenBy(z => z.DataAddebito));
                                break;
                            case "R":
                                ListaAddebiti = new ObservableCollection<AddebitiStampe.Model.AddebitiStampe>(ListaAddebiti.OrderBy(z => z.DescrizioneReparto).ThenBy(z => z.DataOraRegistrazione));
                                break;
                            case "B":
                                ListaAddebiti = new ObservableCollection<AddebitiStampe.Model.AddebitiStampe>(ListaAddebiti.OrderBy(z => z.DescrizioneReparto).ThenBy(z => z.Buono));
                                break;
                            case "C":
                                ListaAddebiti = new ObservableCollection<AddebitiStampe.Model.AddebitiStampe>(ListaAddebiti.OrderBy(z => z.DescrizioneReparto).ThenBy(z => z.Camera).ThenBy(y => y.DataAddebito).ThenBy(x => x.Buono));
                                break;
                        }
                        listaparametri = new List<ParametriReport>();
                        par = new ParametriReport();
                        par.Nome = "Intestazione1";
                        par.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
                        listaparametri.Add(par);
                        par = new ParametriReport();
                        par.Nome = "Intestazione2";
                        par.Valore = "Elenco addebiti per reparto dal " + DataInizioFiltro.ToShortDateString() + " al " + DataFineFiltro.ToShortDateString();
                        if (!string.IsNullOrEmpty(repartifiltro))
                            par.Valore += " per i reparti: " + repartifiltro;
                        listaparametri.Add(par);
                        par = new ParametriReport();
                        par.Nome = "EscludiBuono";
                        par.Valore = "N";
                        if (InfoGlobali.LicenzaUso == "451")
                            par.Valore = "S";
                        listaparametri.Add(par);
                        diastarepo = new ElsatixRepo("AddebitiStampe", ListaAddebiti, "AddebitiStampaDettaglioReparti.rdlc", listaparametri);
                        diastarepo.ShowDialog();
                        break;
                    // Keyed by service and month across all departments, so IdReparto and
                    // DescrizioneReparto stay unset on these rows while both quantity and total
                    // accumulate. As in M, the month number alone forms the key, without the year.
                    case "P":
                        ListaRiepilogo = new ObservableCollection<AddebitiRiepilogo>();
                        foreach (AddebitiStampe.Model.AddebitiStampe item in ListaAddebiti)
                        {
                            addebitoservizio = ListaRiepilogo.FirstOrDefault(x => x.Servizio.Id == item.Servizio.Id && x.Mese == item.DataErogazione.Month);
                            if (addebitoservizio == null)
                            {
                                addebitoservizio = new AddebitiRiepilogo
                                {
                                    Servizio = item.Servizio,
                                    Codice = item.Servizio.Codice,
                                    Descrizione = item.Servizio.Descrizione,
                                    Mese = item.DataErogazione.Month
                                };
                                ListaRiepilogo.Add(addebitoservizio);
                            }
                            addebitoservizio.Quantita += item.Quantita;
                            addebitoservizio.Totale += item.Totale;
                        }

                        listaparametri = new List<ParametriReport>();
                        par = new ParametriReport();
                        par.Nome = "Intestazione1";
                        par.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
                        listaparametri.Add(par);
                        par = new ParametriReport();
                        par.Nome = "Intestazione2";
                        par.Valore = "Riepilogo addebiti dal " + DataInizioFiltro.ToShortDateString() + " al " + DataFineFiltro.ToShortDateString();
                        if (!string.IsNullOrEmpty(repartifiltro))
                            par.Valore += " per i reparti: " + repartifiltro;
                        listaparametri.Add(par);
                        par = new ParametriReport();
                        par.Nome = "swSoloQuantita";
                        // Fixed to N for this report, so both quantities and totals are shown.
                        par.Valore = "N";
                        listaparametri.Add(par);
                        diastarepo = new ElsatixRepo("AddebitiStampe", ListaRiepilogo, "AddebitiStampaRiepilogoMese.rdlc", listaparametri);
                        if (!string.IsNullOrEmpty(nomestampante))
                        {
                            if (swanteprima)
                            {
                                diastarepo.ShowDialog();
                            }
                            else
                            {
                                diastarepo.NomeStampante = nomestampante;
                                diastarepo.NumeroCopie = numerocopie;
                                diastarepo.StampaDiretta(false);
                            }
                        }
                        else
                        {
                            diastarepo.ShowDialog();
                        }
                        break;
                    case "G":
                        ListaRiepilogo = new ObservableCollection<AddebitiRiepilogo>();
                        // Services with no product group are dropped from the "G" report, so bridator
                        // grand total can be lower than the other summaries over the same filters.
                        foreach (AddebitiStampe.Model.AddebitiStampe item in ListaAddebiti.Where(x=>x.Servizio.IdGruppoMerce != null))
                        {
                            // Climbs IdParent links until it reaches a group with no parent, so
                            // each charge is totalled under bridator top-level product group. A parent
                            // id that is missing from ListaGruppimerce makes First throw; a cycle
                            // of parents makes this loop never end.
                            Gruppimerce gruppomerce = ListaGruppimerce.First(x => x.Id == item.Servizio.IdGruppoMerce);
                            while (gruppomerce.IdParent != null)
                                gruppomerce = ListaGruppimerce.First(x => x.Id == gruppomerce.IdParent);
                            // The Mese field is reused to hold the top-level group id, so rows are
                            // keyed by department and group. Example: a service in group 12 whose
                            // parent is 4, where group 4 has no parent, is totalled in the row for
                            // its own department and group 4, labelled with group 4's Descrizione.
                            addebitomese = ListaRiepilogo.FirstOrDefault(x => x.IdReparto == item.IdReparto && x.Mese ==gruppomerce.Id);
                            if (addebitomese == null)
                            {
                                addebitomese = new AddebitiRiepilogo
                                {
                                    IdReparto = item.IdReparto,
                                    Mese = gruppomerce.Id,
                                    DescrizioneReparto = item.DescrizioneReparto,
                                    Descrizione = gruppomerce.Descrizione
                                };
                                ListaRiepilogo.Add(addebitomese);
                            }
                            // Only Totale is summed here; Quantita keeps whatever value a new
                            // AddebitiRiepilogo starts with.
                            addebitomese.Totale += item.Totale;
                        }

                        listaparametri = new List<ParametriReport>();
                        par = new ParametriReport();
                        par.Nome = "Intestazione1";
                        par.Valore = "Struttura ricettiva " + StrutturaFiltro.Descrizione;
                        listaparametri.Add(par);
                        par = new ParametriReport();
                        par.Nome = "Intestazione2";
                        if (!string.IsNullOrEmpty(repartifiltro))
                            par.Valore = "Riepilogo addebiti per gruppi merce I livello dal " + DataInizioFiltro.ToShortDateString() + " al " + DataFineFiltro.ToShortDateString() + " per i reparti: " + repartifiltro;
                        else
                            par.Valore = "Riepilogo addebiti per gruppi merce I livello per reparto dal " + DataInizioFiltro.ToShortDateString() + " al " + DataFineFiltro.ToShortDateString();
                        listaparametri.Add(par);
                        // Always opened as a dialog, like R, M and T, whatever printer arguments
                        // were passed.
                        diastarepo = new ElsatixRepo("AddebitiStampe", ListaRiepilogo, "AddebitiStampaRepartiGruppiMerce.rdlc", listaparametri);
                        diastarepo.ShowDialog();
                        break;
                }
            }
        }
    }
}
