/*
 * Drives the printer maintenance screens: a filtered printer list, an edit page for one printer,
 * and pages to list, edit, add and search its roles. Data comes from StampantiProvider and
 * GestoreTabelle, and pages are pushed or popped on ListaUC through InfoPage, with this object
 * passed along. ItemCorrente and RuoloCorrente hold the records being edited. After a successful
 * save or delete, EsciPageGestione reloads the printers and AggiornaStato reloads the current
 * printer's roles. Saving a "SCONTRINO" role first validates the register settings and queries the
 * device for model and serial number.
 */
using Controlli.Command;
using LibreriaModelStampe.Model;
using Libreria;
using Libreria.GestioneTabelle;
using Stampanti.DataAccess;
using Stampanti.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;

namespace Stampanti.VVModel
{
    public class StampantiVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Page stack used by InfoPage; this class never assigns it, so the owner sets it before
        /// any navigation method runs.
        /// </summary>
        public Stack<UserControl> ListaUC;
        private StampantiProvider provider;
        /// <summary>
        /// Printer being edited, read by every command predicate, so Aggiungi or Modifica has to
        /// set it before the commands are queried.
        /// </summary>
        private Model.Stampanti itemcorrente;
        private ObservableCollection<string> listastampanticollegate;
        private Stampantiruoli ruolocorrente;
        /// <summary>
        /// Search criteria for the role search, created fresh by CercaStampante and read field by
        /// field by CercaStampantiRuoli.
        /// </summary>
        private Stampantiruoli ruolofiltri;
        private ObservableCollection<Tabelle> listaruoli;
        private ObservableCollection<Tabelle> listaarticoli;
        private ObservableCollection<Tabelle> listadocmag;
        private ObservableCollection<Model.Stampanti> listastampanti;
        private ObservableCollection<Stampantiruoli> listastampantiruoli;
        private ObservableCollection<Risorse> listarisorse;
        private ObservableCollection<GruppiMerceologici> listagruppimerce;
        private ObservableCollection<Model.Accessi> listaaccessi;

        /// <summary>
        /// Each command uses an Abilita* predicate: saving needs a valid record, and deleting or
        /// managing roles needs a stored printer.
        /// </summary>
        public DelegateCommand AggiornaCommand { get; private set; }

        public DelegateCommand CancellaCommand { get; private set; }

        public DelegateCommand RuoliCommand { get; private set; }

        public event PropertyChangedEventHandler PropertyChanged;


        public Model.Stampanti ItemCorrente
        {
            get
            {
                return itemcorrente;
            }
            set
            {
                itemcorrente = value;
                OnPropertyChanged("ItemCorrente");
            }
        }

        public ObservableCollection<string> ListaStampantiCollegate
        {
            get
            {
                return listastampanticollegate;
            }
            set
            {
                listastampanticollegate = value;
                OnPropertyChanged("ListaStampantiCollegate");
            }
        }

        public Stampantiruoli RuoloCorrente
        {
            get
            {
                return ruolocorrente;
            }
            set
            {
                ruolocorrente = value;
                OnPropertyChanged("RuoloCorrente");
            }
        }

        public Stampantiruoli RuoloFiltri
        {
            get
            {
                return ruolofiltri;
            }
            set
            {
                ruolofiltri = value;
                OnPropertyChanged("RuoloFiltri");
            }
        }


        public ObservableCollection<Tabelle> ListaRuoli
        {
            get
            {
                return listaruoli;
            }
            set
            {
                listaruoli = value;
                OnPropertyChanged("ListaRuoli");
            }
        }

        public ObservableCollection<Tabelle> ListaArticoli
        {
            get
            {
                return listaarticoli;
            }
            set
            {
                listaarticoli = value;
                OnPropertyChanged("ListaArticoli");
            }
        }

        public ObservableCollection<Tabelle> ListaDocmag
        {
            get
            {
                return listadocmag;
            }
            set
            {
                listadocmag = value;
                OnPropertyChanged("ListaDocmag");
            }
        }

        public ObservableCollection<Model.Stampanti> ListaStampanti
        {
            get
            {
                return listastampanti;
            }
            set
            {
                listastampanti = value;
                OnPropertyChanged("ListaStampanti");
            }
        }

