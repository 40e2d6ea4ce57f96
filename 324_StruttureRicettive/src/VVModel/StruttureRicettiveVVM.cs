/*
 * Drives the accommodation-facility screens. It loads the facility list through the provider into
 * a filterable default view. It keeps the facility being edited in SRCorrente, and the closure,
 * tax-period, tax-exemption and interfacing sub-pages all work from that facility's Id. Pages are
 * pushed onto the ListaUC stack with InfoPage.VediPage and removed with InfoPage.EsciPage. Each
 * closure or tax-period edit follows the same cycle: a current row plus the swModificaElemento
 * flag are set by the Nuova and Modifica methods, then cleared after a save or delete. CaricaSR
 * must run before DescrizSRFiltro is set. SRCorrente must be set before any sub-page method runs.
 */
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using Controlli.Command;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using StruttureRicettive.DataAccess;
using StruttureRicettive.Model;
using System.Windows.Data;
using System.Collections.ObjectModel;
using System;

namespace StruttureRicettive.VVModel
{
    //=========================================================================================================
    public class StruttureRicettiveVVM : ZENRELORModel
    {
        /// <summary>
        /// A null filter text makes ListaSRFiltroDati reject every item. An empty string shows
        /// every item, because Contains("") is always true.
        /// </summary>
        private string descrizSRfiltro;
        /// <summary>
        /// The constructor does not create this stack. It must be assigned before any method that
        /// shows, peeks at or leaves a page.
        /// </summary>
        public Stack<UserControl> ListaUC;
        public DelegateCommand ChiudiCommand { get; private set; }
        public DelegateCommand EsciCommand { get; private set; }
        public DelegateCommand NuovoSRCommand { get; private set; }
        public DelegateCommand AggiornaSRCommand { get; private set; }
        public DelegateCommand CancellaSRCommand { get; private set; }

        #region Proprietà
        //=============================================================
        public string DescrizSRFiltro
        {
            get
            {
                return descrizSRfiltro;
            }
            set
            {
                descrizSRfiltro = value;
                // ListaSRView is null until CaricaSR runs, so setting the filter text earlier
                // throws a NullReferenceException. The predicate is reassigned on every change of
                // the text.
                ListaSRView.Filter = ListaSRFiltroDati;
                OnPropertyChanged("DescrizSRFiltro");
            }
        }
        private Strutturericettive SRcorrente;
        public Strutturericettive SRCorrente
        {
            get
            {
                return SRcorrente;
            }
            set
            {
                SRcorrente = value;
                OnPropertyChanged("SRCorrente");
            }
        }
        private Strutturericettivechiusure SRCcorrente;
        public Strutturericettivechiusure SRCCorrente
        {
            get
            {
                return SRCcorrente;
            }
            set
            {
                SRCcorrente = value;
                OnPropertyChanged(nameof(SRCCorrente));
            }
        }
        private Struttureperioditassa SRPcorrente;
        public Struttureperioditassa SRPCorrente
        {
            get
            {
                return SRPcorrente;
            }
            set
            {
                SRPcorrente = value;
                OnPropertyChanged(nameof(SRPCorrente));
            }
        }
        private ObservableCollection<GestioneAnagrafica.Model.Aziende> listaaziende;
        public ObservableCollection<GestioneAnagrafica.Model.Aziende> ListaAziende
        {
            get
            {
                return listaaziende;
            }
            set
            {
                listaaziende = value;
                OnPropertyChanged(nameof(ListaAziende));
            }
        }
        private ObservableCollection<Aziendeattivita> listaattivita;
        public ObservableCollection<Aziendeattivita> ListaAttivita
        {
            get
            {
                return listaattivita;
            }
            set
            {
                listaattivita = value;
                OnPropertyChanged(nameof(ListaAttivita));
            }
        }
        private ObservableCollection<Strutturericettive> listaSR;
        public ObservableCollection<Strutturericettive> ListaSR
        {
            get
            {
                return listaSR;
            }
            set
            {
                listaSR = value;
                OnPropertyChanged(nameof(ListaSR));
            }
        }
        private ObservableCollection<Codiciiva> lcodiciiva;
        public ObservableCollection<Codiciiva> LCodiciiva
        {
            get
            {
                return lcodiciiva;
            }
            set
            {
                lcodiciiva = value;
                OnPropertyChanged(nameof(LCodiciiva));
            }
        }
        /// <summary>
        /// This is the default view returned by CollectionViewSource.GetDefaultView. WPF bindings
        /// to ListaSR use that same view, so the filter set on it shows in those bindings.
        /// </summary>
        public ICollectionView ListaSRView;
        private StruttureRicettiveProvider provider;
        /// <summary>
        /// True while a closure or tax-period row is open for editing. The Nuova and Modifica
        /// methods set it to true; save, delete and entering a sub-page set it back to false.
        /// </summary>
        private bool swmodificaelemento;

