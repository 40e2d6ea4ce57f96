/*
 * View model behind the resources screen of a WPF application. The constructor loads printers,
 * properties, resource types, departments, colours and price lists from a RisorseProvider.
 * CaricaRisorse then fills ListaRisorse for the selected property, and a default collection view
 * filters it again whenever most filter properties change. Commands and internal methods create,
 * edit and delete resources, their charge points, charge-point types and room features, saving
 * each change through the provider. Pages are pushed onto the shared ListaUC stack with VediPage
 * and popped with Esci after a save or delete. The current-item properties carry the selected
 * record from a list page to its detail page.
 */
using Controlli.Command;
using Main;
using Risorse.DataAccess;
using Risorse.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;

namespace Risorse.VVModel
{
    public class RisorseVVM : Libreria.ZENRELORModel
    {
        /// <summary>
        /// ChiudiCommand closes the whole "Risorse" page through the global helper, while
        /// EsciCommand only pops the top user control from ListaUC. Both can always execute.
        /// </summary>
        public DelegateCommand ChiudiCommand { get; private set; }
        public DelegateCommand EsciCommand { get; private set; }
        private bool swcambiocodice;
        public bool swCambioCodice
        {
            get
            {
                return swcambiocodice;
            }
            set
            {
                swcambiocodice = value;
                OnPropertyChanged("swCambioCodice");
            }
        }
        private bool swselezionaordineplanning;
        public bool swSelezionaOrdinePlanning
        {
            get
            {
                return swselezionaordineplanning;
            }
            set
            {
                swselezionaordineplanning = value;
                OnPropertyChanged("swSelezionaOrdinePlanning");
            }
        }

        /// <summary>
        /// Resource commands. Their CanExecute rules are bound in the constructor. For example,
        /// AggiungiCamereRisorseCommand is enabled only when the selected type has Tipo "C" and
        /// swCodiceTipo true, and PuntiAddebitoRisorseCommand only when the current resource's type
        /// has Tipo "R".
        /// </summary>
        public DelegateCommand AggiungiCamereRisorseCommand { get; private set; }
        public DelegateCommand AltreCamereRisorseCommand { get; private set; }
        public DelegateCommand PreparazioneCamereRisorseCommand { get; private set; }
        public DelegateCommand AggiornaPreparazioneCamereCommand { get; private set; }
        public DelegateCommand NuovoRisorseCommand { get; private set; }
        public DelegateCommand PuntiAddebitoRisorseCommand { get; private set; }
        public DelegateCommand AggiornaRisorseCommand { get; private set; }
        public DelegateCommand CancellaRisorseCommand { get; private set; }

        /// <summary>
        /// Charge-point commands work on the charge points of RisorseCorrente. New, Multipli and
        /// CambiaListino are always enabled. Save, delete and icon selection depend on the current
        /// charge point or multiple-charge-point record.
        /// </summary>
        public DelegateCommand NuovoPuntoAddebitoCommand { get; private set; }
        public DelegateCommand MultipliPuntoAddebitoCommand { get; private set; }
        public DelegateCommand CambiaListinoPuntoAddebitoCommand { get; private set; }
        
        public DelegateCommand CreaPuntoAddebitoMultipliCommand { get; private set; }
        public DelegateCommand AggiornaPuntoAddebitoCommand { get; private set; }
        public DelegateCommand CancellaPuntoAddebitoCommand { get; private set; }
        public DelegateCommand SelezionaIconaPuntoAddebitoCommand { get; private set; }


        private string descrizionerisorsefiltro;
        /// <summary>
        /// Setting this re-runs FiltraDati before raising the notification. FiltraDati reads
        /// ListaRisorse, so this and the other filter setters expect CaricaRisorse to have loaded
        /// it. A null or empty text disables the text filter.
        /// </summary>
        public string DescrizioneRisorseFiltro
        {
            get
            {
                return descrizionerisorsefiltro;
            }
            set
            {
                descrizionerisorsefiltro = value;
                FiltraDati();
                OnPropertyChanged("DescrizioneRisorseFiltro");
            }
        }

        /// <summary>
        /// Starts at today's date through the field initialiser, so neither the setter nor
        /// FiltraDati runs at construction. The first CaricaRisorse call is what applies today's
        /// date. Only resources whose date range covers the chosen day are then shown.
        /// </summary>
        private DateTime? trdatafiltro = DateTime.Today;
        public DateTime? TRDataFiltro
        {
            get
            {
                return trdatafiltro;
            }
            set
            {
                trdatafiltro = value;
                FiltraDati();
                OnPropertyChanged("TRDataFiltro");
            }
        }

        /// <summary>
        /// Keeps only resources whose type has Tipo "C". TRNoCamereFiltro does the opposite. If
        /// both are true, no resource passes, because every row either is or is not of Tipo "C".
        /// </summary>
        private bool trcamerefiltro;
        public bool TRCamereFiltro
        {
            get
            {
                return trcamerefiltro;
            }
            set
            {
                trcamerefiltro = value;
                FiltraDati();
                OnPropertyChanged("TRCamereFiltro");
            }
        }

        private bool trnocamerefiltro;
        public bool TRNoCamereFiltro
        {
            get
            {
                return trnocamerefiltro;
            }
            set
            {
                trnocamerefiltro = value;
                FiltraDati();
                OnPropertyChanged("TRNoCamereFiltro");
            }
        }

        private Risorse.Model.Risorse risorsecorrente;
        /// <summary>
        /// The resource being viewed or edited. The list page, NuovoRisorse or
        /// AggiungiCamereRisorse set it. The save, delete, charge-point and type-change actions all
        /// read it, so it must be set before those pages are opened.
        /// </summary>
        public Risorse.Model.Risorse RisorseCorrente
        {
            get
            {
                return risorsecorrente;
            }
            set
            {
                risorsecorrente = value;
                OnPropertyChanged("RisorseCorrente");
            }
        }