        public ObservableCollection<Stampantiruoli> ListaStampantiRuoli
        {
            get
            {
                return listastampantiruoli;
            }
            set
            {
                listastampantiruoli = value;
                OnPropertyChanged("ListaStampantiRuoli");
            }
        }

        public ObservableCollection<Risorse> ListaRisorse
        {
            get
            {
                return listarisorse;
            }
            set
            {
                listarisorse = value;
                OnPropertyChanged("ListaRisorse");
            }
        }

        public ObservableCollection<GruppiMerceologici> ListaGruppiMerce
        {
            get
            {
                return listagruppimerce;
            }
            set
            {
                listagruppimerce = value;
                OnPropertyChanged("ListaGruppiMerce");
            }
        }

        public ObservableCollection<Model.Accessi> ListaAccessi
        {
            get
            {
                return listaaccessi;
            }
            set
            {
                listaaccessi = value;
                OnPropertyChanged("ListaAccessi");
            }
        }


        /// <summary>
        /// These raise no change notification; they are only assigned in the constructor.
        /// </summary>
        public ObservableCollection<Tabelle> ListaRT { get; set; }
        public ObservableCollection<Tabelle> ListaDocApp { get; set; }
        public ObservableCollection<Strutturericettive> ListaStrutture { get; set; }

        #region Filtro
        /// <summary>
        /// Default view over the current ListaStampanti. EsciPageGestione replaces that collection,
        /// so the view and its filter are fetched again there and in the FiltroStampanti setter.
        /// </summary>
        public ICollectionView ListaStampantiView;

        private string filtrostampanti = null;

        public string FiltroStampanti
        {
            get
            {
                return filtrostampanti;
            }
            set
            {
                filtrostampanti = value;
                // Fetching the view again keeps the filter on the collection that ListaStampanti
                // now holds, and assigning Filter makes the view re-evaluate with the new text.
                ListaStampantiView = CollectionViewSource.GetDefaultView(ListaStampanti);
                ListaStampantiView.Filter = ListaStampantiViewFiltro;
                OnPropertyChanged("FiltroStampanti");
            }
        }

        private bool ListaStampantiViewFiltro(object item)
        {
            var riga = (Model.Stampanti)item;
            if (riga == null)
                return false;
            // Case-insensitive substring match on Descrizione: filter "cuc" keeps "Cucina 2"
            // because both sides are upper-cased, and an empty or null filter keeps every row.
            if (!string.IsNullOrEmpty(FiltroStampanti))
                if (!riga.Descrizione.ToUpper().Contains(FiltroStampanti.ToUpper()))
                    return false;
            return true;
        }
        #endregion

        /// <summary>
        /// Loads the printers and the connected printer names first, because Aggiungi uses the
        /// first connected name as bridator default. The numbers passed to GetTabelle are table
        /// identifiers in GestoreTabelle.
        /// </summary>
        public StampantiVVM(StampantiProvider provider)
        {
            this.provider = provider;
            this.ListaStampanti = this.provider.GetStampanti();
            this.ListaStampantiCollegate = this.provider.GetStampantiCollegate();

            this.AggiornaCommand = new DelegateCommand(o => Aggiorna(), o => AbilitaAggiornaCommand());
            this.CancellaCommand = new DelegateCommand(o => Cancella(), o => AbilitaCancellaCommand());
            this.RuoliCommand = new DelegateCommand(o => GestioneRuoli(), o => AbilitaRuoliCommand());

            ListaRuoli = GestoreTabelle.GetTabelle(105);
            ListaDocmag = GestoreTabelle.GetTabelle(113, OrdineTabelle.DecrizioneDecrescente, ValoreNullo.NoFiltro);
            ListaRT = GestoreTabelle.GetTabelle(147, OrdineTabelle.DecrizioneDecrescente, ValoreNullo.NoFiltro);
            ListaDocApp = GestoreTabelle.GetTabelle(162, OrdineTabelle.DecrizioneDecrescente, ValoreNullo.NoFiltro);
            ListaStrutture = provider.CaricaStrutture();
            ListaAccessi = provider.GetAccessi();

            // No filter is attached here; rows are filtered only once FiltroStampanti is set or
            // EsciPageGestione runs.
            ListaStampantiView = CollectionViewSource.GetDefaultView(ListaStampanti);
        }

