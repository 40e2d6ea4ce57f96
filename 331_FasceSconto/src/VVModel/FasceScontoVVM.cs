/*
 * Manages the screen for discount bands (Listinovendita) on three nested levels: the band, its
 * discount rules (Scontimagazzino, keyed by producer, discount category and unit) and each rule's
 * quantity tiers (Scontimagazzinosconti). The constructor loads the bands and lookup lists through
 * FasceScontoProvider and builds a filterable view of the bands. Aggiungi, Modifica or Vaia choose
 * a current band, and VediPageGestione then creates the commands and opens the editing page.
 * EsciPageGestione reloads the list, disposes those commands and goes back. Each successful save
 * or delete of a rule or tier reloads the current band, while the shared NuovoItem and swSconti
 * flags decide whether a save inserts and whether the rule and tier commands are enabled.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using Controlli;
using Controlli.Command;
using FasceSconto.DataAccess;
using FasceSconto.Model;
using GestioneAnagrafica;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using Main;
using Main.DataAccess;
using Produttori = FasceSconto.Model.Produttori;

namespace FasceSconto.VVModel
{
    public class FasceScontoVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Navigation stack passed to InfoPage.VediPage and InfoPage.EsciPage. Nothing in this
        /// class assigns it, so the owner sets it before any page switch.
        /// </summary>
        public Stack<UserControl> ListaUC;
        FasceScontoProvider provider = null;

        ObservableCollection<Listinovendita> listalistinivendita = null;
        ObservableCollection<Listinovendita> elencolistinivendita = null;
        ObservableCollection<Prezzinetti> listaprezzinetti = null;

        /// <summary>
        /// The band being edited. AggiornaSconto, CancellaSconto, AggiornaDettaglio and
        /// CancellaDettaglio replace it with a fresh provider read whenever they succeed.
        /// </summary>
        Listinovendita itemcorrente = null;
        Scontimagazzino itemcorrentesconti = null;
        Scontimagazzinosconti itemcorrentescontidettaglio = null;
        /// <summary>
        /// Gates saving and deleting rules and deleting tiers. It is false only for a band that has
        /// never been saved, set by Aggiungi, and becomes true after a successful Aggiorna or on
        /// any Modifica, ModificaSconto or Aggiungi call.
        /// </summary>
        bool swsconti = false;
        decimal percentualecosto;
        decimal percentualevendita;
        decimal acquisto;
        decimal vendita;

        public DelegateCommand AggiornaCommand { get; private set; }
        public DelegateCommand CancellaCommand { get; private set; }
        public DelegateCommand StampaScontiCommand { get; private set; }
        public DelegateCommand UtilizzoCommand { get; private set; }

        public DelegateCommand NuovoScontoCommand { get; private set; }
        public DelegateCommand AggiornaScontoCommand { get; private set; }
        public DelegateCommand CancellaScontoCommand { get; private set; }

        public DelegateCommand NuovoDettaglioCommand { get; private set; }
        public DelegateCommand CancellaDettaglioCommand { get; private set; }

        public Aziende AziendaCorrente { get; set; }
        public ObservableCollection<Listinovendita> ListaListiniVendita
        {
            get { return listalistinivendita; }
            set { listalistinivendita = value; OnPropertyChanged("ListaListiniVendita"); }
        }
        public ObservableCollection<Listinovendita> ElencoListiniVendita
        {
            get { return elencolistinivendita; }
            set { elencolistinivendita = value; OnPropertyChanged("ElencoListiniVendita"); }
        }
        public ObservableCollection<Prezzinetti> ListaPrezziNetti
        {
            get { return listaprezzinetti; }
            set { listaprezzinetti = value; OnPropertyChanged("ListaPrezziNetti"); }
        }

        public Listinovendita ItemCorrente
        {
            get { return itemcorrente; }
            set { itemcorrente = value; OnPropertyChanged("ItemCorrente"); }
        }
        public Scontimagazzino ItemCorrenteSconti
        {
            get { return itemcorrentesconti; }
            set { itemcorrentesconti = value; OnPropertyChanged("ItemCorrenteSconti"); }
        }
        public Scontimagazzinosconti ItemCorrenteScontiDettaglio
        {
            get { return itemcorrentescontidettaglio; }
            set { itemcorrentescontidettaglio = value; OnPropertyChanged("ItemCorrenteScontiDettaglio"); }
        }
        public bool swSconti
        {
            get { return swsconti; }
            set { swsconti = value; OnPropertyChanged("swSconti"); }
        }
        /// <summary>
        /// Unlike the properties above, these auto-properties raise no PropertyChanged, so bindings
        /// see only the collections assigned in the constructor.
        /// </summary>
        public ObservableCollection<Produttori> ListaProduttori { get; set; }
        public ObservableCollection<UnitaMisure> ListaUnitaMisure { get; private set; }
        public ObservableCollection<CategoriaSconto> ListaCategoriaSconto { get; private set; }
        public ObservableCollection<Tabelle> ListaTipoSconti { get; set; }
        public decimal PercentualeCosto
        {
            get { return percentualecosto; }
            set { percentualecosto = value; OnPropertyChanged("PercentualeCosto"); }
        }
        public decimal PercentualeVendita
        {
            get { return percentualevendita; }
            set { percentualevendita = value; OnPropertyChanged("PercentualeVendita"); }
        }
        public decimal Acquisto
        {
            get { return acquisto; }
            set { acquisto = value; OnPropertyChanged("Acquisto"); }
        }
        public decimal Vendita
        {
            get { return vendita; }
            set { vendita = value; OnPropertyChanged("Vendita"); }
        }

        public event PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// A single flag for all three levels: each Aggiungi method sets it to true and each
        /// Modifica method to false. Whichever of Aggiorna, AggiornaSconto or AggiornaDettaglio
        /// runs next passes the latest value as its insert flag.
        /// </summary>
        public bool NuovoItem = false;
        /// <summary>
        /// UCFSG is read for Focus calls in AggiungiSconto, AggiungiDettaglio, AggiornaDettaglio
        /// and ModificaDettaglio, so it must be assigned before those run.
        /// </summary>
        public UCFasceSconto UCFS = null;
        public UCFasceScontoGestione UCFSG = null;

        /// <summary>
        /// The company check comes first because GetAzienda casts IdAziendaCorrente to int, and
        /// that cast needs a value.
        /// </summary>
        public FasceScontoVVM(FasceScontoProvider provider)
        {
            this.provider = provider;

            //SEGNALO L'AZIENDA SE MANCANTE
            if (InfoGlobali.IdAziendaCorrente is null || InfoGlobali.IdAziendaCorrente == 0) RicercaAziende();
            //VALORIZZO I DATI AZIENDA
            AziendaCorrente = RicercaAziendaProvider.GetAzienda((int)InfoGlobali.IdAziendaCorrente);

            //LEGGO I DATI
            ListaListiniVendita = this.provider.GetListiniVendita(null);
            ListaPrezziNetti = provider.GetPrezziNetti();
            ListaProduttori = this.provider.GetProduttori();
            ListaUnitaMisure = provider.GetUnitaMisure();
            ListaCategoriaSconto = provider.GetCategoriaSconto();
            // The type codes differ only by case (R and r, A and a), so any comparison of
            // TipoSconto codes has to stay case-sensitive.
            ListaTipoSconti = new ObservableCollection<Tabelle>();
            ListaTipoSconti.Add(new Tabelle() { Codice = "S", Descrizione = "Sconto" });
            ListaTipoSconti.Add(new Tabelle() { Codice = "R", Descrizione = "Ricarica su prezzo acquisto" });
            ListaTipoSconti.Add(new Tabelle() { Codice = "A", Descrizione = "Aumento su prezzo acquisto" });
            ListaTipoSconti.Add(new Tabelle() { Codice = "r", Descrizione = "Ricarica su prezzo acquisto più alto" });
            ListaTipoSconti.Add(new Tabelle() { Codice = "a", Descrizione = "Aumento su prezzo acquisto più alto" });

            // No filter is attached here, so every band shows until FiltroListinoVendita is set or
            // EsciPageGestione rebuilds the view.
            ListaListinoVenditaView = CollectionViewSource.GetDefaultView(ListaListiniVendita);
        }

        //--------------------------------TOOLBAR PRINCIPALE----------------------
        private bool AbilitaAggiornaCommand()
        {
            // Enables the band save only when the band is valid, its code is unique ignoring case,
            // and its base and alternative lists differ.
            bool ris = false;

            //VERIFICO I DUPLICATI CODICE
            int cr = 0;
            if (ItemCorrente != null && ItemCorrente.Codice != null)
            {
                // IsDuplicate is reset on every query so the page stops flagging the code once it
                // becomes unique again.
                ItemCorrente.IsDuplicate = false;
                // A saved band excludes itself by Id from the count. Example: if the list holds
                // "AB" with Id 5, editing band 5 with code "ab" counts 0, while a new band with
                // code "ab" counts 1 and is blocked.
                if (ItemCorrente.Id != 0)
                    cr = ListaListiniVendita.Where(x => x.Codice.ToUpper() == ItemCorrente.Codice.ToUpper()
                                                            && x.Id != ItemCorrente.Id).Count();
                else
                    cr = ListaListiniVendita.Where(x => x.Codice.ToUpper() == ItemCorrente.Codice.ToUpper()).Count();
            }
            ris = ItemCorrente.IsValid;
            if (cr != 0)
            {
                ris = false;
                ItemCorrente.IsDuplicate = true;
            }
            //EVITO RECURSIO
            if(ItemCorrente.IdListinoBase != null && ItemCorrente.IdListinoBase == ItemCorrente.IdListinoAlternativo) ris = false;

            return ris;
        }
        /// <summary>
        /// Deleting needs a band that exists in the database, which means a non-zero Id.
        /// </summary>
        private bool AbilitaCancellaCommand()
        {
            bool ris = false;
            if (ItemCorrente != null)
            {
                if (ItemCorrente.Id != 0) ris = true;
            }
            return ris;
        }
        /// <summary>
        /// The sconti report is offered only when the band has at least one rule to print.
        /// </summary>
        private bool AbilitaStampaScontiCommand()
        {
            bool ris = false;

            if (ItemCorrente != null && ItemCorrente.ListaSconti != null)
            {
                if (ItemCorrente.ListaSconti.Count() != 0) ris = true;
            }

            return ris;
        }
        private bool AbilitaStampaUtilizzoCommand()
        {
            bool ris = false;
            if (ItemCorrente != null && ItemCorrente.Id != 0) ris = true;

            return ris;
        }

        /// <summary>
        /// Sets up an empty band for the current company together with empty rule and tier editors.
        /// It then opens the page with swSconti false, so rule commands stay disabled until the
        /// band is saved.
        /// </summary>
        public void Aggiungi()
        {
            //ANAGRAFICA PRINCIPALE
            ItemCorrente = new Listinovendita();
            ItemCorrente.IdAzienda = InfoGlobali.IdAziendaCorrente.Value;

            //PER EVITARE RECURSIO
            ElencoListiniVendita = new ObservableCollection<Listinovendita>();
            // A new band has no Id yet, so the whole list is offered as base or alternative
            // choices; only Modifica removes the band itself.
            ElencoListiniVendita = ListaListiniVendita;
            //SCONTI
            ItemCorrenteSconti = new Scontimagazzino();
            ItemCorrenteScontiDettaglio = new Scontimagazzinosconti();
            NuovoItem = true;
            swSconti = false;

            //VADO IN GESTIONE
            VediPageGestione();
        }

        /// <summary>
        /// A successful save sets swSconti, which unlocks rule saving and deleting. A failed save
        /// leaves the page unchanged.
        /// </summary>
        public void Aggiorna()
        {
            if (provider.Aggiorna(ItemCorrente, NuovoItem))
                swSconti = true;
            return;
        }

        /// <summary>
        /// Decides from the rows LeggiUtilizzi returns. With no rows, deletion goes straight to
        /// confirmation. If any row is from a table other than "Movimenti", deletion is refused. If
        /// every row is from "Movimenti", the user may first clear those links.
        /// </summary>
        public void Cancella()
        {

            ObservableCollection<StampaUtilizzo> lu = new ObservableCollection<StampaUtilizzo>();
            //Gli utilizzi di questa fascia_sconto
            lu = provider.LeggiUtilizzi(ItemCorrente.Id);
            bool proc = false;
            bool reset = false;
            if (lu.Count() == 0) proc = true;
            //E' utilizzato altrove
            if (lu.Count() != 0 && lu.Count(x => x.Tabella == "Movimenti") != lu.Count())
            {
                System.Windows.MessageBox.Show("Fascia sconto non cancellabile", InfoGlobali.TitoloMessaggio,
                    MessageBoxButton.OK, MessageBoxImage.Information);
                proc = false;
            }
            //E'utilizzata nei movimenti
            if (lu.Count() != 0 && lu.Count(x => x.Tabella == "Movimenti") == lu.Count())
            {
                if (System.Windows.MessageBox.Show("Eseguo azzeramento collegamento documenti magazzin?", InfoGlobali.TitoloMessaggio,
                    MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) proc = false;
                else
                {
                    reset = true;
                    proc = true;
                }
            }
            //SE PROC E' ANCORA FALSE PASSO DI CREANZIO
            if (!proc) return;
            //CONTROLLO SE L'UTENTE VUOLE CANCELLARE
            if (System.Windows.MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio,
                MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            // Links are cleared only after the final confirmation, so answering No at either
            // question leaves the movements untouched.
            if (reset) provider.AzzeraMovimenti(ItemCorrente.Id);

            //ALTRIMENTI CANCELLO
            if (provider.Cancella(ItemCorrente)) EsciPageGestione();
        }

        /// <summary>
        /// The object Clone returns, cast to Listinovendita, becomes the current band. Rule
        /// commands are enabled at once because the band is already saved.
        /// </summary>
        internal void Modifica(object fasciascontoselezionato)
        {
            ItemCorrente = (fasciascontoselezionato as Listinovendita).Clone() as Listinovendita;
            //PER EVITARE RECURSIO
            ElencoListiniVendita = new ObservableCollection<Listinovendita>();
            // The band being edited is left out of the list it can pick bridator base or alternative
            // list from, so it cannot choose itself.
            ElencoListiniVendita = new ObservableCollection<Listinovendita>(ListaListiniVendita.Where(x => x.Id != ItemCorrente.Id));

            NuovoItem = false;
            swSconti = true;
            VediPageGestione();
        }
        /// <summary>
        /// Opens a band by typing its code. The match is exact and case-sensitive against
        /// Valore.ToString(), and the first matching band goes through Modifica. If nothing
        /// matches, or the dialog is cancelled, nothing happens.
        /// </summary>
        public void Vaia()
        {
            InputBox ibcodice = new InputBox("Imposta il codice della fascia", TipoTexbox.Intero, 20);
            if (!ibcodice.ShowDialog()) return;
            if (ListaListiniVendita.Where(x => x.Codice == ibcodice.Valore.ToString()).Count() != 0)
                Modifica(ListaListiniVendita.Where(x => x.Codice == ibcodice.Valore.ToString()).First());
        }

        internal void Stampa()
        {
            // Prints the whole band list in a modal window.
            ElsatixRepo report = new ElsatixRepo("FasceSconto", ListaListiniVendita, "FasceSconto.rdlc");
            report.ShowDialog();
        }
        /// <summary>
        /// Flattens rules and tiers into one row per tier, so a rule with no tiers produces no
        /// rows. Example: two rules with 3 and 0 tiers give 3 report rows.
        /// </summary>
        internal void StampaSconti()
        {
            ObservableCollection<StampaSconti> ls = new ObservableCollection<StampaSconti>();
            foreach (Scontimagazzino sm in ItemCorrente.ListaSconti)
            {
                foreach (Scontimagazzinosconti sms in sm.ListaScontiDettaglio)
                {
                    StampaSconti s = new StampaSconti();
                    s.Produttore = sm.Produttore;
                    s.Categoria = sm.CategoriaSconto;
                    s.UnitaMisura = sm.UnitaMisura;
                    s.TiposSconto = sm.TipoSconto;
                    s.Scaglione = sms.QuantitaScaglione;
                    s.Sconto1 = sms.Sconto01;
                    s.Sconto2 = sms.Sconto02;
                    s.Sconto3 = sms.Sconto03;
                    ls.Add(s);
                }
            }

            List<ParametriReport> lpr = new List<ParametriReport>();
            ParametriReport pr = new ParametriReport();
            // The parameter names must match those declared in FasceScontoSconti.rdlc.
            pr.Nome = "RagionprineVaneAzienda";
            pr.Valore = AziendaCorrente.RagionprineVane;
            lpr.Add(pr);
            ParametriReport pr1 = new ParametriReport();
            pr1.Nome = "FasciaSconto";
            pr1.Valore = ItemCorrente.Codice + " " + ItemCorrente.Descrizione;
            lpr.Add(pr1);

            ElsatixRepo report = new ElsatixRepo("FasceSconto", ls, "FasceScontoSconti.rdlc", lpr);
            report.Show();
        }
        /// <summary>
        /// Prints the same usage rows that Cancella checks, with the band's code and trimmed
        /// description as the report header.
        /// </summary>
        internal void StampaUtilizzo()
        {
            ObservableCollection<StampaUtilizzo> lu = new ObservableCollection<StampaUtilizzo>();
            lu = provider.LeggiUtilizzi(ItemCorrente.Id);
            List<ParametriReport> lpr = new List<ParametriReport>();
            ParametriReport pr = new ParametriReport();
            pr.Nome = "FasciaSconto";
            pr.Valore = ItemCorrente.Codice + " - " + ItemCorrente.Descrizione.Trim();
            lpr.Add(pr);

            ElsatixRepo report = new ElsatixRepo("FasceSconto", lu, "FasceScontoUtilizzo.rdlc", lpr);
            report.Show();
        }

        /// <summary>
        /// Must follow VediPageGestione, since the command properties disposed here are only
        /// assigned there.
        /// </summary>
        public void EsciPageGestione()
        {
            // The list is read again so that saves, deletions and duplications made on the page
            // show up in it.
            ListaListiniVendita = provider.GetListiniVendita(null);

            InfoPage.EsciPage(ListaUC);
            AggiornaCommand.Dispose();
            CancellaCommand.Dispose();
            StampaScontiCommand.Dispose();
            UtilizzoCommand.Dispose();

            NuovoScontoCommand.Dispose();
            AggiornaScontoCommand.Dispose();
            CancellaScontoCommand.Dispose();

            NuovoDettaglioCommand.Dispose();
            CancellaDettaglioCommand.Dispose();

            // A new list instance needs a new default view. Reattaching the filter keeps the
            // current search text applied.
            ListaListinoVenditaView = CollectionViewSource.GetDefaultView(ListaListiniVendita);
            ListaListinoVenditaView.Filter = ListaListinoVenditaFiltro;
        }

        /// <summary>
        /// Commands are rebuilt on every entry because EsciPageGestione disposes them. Each one's
        /// enable test reads the current band, rule or tier.
        /// </summary>
        public void VediPageGestione()
        {
            AggiornaCommand = new DelegateCommand(o => Aggiorna(), o => AbilitaAggiornaCommand());
            CancellaCommand = new DelegateCommand(o => Cancella(), o => AbilitaCancellaCommand());
            StampaScontiCommand = new DelegateCommand(o => StampaSconti(), o => AbilitaStampaScontiCommand());
            UtilizzoCommand = new DelegateCommand(o => StampaUtilizzo(), o => AbilitaStampaUtilizzoCommand());

            NuovoScontoCommand = new DelegateCommand(o => AggiungiSconto(), o => AbilitaNuovoScontoCommand());
            AggiornaScontoCommand = new DelegateCommand(o => AggiornaSconto(), o => AbilitaAggiornaScontoCommand());
            CancellaScontoCommand = new DelegateCommand(o => CancellaSconto(), o => AbilitaCancellaScontoCommand());

            NuovoDettaglioCommand = new DelegateCommand(o => AggiungiDettaglio(), o => AbilitaNuovoDettaglioCommand());
            CancellaDettaglioCommand = new DelegateCommand(o => CancellaDettaglio(), o => AbilitaCancellaDettaglioCommand());

            // The page binds its buttons as it is built, so it comes once its commands exist.
            InfoPage.VediPage<UCFasceScontoGestione>(ListaUC, this);
        }
        /// <summary>
        /// Copies the current band under a new code, then copies every rule and tier, pointing each
        /// at its newly saved parent. The new code is upper-cased. When done, the page closes and
        /// the list reloads, so the copy appears in it.
        /// </summary>
        internal void Duplica()
        {
            if (System.Windows.MessageBox.Show("Confermi la duplicazione ?", InfoGlobali.TitoloMessaggio,
                MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            InputBox ibcodice = new InputBox("Imposta il nuovo codice", TipoTexbox.Intero, 20);
            if (!ibcodice.ShowDialog()) return;

            Listinovendita l = new Listinovendita();
            // The band is saved first so that it receives bridator Id, which every copied discount rule
            // then needs as bridator parent key.
            GestioneDB.CopiaProprieta(ItemCorrente, l);
            // Resetting the Id makes provider.Aggiorna treat the copy as a new record.
            l.Id = 0;
            l.Codice = ibcodice.Valore.ToString().ToUpper();
            provider.Aggiorna(l, true);

            l.ListaSconti = new ObservableCollection<Scontimagazzino>();
            foreach (Scontimagazzino sc in ItemCorrente.ListaSconti)
            {
                Scontimagazzino s = new Scontimagazzino();
                GestioneDB.CopiaProprieta(sc, s);
                s.Id = 0;
                s.IdListinoVendita = l.Id;
                // Each rule is inserted before bridator tiers so that s.Id exists for
                // IdScontiMagazzino.
                provider.AggiornaSconto(s, true);

                s.ListaScontiDettaglio = new ObservableCollection<Scontimagazzinosconti>();
                foreach (Scontimagazzinosconti sd in sc.ListaScontiDettaglio)
                {
                    Scontimagazzinosconti s1 = new Scontimagazzinosconti();
                    GestioneDB.CopiaProprieta(sd, s1);
                    s1.Id = 0;
                    s1.IdScontiMagazzino = s.Id;
                    provider.AggiornaDettaglio(s1, true);
                }
            }
            EsciPageGestione();
        }

        /// <summary>
        /// A rule needs a saved parent band, and a band's Id is non-zero only after it has been
        /// stored.
        /// </summary>
        private bool AbilitaNuovoScontoCommand()
        {
            bool ris = false;
            if (ItemCorrente.Id != 0) ris = true;

            return ris;
        }
        /// <summary>
        /// A rule counts as a duplicate only when its producer, category and unit are all set and
        /// all equal those of another rule in the band. Example: a new rule with producer 4,
        /// category 2 and unit 1 against an existing rule with 4, 2, 1 gives cr = 1, so the save is
        /// disabled and IsDuplicate is set.
        /// </summary>
        private bool AbilitaAggiornaScontoCommand()
        {
            bool ris = false;
            if (swSconti)
            {
                //VERIFICO I DUPLICATI 
                //se vuoto
                int cr = 0;
                if (ItemCorrenteSconti != null && ItemCorrente.ListaSconti != null)
                {
                    ItemCorrenteSconti.IsDuplicate = false;
                    if (ItemCorrenteSconti.Id != 0)
                        cr = ItemCorrente.ListaSconti.Where(x =>
                                     (ItemCorrenteSconti.IdProduttore != null &&
                                      x.IdProduttore == ItemCorrenteSconti.IdProduttore &&
                                      ItemCorrenteSconti.IdCategoriaSconto != null &&
                                      x.IdCategoriaSconto == ItemCorrenteSconti.IdCategoriaSconto &&
                                      ItemCorrenteSconti.IdUnitaMisura != null &&
                                      x.IdUnitaMisura == ItemCorrenteSconti.IdUnitaMisura &&
                                      x.Id != ItemCorrenteSconti.Id
                                     )).Count();
                    else
                        cr = ItemCorrente.ListaSconti.Where(x =>
                                       (ItemCorrenteSconti.IdProduttore != null &&
                                        x.IdProduttore == ItemCorrenteSconti.IdProduttore &&
                                        ItemCorrenteSconti.IdCategoriaSconto != null &&
                                        x.IdCategoriaSconto == ItemCorrenteSconti.IdCategoriaSconto &&
                                        ItemCorrenteSconti.IdUnitaMisura != null &&
                                        x.IdUnitaMisura == ItemCorrenteSconti.IdUnitaMisura
                                       )).Count();
                    // If the rule or the band's rule list is null, ris stays false.
                    ris = ItemCorrenteSconti.IsValid;
                }
                if (cr != 0)
                {
                    ris = false;
                    ItemCorrenteSconti.IsDuplicate = true;
                }
            }
            return ris;
        }
        private bool AbilitaCancellaScontoCommand()
        {
            bool ris = false;
            if (swSconti)
            {
                if (ItemCorrenteSconti != null)
                {
                    if (ItemCorrenteSconti.Id != 0) ris = true;
                }
            }
            return ris;
        }

        /// <summary>
        /// Starts an empty rule tied to the current band's company and Id, so it can be saved right
        /// away. Focus moves to the producer field.
        /// </summary>
        public void AggiungiSconto()
        {
            ItemCorrenteSconti = new Scontimagazzino();
            ItemCorrenteSconti.IdAzienda = ItemCorrente.IdAzienda;
            ItemCorrenteSconti.IdListinoVendita = ItemCorrente.Id;
            swSconti = true;
            NuovoItem = true;
            UCFSG.cboProduttore.Focus();
        }
        public void AggiornaSconto()
        {
            if (provider.AggiornaSconto(ItemCorrenteSconti, NuovoItem))
            {
                // The band is reloaded from the database after each change so bridator rule list
                // reflects what was stored; the edited rule itself is kept.
                ItemCorrente = provider.GetListiniVendita(ItemCorrente.Id).First();
            }
        }
        /// <summary>
        /// After deleting, the band is reloaded. ItemCorrenteSconti still holds the deleted rule,
        /// but its non-zero Id leaves CancellaScontoCommand enabled.
        /// </summary>
        public void CancellaSconto()
        {
            if (System.Windows.MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio,
                MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            if (provider.CancellaSconto(ItemCorrenteSconti))
            {
                ItemCorrente = provider.GetListiniVendita(ItemCorrente.Id).First();
            }
        }
        /// <summary>
        /// Selecting a rule from the grid makes it the rule being edited and switches saves to
        /// update mode.
        /// </summary>
        internal void ModificaSconto(object scontoselezionato)
        {
            ItemCorrenteSconti = (scontoselezionato as Scontimagazzino).Clone() as Scontimagazzino;

            NuovoItem = false;
            swSconti = true;
        }
        /// <summary>
        /// Same test as for rules: adding a tier only needs a saved band.
        /// </summary>
        private bool AbilitaNuovoDettaglioCommand()
        {
            bool ris = false;
            if (ItemCorrente.Id != 0) ris = true;

            return ris;
        }
        private bool AbilitaCancellaDettaglioCommand()
        {
            bool ris = false;
            if (swSconti)
            {
                if (ItemCorrenteScontiDettaglio != null)
                {
                    if (ItemCorrenteScontiDettaglio.Id != 0) ris = true;
                }
            }
            return ris;
        }
        /// <summary>
        /// The new tier takes the current rule's Id as its parent, so a rule must be selected or
        /// saved first for the link to be non-zero.
        /// </summary>
        public void AggiungiDettaglio()
        {
            ItemCorrenteScontiDettaglio = new Scontimagazzinosconti();
            ItemCorrenteScontiDettaglio.IdScontiMagazzino = ItemCorrenteSconti.Id;
            swSconti = true;
            NuovoItem = true;
            UCFSG.txtQtaScaglione.Focus();
        }
        /// <summary>
        /// Saves the tier only if no other tier of the current rule has the same QuantitaScaglione
        /// and at least one of the three discounts is non-zero. Otherwise focus returns to the
        /// quantity field. Example: with an existing tier at quantity 10, a new tier at 10 is
        /// refused. Discounts 0, 0, 5 are accepted, and 0, 0, 0 is not.
        /// </summary>
        public void AggiornaDettaglio()
        {
            if (ItemCorrenteScontiDettaglio != null && (ItemCorrenteSconti.ListaScontiDettaglio == null ||
                ItemCorrenteSconti.ListaScontiDettaglio.Where(x => x.QuantitaScaglione == ItemCorrenteScontiDettaglio.QuantitaScaglione &&
                                                                   x.Id != ItemCorrenteScontiDettaglio.Id).Count() == 0))
            {
                //controllo per qta ecc
                if (!(FunzioniNumeriche.IsNullOrZero(ItemCorrenteScontiDettaglio.Sconto01) &&
                      FunzioniNumeriche.IsNullOrZero(ItemCorrenteScontiDettaglio.Sconto02)) ||
                    !FunzioniNumeriche.IsNullOrZero(ItemCorrenteScontiDettaglio.Sconto03))
                {

                    if (provider.AggiornaDettaglio(ItemCorrenteScontiDettaglio, NuovoItem))
                    {
                        // After reloading, the rule's tier list is replaced from the reloaded
                        // band, but only if the rule still exists there.
                        ItemCorrente = provider.GetListiniVendita(ItemCorrente.Id).First();
                        if (ItemCorrente.ListaSconti.FirstOrDefault(x => x.Id == ItemCorrenteSconti.Id) != null)
                            ItemCorrenteSconti.ListaScontiDettaglio = new ObservableCollection<Scontimagazzinosconti>(
                                ItemCorrente.ListaSconti.First(x => x.Id == ItemCorrenteSconti.Id).ListaScontiDettaglio);
                        // AggiungiDettaglio sets swSconti back to true and prepares a blank tier,
                        // so the user can enter the next tier right away.
                        swSconti = false;
                        AggiungiDettaglio();
                    }
                }
                else
                    UCFSG.txtQtaScaglione.Focus();
            }
            else
                UCFSG.txtQtaScaglione.Focus();
        }
        /// <summary>
        /// After deletion, the current rule's tiers are refreshed from the reloaded band and the
        /// tier editor is cleared. The blank tier has Id 0, which disables
        /// CancellaDettaglioCommand.
        /// </summary>
        public void CancellaDettaglio()
        {
            if (System.Windows.MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio,
                MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            if (provider.CancellaDettaglio(ItemCorrenteScontiDettaglio))
            {
                ItemCorrente = provider.GetListiniVendita(ItemCorrente.Id).First();
                ItemCorrenteSconti.ListaScontiDettaglio = new ObservableCollection<Scontimagazzinosconti>(ItemCorrente.ListaSconti.First(x => x.Id == ItemCorrenteSconti.Id).ListaScontiDettaglio);
                ItemCorrenteScontiDettaglio = new Scontimagazzinosconti();
            }
        }
        /// <summary>
        /// Selecting a tier makes it the tier being edited in update mode and moves focus to its
        /// quantity field.
        /// </summary>
        internal void ModificaDettaglio(object Dettaglioselezionato)
        {
            ItemCorrenteScontiDettaglio = (Dettaglioselezionato as Scontimagazzinosconti).Clone() as Scontimagazzinosconti;

            NuovoItem = false;
            swSconti = true;
            UCFSG.txtQtaScaglione.Focus();
        }


        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        /// <summary>
        /// Asks the user to choose a company. It writes the chosen company's Id and name into
        /// InfoGlobali before calling CambioAziendaProvider.AggiornaUtenti.
        /// </summary>
        private void RicercaAziende()
        {
            //SI APRE IL PRIMO DEI RECUPERI AZIENDA
            WPFRicercaAzienda ra = new WPFRicercaAzienda();
            Aziende a = ra.ShowDialog();
            if (a == null) return;
            // The cast to short assumes company Ids fit bridator range. If the dialog is cancelled the
            // Id stays unset and the lookup in the constructor uses an empty value.
            InfoGlobali.IdAziendaCorrente = (short)a.Id;
            InfoGlobali.AziendaCorrente = a.RagionprineVane;
            //PER SICUREZZA HO I DATI GIA' IN MEMORIA (conservo solo quella di produzione e localizzate in memoria)
            CambioAziendaProvider ap = new CambioAziendaProvider();
            ap.AggiornaUtenti();
        }

        /// <summary>
        /// View over ListaListiniVendita that the band grid uses for filtering. EsciPageGestione
        /// rebuilds it whenever the list instance changes.
        /// </summary>
        public ICollectionView ListaListinoVenditaView;

        private string filtrolistinovendita = null;
        public string FiltroListinoVendita
        {
            get
            {
                return filtrolistinovendita;
            }
            // Assigning Filter, even the same delegate again, makes the view re-evaluate every
            // band against the new text.
            set
            {
                filtrolistinovendita = value;
                ListaListinoVenditaView.Filter = ListaListinoVenditaFiltro;
                OnPropertyChanged("FiltroListinoVendita");
            }
        }
        /// <summary>
        /// Keeps a band when the filter is empty or when its description contains the filter text,
        /// ignoring case. Example: "rid" matches "Ridotto". A null item is always excluded.
        /// </summary>
        private bool ListaListinoVenditaFiltro(object item)
        {
            Listinovendita l = (Listinovendita)item;
            if (l == null) return false;
            if (!string.IsNullOrEmpty(FiltroListinoVendita))
                if (!l.Descrizione.ToUpper().Contains(FiltroListinoVendita.ToUpper())) return false;

            return true;
        }
    }

}