        private Strutturericettive srrisorsefiltro;
        /// <summary>
        /// Unlike the other filters, this setter does not re-filter. ListaRisorse holds only the
        /// resources of one property, so switching property needs a CaricaRisorse call to reload
        /// the list. The constructor sets it to the first entry of ListaSR.
        /// </summary>
        public Strutturericettive SRRisorseFiltro
        {
            get
            {
                return srrisorsefiltro;
            }
            set
            {
                srrisorsefiltro = value;
                OnPropertyChanged("SRRisorseFiltro");
            }
        }

        private Tipologierisorse trrisorsefiltro;
        /// <summary>
        /// A null value means all types. Besides filtering the view, this value picks the sort
        /// order in CaricaRisorse, drives the duplicate-code checks, enables the room commands and
        /// chooses the report layout in StampaRisorse.
        /// </summary>
        public Tipologierisorse TRRisorseFiltro
        {
            get
            {
                return trrisorsefiltro;
            }
            set
            {
                trrisorsefiltro = value;
                FiltraDati();
                OnPropertyChanged("TRRisorseFiltro");
            }
        }

        private Tipologierisorse trrisorsecambio;
        /// <summary>
        /// The target type chosen in the WPFCambioTipologia dialog, which receives this view model.
        /// CambioTipologia clears it before opening the dialog, so a null value afterwards means
        /// nothing was picked.
        /// </summary>
        public Tipologierisorse TRRisorseCambio
        {
            get
            {
                return trrisorsecambio;
            }
            set
            {
                trrisorsecambio = value;
                OnPropertyChanged("TRRisorseCambio");
            }
        }

        private ObservableCollection<Strutturericettive> listasr;
        public ObservableCollection<Strutturericettive> ListaSR
        {
            get
            {
                return listasr;
            }
            set
            {
                listasr = value;
                OnPropertyChanged("ListaSR");
            }
        }

        private ObservableCollection<Tipologierisorse> listatr;
        public ObservableCollection<Tipologierisorse> ListaTR
        {
            get
            {
                return listatr;
            }
            set
            {
                listatr = value;
                OnPropertyChanged("ListaTR");
            }
        }

        private ObservableCollection<Tipologierisorse> listatipologiecamere;
        /// <summary>
        /// A copy taken at construction of the ListaTR entries whose Tipo is "C". Later changes to
        /// ListaTR do not reach it.
        /// </summary>
        public ObservableCollection<Tipologierisorse> ListaTipologieCamere
        {
            get
            {
                return listatipologiecamere;
            }
            set
            {
                listatipologiecamere = value;
                OnPropertyChanged("ListaTipologieCamere");
            }
        }

        /// <summary>
        /// Public field with no change notification. FiltraDati replaces it with the default view
        /// of the current ListaRisorse each time it runs.
        /// </summary>
        public ICollectionView ListaRisorseView;
        private ObservableCollection<Risorse.Model.Risorse> listarisorse;
        public ObservableCollection<Risorse.Model.Risorse> ListaRisorse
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

        private ObservableCollection<Reparti> listareparti;
        public ObservableCollection<Reparti> ListaReparti
        {
            get
            {
                return listareparti;
            }
            set
            {
                listareparti = value;
                OnPropertyChanged("ListaReparti");
            }
        }

        private ObservableCollection<Risorse.Model.Risorse> listacamere;
        /// <summary>
        /// Shared by the other-data, room-preparation and room-feature screens. Each of them
        /// reloads the list for the selected property before showing its page. AggiornaCamere and
        /// AggiornaPreparazioneCamere save the whole list at once.
        /// </summary>
        public ObservableCollection<Risorse.Model.Risorse> ListaCamere
        {
            get
            {
                return listacamere;
            }
            set
            {
                listacamere = value;
                OnPropertyChanged("ListaCamere");
            }
        }

        private ObservableCollection<Risorse.Model.Risorse> listacameredettaglio;
        /// <summary>
        /// Filled by VediCaratteristiche with only those rooms that have at least one feature
        /// entry.
        /// </summary>
        public ObservableCollection<Risorse.Model.Risorse> ListaCamereDettaglio
        {
            get
            {
                return listacameredettaglio;
            }
            set
            {
                listacameredettaglio = value;
                OnPropertyChanged("ListaCamereDettaglio");
            }
        }

        private ObservableCollection<Risorse.Model.Risorse> listacamereselezionate;
        /// <summary>
        /// Not assigned in this class. AggiungiCaratteristica and EliminaCaratteristica pass it to
        /// the provider as the set of rooms to change.
        /// </summary>
        public ObservableCollection<Risorse.Model.Risorse> ListaCamereSelezionate
        {
            get
            {
                return listacamereselezionate;
            }
            set
            {
                listacamereselezionate = value;
                OnPropertyChanged("ListaCamereSelezionate");
            }
        }

        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> listacolori;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaColori
        {
            get
            {
                return listacolori;
            }
            set
            {
                listacolori = value;
                OnPropertyChanged("ListaColori");
            }
        }

        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> listatipo;
        /// <summary>
        /// Both lists offer the codes "T" and "P". ListaTipiPDA also offers "A".
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipo
        {
            get
            {
                return listatipo;
            }
            set
            {
                listatipo = value;
                OnPropertyChanged("ListaTipo");
            }
        }

        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> listatipipda;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipiPDA
        {
            get
            {
                return listatipipda;
            }
            set
            {
                listatipipda = value;
                OnPropertyChanged("ListaTipiPDA");
            }
        }

        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> listatipiimpegno;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipiImpegno
        {
            get
            {
                return listatipiimpegno;
            }
            set
            {
                listatipiimpegno = value;
                OnPropertyChanged("ListaTipiImpegno");
            }
        }

        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> listaprezzi;
        /// <summary>
        /// Five price choices with Id 0 to 4, built in the constructor.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaPrezzi
        {
            get
            {
                return listaprezzi;
            }
            set
            {
                listaprezzi = value;
                OnPropertyChanged("ListaPrezzi");
            }
        }