        public bool swModificaElemento
        {
            get
            {
                return swmodificaelemento;
            }
            set
            {
                swmodificaelemento = value;
                OnPropertyChanged(nameof(swModificaElemento));
            }
        }

        private ObservableCollection<Strutturericettivechiusure> listachiusure;

        public ObservableCollection<Strutturericettivechiusure> ListaChiusure
        {
            get
            {
                return listachiusure;
            }
            set
            {
                listachiusure = value;
                OnPropertyChanged(nameof(ListaChiusure));
            }
        }
        private ObservableCollection<Struttureperioditassa> listaperioditax;
        public ObservableCollection<Struttureperioditassa> ListaPeriodiTax
        {
            get
            {
                return listaperioditax;
            }
            set
            {
                listaperioditax = value;
                OnPropertyChanged(nameof(ListaPeriodiTax));
            }
        }
        private ObservableCollection<Struttureesenzionitassa> listaesenzionitax;
        public ObservableCollection<Struttureesenzionitassa> ListaEsenzioniTax
        {
            get
            {
                return listaesenzionitax;
            }
            set
            {
                listaesenzionitax = value;
                OnPropertyChanged(nameof(ListaEsenzioniTax));
            }
        }
        private ObservableCollection<Tabelle> listatipistampacorrispettivi;
        public ObservableCollection<Tabelle> ListaTipiStampaCorrispettivi
        {
            get
            {
                return listatipistampacorrispettivi;
            }
            set
            {
                listatipistampacorrispettivi = value;
                OnPropertyChanged(nameof(ListaTipiStampaCorrispettivi));
            }
        }

        private List<Tabelle> tipiinterfacciamenti;
        public List<Tabelle> TipiInterfacciamenti
        {
            get
            {
                return tipiinterfacciamenti;
            }
            set
            {
                tipiinterfacciamenti = value;
                OnPropertyChanged(nameof(TipiInterfacciamenti));
            }
        }
        private Tabelle tipointerfacciamento;
        public Tabelle TipoInterfacciamento
        {
            get
            {
                return tipointerfacciamento;
            }
            set
            {
                tipointerfacciamento = value;
                OnPropertyChanged(nameof(TipoInterfacciamento));
            }
        }

        /// <summary>
        /// An auto-property, so replacing TipiPO raises no change notification. It is rebuilt
        /// inside GestioneInterfacciamenti before that page is shown.
        /// </summary>
        public ObservableCollection<Tabelle> TipiPO {  get; set; }

        private List<StrutturericettiveInterfacciamenti> interfacciamenti;
        public List<StrutturericettiveInterfacciamenti> Interfacciamenti
        {
            get
            {
                return interfacciamenti;
            }
            set
            {
                interfacciamenti = value;
                OnPropertyChanged(nameof(Interfacciamenti));
            }
        }

        private StrutturericettiveInterfacciamenti interfacciamentocorrente;
        public StrutturericettiveInterfacciamenti InterfacciamentoCorrente
        {
            get
            {
                return interfacciamentocorrente;
            }
            set
            {
                interfacciamentocorrente = value;
                OnPropertyChanged(nameof(InterfacciamentoCorrente));
            }
        }

        private bool sceltatipoenabled;
        public bool SceltaTipoEnabled
        {
            get
            {
                return sceltatipoenabled;
            }
            set
            {
                sceltatipoenabled = value;
                OnPropertyChanged(nameof(SceltaTipoEnabled));
            }
        }