        bool AbilitaAggiornaCommand()
        {
            // IsValid reflects the whole record as of the last indexer call, so enabling follows
            // the most recent validation pass.
            return (ItemCorrente.IsValid);
        }

        private bool AbilitaCancellaCommand()
        {
            if (ControlloCommand())
                return true;
            return false;
        }

        bool AbilitaRuoliCommand()
        {
            if (ControlloCommand())
                return true;
            return false;
        }

        /// <summary>
        /// Id 0 marks a printer that has not been saved yet. Deleting it and managing bridator roles
        /// both need a stored Id.
        /// </summary>
        bool ControlloCommand()
        {
            if (ItemCorrente.Id == 0)
                return false;
            return true;
        }
        void AggiornaStato()
        {
            // Reloads the roles of ItemCorrente and announces ListaStampanti again so that
            // bindings re-read it.
            ListaStampantiRuoli = provider.GetStampantiRuoli(ItemCorrente.Id);
            OnPropertyChanged("ListaStampanti");
        }
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        /// <summary>
        /// Starts a blank printer and opens the edit page, which Modifica also uses.
        /// </summary>
        public void Aggiungi()
        {
            ItemCorrente = new Model.Stampanti();
            // FirstOrDefault gives null when no printer is connected, and the indexer then reports
            // NomeStampante as missing.
            ItemCorrente.NomeStampante = ListaStampantiCollegate.FirstOrDefault();
            VediPageGestione();
        }

        public void Modifica(Model.Stampanti item)
        {
            // The list's own instance is edited in place, not a copy.
            ItemCorrente = item;
            VediPageGestione();
        }

        public void EsciPageGestione()
        {
            // Reloads from the provider before popping the page, then attaches the filter to the
            // new collection's view so the current filter text still applies.
            ListaStampanti = provider.GetStampanti();
            InfoPage.EsciPage(ListaUC);
            ListaStampantiView = CollectionViewSource.GetDefaultView(ListaStampanti);
            ListaStampantiView.Filter = ListaStampantiViewFiltro;
        }

        public void VediPageGestione()
        {
            InfoPage.VediPage<UCStampantiGestione>(ListaUC, this);
        }

        public void Aggiorna()
        {
            // The duplicate check applies only to new printers (Id 0) and compares Descrizione
            // exactly: with "Bar" already listed, a new "Bar" is refused but "bar" is accepted.
            if (ItemCorrente.Id == 0 && ListaStampanti.Where(z => z.Descrizione == ItemCorrente.Descrizione).Count() > 0)
            {
                MessageBox.Show("Attenzione! Stampante già presente.", InfoGlobali.TitoloMessaggio);
                return;
            }
            // When the provider reports failure, the edit page stays open with ItemCorrente as it
            // was.
            if (!provider.Aggiorna(ItemCorrente))
                return;
            EsciPageGestione();
            // Runs after EsciPageGestione and reloads the role list using ItemCorrente.Id.
            AggiornaStato();
        }

        public void Cancella()
        {
            // No is the default answer, so pressing Enter keeps the record.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            if (!provider.Cancella(ItemCorrente))
                return;
            EsciPageGestione();
            AggiornaStato();
        }

        private void GestioneRuoli()
        {
            // The lookup lists are loaded again each time the roles page opens, before the
            // navigation.
            ListaStampantiRuoli = provider.GetStampantiRuoli(ItemCorrente.Id);
            ListaGruppiMerce = provider.GetGruppiMerce();
            ListaRisorse = provider.GetRisorse();
            ListaArticoli = provider.GetArticoli();
            InfoPage.VediPage<UCStampantiRuoli>(ListaUC, this);
        }

        public void AggiungiRuolo()
        {
            // The new role is tied to the printer that is open, and it enters ListaStampantiRuoli
            // only when a save is followed by a reload.
            RuoloCorrente = new Stampantiruoli();
            RuoloCorrente.IdStampante = ItemCorrente.Id;
            // Module codes other than 3, 6 and 7 leave Tipo null, which the role indexer reports
            // as required.
            switch (InfoGlobali.ModuloUtente)
            {
                case 3:
                    RuoloCorrente.Tipo = "DOCMAG";
                    break;
                case 6:
                    RuoloCorrente.Tipo = "CONTOHOTEL";
                    break;
                case 7:
                    RuoloCorrente.Tipo = "COMANDA";
                    break;
            }

            VediPageGestioneRuoli();
        }

