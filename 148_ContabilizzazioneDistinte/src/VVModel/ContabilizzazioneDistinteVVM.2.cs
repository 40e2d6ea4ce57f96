/*
 * Backs a WPF page that lists Distintaeffetti batches for one activity and presentation bank,
 * filtered by effect type, collection type, posting stage and posted state, and posts or unposts a
 * Primanota entry for the chosen stage. The constructor loads lookup lists and configuration, sets
 * default filters and loads the list, then closes the page if module 2 is not active or no causal
 * is configured. ContabilizzaDistinta builds PNCorrente in memory through ScriviPNC, saves it and
 * writes the new entry id on the batch, while CancellaContabilizzaDistinta clears that id and
 * deletes the entry. Both finish by calling LeggiDistinte, which rebuilds ListaDistinte from the
 * provider and the current filters. PNCorrente and RigoMovcon are state shared with ScriviPNC, so
 * ScriviPNC only works after PNCorrente has been created with an empty ListaConti.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Collections.ObjectModel;
using ContabilizzazioneDistinte.Model;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaMagazzino.Model;
using ContabilizzazioneDistinte.DataAccess;
using LibreriaContabilita.Model;
using GestioneAnagrafica.DataAccess;

namespace ContabilizzazioneDistinte.VVModel
{
    /// <summary>
    /// Every setter with a backing field raises PropertyChanged so bound controls refresh; the
    /// auto-properties such as ListaCausali, ListaIban or DGMagazzino do not notify, so replacing
    /// them after construction does not update the view.
    /// </summary>
    public class ContabilizzazioneDistinteVVM : INotifyPropertyChanged
    {
        public Stack<System.Windows.Controls.UserControl> ListaUC;
        private ContabilizzazioneDistinteProvider provider;
        private Aziendeattivita attivitacorrente;
        private ObservableCollection<Aziendeattivita> listaattivita;
        private ObservableCollection<Distintaeffetti> listadistinte;
        private Distintaeffetti distintacorrente;
        /// <summary>
        /// Holds the Id of a Conticorrenti from ListaIban; it stays 0 when the company has no
        /// current accounts.
        /// </summary>
        private int bancapresentazionefiltro;
        private string tipoeffettofiltro;
        private string tipoincassofiltro;
        /// <summary>
        /// Expected to be "P", "I" or "A", the codes in ListaTipoContabilizzazione; it selects the
        /// stage in LeggiDistinte, ContabilizzaDistinta and CancellaContabilizzaDistinta.
        /// </summary>
        private string tipocontabfiltro;
        /// <summary>
        /// False lists batches not yet posted for the current stage, true lists the posted ones.
        /// </summary>
        private bool swcontabilizzato;
        private DateTime dataregistrazione;
        private Primanota pncorrente;
        /// <summary>
        /// Last row number handed out by ScriviPNC within PNCorrente.ListaConti.
        /// </summary>
        private int rigomovcon;
        public event PropertyChangedEventHandler PropertyChanged;
        public GestioneAnagrafica.Model.Aziende AziendaCorrente { get; set; }
        public Aziendeattivita AttivitaCorrente
        {
            get => attivitacorrente;
            set
            {
                attivitacorrente = value;
                OnPropertyChanged(nameof(AttivitaCorrente));
            }
        }
        public ObservableCollection<Aziendeattivita> ListaAttivita
        {
            get => listaattivita;
            set
            {
                listaattivita = value;
                OnPropertyChanged(nameof(ListaAttivita));
            }
        }
        public ObservableCollection<Distintaeffetti> ListaDistinte
        {
            get => listadistinte;
            set
            {
                listadistinte = value;
                OnPropertyChanged(nameof(ListaDistinte));
            }
        }
        public Distintaeffetti DistintaCorrente
        {
            get => distintacorrente;
            set
            {
                distintacorrente = value;
                OnPropertyChanged(nameof(DistintaCorrente));
            }
        }
        public ObservableCollection<ClientiFornitori> ListaClientiFornitori { get; set; }
        public ObservableCollection<Causalicontabili> ListaCausali { get; set; }
        public ObservableCollection<Tabelle> ListaTipiEffetti { get; set; }
        public ObservableCollection<Tabelle> ListaTipiIncasso { get; set; }
        public ObservableCollection<Tabelle> ListaTipoContabilizzazione { get; set; }
        public ObservableCollection<Conticorrenti> ListaIban { get; set; }
        public Dgmagazzino DGMagazzino { get; set; }

        public int BancaPresentazioneFiltro
        {
            get => bancapresentazionefiltro;
            set
            {
                bancapresentazionefiltro = value;
                OnPropertyChanged(nameof(BancaPresentazioneFiltro));
            }
        }

        public string TipoEffettoFiltro
        {
            get => tipoeffettofiltro;
            set
            {
                tipoeffettofiltro = value;
                OnPropertyChanged(nameof(TipoEffettoFiltro));
            }
        }
        public string TipoIncassoFiltro
        {
            get => tipoincassofiltro;
            set
            {
                tipoincassofiltro = value;
                OnPropertyChanged(nameof(TipoIncassoFiltro));
            }
        }
        public string TipoContabFiltro
        {
            get => tipocontabfiltro;
            set
            {
                tipocontabfiltro = value;
                OnPropertyChanged(nameof(TipoContabFiltro));
            }
        }
        public bool swContabilizzato
        {
            get => swcontabilizzato;
            set
            {
                swcontabilizzato = value;
                OnPropertyChanged(nameof(swContabilizzato));
            }
        }
        public DateTime DataRegistrazione
        {
            get => dataregistrazione;
            set
            {
                dataregistrazione = value;
                OnPropertyChanged(nameof(DataRegistrazione));
            }
        }
        public Primanota PNCorrente
        {
            get => pncorrente;
            set
            {
                pncorrente = value;
                OnPropertyChanged(nameof(PNCorrente));
            }
        }
        public int RigoMovcon
        {
            get => rigomovcon;
            set
            {
                rigomovcon = value;
                OnPropertyChanged(nameof(RigoMovcon));
            }
        }
        /// <summary>
        /// The order matters: the provider, company and DGMagazzino must be set before the lists
        /// and filters are loaded, and the filters must be set before LeggiDistinte runs.
        /// </summary>
        public ContabilizzazioneDistinteVVM(ContabilizzazioneDistinteProvider provider)
        {
            this.provider = provider;
            AziendaCorrente = RicercaAziendaProvider.GetAzienda((int)InfoGlobali.IdAziendaCorrente);
            DGMagazzino = LibreriaMagazzino.DataAccess.ArchiviProvider.GetDgMagazzino();
            ListaTipiIncasso = new ObservableCollection<Tabelle>
            {
                new Tabelle { Codice="SBF", Descrizione="Salvo buon fine" },
                new Tabelle { Codice="INC", Descrizione="All'incasso" },
                new Tabelle { Codice="SCO", Descrizione="Allo sconto" }
            };
            ListaTipoContabilizzazione = new ObservableCollection<Tabelle>
            {
                new Tabelle { Codice="P", Descrizione="Presentazione" },
                new Tabelle { Codice="I", Descrizione="Incasso" },
                new Tabelle { Codice="A", Descrizione="Accredito" }
            };
            // Effect types come from table 7 of GestoreTabelle, keeping only rows whose Sottotipo
            // is "E".
            ListaTipiEffetti = new ObservableCollection<Tabelle>(GestoreTabelle.GetTabelle(7).Where(x => x.Sottotipo == "E"));
            ListaAttivita = this.provider.CaricaAttivita();
            ListaIban = provider.GetContiCorrente(AziendaCorrente.IdAnagrafica);
            ListaClientiFornitori = provider.GetClientiFornitori();
            ListaCausali = LibreriaContabilita.DataAccess.ArchiviProvider.GetCausali(false);
            // First requires at least one activity; an empty list from CaricaAttivita throws
            // InvalidOperationException here.
            AttivitaCorrente = ListaAttivita.First();
            // With no current accounts the bank filter keeps its default 0, so LeggiDistinte keeps
            // only batches whose BancaPresentazione is 0.
            if (ListaIban.Count() != 0) BancaPresentazioneFiltro = ListaIban.FirstOrDefault().Id;
            // Defaults: unposted batches of type "RB", collection "SBF", stage "P", registered
            // today.
            TipoEffettoFiltro = "RB";
            TipoIncassoFiltro = "SBF";
            TipoContabFiltro = "P";
            swContabilizzato = false;
            DataRegistrazione = DateTime.Today;
            // The list is loaded before the checks below, so it is read even when the page is then
            // closed.
            LeggiDistinte();

            // Any result other than true for module 2 on today's date shows the message and closes
            // the page.
            if (Varie.controlloattivazionemodulo(2, DateTime.Today) != true)
            {
                System.Windows.MessageBox.Show("Modulo contabilità non attivo", InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Information);
                InfoGlobali.ChiudiPagina("ContabilizzazioneDistinte");
            }
            else if (DGMagazzino.IdCausalePresentazioneDistinta.IsNullOrZero() && DGMagazzino.IdCausaleIncassoDistinta.IsNullOrZero() && DGMagazzino.IdCausaleAccreditoDistinta.IsNullOrZero())
            {
                // IsNullOrZero treats null and 0 alike, so a causal set to 0 counts as missing.
                System.Windows.MessageBox.Show("Impostare  le causali per la contabilizzazione", InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Information);
                InfoGlobali.ChiudiPagina("ContabilizzazioneDistinte");
            }
        }
        /// <summary>
        /// The provider returns the batches for the activity and bank; every other filter is then
        /// applied in memory, each step replacing ListaDistinte with a new collection and raising
        /// PropertyChanged. Example: with TipoContabFiltro "I" and swContabilizzato true, only
        /// batches with a nonzero IdPrimaNotaIncasso remain, and each gets swContabilizzato Hidden
        /// and swCancellabile Visible.
        /// </summary>
        internal void LeggiDistinte()
        {
            ListaDistinte = provider.LeggiDistinte(AttivitaCorrente.Id, BancaPresentazioneFiltro, null, null);
            // The bank is filtered again in memory, whatever rows the provider call returns.
            ListaDistinte = new ObservableCollection<Distintaeffetti>(ListaDistinte.Where(x => x.BancaPresentazione == BancaPresentazioneFiltro));
            ListaDistinte = new ObservableCollection<Distintaeffetti>(ListaDistinte.Where(x => x.TipoEffetto == TipoEffettoFiltro));
            ListaDistinte = new ObservableCollection<Distintaeffetti>(ListaDistinte.Where(x => x.TipoPresentazione == TipoIncassoFiltro));
            // A null swDistinteVecchie counts as false, so only batches flagged true are dropped.
            ListaDistinte = new ObservableCollection<Distintaeffetti>(ListaDistinte.Where(x => x.swDistinteVecchie == null || x.swDistinteVecchie == false));
            // The two Visibility values are opposite: one is shown for unposted lists, the other
            // for posted lists.
            System.Windows.Visibility vis1 = System.Windows.Visibility.Visible;
            System.Windows.Visibility vis2 = System.Windows.Visibility.Visible;
            if (swContabilizzato)
            {
                vis1 = System.Windows.Visibility.Hidden;
                vis2 = System.Windows.Visibility.Visible;
            }
            else
            {
                vis1 = System.Windows.Visibility.Visible;
                vis2 = System.Windows.Visibility.Hidden;
            }
            // A value outside "P", "I" and "A" skips the stage filter, leaving posted and unposted
            // batches together.
            switch (TipoContabFiltro)
            {
                case "P":
                    if (swContabilizzato) ListaDistinte = new ObservableCollection<Distintaeffetti>(ListaDistinte.Where(x => !x.IdPrimaNotaPresentazione.IsNullOrZero()));
                    else ListaDistinte = new ObservableCollection<Distintaeffetti>(ListaDistinte.Where(x => x.IdPrimaNotaPresentazione.IsNullOrZero()));
                    break;
                case "I":
                    if (swContabilizzato) ListaDistinte = new ObservableCollection<Distintaeffetti>(ListaDistinte.Where(x => !x.IdPrimaNotaIncasso.IsNullOrZero()));
                    else ListaDistinte = new ObservableCollection<Distintaeffetti>(ListaDistinte.Where(x => x.IdPrimaNotaIncasso.IsNullOrZero()));
                    break;
                case "A":
                    if (swContabilizzato) ListaDistinte = new ObservableCollection<Distintaeffetti>(ListaDistinte.Where(x => !x.IdPrimaNotaAccredito.IsNullOrZero()));
                    else ListaDistinte = new ObservableCollection<Distintaeffetti>(ListaDistinte.Where(x => x.IdPrimaNotaAccredito.IsNullOrZero()));
                    break;
            }
            // The flags are written on the model objects themselves, so the rows bound to the grid
            // pick them up.
            foreach (var distinta in ListaDistinte)
            {
                distinta.swContabilizzato = vis1;
                distinta.swCancellabile = vis2;
            }
        }
        /// <summary>
        /// Posts the batch for the stage in TipoContabFiltro. The entry is built in memory, saved,
        /// and the batch is updated with bridator id and reloaded.
        /// </summary>
        internal void ContabilizzaDistinta(int iddistinta)
        {
            // First throws if iddistinta is not in the currently filtered ListaDistinte, so the id
            // must come from the displayed list.
            DistintaCorrente = ListaDistinte.First(x => x.Id == iddistinta);

            // Only an explicit No stops here; Yes goes on to post.
            if (System.Windows.MessageBox.Show("Confermi la contabilizzazione della distinta n." + DistintaCorrente.NumeroDistinta.ToString() + " ?", InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.YesNo, System.Windows.MessageBoxImage.Question, System.Windows.MessageBoxResult.Yes) == System.Windows.MessageBoxResult.No) return;

            // Each stage needs bridator own causal. The constructor only closes the page when all three
            // are missing, so a missing causal for the chosen stage is caught here, before
            // anything is written.
            int idcausale = 0;
            switch (TipoContabFiltro)
            {
                case "P":
                    if (DGMagazzino.IdCausalePresentazioneDistinta.IsNullOrZero())
                    {
                        System.Windows.MessageBox.Show("Impostare  la causale per la contabilizzazione", InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Information);
                        return;
                    }
                    else idcausale = (int)DGMagazzino.IdCausalePresentazioneDistinta;
                    break;
                case "I":
                    if (DGMagazzino.IdCausaleIncassoDistinta.IsNullOrZero())
                    {
                        System.Windows.MessageBox.Show("Impostare  la causale per la contabilizzazione", InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Information);
                        return;
                    }
                    else idcausale = (int)DGMagazzino.IdCausaleIncassoDistinta;
                    break;
                case "A":
                    if (DGMagazzino.IdCausaleAccreditoDistinta.IsNullOrZero())
                    {
                        System.Windows.MessageBox.Show("Impostare  la causale per la contabilizzazione", InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Information);
                        return;
                    }
                    else idcausale = (int)DGMagazzino.IdCausaleAccreditoDistinta;
                    break;
            }

            // The causal must also exist in ListaCausali, which was loaded with GetCausali(false);
            // an id configured in DGMagazzino but absent there stops the posting with the same
            // message.
            Causalicontabili causale = ListaCausali.FirstOrDefault(x => x.Id == idcausale);
            if (causale == null)
            {
                System.Windows.MessageBox.Show("Impostare  la causale per la contabilizzazione", InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Information);
                return;
            }
            // A fresh entry with empty account and VAT lists; ScriviPNC searches and appends to
            // ListaConti, so it must exist before the first call.
            PNCorrente = new Primanota();
            PNCorrente.ListaConti = new ObservableCollection<Primanotaconti>();
            PNCorrente.ListaIva = new ObservableCollection<Primanotaiva>();
            PNCorrente.IdAzienda = (short)AziendaCorrente.Id;
            PNCorrente.IdAttivita = AttivitaCorrente.Id;
            // The fiscal year is the calendar year of DataRegistrazione, and it also picks the
            // numbering series used on the next line.
            PNCorrente.Esercizio = DataRegistrazione.Year;
            PNCorrente.DataRegistrazione = DataRegistrazione;
            // The registration number is taken from the "PN" numbering for company code, activity
            // code and year before anything is saved.
            PNCorrente.NumeroRegistrazione = Varie.GetNumerazione("PN", (int)AziendaCorrente.Codice, (int)AttivitaCorrente.Codice, PNCorrente.Esercizio);
            PNCorrente.IdCausaleContabile = idcausale;
            // The entry description is built from the causal's additional-description settings.
            PNCorrente.DescrizioneRegistrazione = LibreriaContabilita.MovimentiContabili.CalcoloDescrizione(PNCorrente, string.Empty, PNCorrente.DescrizioneRegistrazione, causale.DescrizioneAggiuntivaTipo, causale.DescrizioneAggiuntivaDescrizione, causale.DescrizioneAggiuntivaDescr1, causale.DescrizioneAggiuntivaTipo1, causale.DescrizioneAggiuntivaDescr2, causale.DescrizioneAggiuntivaTipo2);

            // The accounting model comes from the causal's IdModellicontabili, read for the
            // company's StrutturaBilancio; its rows give the accounts used below.
            Modellicontabili modello = LibreriaContabilita.DataAccess.ArchiviProvider.LeggiModelloCausale(causale.IdModellicontabili, AziendaCorrente.StrutturaBilancio);
            switch (TipoContabFiltro)
            {
                case "P":
                    Modellicontabiliconti r1 = new Modellicontabiliconti();
                    // For an "IC" model the bank-side row is the one of type "CA". Any other model
                    // uses bridator untyped row.
                    if (modello.TipoModello == "IC") r1 = modello.ListaConti.FirstOrDefault(x => x.TipoRigo == "CA");
                    else r1 = modello.ListaConti.FirstOrDefault(x => x.TipoRigo == string.Empty);
                    // The general account takes the whole batch amount on one side. Each bill then
                    // goes to the other side of bridator customer's account, marked "A", so the entry
                    // balances only if ImportoDistinta equals the sum of the bill amounts.
                    if (!r1.IdScheda.IsNullOrZero()) ScriviPNC("G", (int)r1.IdScheda, causale, DistintaCorrente.ImportoDistinta, 0, r1.Segno, false, 0, 0, 0, "");
                    // ScriviPNC merges rows with the same customer and sign, so two bills of 100
                    // and 50 for the same customer give one credit row of 150.
                    foreach (var effetto in DistintaCorrente.ListaEffetti) ScriviPNC("C", effetto.IdCliente, causale, 0, effetto.ImportoEffetto, "A", false, 0, 0, 0, "");
                    // Saves the entry with all rows built so far; rows added after this point
                    // would not be part of this save.
                    LibreriaContabilita.MovimentiContabili.AggiornaPN(PNCorrente);
                    // AggiornaPN gives the entry bridator Id. Only after that call can each row be
                    // linked to it and bridator subaccount balance updated, in row order.
                    foreach (var movcon in PNCorrente.ListaConti.OrderBy(o => o.Rigo))
                    {
                        movcon.IdPrimaNota = PNCorrente.Id;
                        LibreriaContabilita.MovimentiContabili.AggiornoSottoconto(movcon);
                    }
                    // Due dates are settled only for "IC" models; with any other model the entry
                    // is posted but no open item is touched.
                    if (modello.TipoModello == "IC")
                    {
                        foreach (var effetto in DistintaCorrente.ListaEffetti)
                        {
                            foreach (var scad in effetto.ListaScadenze)
                            {
                                // One settlement is made for each due date of each bill, for its
                                // ImportoScadenza, not for the bill amount.
                                Libreria.PartiteAperte.Scadenze scadenza = new Libreria.PartiteAperte.Scadenze();
                                scadenza.IdClifor = scad.IdClifor;
                                scadenza.IdScadenza = scad.IdScadenza;
                                scadenza.TipoClifor = "D";
                                scadenza.Importo = scad.ImportoScadenza;
                                // This finds the customer's credit row that ScriviPNC merged for
                                // this customer. Bridator Id is only set once AggiornaPN has saved the
                                // entry, so this step must stay after the save. The due date is
                                // settled against that row.
                                int IdmovCon = PNCorrente.ListaConti.FirstOrDefault(x => x.TipoConto == "C" && x.IdScheda == scad.IdClifor && x.SegnoCausale == "A").Id;
                                string descrmovcon = PNCorrente.ListaConti.FirstOrDefault(x => x.TipoConto == "C" && x.IdScheda == scad.IdClifor && x.SegnoCausale == "A").DescrizioneRigo;
                                // A row without its own description falls back to the entry's
                                // description.
                                if (string.IsNullOrEmpty(descrmovcon)) descrmovcon = PNCorrente.DescrizioneRegistrazione;
                                // The causal's GestionePartite setting is passed through to decide
                                // how the open item is settled.
                                Libreria.PartiteAperte.AggiornaIncassoPagamento(scadenza, DataRegistrazione, descrmovcon, IdmovCon, causale.GestionePartite);
                            }
                        }
                    }
                    // Cash-basis VAT is handled only after the entry and bridator rows are saved,
                    // because it works on the saved entry.
                    LibreriaContabilita.MovimentiContabili.GestioneIvaPerCassa(causale, ListaCausali, AziendaCorrente.StrutturaBilancio, AziendaCorrente.Codice, AttivitaCorrente.Codice, PNCorrente, new Sezionaliiva());
                    // Storing the entry id on the batch is what moves it from the unposted to the
                    // posted list for stage P on reload.
                    DistintaCorrente.IdPrimaNotaPresentazione = PNCorrente.Id;
                    break;
                case "I":
                    Modellicontabiliconti r2 = modello.ListaConti.FirstOrDefault();
                    Modellicontabiliconti r3 = new Modellicontabiliconti();
                    // With a single model row r3 stays a freshly created object, and the call
                    // below only posts it if its IdScheda passes the IsNullOrZero check.
                    if (modello.ListaConti.Count() > 1) r3 = modello.ListaConti[1];
                    if (!r2.IdScheda.IsNullOrZero()) ScriviPNC("G", (int)r2.IdScheda, causale, DistintaCorrente.ImportoDistinta, 0, r2.Segno, false, 0, 0, 0, "");
                    if (!r3.IdScheda.IsNullOrZero()) ScriviPNC("G", (int)r3.IdScheda, causale, 0, DistintaCorrente.ImportoDistinta, r3.Segno, false, 0, 0, 0, "");
                    // As in stage P, saving comes before linking each row and updating its
                    // subaccount.
                    LibreriaContabilita.MovimentiContabili.AggiornaPN(PNCorrente);
                    foreach (var movcon in PNCorrente.ListaConti.OrderBy(o => o.Rigo))
                    {
                        movcon.IdPrimaNota = PNCorrente.Id;
                        LibreriaContabilita.MovimentiContabili.AggiornoSottoconto(movcon);
                    }
                    if(TipoContabFiltro== "I") DistintaCorrente.IdPrimaNotaIncasso = PNCorrente.Id;
                    else DistintaCorrente.IdPrimaNotaAccredito = PNCorrente.Id;
                    break;
                case "A":
                    // Stage A uses the same two-row layout as stage I, with the result linked
                    // through IdPrimaNotaAccredito.
                    Modellicontabiliconti r4 = modello.ListaConti.FirstOrDefault();
                    Modellicontabiliconti r5 = new Modellicontabiliconti();
                    if (modello.ListaConti.Count() > 1) r5 = modello.ListaConti[1];
                    if (!r4.IdScheda.IsNullOrZero()) ScriviPNC("G", (int)r4.IdScheda, causale, DistintaCorrente.ImportoDistinta, 0, r4.Segno, false, 0, 0, 0, "");
                    if (!r5.IdScheda.IsNullOrZero()) ScriviPNC("G", (int)r5.IdScheda, causale, 0, DistintaCorrente.ImportoDistinta, r5.Segno, false, 0, 0, 0, "");
                    LibreriaContabilita.MovimentiContabili.AggiornaPN(PNCorrente);
                    foreach (var movcon in PNCorrente.ListaConti.OrderBy(o => o.Rigo))
                    {
                        movcon.IdPrimaNota = PNCorrente.Id;
                        LibreriaContabilita.MovimentiContabili.AggiornoSottoconto(movcon);
                    }
                    DistintaCorrente.IdPrimaNotaAccredito = PNCorrente.Id;
                    break;
            }

            // The batch is saved with its new entry id before the list is reloaded, so the posted
            // batch leaves the unposted list.
            LibreriaMagazzino.Effetti.AggiornaDistinta(DistintaCorrente);
            LeggiDistinte();
            System.Windows.MessageBox.Show("Fine contabilizzazione", InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Information);
        }
        /// <summary>
        /// Undoes the posting for the current stage. The link on the batch is cleared and saved
        /// first, then the entry is read back, bridator cash-basis VAT reversed and the entry deleted.
        /// </summary>
        internal void CancellaContabilizzaDistinta(int iddistinta)
        {
            // As in ContabilizzaDistinta, the id must be in the displayed list or First throws.
            DistintaCorrente = ListaDistinte.First(x => x.Id == iddistinta);
            if (System.Windows.MessageBox.Show("Confermi la cancellazione della contabilizzazione della distinta n." + DistintaCorrente.NumeroDistinta.ToString() + " ?", InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.YesNo, System.Windows.MessageBoxImage.Question, System.Windows.MessageBoxResult.Yes) == System.Windows.MessageBoxResult.No) return;

            int idPNdaCancellare = 0;
            switch (TipoContabFiltro)
            {
                case "P":
                    // The casts read the entry id for the current stage; in the posted list
                    // LeggiDistinte shows only batches where that id is set.
                    idPNdaCancellare = (int)DistintaCorrente.IdPrimaNotaPresentazione;
                    break;
                case "I":
                    idPNdaCancellare = (int)DistintaCorrente.IdPrimaNotaIncasso;
                    break;
                case "A":
                    idPNdaCancellare = (int)DistintaCorrente.IdPrimaNotaAccredito;
                    break;
            }
            // The id was copied out above, because this step clears it on the batch.
            switch (TipoContabFiltro)
            {
                case "P":
                    DistintaCorrente.IdPrimaNotaPresentazione = null;
                    break;
                case "I":
                    DistintaCorrente.IdPrimaNotaIncasso = null;
                    break;
                case "A":
                    DistintaCorrente.IdPrimaNotaAccredito = null;
                    break;
            }
            // The batch is saved without its link before the entry is deleted.
            LibreriaMagazzino.Effetti.AggiornaDistinta(DistintaCorrente);

            // The entry is read before deletion because bridator causal drives the cash-basis VAT
            // reversal.
            PNCorrente = LibreriaContabilita.MovimentiContabili.GetPN(idPNdaCancellare);
            // The causal is taken from the saved entry itself, not from DGMagazzino, so it matches
            // the one used at posting even if the configuration changed since.
            Causalicontabili causale = ListaCausali.FirstOrDefault(x => x.Id == PNCorrente.IdCausaleContabile);
            LibreriaContabilita.MovimentiContabili.CancellaIvaPerCassa(true, causale, ListaCausali, AziendaCorrente.StrutturaBilancio, AziendaCorrente.Codice, AttivitaCorrente.Codice, PNCorrente, new Sezionaliiva());
            // The entry is deleted only after the VAT reversal, which needs the entry read above.
            LibreriaContabilita.MovimentiContabili.CancellaPN(idPNdaCancellare);
            // Reloading with swContabilizzato still set drops the batch from the posted list.
            LeggiDistinte();
            System.Windows.MessageBox.Show("Fine cancellazione", InfoGlobali.TitoloMessaggio, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Information);
        }
        /// <summary>
        /// Adds one amount to PNCorrente.ListaConti. tipoconto is "G" with a model account id or
        /// "C" with a customer id in the calls above; dare and avere are the amounts to add, and
        /// segno the row's causal sign.
        /// </summary>
        private void ScriviPNC(string tipoconto, int idscheda, Causalicontabili causale, decimal? dare, decimal? avere, string segno, bool swannullabile, int? idcentrocosto, int? idappaltocommessa, int? idcantiere, string tiporigo)
        {
            // The lookup matches on the sign as well, so the same account posted with a different
            // sign gets bridator own row.
            Primanotaconti newriga = PNCorrente.ListaConti.FirstOrDefault(x => (x.TipoConto == tipoconto && x.IdScheda == idscheda && x.SegnoCausale == segno));
            if (newriga == null)
            {
                // Rows are numbered one above the highest Rigo present: an empty list gives 1,
                // rows 1, 2 and 3 give 4.
                if (PNCorrente.ListaConti.Count() == 0) RigoMovcon = 0;
                else RigoMovcon = PNCorrente.ListaConti.OrderByDescending(o => o.Rigo).First().Rigo;
                RigoMovcon++;
                Primanotaconti cont = new Primanotaconti();
                // PNCorrente has not been saved yet at this point, so this Id is replaced after
                // AggiornaPN when each row is linked again.
                cont.IdPrimaNota = PNCorrente.Id;
                cont.Rigo = RigoMovcon;
                cont.TipoConto = tipoconto;
                cont.IdScheda = idscheda;
                // Each new row gets its description from the causal's row-level
                // additional-description settings.
                cont.DescrizioneRigo = LibreriaContabilita.MovimentiContabili.CalcoloDescrizione(PNCorrente, string.Empty, cont.DescrizioneRigo, causale.DescrizioneAggiuntivaRigoTipo, causale.DescrizioneAggiuntivaRigoDescrizione, causale.DescrizioneAggiuntivaRigoDescr1, causale.DescrizioneAggiuntivaRigoTipo1, causale.DescrizioneAggiuntivaRigoDescr2, causale.DescrizioneAggiuntivaRigoTipo2);
                cont.ImportoDare = dare;
                cont.ImportoAvere = avere;
                cont.SegnoCausale = segno;
                cont.swAnnullabile = true;
                cont.IdCentrocosto = idcentrocosto;
                cont.IdAppaltoCommessa = idappaltocommessa;
                cont.IdCantiere = idcantiere;
                cont.TipoRigoMovmag = tiporigo;
                PNCorrente.ListaConti.Add(cont);
            }
            else
            {
                // An existing row with the same type, account and sign gets the new amounts added.
                // Example: a row with avere 100 receiving avere 50 ends with avere 150.
                newriga.ImportoDare = newriga.ImportoDare.AggiungiValore(dare);
                newriga.ImportoAvere = newriga.ImportoAvere.AggiungiValore(avere);
            }
        }
        /// <summary>
        /// The event is raised only when at least one handler is attached.
        /// </summary>
        protected void OnPropertyChanged(string propertyName) { if (PropertyChanged != null) { PropertyChanged(this, new PropertyChangedEventArgs(propertyName)); } }
    }
}