        #endregion
        //=============================================================
        public StruttureRicettiveVVM(StruttureRicettiveProvider provider)
        {
            this.provider = provider;
            EsciCommand = new DelegateCommand(o => Esci(), q => true);
            ChiudiCommand = new DelegateCommand(o => Chiudi(), q => true);
            NuovoSRCommand = new DelegateCommand(o => NuovoSR(), q => true);
            // Save and delete are enabled only while CanAggiornaSR and CanCancellaSR allow them;
            // the other commands are always enabled.
            AggiornaSRCommand = new DelegateCommand(o => AggiornaSR(), q => CanAggiornaSR());
            CancellaSRCommand = new DelegateCommand(o => CancellaSR(), q => CanCancellaSR());

            // The company list is loaded once, here, and is not reloaded by any method in this
            // class.
            ListaAziende = RicercaAziendaProvider.GetAziende();

            LCodiciiva = provider.CaricaCodiciiva();
            ListaTipiStampaCorrispettivi = new ObservableCollection<Tabelle>();
            // An entry with empty code and description is placed ahead of the four fixed print
            // types.
            ListaTipiStampaCorrispettivi.Add(new Tabelle() { Codice = "", Descrizione = "" });
            ListaTipiStampaCorrispettivi.Add(new Tabelle() { Codice = "SC", Descrizione = "SCONTRINO" });
            ListaTipiStampaCorrispettivi.Add(new Tabelle() { Codice = "RF", Descrizione = "RICEVUTA FISCALE" });
            ListaTipiStampaCorrispettivi.Add(new Tabelle() { Codice = "CS", Descrizione = "COPIE CORTESIA+SCONTRINO" });
            ListaTipiStampaCorrispettivi.Add(new Tabelle() { Codice = "FT", Descrizione = "FATTURA (MANCANZA REG.CASSA)" });
        }

        //=============================================================
        public void CaricaSR()
        {
            // If the provider returns a new collection, its default view starts without the old
            // filter until DescrizSRFiltro is set again.
            ListaSR = provider.GetCaricaStruttureRicettive();
            ListaSRView = CollectionViewSource.GetDefaultView(ListaSR);
        }
        private bool ListaSRFiltroDati(object item)
        {
            Strutturericettive sr = (Strutturericettive)item;
            if (sr == null || DescrizSRFiltro == null)
                return false;
            // Both sides are upper-cased, so the match ignores case. For example, the filter "hot"
            // becomes "HOT" and matches "Grand Hotel", which becomes "GRAND HOTEL".
            return (sr.Descrizione.ToUpper().Contains(DescrizSRFiltro.ToUpper()));
        }

        //=============================================================
        public void NuovoSR()
        {
            // A new facility takes the current company and activity from InfoGlobali.
            // VediPageSRVisualizza then calls CaricaAttivita, which clears the activity if it does
            // not belong to that company.
            SRCorrente = new Strutturericettive();
            SRCorrente.IdAzienda = InfoGlobali.IdAziendaCorrente;
            SRCorrente.IdAttivita = InfoGlobali.IdAttivitaCorrente;
            VediPageSRVisualizza();
        }
        //=============================================================
        public void VediPageSRVisualizza()
        {
            // The page is pushed before the activities are loaded, so ListaAttivita is filled
            // after the page is already on the stack.
            InfoPage.VediPage<UCStruttureRicettive>(ListaUC, this);
            CaricaAttivita();
        }
        private bool CanAggiornaSR()
        {
            if (SRCorrente == null)
                return false;
            // Saving requires a current facility with a non-empty Descrizione.
            return (!string.IsNullOrEmpty(SRCorrente.Descrizione));
        }
        //=============================================================
        public void AggiornaSR()
        {
            provider.AggiornaSR(SRCorrente);
            // After the provider saves, the page is left. ListaSR is not reloaded here.
            Esci();
        }
        private bool CanCancellaSR()
        {
            if (SRCorrente == null)
                return false;
            // Deletion is allowed only for a facility whose Id is not 0.
            return (SRCorrente.Id != 0);
        }
        private void CancellaSR()
        {
            // The dialog's default button is No, and answering No leaves everything unchanged.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;

            provider.CancellaSR(SRCorrente);
            Esci();
        }

        private void Chiudi()
        {
            InfoGlobali.ChiudiPagina("StruttureRicettive");
        }
        public void Esci()
        {
            InfoPage.EsciPage(ListaUC);
        }

        internal void CaricaAttivita()
        {
            // With no company, any activity is cleared and the activity list is emptied.
            // IdAttivita is only assigned when it currently has a value.
            if (SRCorrente.IdAzienda == null)
            {
                if(SRCorrente.IdAttivita is not null)
                    SRCorrente.IdAttivita = null;
                ListaAttivita = null;
                return;
            }

            // If the facility's activity is not among the company's activities, it is reset. For
            // example, IdAttivita 7 against a list with Ids 3 and 5 becomes null.
            ListaAttivita = provider.CaricaAttivita(SRCorrente.IdAzienda);
            if(SRCorrente.IdAttivita is not null)
                if(ListaAttivita.FirstOrDefault(x => x.Id == SRCorrente.IdAttivita) == null)
                    SRCorrente.IdAttivita = null;
        }
        //
        // Chiusure struttura ricettiva
        //
        internal void GestioneChiusure()
        {
            // Loads the closures, then shows their page, with nothing selected and edit mode off.
            ListaChiusure = provider.CaricaChiusure(SRCorrente.Id);
            InfoPage.VediPage<UCStruttureRicettiveChiusure>(ListaUC, this);
            swModificaElemento = false;
            SRCCorrente = null;
        }