        public void ModificaRuolo(Stampantiruoli item)
        {
            // As with Modifica, the list's instance is edited in place.
            RuoloCorrente = item;
            VediPageGestioneRuoli();
        }

        public void EsciPageGestioneRuoli()
        {
            // Pops only the role edit page without reloading; saving or deleting a role leaves
            // through EsciPageGestione instead.
            InfoPage.EsciPage(ListaUC);
        }

        public void VediPageGestioneRuoli()
        {
            InfoPage.VediPage<UCStampantiRuoliGestione>(ListaUC, this);
        }

        public void AggiornaRuolo()
        {
            // swOK collects failures so that every missing register field is reported in one pass;
            // only a missing IP address returns at once.
            bool swOK = true;

            // Only "SCONTRINO" roles are checked and sent to the register, and any other Tipo goes
            // straight to the provider.
            if (RuoloCorrente.Tipo == "SCONTRINO")
            {
                if (string.IsNullOrEmpty(RuoloCorrente.RTIndirizzoIP))
                {
                    MessageBox.Show("Impostare Indirizzo IP", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    return;
                }
                // An RTTipo outside these six cases skips the field checks but still queries the
                // register.
                switch (RuoloCorrente.RTTipo)
                {
                    case "CUSRT":
                        if (string.IsNullOrEmpty(RuoloCorrente.RTPorta))
                        {
                            MessageBox.Show("Impostare la porta (9100)", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                            swOK = false;
                        }
                        if (string.IsNullOrEmpty(RuoloCorrente.RTMatricola))
                        {
                            MessageBox.Show("Impostare la Matricola ", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                            swOK = false;
                        }
                        break;
                    case "CWSRT":
                        // Types without a port get an empty string, so a value left over from an
                        // earlier type choice is not saved.
                        RuoloCorrente.RTPorta = string.Empty;
                        if (string.IsNullOrEmpty(RuoloCorrente.RTMatricola))
                        {
                            MessageBox.Show("Impostare la Matricola ", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                            swOK = false;
                        }
                        break;
                    case "EPSRT":
                        RuoloCorrente.RTPorta = string.Empty;
                        break;
                    case "HYDRT":
                        if (string.IsNullOrEmpty(RuoloCorrente.RTModello)) //(TCP/UDP)
                        {
                            MessageBox.Show("Impostare il modello (TCP/UDP)", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                            swOK = false;
                        }
                        if (string.IsNullOrEmpty(RuoloCorrente.RTPorta))
                        {
                            MessageBox.Show("Impostare la porta (9101)", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                            swOK = false;
                        }
                        break;
                    case "HWSRT":
                        RuoloCorrente.RTPorta = string.Empty;
                        break;
                    case "OLIRT":
                        RuoloCorrente.RTPorta = string.Empty;
                        break;
                }
                if (swOK)
                {
                    // Asks the register for bridator model and serial number. A reply starting with
                    // "Errore" is shown to the user, but the role is still saved without the
                    // device data.
                    RispostaRT rispostaRT = LibreriaStampe.RegistratoreCassa.Metodi.RegistratoreCassaFunzioni("RT", RuoloCorrente, "", DateTime.Today);
                    if (!string.IsNullOrEmpty(rispostaRT.Risposta) && rispostaRT.Risposta.StartsWith("Errore"))
                    {
                        MessageBox.Show(rispostaRT.Risposta, InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    }
                    else
                    {
                        switch (RuoloCorrente.RTTipo)
                        {
                            case "CUSRT":
                            case "CWSRT":
                                // Keeps the first word of the reported model, so "ABC 12" gives
                                // "ABC".
                                string[] mod = rispostaRT.Modello.Split(" ");
                                RuoloCorrente.RTModello = mod[0].Trim();
                                break;
                            case "EPSRT":
                                // Keeps the text before "Rel", so "XY Rel 2" gives "XY " and then
                                // "XY" after Trim.
                                string[] modEP = rispostaRT.Modello.Split("Rel");
                                RuoloCorrente.RTModello = modEP[0].Trim();
                                RuoloCorrente.RTMatricola = rispostaRT.Matricola;
                                break;
                            case "HYDRT":
                                // HYDRT keeps the hand-entered model and takes only the serial
                                // number.
                                RuoloCorrente.RTMatricola = rispostaRT.Matricola;
                                break;
                            case "HWSRT":
                                string[] modHW = rispostaRT.Modello.Split(" ");
                                RuoloCorrente.RTModello = modHW[0].Trim();
                                RuoloCorrente.RTMatricola = rispostaRT.Matricola;
                                break;
                            case "OLIRT":
                                string[] modOLI = rispostaRT.Modello.Split(" ");
                                RuoloCorrente.RTModello = modOLI[0].Trim();
                                RuoloCorrente.RTMatricola = rispostaRT.Matricola;
                                break;
                        }
                    }
                    // Runs whether or not the reply was an error, cutting any model longer than 10
                    // characters to its first 10.
                    if (RuoloCorrente.RTModello != null && RuoloCorrente.RTModello.Length > 10)
                        RuoloCorrente.RTModello = RuoloCorrente.RTModello.Substring(0, 10);
                }
            }
            if (!swOK)
                return;
            // When the provider save fails, the role page stays open, with any model or serial
            // number already written from the register.
            if (!provider.AggiornaRuolo(RuoloCorrente))
                return;
            // Leaves through EsciPageGestione, which also reloads the printer list and reattaches
            // its filter; AggiornaStato then reloads the roles of ItemCorrente.
            EsciPageGestione();
            AggiornaStato();
        }

        public void CancellaRuolo()
        {
            // Uses the same confirmation as Cancella, here acting on RuoloCorrente.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            if (!provider.CancellaRuolo(RuoloCorrente))
                return;
            EsciPageGestione();
            AggiornaStato();
        }

        public void CercaStampante()
        {
            // Starts with an empty result list and blank criteria, so no earlier search or role
            // shows on the search page.
            this.ListaStampantiRuoli = new ObservableCollection<Stampantiruoli>();
            ListaGruppiMerce = provider.GetGruppiMerce();
            ListaRisorse = provider.GetRisorse();
            ListaArticoli = provider.GetArticoli();
            RuoloFiltri = new Stampantiruoli();
            // Tipo defaults to the first code in ListaRuoli, so table 105 must return at least one
            // row.
            RuoloFiltri.Tipo = ListaRuoli[0].Codice;
            InfoPage.VediPage<UCStampantiRicerca>(ListaUC, this);
        }

        internal void CercaStampantiRuoli()
        {
            // The eight criteria are positional; swapping two arguments of the same type would
            // still compile.
            ObservableCollection<Libreria.Model.stampantiruoli> lista = Libreria.Stampante.CercaRuoliStampante(RuoloFiltri.IdStrutturaRicettiva, RuoloFiltri.Sezionale, RuoloFiltri.Tipo, RuoloFiltri.IdRisorsa,
                                    RuoloFiltri.IdGruppoMerceologico, RuoloFiltri.IdArticolo, RuoloFiltri.IdAccessi, RuoloFiltri.TipoDocumentoMagazzino);

            ListaStampantiRuoli = new ObservableCollection<Stampantiruoli>();
            // The list is rebuilt from scratch on every search, so results never pile up.
            foreach (Libreria.Model.stampantiruoli r in lista)
            {
                Stampantiruoli ruolo = new Stampantiruoli();
                // After the copy, the descriptions are added from the lookup lists that
                // CercaStampante loaded.
                GestioneDB.CopiaProprieta<Libreria.Model.stampantiruoli, Stampantiruoli>(r, ruolo);
                // First throws InvalidOperationException when no entry has the id, so every id in
                // a result must be present in the loaded list.
                if (ruolo.IdRisorsa.HasValue)
                    ruolo.DescrizioneRisorsa = ListaRisorse.First(x => x.Id == ruolo.IdRisorsa).Descrizione;
                if (ruolo.IdGruppoMerceologico.HasValue)
                    ruolo.DescrizioneGruppoMerce = ListaGruppiMerce.First(x => x.Id == ruolo.IdGruppoMerceologico).Descrizione;
                if (ruolo.IdArticolo.HasValue)
                    ruolo.DescrizioneArticolo = ListaArticoli.First(x => x.Id == ruolo.IdArticolo).Descrizione;
                ListaStampantiRuoli.Add(ruolo);
            }
        }
    }
}