        private ObservableCollection<Libreria.GestioneTabelle.Tabelle> listapreparazionecamere;
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaPreparazioneCamere
        {
            get
            {
                return listapreparazionecamere;
            }
            set
            {
                listapreparazionecamere = value;
                OnPropertyChanged("ListaPreparazioneCamere");
            }
        }

        private string descrizionpuntoaddebitofiltro;
        public string DescrizionePuntoAddebitoFiltro
        {
            get
            {
                return descrizionpuntoaddebitofiltro;
            }
            set
            {
                descrizionpuntoaddebitofiltro = value;
                // The filter is assigned again on every change so that the view re-evaluates bridator
                // rows. ListaPuntiAddebitiView is only set by CaricaListaPuntiAddebito, so that
                // method must run before this setter is used.
                ListaPuntiAddebitiView.Filter = ListaPuntiAddebitoFiltroDati;
                OnPropertyChanged("DescrizionePuntoAddebitoFiltro");
            }
        }

        private Puntiaddebito puntoaddebitocorrente;
        public Puntiaddebito PuntoAddebitoCorrente
        {
            get
            {
                return puntoaddebitocorrente;
            }
            set
            {
                puntoaddebitocorrente = value;
                OnPropertyChanged("PuntoAddebitoCorrente");
            }
        }

        private PuntiAddebitoMultipli puntiaddebitomultiplicorrente;
        public PuntiAddebitoMultipli PuntiAddebitoMultipliCorrente
        {
            get
            {
                return puntiaddebitomultiplicorrente;
            }
            set
            {
                puntiaddebitomultiplicorrente = value;
                OnPropertyChanged("PuntiAddebitoMultipliCorrente");
            }
        }

        /// <summary>
        /// Null until CaricaListaPuntiAddebito sets it to the default view of ListaPuntiAddebito.
        /// </summary>
        public ICollectionView ListaPuntiAddebitiView;
        private ObservableCollection<Puntiaddebito> listapuntiaddebito;
        public ObservableCollection<Puntiaddebito> ListaPuntiAddebito
        {
            get
            {
                return listapuntiaddebito;
            }
            set
            {
                listapuntiaddebito = value;
                OnPropertyChanged("ListaPuntiAddebito");
            }
        }

        private ObservableCollection<Tipipuntiaddebito> listatipipuntiaddebito;
        public ObservableCollection<Tipipuntiaddebito> ListaTipiPuntiAddebito
        {
            get
            {
                return listatipipuntiaddebito;
            }
            set
            {
                listatipipuntiaddebito = value;
                OnPropertyChanged("ListaTipiPuntiAddebito");
            }
        }
        
        private Tipipuntiaddebito tipipuntiaddebitocorrente;
        public Tipipuntiaddebito TipiPuntiAddebitoCorrente
        {
            get
            {
                return tipipuntiaddebitocorrente;
            }
            set
            {
                tipipuntiaddebitocorrente = value;
                OnPropertyChanged("TipiPuntiAddebitoCorrente");
            }
        }

        /// <summary>
        /// True while a charge-point type is being edited or created. AggiornaTipiPuntiAddebito and
        /// CancellaTipiPuntiAddebito set it back to false.
        /// </summary>
        private bool swmodificabile;
        public bool swModificabile
        {
            get
            {
                return swmodificabile;
            }
            set
            {
                swmodificabile = value;
                OnPropertyChanged("swModificabile");
            }
        }

        private ObservableCollection<Ctrhotel> listalistini;
        public ObservableCollection<Ctrhotel> ListaListini
        {
            get
            {
                return listalistini;
            }
            set
            {
                listalistini = value;
                OnPropertyChanged("ListaListini");
            }
        }

        /// <summary>
        /// Navigation stack of pages. VediPage pushes and EsciPage pops through the library
        /// helpers. CanSelezionaIconaPuntoAddebito peeks at it, so it must be assigned and hold at
        /// least one page before that command is evaluated.
        /// </summary>
        public Stack<UserControl> ListaUC;
        private RisorseProvider provider;