        internal void NuovaChiusura()
        {
            SRCCorrente = new Strutturericettivechiusure();
            // The new closure is linked to the facility by Id. It is not added to ListaChiusure
            // until AggiornaChiusura runs.
            SRCCorrente.IdStrutturaRicettiva = SRCorrente.Id;
            swModificaElemento = true;
            // The top of ListaUC must be the closures page for the cast to give a control whose
            // date field can take focus.
            var uc = ListaUC.Peek() as UCStruttureRicettiveChiusure;
            uc.txtDatainizio.Focus();
        }

        internal void AggiornaChiusura()
        {
            // An Id of 0 marks a row not yet saved. Such a row is added to the list before the
            // provider call; rows being edited are already in the list.
            if (SRCCorrente.Id == 0)
                ListaChiusure.Add(SRCCorrente);
            provider.AggiornaChiusura(SRCCorrente);
            SRCCorrente = null;
            swModificaElemento = false;
        }

        internal void CancellaChiusura()
        {
            // Unlike facility deletion, this dialog's default button is Yes.
            if (MessageBox.Show("Confermi la cancellazione del periodo di chiusura?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                return;

            // Only a row with a non-zero Id is deleted through the provider. An unsaved row is
            // only removed from the list.
            if (SRCCorrente.Id != 0)
                provider.CancellaChiusura(SRCCorrente);
            if (ListaChiusure.IndexOf(SRCCorrente) >= 0)
                ListaChiusure.Remove(SRCCorrente);
            SRCCorrente = null;
            swModificaElemento = false;

        }

        internal void EsciPageChiusura()
        {
            InfoPage.EsciPage(ListaUC);
        }

        internal void ModificaChiusura(Strutturericettivechiusure strutturericettivechiusure)
        {
            // The selected list item itself becomes current, so edits show in the list before they
            // are saved.
            SRCCorrente = strutturericettivechiusure;
            swModificaElemento = true;
        }
        //
        // Periodi tax
        //
        internal void GestionePeriodiTax()
        {
            // Tax periods follow the same load, show and reset cycle as closures.
            ListaPeriodiTax = provider.CaricaPeriodiTax(SRCorrente.Id);
            InfoPage.VediPage<UCStruttureRicettivePeriodiTax>(ListaUC, this);
            swModificaElemento = false;
            SRPCorrente = null;
        }

        internal void NuovaPeriodiTax()
        {
            SRPCorrente = new Struttureperioditassa();
            SRPCorrente.IdStrutturaRicettiva = SRCorrente.Id;
            swModificaElemento = true;
            var uc = ListaUC.Peek() as UCStruttureRicettivePeriodiTax;
            // The cast requires the tax-periods page to be on top of ListaUC.
            uc.txtGiorno.Focus();
        }

        internal void AggiornaPeriodiTax()
        {
            // New rows, with Id 0, join the list before the provider call.
            if (SRPCorrente.Id == 0)
                ListaPeriodiTax.Add(SRPCorrente);
            provider.AggiornaPeriodiTax(SRPCorrente);
            SRPCorrente = null;
            swModificaElemento = false;
        }

        internal void CancellaPeriodiTax()
        {
            if (MessageBox.Show("Confermi la cancellazione del periodo di chiusura?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                return;

            // Only saved rows reach the provider, and the row is removed from the list either way.
            if (SRPCorrente.Id != 0)
                provider.CancellaPeriodiTax(SRPCorrente);
            if (ListaPeriodiTax.IndexOf(SRPCorrente) >= 0)
                ListaPeriodiTax.Remove(SRPCorrente);
            SRPCorrente = null;
            swModificaElemento = false;

        }

        internal void EsciPagePeriodiTax()
        {
            InfoPage.EsciPage(ListaUC);
        }

        internal void ModificaPeriodiTax(Struttureperioditassa strutturericettiveperioditax)
        {
            // As with closures, the list's own instance becomes current.
            SRPCorrente = strutturericettiveperioditax;
            swModificaElemento = true;
        }
        //
        // Passi per esenzioni tax
        //
        internal void GestioneEsenzioniTax()
        {
            ListaEsenzioniTax = provider.CaricaEsenzioniTax(SRCorrente.Id);
            // When no row has Abilitata set, including when the list is empty, the provider's
            // CercaEsenzioniComune runs and the list is reloaded once. For example, three rows
            // that are all disabled give a count of 0 and trigger the reload.
            if (ListaEsenzioniTax.Count(x => x.Abilitata) == 0)
            {
                provider.CercaEsenzioniComune(SRCorrente.Id);
                ListaEsenzioniTax = provider.CaricaEsenzioniTax(SRCorrente.Id);
            }
            InfoPage.VediPage<UCStruttureRicettiveEsenzioniTax>(ListaUC, this);
        }

        internal void AggiornaEsenzioniTax()
        {
            // The whole list is passed for the facility in one call, not row by row.
            provider.AggiornaEsenzioniTax(SRCorrente.Id, ListaEsenzioniTax);
        }

        internal void EsciPageEsenzioniTax()
        {
            InfoPage.EsciPage(ListaUC);

        }

        /// <summary>
        /// Restituisci tutti i collegamenti per l'interfacciamento con l'hotel corrente
        /// </summary>
        /// <returns>Una lista di StrutturericettiveInterfacciamenti</returns>
        public List<StrutturericettiveInterfacciamenti> GetInterfacciamenti()
        {
            // Reads the backing field SRcorrente, which holds the same value as SRCorrente.
            return provider.GetInterfacciamenti(SRcorrente.Id);
        }

        //
        // Interfacciamenti
        //
        internal void GestioneInterfacciamenti()
        {
            // The type list is rebuilt every time the page opens. Its first entry, with an empty
            // code, is the one selected below.
            TipiInterfacciamenti = new List<Tabelle>() {
                new Tabelle { Codice = "" , Descrizione = ""},
                new Tabelle { Codice = "TV" , Descrizione = "Televisori"},
                new Tabelle { Codice = "PO" , Descrizione = "PSD2"},
                new Tabelle { Codice = "SD" , Descrizione = "Scansione Documenti"},
                new Tabelle { Codice = "RO" , Descrizione = "Riconoscimento Ospiti"},
                new Tabelle { Codice = "RV" , Descrizione = "Revenue"}
            };

            TipiPO = new ObservableCollection<Tabelle>() {
                new Tabelle { Id = 1, Descrizione = "NEXI" },
                new Tabelle { Id = 2, Descrizione = "HotelPay" },
                new Tabelle { Id = 3, Descrizione = "GESTPAY" }
            };

            // Type selection starts disabled, with the blank type chosen.
            SceltaTipoEnabled = false;
            TipoInterfacciamento = TipiInterfacciamenti.FirstOrDefault(x => x.Codice == "");
            
            Interfacciamenti = GetInterfacciamenti();
            InterfacciamentoCorrente = new StrutturericettiveInterfacciamenti();
            InterfacciamentoCorrente.IdStruttura = SRcorrente.Id;
            // The subscription is on this new instance only. Raising the event refills its
            // TerminiAggiuntivi through CaricaTerminiAggiuntivi.
            InterfacciamentoCorrente.OnCaricaTerminiAggiuntivi += InterfacciamentoCorrente_OnCaricaTerminiAggiuntivi;
            InfoPage.VediPage<UCStruttureRicettiveInterfacciamenti>(ListaUC, this);
        }

        private void InterfacciamentoCorrente_OnCaricaTerminiAggiuntivi()
        {
            CaricaTerminiAggiuntivi();
        }

        internal void AggiornaInterfacciamento(StrutturericettiveInterfacciamenti interfacciamentoCorrente)
        {
            // Saves the instance passed in, which need not be InterfacciamentoCorrente.
            provider.AggiornaInterfacciamento(interfacciamentoCorrente);
        }

        internal void CancellaInterfacciamento(StrutturericettiveInterfacciamenti interfacciamentoCorrente)
        {
            // Deletes by Id only. The Interfacciamenti list is not changed here.
            provider.CancellaInterfacciamento(interfacciamentoCorrente.Id);
        }

        internal void ImportaInterfacciamenti()
        {
            // Runs the provider's import for the current facility's Id.
            provider.ImportaInterfacciamenti(SRCorrente.Id);
        }

        internal void AggiornaTermini(List<string> terminiAggiuntivi)
        {
            // Passes the whole list to the provider's SalvaTerminiAggintivi in one call.
            provider.SalvaTerminiAggintivi(terminiAggiuntivi);
        }

        internal void CaricaTerminiAggiuntivi()
        {
            // Replaces the current interfacing's TerminiAggiuntivi with the list loaded from the
            // provider.
            InterfacciamentoCorrente.TerminiAggiuntivi = provider.GetTerminiAggiuntivi();
        }
    }
}