        /// <summary>
        /// Loads reference data first, then wires the commands, then builds the fixed lookup lists.
        /// ListaTR must be loaded before ListaTipologieCamere is derived from it.
        /// </summary>
        public RisorseVVM(RisorseProvider provider)
        {
            this.provider = provider;
            ListaStampantiCollegate = this.provider.GetStampantiCollegate();
            ListaSR = this.provider.GetCaricaSR();
            // Requires GetCaricaSR to return at least one property. An empty list makes the [0]
            // index throw.
            SRRisorseFiltro = this.ListaSR[0];
            this.ListaTR = this.provider.GetCaricaTR();
            ListaTipologieCamere = new ObservableCollection<Tipologierisorse>(this.ListaTR.Where(x => x.Tipo == "C"));
            ListaReparti = this.provider.GetReparti();

            EsciCommand = new DelegateCommand((o) => Esci(), (o) => true);
            ChiudiCommand = new DelegateCommand((o) => Chiudi(), (o) => true);
            AggiungiCamereRisorseCommand = new DelegateCommand((o) => AggiungiCamereRisorse(), (o) => CanAggiungiCamereRisorse());
            AltreCamereRisorseCommand = new DelegateCommand((o) => AltriDatiCamereRisorse(), (o) => CanAltreCamereRisorse());
            PreparazioneCamereRisorseCommand = new DelegateCommand((o) => PreparazioneCamereRisorse(), (o) => CanAltreCamereRisorse());
            AggiornaPreparazioneCamereCommand = new DelegateCommand((o) => AggiornaPreparazioneCamere(), (o) => true);
            PuntiAddebitoRisorseCommand = new DelegateCommand((o) => PuntiAddebitoRisorse(), (o) => CanPuntiAddebitoRisorse());
            NuovoRisorseCommand = new DelegateCommand((o) => NuovoRisorse(), (o) => CanNuovoCamereRisorse());
            AggiornaRisorseCommand = new DelegateCommand((o) => AggiornaRisorse(), (o) => CanAggiornaRisorse());
            CancellaRisorseCommand = new DelegateCommand((o) => CancellaRisorse(), (o) => CanCancellaRisorse());

            NuovoPuntoAddebitoCommand = new DelegateCommand((o) => NuovoPuntoAddebito(), (o) => true);
            MultipliPuntoAddebitoCommand = new DelegateCommand((o) => MultipliPuntoAddebito(), (o) => true);
            CambiaListinoPuntoAddebitoCommand = new DelegateCommand((o) => CambiaListinoPuntoAddebito(), (o) => true);
            CreaPuntoAddebitoMultipliCommand = new DelegateCommand((o) => CreaPuntoAddebitoMultipli(), (o) => CanCreaPuntoAddebitoMultipli());
            AggiornaPuntoAddebitoCommand = new DelegateCommand((o) => AggiornaPuntoAddebito(), (o) => CanAggiornaPuntoAddebito());
            CancellaPuntoAddebitoCommand = new DelegateCommand((o) => CancellaPuntoAddebito(), (o) => CanCancellaPuntoAddebito());
            SelezionaIconaPuntoAddebitoCommand = new DelegateCommand((o) => SelezionaIconaPuntoAddebito(), (o) => CanSelezionaIconaPuntoAddebito());

            ListaColori = this.provider.GetColori();

            // Fixed lookup lists built in code, not loaded from the provider.
            ListaTipo = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaTipo.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "T", Descrizione = "TAVOLO" });
            ListaTipo.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "P", Descrizione = "PUNTO ADDEBITO" });

            ListaTipiPDA = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaTipiPDA.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "T", Descrizione = "TAVOLO" });
            ListaTipiPDA.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "P", Descrizione = "PUNTO ADDEBITO" });
            ListaTipiPDA.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "A", Descrizione = "ALTRO" });

            ListaTipiImpegno = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaTipiImpegno.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "G", Descrizione = "GIORNALIERO" });
            ListaTipiImpegno.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "O", Descrizione = "ORARIO" });
            ListaTipiImpegno.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "", Descrizione = "NON PRENOTABILE" });

            ListaPrezzi = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaPrezzi.Add(new Libreria.GestioneTabelle.Tabelle { Id = 0, Descrizione = "Prezzo" });
            ListaPrezzi.Add(new Libreria.GestioneTabelle.Tabelle { Id = 1, Descrizione = "Prezzo 1" });
            ListaPrezzi.Add(new Libreria.GestioneTabelle.Tabelle { Id = 2, Descrizione = "Prezzo 2" });
            ListaPrezzi.Add(new Libreria.GestioneTabelle.Tabelle { Id = 3, Descrizione = "Prezzo 3" });
            ListaPrezzi.Add(new Libreria.GestioneTabelle.Tabelle { Id = 4, Descrizione = "Prezzo 4" });

            ListaListini = this.provider.GetCtrHotel();
        }

        /// <summary>
        /// View filter for ListaRisorse. A resource must match the selected type by Id, then the
        /// text, then the date range and the room flags. The type check returns at once, while the
        /// later checks only run while swOk is still true.
        /// </summary>
        private bool ListaRisorseFiltroDati(object item)
        {
            bool swOk = true;
            Risorse.Model.Risorse o = (Risorse.Model.Risorse)item;
            if (o == null)
                return false;
            // For example, with type Id 3 selected, a resource of type Id 5 is rejected before the
            // text or date is looked at.
            if (TRRisorseFiltro != null && TRRisorseFiltro.Id != o.TipologieRisorse.Id)
                return false;
            if (!string.IsNullOrEmpty(DescrizioneRisorseFiltro))
            {
                // When a resource has no description, the text is matched against bridator code
                // instead. The match is case-insensitive. For example, "10" matches code "101".
                if (o.Descrizione != null)
                    swOk = o.Descrizione.ToUpper().Contains(DescrizioneRisorseFiltro.ToUpper());
                else
                    swOk = o.Codice.ToUpper().Contains(DescrizioneRisorseFiltro.ToUpper());
            }
            if (swOk)
            {
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(TRDataFiltro))
                {
                    // A resource is kept when the filter date falls inside bridator start-to-end range,
                    // ends included. A null DataInizio or DataFine makes the comparison false, so
                    // an open-ended bound never excludes the row.
                    if (o.DataFine < TRDataFiltro || o.DataInizio > TRDataFiltro)
                        swOk = false;
                }
                // Both flags are tested independently, so setting both rejects every row.
                if (TRCamereFiltro && o.TipologieRisorse.Tipo != "C")
                    swOk = false;
                if (TRNoCamereFiltro && o.TipologieRisorse.Tipo == "C")
                    swOk = false;
            }
            return swOk;
        }

        public void CaricaRisorse()
        {
            // An obsolete type is only reported with a message. Bridator resources are still loaded and
            // shown.
            if (TRRisorseFiltro != null && TRRisorseFiltro.swObsoleto == true)
                MessageBox.Show("Tipologia obsoleta", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);

            // Loads every resource of the selected property. With no type selected, rows are
            // sorted by type, then order, then code. With a type selected, they are sorted by
            // order, then code. Codes compare as strings, so "10" sorts before "9".
            ListaRisorse = provider.GetCaricaRisorse(SRRisorseFiltro.Id);
            if (TRRisorseFiltro == null)
                ListaRisorse = new ObservableCollection<Risorse.Model.Risorse>(ListaRisorse.OrderBy(o => o.Tipologia).ThenBy(o => o.Ordine).ThenBy(o => o.Codice));
            else
                ListaRisorse = new ObservableCollection<Risorse.Model.Risorse>(ListaRisorse.OrderBy(o => o.Ordine).ThenBy(o => o.Codice));

            // FiltraDati has to run after ListaRisorse is replaced. Otherwise the view and bridator
            // filter stay attached to the old collection.
            FiltraDati();
        }

        private void FiltraDati()
        {
            // GetDefaultView returns one view per collection instance. After CaricaRisorse
            // replaces ListaRisorse, a new view is obtained here. Assigning Filter again also
            // makes the view re-evaluate its rows.
            ListaRisorseView = CollectionViewSource.GetDefaultView(ListaRisorse);
            ListaRisorseView.Filter = ListaRisorseFiltroDati;
        }

        /// <summary>
        /// Enabled only for a room type (Tipo "C") with swCodiceTipo true, because the room number
        /// entered in AggiungiCamereRisorse becomes the resource code.
        /// </summary>
        private bool CanAggiungiCamereRisorse()
        {
            if (TRRisorseFiltro == null)
                return false;
            if (TRRisorseFiltro.Tipo == "C" && TRRisorseFiltro.swCodiceTipo == true)
                return true;
            return false;
        }

        private bool CanNuovoCamereRisorse()
        {
            if (TRRisorseFiltro == null)
                return false;
            return true;
        }

        private bool CanAltreCamereRisorse()
        {
            return true;
        }

        /// <summary>
        /// Keeps asking for room numbers and creates one resource per accepted number. The loop
        /// ends only when the dialog is cancelled or returns no value.
        /// </summary>
        public void AggiungiCamereRisorse()
        {
            bool swstop = true;

            while (swstop)
            {
                // Numeric input box with a length of 4.
                Controlli.InputBox camera = new Controlli.InputBox("Imposta il numero della camera", Controlli.TipoTexbox.Numerico, 4);
                camera.ShowDialog();
                if (camera.DialogResult == true && camera.Valore != null)
                {
                    // A number counts as a duplicate if any resource of the same property, in any
                    // type sharing the selected type's Tipo, already uses it as bridator code. This is
                    // why the message names the type where the number was found.
                    Risorse.Model.Risorse o = ListaRisorse.FirstOrDefault(z => z.IdStrutturaRicettiva == SRRisorseFiltro.Id && z.TipologieRisorse != null && z.TipologieRisorse.Tipo == TRRisorseFiltro.Tipo && z.Codice == camera.Valore.ToString());
                    if (o != null)
                        MessageBox.Show("Attenzione questa risorsa esiste già nella tipologia " + o.TipologieRisorse.Codice, Libreria.InfoGlobali.TitoloMessaggio);
                    else
                    {
                        // A zero entry creates nothing and the loop asks again.
                        if (camera.Valore.ToString() != "0")
                        {
                            RisorseCorrente = new Risorse.Model.Risorse();
                            RisorseCorrente.IdStrutturaRicettiva = SRRisorseFiltro.Id;
                            RisorseCorrente.TipologieRisorse = TRRisorseFiltro;
                            RisorseCorrente.Codice = camera.Valore.ToString();
                            // Saving then reloading puts the new code into ListaRisorse, so the
                            // duplicate check in the next pass of the loop sees it. For example,
                            // entering 101 twice shows the duplicate message the second time.
                            provider.AggiornaRisorse(RisorseCorrente);
                            CaricaRisorse();
                        }
                    }
                }
                else
                    swstop = false;
            }
        }

        public void NuovoRisorse()
        {
            // Both a property and a type with a non-zero Id are required before a blank resource
            // is prepared.
            if (SRRisorseFiltro == null || SRRisorseFiltro.Id == 0)
            {
                MessageBox.Show("Attenzione bisogna prima selezionare una struttura ricettiva", Libreria.InfoGlobali.TitoloMessaggio);
                return;
            }
            if (TRRisorseFiltro == null || TRRisorseFiltro.Id == 0)
            {
                MessageBox.Show("Attenzione bisogna prima selezionare una tipologia risorsa.", Libreria.InfoGlobali.TitoloMessaggio);
                return;
            }

            RisorseCorrente = new Risorse.Model.Risorse();
            RisorseCorrente.IdStrutturaRicettiva = SRRisorseFiltro.Id;
            RisorseCorrente.TipologieRisorse = TRRisorseFiltro;
            // The new resource is marked as not external, tied to the selected property and type,
            // and then shown on the UCRisorse page. AggiornaRisorse saves it from there.
            RisorseCorrente.swEsterna = false;
            VediPageRisorseVisualizza();
        }

        public void VediPageRisorseVisualizza()
        {
            Libreria.InfoPage.VediPage<UCRisorse>(ListaUC, this);
        }

        private bool CanPuntiAddebitoRisorse()
        {
            if (RisorseCorrente == null)
                return false;
            return RisorseCorrente.TipologieRisorse.Tipo == "R";
        }
        /// <summary>
        /// Loads the charge-point types before showing the charge-point list page, so that page's
        /// lookups are ready.
        /// </summary>
        public void PuntiAddebitoRisorse()
        {
            ListaTipiPuntiAddebito = provider.CaricaListaTipiPuntiAddebito();
            Libreria.InfoPage.VediPage<UCRisorsePuntiAddebitoVisualizza>(ListaUC, this);
        }

        private bool CanAggiornaRisorse()
        {
            if (RisorseCorrente == null)
                return false;
            return !string.IsNullOrEmpty(RisorseCorrente.Codice);
        }

        /// <summary>
        /// The duplicate-code check runs only for a new resource (Id 0) and only when ListaRisorse
        /// is loaded. It uses the selected filter type's Tipo, as AggiungiCamereRisorse does. An
        /// existing resource is saved without the check.
        /// </summary>
        public void AggiornaRisorse()
        {
            if (ListaRisorse != null)
            {
                if (RisorseCorrente.Id == 0)
                {
                    Risorse.Model.Risorse o = ListaRisorse.FirstOrDefault(z => z.IdStrutturaRicettiva == SRRisorseFiltro.Id && z.TipologieRisorse != null && z.TipologieRisorse.Tipo == TRRisorseFiltro.Tipo && z.Codice == RisorseCorrente.Codice);
                    if (o != null)
                    {
                        MessageBox.Show("Attenzione questa risorsa esiste già nella tipologia " + o.TipologieRisorse.Codice, Libreria.InfoGlobali.TitoloMessaggio);
                        return;
                    }
                }
            }
            provider.AggiornaRisorse(RisorseCorrente);
            // Pops the edit page after a successful save. On a duplicate, the early return keeps
            // the user on the page.
            Esci();
        }

        private bool CanCancellaRisorse()
        {
            if (RisorseCorrente == null)
                return false;
            return RisorseCorrente.Id != 0;
        }

        private void CancellaRisorse()
        {
            // The confirmation defaults to No, so pressing Enter cancels the delete.
            if (MessageBox.Show("Confermi la cancellazione della risorsa?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            provider.CancellaRisorse(RisorseCorrente);
            Esci();
        }

        public void CaricaListaPuntiAddebito()
        {
            // Loads the charge points of RisorseCorrente, which must be set. The view taken here
            // is where the description setter later attaches its filter.
            ListaPuntiAddebito = provider.CaricaListaPuntiAddebito(RisorseCorrente.Id);
            ListaPuntiAddebitiView = CollectionViewSource.GetDefaultView(ListaPuntiAddebito);
        }

        private bool ListaPuntiAddebitoFiltroDati(object item)
        {
            Puntiaddebito row = (Puntiaddebito)item;
            // A null filter text rejects every row. Otherwise the text is matched
            // case-insensitively against the description, or against the code when there is no
            // description.
            if (row == null || DescrizionePuntoAddebitoFiltro == null)
                return false;
            if (row.Descrizione != null)
                return row.Descrizione.ToUpper().Contains(DescrizionePuntoAddebitoFiltro.ToUpper());
            else
                return row.Codice.ToUpper().Contains(DescrizionePuntoAddebitoFiltro.ToUpper());
        }

        public void VediPageRisorsePuntoAddebitoVisualizza()
        {
            Libreria.InfoPage.VediPage<UCRisorsePuntiAddebito>(ListaUC, this);
        }

        public void NuovoPuntoAddebito()
        {
            PuntoAddebitoCorrente = new Puntiaddebito();
            PuntoAddebitoCorrente.IdRisorse = RisorseCorrente.Id;
            // A new charge point is tied to the current resource and starts with type "T".
            PuntoAddebitoCorrente.Tipo = "T";
            VediPagePuntoAddebito();
        }
        public void VediPagePuntoAddebito()
        {
            Libreria.InfoPage.VediPage<UCRisorsePuntiAddebito>(ListaUC, this);
        }

        private bool CanAggiornaPuntoAddebito()
        {
            if (PuntoAddebitoCorrente == null)
                return false;
            return !string.IsNullOrEmpty(PuntoAddebitoCorrente.Codice);
        }

        public void AggiornaPuntoAddebito()
        {
            provider.AggiornaPuntoAddebito(PuntoAddebitoCorrente);
            Esci();
        }

        private bool CanCancellaPuntoAddebito()
        {
            if (PuntoAddebitoCorrente == null)
                return false;
            return PuntoAddebitoCorrente.Id != 0;
        }

        private void CancellaPuntoAddebito()
        {
            if (MessageBox.Show("Confermi la cancellazione del punto addebito?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            provider.CancellaPuntoAddebito(PuntoAddebitoCorrente);
            Esci();
        }

        private bool CanSelezionaIconaPuntoAddebito()
        {
            // The icon is stored on whichever record belongs to the page on top of the stack. On
            // the single charge-point page it needs a code. On any other page it needs only a
            // PuntiAddebitoMultipli record.
            UserControl i = ListaUC.Peek();
            if (i is UCRisorsePuntiAddebito)
            {
                if (PuntoAddebitoCorrente == null)
                    return false;
                return !string.IsNullOrEmpty(PuntoAddebitoCorrente.Codice);
            }
            else
            {
                if (PuntiAddebitoMultipliCorrente == null)
                    return false;
                return true;
            }
        }

        private void SelezionaIconaPuntoAddebito()
        {
            // A null result means the file choice was cancelled. Otherwise the first chosen path
            // is stored as the icon.
            string[] sceltafile = Libreria.Varie.SceltaFile("*.png");
            if (sceltafile == null)
                return;

            UserControl i = ListaUC.Peek();
            if (i is UCRisorsePuntiAddebito)
                PuntoAddebitoCorrente.PercorsoIcona = sceltafile.FirstOrDefault();
            else
                PuntiAddebitoMultipliCorrente.PercorsoIcona = sceltafile.FirstOrDefault();
        }

        private void MultipliPuntoAddebito()
        {
            // Starts a blank multiple-charge-point record and loads the types before showing the
            // creation page.
            PuntiAddebitoMultipliCorrente = new PuntiAddebitoMultipli();
            ListaTipiPuntiAddebito = provider.CaricaListaTipiPuntiAddebito();
            Libreria.InfoPage.VediPage<UCRisorsePuntiAddebitoMultipli>(ListaUC, this);
        }

        private void CambiaListinoPuntoAddebito()
        {
            // Asks for a one-digit price-list number.
            Controlli.InputBox camera = new Controlli.InputBox("Imposta il numero del listino (0 default)", Controlli.TipoTexbox.Numerico, 1);
            camera.ShowDialog();
            if (camera.DialogResult == true && camera.Valore != null)
            {
                int? l = null;
                // A value of 0 is stored as null, meaning the default list. A value of 2 sets
                // PrezzoVendita to 2 on every charge point. Values above 3 are rejected before
                // anything is saved.
                if ((int)camera.Valore > 0)
                    l = (int?)camera.Valore;
                if (l != null && l > 3)
                {
                    MessageBox.Show("Attenzione bisogna inserire un valore minore di 3", Libreria.InfoGlobali.TitoloMessaggio);
                    return;
                }
                // Applies to every row of ListaPuntiAddebito, not only to the rows the view filter
                // shows. Each row is saved with its own provider call.
                foreach (Puntiaddebito o in ListaPuntiAddebito)
                {
                    o.PrezzoVendita = l;
                    provider.AggiornaPuntoAddebito(o);
                }
            }
        }

        private bool CanCreaPuntoAddebitoMultipli()
        {
            bool swOk = true;
            if (PuntiAddebitoMultipliCorrente == null)
                return false;
            // Both Dal and Al must be set before the multiple creation is enabled.
            if (Libreria.FunzioniNumeriche.IsNullOrZero(PuntiAddebitoMultipliCorrente.Dal))
                swOk = false;
            if (Libreria.FunzioniNumeriche.IsNullOrZero(PuntiAddebitoMultipliCorrente.Al))
                swOk = false;
            return swOk;
        }

        private void CreaPuntoAddebitoMultipli()
        {
            // Ties the record to the current resource just before saving, so the creation page
            // itself does not need to set IdRisorse.
            PuntiAddebitoMultipliCorrente.IdRisorse = RisorseCorrente.Id;
            provider.AggiornaPuntiAddebitoMultipli(PuntiAddebitoMultipliCorrente);
            Esci();
        }

        private void Chiudi()
        {
            // Closes the whole "Risorse" page, unlike Esci, which only removes the top user
            // control.
            Libreria.InfoGlobali.ChiudiPagina("Risorse");
        }

        public void Esci()
        {
            Libreria.InfoPage.EsciPage(ListaUC);
        }

        private void AltriDatiCamereRisorse()
        {
            // Loads the rooms of the selected property and shows the page for their additional
            // data. AggiornaCamere saves edits without leaving the page.
            ListaCamere = provider.GetCaricaCamere(SRRisorseFiltro.Id);
            Libreria.InfoPage.VediPage<UCRisorseAltriDati>(ListaUC, this);
        }

        internal void AggiornaCamere()
        {
            provider.AggiornaCamere(ListaCamere);
        }

        internal void CambioTipologia()
        {
            // The confirmation defaults to Yes. Answering No stops the change before the dialog
            // opens.
            if (MessageBox.Show("Sei sicuro di voler cambiare la tipologia alla camera?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                return;
            TRRisorseCambio = null;
            WPFCambioTipologia ct = new WPFCambioTipologia(this);
            var r = ct.ShowDialog();
            // Nothing changes when the dialog returns false or no type was picked.
            if (r == false || TRRisorseCambio == null)
                return;
            // Choosing the type the resource already has saves nothing.
            if (RisorseCorrente.TipologieRisorse.Id != TRRisorseCambio.Id)
            {
                RisorseCorrente.TipologieRisorse = TRRisorseCambio;
                provider.AggiornaRisorse(RisorseCorrente);
                // Moves the type filter to the new type. Through its setter, the resource list
                // view is filtered again for that type.
                TRRisorseFiltro = TRRisorseCambio;
            }
        }

        private void PreparazioneCamereRisorse()
        {
            // Loads the preparation statuses and the rooms of the selected property, then shows
            // the preparation page. AggiornaPreparazioneCamere saves the whole room list and
            // leaves.
            ListaPreparazioneCamere = provider.GetPreparazioneCamere();
            ListaCamere = provider.GetCaricaCamere(SRRisorseFiltro.Id);
            Libreria.InfoPage.VediPage<UCRisorsePreparazioneCamere>(ListaUC, this);
        }

        public void AggiornaPreparazioneCamere()
        {
            provider.AggiornaPreparazioneCamere(ListaCamere);
            Esci();
        }

        //gestione tipipuntiaddebito
        internal void GestioneTipiPuntiAddebito()
        {
            // The pages for charge-point types use the internal methods below.
            // CaricaListaTipiPuntiAddebito fills the list, Modifica or Nuovo sets the current item
            // and makes it editable, and Aggiorna or Cancella saves or deletes it and ends
            // editing.
            Libreria.InfoPage.VediPage<UCRisorseTipiPuntiAddebito>(ListaUC, this);
        }
        internal void CaricaListaTipiPuntiAddebito()
        {
            ListaTipiPuntiAddebito = provider.CaricaListaTipiPuntiAddebito();
        }

        internal void ModificaTipiPuntiAddebito(Tipipuntiaddebito item)
        {
            TipiPuntiAddebitoCorrente = item;
            swModificabile = true;
        }

        internal void NuovoTipiPuntiAddebito()
        {
            TipiPuntiAddebitoCorrente = new Tipipuntiaddebito();
            TipiPuntiAddebitoCorrente.Tipo = "T";
            swModificabile = true;
        }

        internal void AggiornaTipiPuntiAddebito()
        {
            // A type without a description is neither saved nor added, and editing stays open.
            if (string.IsNullOrEmpty(TipiPuntiAddebitoCorrente.Descrizione))
                return;
            provider.AggiornaTipiPuntiAddebito(TipiPuntiAddebitoCorrente);
            // A newly created type is not yet in the list, so it is appended after saving. An
            // edited one that is already there is left in place.
            if (ListaTipiPuntiAddebito.IndexOf(TipiPuntiAddebitoCorrente) < 0)
                ListaTipiPuntiAddebito.Add(TipiPuntiAddebitoCorrente);
            TipiPuntiAddebitoCorrente = null;
            swModificabile = false;
        }

        internal void CancellaTipiPuntiAddebito()
        {
            // Deletes by Id through the provider, then removes the same object from the bound
            // list.
            provider.CancellaTipiPuntiAddebito(TipiPuntiAddebitoCorrente.Id);
            ListaTipiPuntiAddebito.Remove(TipiPuntiAddebitoCorrente);
            TipiPuntiAddebitoCorrente = null;
            swModificabile = false;
        }

        internal void StampaRisorse()
        {
            // Works on a copy of ListaRisorse and repeats the view filters with LINQ, so the list
            // on screen is not changed. The text filter here looks only at Descrizione, with no
            // fallback to the code.
            ObservableCollection<Risorse.Model.Risorse> o = new ObservableCollection<Risorse.Model.Risorse>(ListaRisorse);

            if (TRRisorseFiltro != null)
                o = new ObservableCollection<Risorse.Model.Risorse>(o.Where(x => x.TipologieRisorse.Id == TRRisorseFiltro.Id));

            if (!string.IsNullOrEmpty(DescrizioneRisorseFiltro))
                o = new ObservableCollection<Risorse.Model.Risorse>(o.Where(x => x.Descrizione.ToUpper().Contains(DescrizioneRisorseFiltro.ToUpper())));

            if (TRCamereFiltro)
                o = new ObservableCollection<Risorse.Model.Risorse>(o.Where(x => x.TipologieRisorse.Tipo == "C"));
            if (TRNoCamereFiltro)
                o = new ObservableCollection<Risorse.Model.Risorse>(o.Where(x => x.TipologieRisorse.Tipo != "C"));

            // The null checks keep a resource whose start or end date is missing, as the view
            // filter does.
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(TRDataFiltro))
            {
                o = new ObservableCollection<Risorse.Model.Risorse>(o.Where(x => x.DataFine == null || x.DataFine >= TRDataFiltro));
                o = new ObservableCollection<Risorse.Model.Risorse>(o.Where(x => x.DataInizio == null || x.DataInizio <= TRDataFiltro));
            }

            // The report is always sorted by order, then code, whatever sort the screen used.
            o = new ObservableCollection<Risorse.Model.Risorse>(o.OrderBy(o => o.Ordine).ThenBy(o => o.Codice));
            List<ParametriReport> lstDic = new List<ParametriReport>();
            ParametriReport DicItem = new ParametriReport();
            // Intestazione1 names the property. Intestazione2 lists each active filter followed by
            // three spaces.
            DicItem.Nome = "Intestazione1";
            DicItem.Valore = "Struttura ricettiva " + SRRisorseFiltro.Descrizione;
            lstDic.Add(DicItem);
            DicItem = new ParametriReport();
            DicItem.Nome = "Intestazione2";
            DicItem.Valore = string.Empty;

            // For example, type "DBL" with only rooms selected gives "Tipologia:DBL   [SOLO
            // CAMERE]   ".
            if (TRRisorseFiltro != null)
                DicItem.Valore = DicItem.Valore + "Tipologia:" + TRRisorseFiltro.Codice + "   ";
            if (!string.IsNullOrEmpty(DescrizioneRisorseFiltro))
                DicItem.Valore = DicItem.Valore + "Descrizione:" + DescrizioneRisorseFiltro + "   ";
            if (TRCamereFiltro)
                DicItem.Valore = DicItem.Valore + "[SOLO CAMERE]   ";
            if (TRNoCamereFiltro)
                DicItem.Valore = DicItem.Valore + "[ESCLUDI CAMERE]   ";

            if (!Libreria.FunzioniNumeriche.IsNullOrZero(TRDataFiltro))
                DicItem.Valore = DicItem.Valore + "Attive al:" + ((DateTime)TRDataFiltro).ToShortDateString() + "   ";

            lstDic.Add(DicItem);

            ElsatixRepo AdmDialog;
            // With a type selected, the plain layout is used. Otherwise the user picks the
            // per-type layout (Yes), the plain one (No, the default) or no report at all (Cancel).
            if (TRRisorseFiltro != null)
                AdmDialog = new ElsatixRepo(o, "Risorse.rdlc", lstDic);
            else
            {
                MessageBoxResult m = MessageBox.Show("Vuoi l'elenco per tipologia?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNoCancel, MessageBoxImage.Question, MessageBoxResult.No);
                if (m == MessageBoxResult.Cancel)
                    return;
                if (m == MessageBoxResult.Yes)
                    AdmDialog = new ElsatixRepo(o, "RisorsePerTipologia.rdlc", lstDic);
                else
                    AdmDialog = new ElsatixRepo(o, "Risorse.rdlc", lstDic);
            }
            AdmDialog.ShowDialog();
        }

        private ObservableCollection<Caratteristicherisorse>? listacaratteristiche;
        public ObservableCollection<Caratteristicherisorse>? ListaCaratteristiche
        {
            get
            {
                return listacaratteristiche;
            }
            set
            {
                listacaratteristiche = value;
                OnPropertyChanged("ListaCaratteristiche");
            }
        }

        private Caratteristicherisorse? caratteristicafiltro;
        public Caratteristicherisorse? CaratteristicaFiltro
        {
            get
            {
                return caratteristicafiltro;
            }
            set
            {
                caratteristicafiltro = value;
                OnPropertyChanged("CaratteristicaFiltro");
            }
        }

        internal void RisorseCaratteristiche()
        {
            // Loads the feature list and the rooms of the selected property for the feature page.
            // There the user picks CaratteristicaFiltro and the rooms in ListaCamereSelezionate.
            ListaCaratteristiche = provider.GetCaratteristiche();
            ListaCamere = provider.GetCaricaCamere(SRRisorseFiltro.Id);
            Libreria.InfoPage.VediPage<UCRisorseCaratteristiche>(ListaUC, this);
        }

        internal void AggiungiCaratteristica()
        {
            // The provider returns how many changes it made, and that count is shown to the user.
            // EliminaCaratteristica follows the same pattern for removal.
            int i = provider.AggiungiCaratteristica(CaratteristicaFiltro, ListaCamereSelezionate);
            MessageBox.Show("Modifiche effettuate: " + i.ToString(), Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }

        internal void EliminaCaratteristica()
        {
            int i = provider.EliminaCaratteristica(CaratteristicaFiltro, ListaCamereSelezionate);
            MessageBox.Show("Modifiche effettuate: " + i.ToString(), Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }

        internal void VediCaratteristiche()
        {
            // After this call, the filter reads DettaglioCaratteristiche on each room in
            // ListaCamere and keeps only the rooms with at least one entry for the display page.
            provider.GetCaratteristicheCamere(ListaCamere);
            ListaCamereDettaglio = new ObservableCollection<Risorse.Model.Risorse>(ListaCamere.Where(x => x.DettaglioCaratteristiche != null && x.DettaglioCaratteristiche.Count != 0));
            Libreria.InfoPage.VediPage<UCRisorseCaratteristicheVisualizza>(ListaUC, this);
        }

        private ObservableCollection<string> listastampanticollegate;
        /// <summary>
        /// Filled first in the constructor, from the provider's list of connected printers.
        /// </summary>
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

    }
}
