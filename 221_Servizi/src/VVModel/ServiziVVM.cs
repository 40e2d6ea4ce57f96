/*
 * Manages hotel services for a WPF screen. The constructor loads reference lists through
 * ServiziProvider and then chooses the current accommodation property. Setting that property loads
 * the services into ListaServizi and into a filtered ICollectionView. User actions arrive through
 * DelegateCommand properties or through internal methods that the views call. They move between
 * pages by passing the ListaUC stack to InfoPage, and Pannello offers buttons for each service.
 * Sub-records of the selected service and packages with their charges are edited through "current"
 * properties, saved or deleted through the provider, then mirrored in the in-memory lists.
 */
using Controlli;
using Controlli.Command;
using Controlli.DataAccess;
using GestioneAnagrafica.DataAccess;
using LibreriaMagazzino.Model;
using Microsoft.EntityFrameworkCore.SqlServer.Query.Internal;
using Microsoft.VisualBasic;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Data;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using static System.Net.Mime.MediaTypeNames;
using GestioneAnagrafica.Model;
using Controlli.DataAccess.Attributes;
using LibreriaMagazzino.Class;
using Servizi.DataAccess;
using Servizi.DialogRicerca;
using Libreria;
using GestioneAnagrafica;
using Main;
using Reparti = Servizi.Model.Reparti;
using Servizireparti = Servizi.Model.Servizireparti;
using GruppiMerceologici = Servizi.Model.GruppiMerceologici;
using ObservableRepartiList = Servizi.Model.ObservableRepartiList;

namespace Servizi.VVModel
{
    public class ServiziVVM : Libreria.ZENRELORModel
    {
        /// <summary>
        /// Button panel for the service detail page. CreaPannelloServizi adds buttons by caption
        /// and Esci re-enables them by caption, so both places must use the same strings.
        /// </summary>
        public PannelloBottoni Pannello { get; set; }

        /*inizio command*/
        public DelegateCommand ChiudiCommand { get; private set; }
        /// <summary>
        /// Only four commands have a CanExecute test other than true. ListinoServiziCommand needs a
        /// department filter and AggiornaServiziCommand needs a valid current service.
        /// CancellaServiziCommand, CancellaServiziRepartiCommand and CancellaServiziQuoteCommand
        /// need a saved (non-zero Id) current record.
        /// </summary>
        public DelegateCommand EsciCommand { get; private set; }
        public DelegateCommand StampaServiziCommand { get; private set; }
        public DelegateCommand ListinoServiziCommand { get; private set; }
        public DelegateCommand NuovoServiziCommand { get; private set; }
        public DelegateCommand PacchettiServiziCommand { get; private set; }
        public DelegateCommand AggiornaServiziCommand { get; private set; }
        public DelegateCommand CancellaServiziCommand { get; private set; }
        public DelegateCommand NuovoServiziRepartiCommand { get; private set; }
        public DelegateCommand AggiornaServiziRepartiCommand { get; private set; }
        public DelegateCommand CancellaServiziRepartiCommand { get; private set; }
        public DelegateCommand NuovoServiziQuoteCommand { get; private set; }
        public DelegateCommand AggiornaServiziQuoteCommand { get; private set; }
        public DelegateCommand CancellaServiziQuoteCommand { get; private set; }
        public DelegateCommand DuplicaServiziListinoCommand { get; private set; }
        public DelegateCommand AggiornaServiziListinoCommand { get; private set; }
        /*fine command*/

        public Stack<UserControl> ListaUC;

        double altezzapannello;
        public double AltezzaPannello
        {
            get { return altezzapannello; }
            set
            {
                altezzapannello = value;
                OnPropertyChanged("AltezzaPannello");
            }
        }

        private Model.StruttureRicettive strutturacorrente;
        /// <summary>
        /// ListaServiziView is first created by the CaricaServizi call in this setter. The filter
        /// setters below assign to that view, so they work only after a property has been chosen.
        /// </summary>
        public Model.StruttureRicettive StrutturaCorrente
        {
            get { return strutturacorrente; }
            set
            {
                strutturacorrente = value;
                OnPropertyChanged("StrutturaCorrente");
                // Changing property reloads the whole service list and rebuilds bridator view, so
                // filters are reapplied to the new data.
                CaricaServizi();
            }
        }

        /*inizio della gestione del filtro*/
        string descrizioneservizifiltro;
        public string DescrizioneServiziFiltro
        {
            get { return descrizioneservizifiltro; }
            set
            {
                descrizioneservizifiltro = value;
                // The field is stored before the predicate is attached so that
                // ListaServiziFiltroDati reads the new value. Assigning Filter makes the WPF view
                // refresh even when it is the same predicate, so every filter setter re-runs the
                // test over all services.
                ListaServiziView.Filter = ListaServiziFiltroDati;
                OnPropertyChanged("DescrizioneServiziFiltro");
            }
        }

        /// <summary>
        /// Hotel-wide settings, read once in the constructor. NuovoServizi takes the default VAT
        /// code for a new service from here.
        /// </summary>
        public LibreriaHotel.Model.Obvitix DatiGeneraliHotel { get; set; }

        string tiposervizifiltro;
        public string TipoServiziFiltro
        {
            get { return tiposervizifiltro; }
            set
            {
                tiposervizifiltro = value;
                ListaServiziView.Filter = ListaServiziFiltroDati;
                OnPropertyChanged("TipoServiziFiltro");
            }
        }

        Reparti repartoservizifiltro;
        /// <summary>
        /// Chosen from LRepartiFiltro, whose blank first entry means no department filter. A
        /// department with a non-zero Id also enables the price-list page, adds department prices
        /// to the printout and sets the department to copy from in DuplicaServiziListino.
        /// </summary>
        public Reparti RepartoServiziFiltro
        {
            get { return repartoservizifiltro; }
            set
            {
                repartoservizifiltro = value;
                ListaServiziView.Filter = ListaServiziFiltroDati;
                OnPropertyChanged("RepartoServiziFiltro");
            }
        }

        ObservableCollection<GruppiMerceologici> lgruppimercefiltro;
        /// <summary>
        /// Complete goods-group list loaded in the constructor. The group filter walks IdParent
        /// links by looking groups up only in this list, never in ListaGruppiMerceologici.
        /// </summary>
        public ObservableCollection<GruppiMerceologici> LGruppimerceFiltro
        {
            get { return lgruppimercefiltro; }
            set
            {
                lgruppimercefiltro = value;
                OnPropertyChanged("LGruppimerceFiltro");
            }
        }

        GruppiMerceologici gruppimercefiltro;
        /// <summary>
        /// Setting a group with a non-zero Id keeps services in that group or in any of its
        /// descendant groups, as computed by the ancestor walk in ListaServiziFiltroDati.
        /// </summary>
        public GruppiMerceologici GruppimerceFiltro
        {
            get { return gruppimercefiltro; }
            set
            {
                gruppimercefiltro = value;
                ListaServiziView.Filter = ListaServiziFiltroDati;
                OnPropertyChanged("GruppimerceFiltro");
            }
        }

        /// <summary>
        /// Starts as "N", so the first filtering pass already hides services whose end-of-use date
        /// is today or earlier.
        /// </summary>
        string obsoletoservizifiltro = "N";
        public string ObsoletoServiziFiltro
        {
            get { return obsoletoservizifiltro; }
            set
            {
                obsoletoservizifiltro = value;
                ListaServiziView.Filter = ListaServiziFiltroDati;
                OnPropertyChanged("ObsoletoServiziFiltro");
            }
        }

        Model.Servizi serviziocorrente;
        /// <summary>
        /// The service shown on the detail page. Department, quota, translation and annotation
        /// records use its Id as their link, and Esci and CreaPannelloServizi read its
        /// htlTipoServizio to choose the panel buttons.
        /// </summary>
        public Model.Servizi ServizioCorrente
        {
            get { return serviziocorrente; }
            set
            {
                serviziocorrente = value;
                OnPropertyChanged("ServizioCorrente");
            }
        }

        /// <summary>
        /// Choices for ObsoletoServiziFiltro. Null (Tutti) shows everything, "S" shows only
        /// obsolete services and "N" only current ones, matching the two branches in
        /// ListaServiziFiltroDati.
        /// </summary>
        public ObservableCollection<GestioneTabelle.Tabelle> LObsoletoFiltro { get; set; }

        ObservableCollection<GestioneTabelle.Tabelle> ltipo;
        /// <summary>
        /// Type choices for editing a service, codes A, S and M. LTipoFiltro has the same codes
        /// behind a leading entry with null code that clears the type filter.
        /// </summary>
        public ObservableCollection<GestioneTabelle.Tabelle> LTipo
        {
            get { return ltipo; }
            set
            {
                ltipo = value;
                OnPropertyChanged("LTipo");
            }
        }

        ObservableCollection<GestioneTabelle.Tabelle> ltipoFiltro;
        public ObservableCollection<GestioneTabelle.Tabelle> LTipoFiltro
        {
            get { return ltipoFiltro; }
            set
            {
                ltipoFiltro = value;
                OnPropertyChanged("LTipoFiltro");
            }
        }

        ObservableCollection<Model.Servizi> listaservizi;
        public ObservableCollection<Model.Servizi> ListaServizi
        {
            get { return listaservizi; }
            set
            {
                listaservizi = value;
                OnPropertyChanged("ListaServizi");
            }
        }

        ObservableCollection<Model.Servizi> listaserviziaddebito;
        /// <summary>
        /// Services other than ServizioCorrente. It is rebuilt every time the detail page opens, so
        /// it follows the current list.
        /// </summary>
        public ObservableCollection<Model.Servizi> ListaServiziAddebito
        {
            get { return listaserviziaddebito; }
            set
            {
                listaserviziaddebito = value;
                OnPropertyChanged("ListaServiziAddebito");
            }
        }

        ObservableCollection<Reparti> lreparti;
        public ObservableCollection<Reparti> LReparti
        {
            get { return lreparti; }
            set
            {
                lreparti = value;
                OnPropertyChanged("LReparti");
            }
        }

        ObservableRepartiList lrepartigestionecombo;
        /// <summary>
        /// Department check list used when adding service-department rows. CaricaRepartiGestione
        /// rebuilds it from LReparti according to the service type, and AggiornaServiziReparti
        /// saves one row for each item whose IsSelected is true.
        /// </summary>
        public ObservableRepartiList LRepartiGestioneCombo
        {
            get { return lrepartigestionecombo; }
            set
            {
                lrepartigestionecombo = value;
                OnPropertyChanged("LRepartiGestioneCombo");
            }
        }

        ObservableCollection<Reparti> lrepartifiltro;
        /// <summary>
        /// LReparti sorted by description behind a blank entry. It is built once in the constructor
        /// and not rebuilt when departments change.
        /// </summary>
        public ObservableCollection<Reparti> LRepartiFiltro
        {
            get { return lrepartifiltro; }
            set
            {
                lrepartifiltro = value;
                OnPropertyChanged("LRepartiFiltro");
            }
        }

        ObservableCollection<Model.StruttureRicettive> lstrutturericettive;
        public ObservableCollection<Model.StruttureRicettive> LStruttureRicettive
        {
            get { return lstrutturericettive; }
            set
            {
                lstrutturericettive = value;
                OnPropertyChanged("LStruttureRicettive");
            }
        }

        ObservableCollection<Model.Codiciiva> lcodiciiva;
        public ObservableCollection<Model.Codiciiva> LCodiciiva
        {
            get { return lcodiciiva; }
            set
            {
                lcodiciiva = value;
                OnPropertyChanged("LCodiciiva");
            }
        }

        ObservableCollection<Model.Listini> llistini;
        public ObservableCollection<Model.Listini> LListini
        {
            get { return llistini; }
            set
            {
                llistini = value;
                OnPropertyChanged("LListini");
            }
        }

        bool swarticolo;
        /// <summary>
        /// True only while ServizioCorrente is unsaved (Id 0), as set by
        /// VediPageServizioVisualizza.
        /// </summary>
        public bool swArticolo
        {
            get { return swarticolo; }
            set
            {
                swarticolo = value;
                OnPropertyChanged("swArticolo");
            }
        }

        Visibility isvisibility;
        /// <summary>
        /// Collapsed unless InfoGlobali.LicenzaUso has one specific value; it is set at the end of
        /// the constructor.
        /// </summary>
        public Visibility IsVisibility
        {
            get { return isvisibility; }
            set
            {
                isvisibility = value;
                OnPropertyChanged("IsVisibility");
            }
        }

        public ObservableCollection<GruppiMerceologici> ListaGruppiMerceologici { get; set; }

        ObservableCollection<Model.Annotazioni> listaannotazioni;
        public ObservableCollection<Model.Annotazioni> ListaAnnotazioni
        {
            get { return listaannotazioni; }
            set
            {
                listaannotazioni = value;
                OnPropertyChanged("ListaAnnotazioni");
            }
        }

        ObservableCollection<Model.Articoliannotazioni> listaarticoliannotazioni;
        public ObservableCollection<Model.Articoliannotazioni> ListaArticoliAnnotazioni
        {
            get { return listaarticoliannotazioni; }
            set
            {
                listaarticoliannotazioni = value;
                OnPropertyChanged("ListaArticoliAnnotazioni");
            }
        }

        Model.Annotazioni annotazionecorrente;
        public Model.Annotazioni AnnotazioneCorrente
        {
            get { return annotazionecorrente; }
            set
            {
                annotazionecorrente = value;
                OnPropertyChanged("AnnotazioneCorrente");
            }
        }

        Model.Servizireparti servizireparticorrente;
        public Model.Servizireparti ServiziRepartiCorrente
        {
            get { return servizireparticorrente; }
            set
            {
                servizireparticorrente = value;
                OnPropertyChanged("ServiziRepartiCorrente");
            }
        }

        ObservableCollection<Model.Servizireparti> lservizireparti;
        public ObservableCollection<Model.Servizireparti> LServiziReparti
        {
            get { return lservizireparti; }
            set
            {
                lservizireparti = value;
                OnPropertyChanged("LServiziReparti");
            }
        }

        Model.Serviziquote serviziquotecorrente;
        public Model.Serviziquote ServiziQuoteCorrente
        {
            get { return serviziquotecorrente; }
            set
            {
                serviziquotecorrente = value;
                OnPropertyChanged("ServiziQuoteCorrente");
            }
        }

        ObservableCollection<Model.Serviziquote> lserviziquote;
        public ObservableCollection<Model.Serviziquote> LServiziQuote
        {
            get { return lserviziquote; }
            set
            {
                lserviziquote = value;
                OnPropertyChanged("LServiziQuote");
            }
        }

        Model.Traduzioni traduzionecorrente;
        public Model.Traduzioni TraduzioneCorrente
        {
            get { return traduzionecorrente; }
            set
            {
                traduzionecorrente = value;
                OnPropertyChanged("TraduzioneCorrente");
            }
        }

        bool swmodificabile;
        /// <summary>
        /// Edit-mode flag shared by the translation, package and package-charge editors. The
        /// Aggiungi and Modifica methods turn it on, and a completed save or delete turns it off; a
        /// rejected validation leaves it unchanged.
        /// </summary>
        public bool swModificabile
        {
            get { return swmodificabile; }
            set
            {
                swmodificabile = value;
                OnPropertyChanged("swModificabile");
            }
        }

        /// <summary>
        /// Filtered view over ListaArticoliAccorpabili. Accorpa creates it before it sets
        /// FiltroArticoliAccorpabili, because that setter assigns the view's Filter and needs the
        /// view to exist.
        /// </summary>
        public ICollectionView ListaArticoliAccorpabiliView;

        /// <summary>
        /// Merge-candidate predicate: a non-null item passes when the filter is empty or when its
        /// description contains the filter text. Both sides are upper-cased, so "bar" matches
        /// "Minibar".
        /// </summary>
        private bool ListaArticoliAccorpabiliViewFiltro(object item)
        {
            Model.Servizi articolo = (Model.Servizi)item;

            if (articolo == null) return false;
            else
            {
                if (!String.IsNullOrEmpty(FiltroArticoliAccorpabili))
                {
                    if (!articolo.Descrizione.ToUpper().Contains(FiltroArticoliAccorpabili.ToUpper())) return false;
                }

                return true;
            }
        }

        string filtroarticoliaccorpabili = null;
        public string FiltroArticoliAccorpabili
        {
            get { return filtroarticoliaccorpabili; }
            set
            {
                filtroarticoliaccorpabili = value;
                // As with the main filters, reassigning the predicate refreshes the candidate view
                // with the new text.
                ListaArticoliAccorpabiliView.Filter = ListaArticoliAccorpabiliViewFiltro;
                OnPropertyChanged("FiltroArticoliAccorpabili");
            }
        }

        ObservableCollection<Model.Servizi> listaarticoliaccorpabili;
        public ObservableCollection<Model.Servizi> ListaArticoliAccorpabili
        {
            get { return listaarticoliaccorpabili; }
            set
            {
                listaarticoliaccorpabili = value;
                OnPropertyChanged("ListaArticoliAccorpabili");
            }
        }

        ObservableCollection<GestioneAnagrafica.Model.Lingue> listalingue;
        public ObservableCollection<GestioneAnagrafica.Model.Lingue> ListaLingue
        {
            get { return listalingue; }
            set
            {
                listalingue = value;
                OnPropertyChanged("ListaLingue");
            }
        }

        int codiceazienda;
        /// <summary>
        /// Company code resolved once in the constructor from the chosen property's IdAzienda. It
        /// does not follow later changes of StrutturaCorrente.
        /// </summary>
        public int CodiceAzienda
        {
            get { return codiceazienda; }
            set
            {
                codiceazienda = value;
                OnPropertyChanged("CodiceAzienda");
            }
        }

        /// <summary>
        /// Default view of ListaServizi. CollectionViewSource.GetDefaultView returns the same view
        /// for the same collection, so a new view appears only when ListaServizi is replaced.
        /// </summary>
        public ICollectionView ListaServiziView;
        ServiziProvider provider;

        /// <summary>
        /// Order matters in the constructor. ListaLingue is set before StrutturaCorrente because
        /// that assignment loads services with the languages, and StrutturaCorrente is set before
        /// TipoServiziFiltro because the filter setter needs ListaServiziView. LReparti is loaded
        /// before CaricaRepartiGestioneFiltro copies it.
        /// </summary>
        public ServiziVVM(ServiziProvider provider)
        {
            this.provider = provider;

            DatiGeneraliHotel = LibreriaHotel.VarieHotel.GetObviTix();

            // Languages are passed to the provider when services load, so they must be present
            // before the first property is assigned below.
            ListaLingue = RicercaComuneProvider.ListaLingue;

            ListaColori = provider.GetCaricaColoriZENRELOR();

            LReparti = provider.GetCaricaReparti();

            LCodiciiva = provider.GetCaricaiva();

            ListaGruppiMerceologici = provider.GetGruppiMerceologici();

            LStruttureRicettive = provider.GetCaricaStruttureRicettive();

            // Assigns the first property, then switches to the globally current property when its
            // Id is set and found in the list. When the switch happens, CaricaServizi runs twice,
            // once for each assignment.
            if (LStruttureRicettive.Count != 0)
            {
                StrutturaCorrente = LStruttureRicettive.First();
                if (!InfoGlobali.IdStrutturaRicettivaCorrente.IsNullOrZero() && LStruttureRicettive.FirstOrDefault(x => x.Id == InfoGlobali.IdStrutturaRicettivaCorrente) != null) StrutturaCorrente = LStruttureRicettive.First(x => x.Id == InfoGlobali.IdStrutturaRicettivaCorrente);
            }

            // Reads IdAzienda.Value, so the chosen property must have a company id at this point.
            CodiceAzienda = provider.CodiceAzienda(StrutturaCorrente.IdAzienda.Value);

            if (LTipo == null)
            {
                LTipo = new ObservableCollection<GestioneTabelle.Tabelle>();
                LTipo.Add(new GestioneTabelle.Tabelle { Id = 0, Codice = "A", Descrizione = "Arrangiamento" });
                LTipo.Add(new GestioneTabelle.Tabelle { Id = 1, Codice = "S", Descrizione = "Servizio" });
                LTipo.Add(new GestioneTabelle.Tabelle { Id = 2, Codice = "M", Descrizione = "Menu'" });
            }

            if (LTipoFiltro == null)
            {
                LTipoFiltro = new ObservableCollection<GestioneTabelle.Tabelle>();
                // The leading entry has a null code. Choosing it gives an empty TipoServiziFiltro,
                // which the predicate treats as no type filter.
                LTipoFiltro.Add(new GestioneTabelle.Tabelle { Id = 0, Codice = null, Descrizione = null });
                LTipoFiltro.Add(new GestioneTabelle.Tabelle { Id = 1, Codice = "A", Descrizione = "Arrangiamento" });
                LTipoFiltro.Add(new GestioneTabelle.Tabelle { Id = 2, Codice = "S", Descrizione = "Servizio" });
                LTipoFiltro.Add(new GestioneTabelle.Tabelle { Id = 3, Codice = "M", Descrizione = "Menu'" });
            }

            // Presets the type filter to services for one licence value. The setter refilters the
            // view that was built when StrutturaCorrente was assigned above.
            if (InfoGlobali.LicenzaUso == "121") TipoServiziFiltro = "S";

            LObsoletoFiltro = new ObservableCollection<GestioneTabelle.Tabelle>();
            LObsoletoFiltro.Add(new GestioneTabelle.Tabelle { Codice = null, Descrizione = "Tutti" });
            LObsoletoFiltro.Add(new GestioneTabelle.Tabelle { Codice = "S", Descrizione = "Obsoleti" });
            LObsoletoFiltro.Add(new GestioneTabelle.Tabelle { Codice = "N", Descrizione = "Non obsoleti" });

            /*inizio command*/
            EsciCommand = new DelegateCommand(o => Esci(), o => true);
            ChiudiCommand = new DelegateCommand(o => Chiudi(), o => true);
            StampaServiziCommand = new DelegateCommand(o => StampaServizi(), o => true);
            ListinoServiziCommand = new DelegateCommand(o => ListinoServizi(), o => CanListinoServizi());
            NuovoServiziCommand = new DelegateCommand(o => NuovoServizi(), o => true);
            PacchettiServiziCommand = new DelegateCommand(o => PacchettiServizi(), o => true);
            AggiornaServiziCommand = new DelegateCommand(o => AggiornaServizi(), o => CanAggiornaServizi());
            CancellaServiziCommand = new DelegateCommand(o => CancellaServizi(), o => CanCancellaServizi());
            NuovoServiziRepartiCommand = new DelegateCommand(o => NuovoServiziReparti(), o => true);
            AggiornaServiziRepartiCommand = new DelegateCommand(o => AggiornaServiziReparti(), o => true);
            CancellaServiziRepartiCommand = new DelegateCommand(o => CancellaServiziReparti(), o => CanCancellaServiziReparti());
            NuovoServiziQuoteCommand = new DelegateCommand(o => NuovoServiziQuote(), o => true);
            AggiornaServiziQuoteCommand = new DelegateCommand(o => AggiornaServiziQuote(), o => true);
            CancellaServiziQuoteCommand = new DelegateCommand(o => CancellaServiziQuote(), o => CanCancellaServiziQuote());
            DuplicaServiziListinoCommand = new DelegateCommand(o => DuplicaServiziListino(), o => true);
            AggiornaServiziListinoCommand = new DelegateCommand(o => AggiornaServiziListino(), o => true);
            /*fine command*/

            ListaTipiAddebito = new ObservableCollection<GestioneTabelle.Tabelle>();
            // Charge-type choices for package charges: C, P, F and the digits 1 to 9.
            ListaTipiAddebito.Add(new GestioneTabelle.Tabelle { Id = 1, Codice = "C", Descrizione = "Camera" });
            ListaTipiAddebito.Add(new GestioneTabelle.Tabelle { Id = 2, Codice = "P", Descrizione = "Persona" });
            ListaTipiAddebito.Add(new GestioneTabelle.Tabelle { Id = 3, Codice = "F", Descrizione = "Forfait" });
            ListaTipiAddebito.Add(new GestioneTabelle.Tabelle { Id = 4, Codice = "1", Descrizione = "1 persona" });
            ListaTipiAddebito.Add(new GestioneTabelle.Tabelle { Id = 5, Codice = "2", Descrizione = "2 persona" });
            ListaTipiAddebito.Add(new GestioneTabelle.Tabelle { Id = 6, Codice = "3", Descrizione = "3 persona" });
            ListaTipiAddebito.Add(new GestioneTabelle.Tabelle { Id = 7, Codice = "4", Descrizione = "4 persona" });
            ListaTipiAddebito.Add(new GestioneTabelle.Tabelle { Id = 8, Codice = "5", Descrizione = "5 persona" });
            ListaTipiAddebito.Add(new GestioneTabelle.Tabelle { Id = 9, Codice = "6", Descrizione = "6 persona" });
            ListaTipiAddebito.Add(new GestioneTabelle.Tabelle { Id = 10, Codice = "7", Descrizione = "7 persona" });
            ListaTipiAddebito.Add(new GestioneTabelle.Tabelle { Id = 11, Codice = "8", Descrizione = "8 persona" });
            ListaTipiAddebito.Add(new GestioneTabelle.Tabelle { Id = 12, Codice = "9", Descrizione = "9 persona" });

            ListaAddebito = new ObservableCollection<GestioneTabelle.Tabelle>();
            // Choices for who is charged, with codes C, A and D.
            ListaAddebito.Add(new GestioneTabelle.Tabelle { Id = 1, Codice = "C", Descrizione = "Cliente" });
            ListaAddebito.Add(new GestioneTabelle.Tabelle { Id = 2, Codice = "A", Descrizione = "Per conto" });
            ListaAddebito.Add(new GestioneTabelle.Tabelle { Id = 3, Codice = "D", Descrizione = "Terzi" });

            ListaTipiPrezzo = new ObservableCollection<GestioneTabelle.Tabelle>();
            // Price-type codes. AggiornaServizi applies its base/derived arrangement checks to "B"
            // and "D".
            ListaTipiPrezzo.Add(new GestioneTabelle.Tabelle { Id = 1, Codice = "F", Descrizione = "FINITO" });
            ListaTipiPrezzo.Add(new GestioneTabelle.Tabelle { Id = 2, Codice = "B", Descrizione = "BASE" });
            ListaTipiPrezzo.Add(new GestioneTabelle.Tabelle { Id = 3, Codice = "D", Descrizione = "DERIVATO" });

            // Must run after LReparti is loaded, because it copies that list.
            CaricaRepartiGestioneFiltro();

            // Group list for the filter. It is a separate load from ListaGruppiMerceologici.
            LGruppimerceFiltro = provider.GetGruppiMerceologici();

            IsVisibility = Visibility.Collapsed;
            if (InfoGlobali.LicenzaUso == "785") IsVisibility = Visibility.Visible;
        }

        /// <summary>
        /// Reloads the services for the current property and refilters them. Replacing ListaServizi
        /// gives it a new default view, so VistaFiltrata has to attach the predicate again.
        /// </summary>
        public void CaricaServizi()
        {
            ListaServizi = provider.GetCaricaServizi(StrutturaCorrente, ListaLingue);
            ListaServiziView = CollectionViewSource.GetDefaultView(ListaServizi);
            VistaFiltrata();
        }

        #region Implementazione Filtro

        /// <summary>
        /// Filter predicate. The type, department and goods-group tests return false as soon as one
        /// fails. The obsolete and description tests then combine through swRitorno, and the
        /// description is tested only when the obsolete test passed.
        /// </summary>
        private bool ListaServiziFiltroDati(object item)
        {
            Model.Servizi servizio = (Model.Servizi)item;

            if (servizio == null) return false;
            else
            {
                #region TipoServiziFiltro  
                // Exact match of htlTipoServizio against the chosen code; for example "S" keeps
                // only services. An empty code skips the test.
                if (!String.IsNullOrEmpty(TipoServiziFiltro))
                {
                    if (TipoServiziFiltro != null)
                        if (!servizio.htlTipoServizio.Equals(TipoServiziFiltro)) return false;
                }
                #endregion
                #region RepartoServiziFiltro
                // Active only for an entry with a non-empty description and a non-zero Id. A
                // service passes when at least one of its department rows belongs to the current
                // property and has that department.
                if (RepartoServiziFiltro != null && !String.IsNullOrEmpty(RepartoServiziFiltro.Descrizione))
                {
                    if (RepartoServiziFiltro.Id != 0)
                    {
                        if (servizio.ServiziReparti.Count() == 0 || servizio.ServiziReparti.Where(z => z.StrutturaRicettiva.Id == StrutturaCorrente.Id && z.Reparto != null && z.Reparto.Id == RepartoServiziFiltro.Id).Count() == 0) return false;
                    }
                }
                #endregion

                #region GruppimerceFiltro
                // With a group filter set, a service with no group is dropped, and a service in
                // exactly the filtered group is kept without walking parents.
                if (GruppimerceFiltro != null && GruppimerceFiltro.Id != 0)
                {
                    if (servizio.IdGruppoMerce.IsNullOrZero()) return false;

                    // A service whose own group differs from the filter can still match through
                    // bridator ancestors. The loop climbs IdParent links and flags a match if any
                    // ancestor is the filtered group. For example, with filter 10 and a service in
                    // group 30 whose parent is 20 and grandparent is 10, the service is kept.
                    if (servizio.IdGruppoMerce != GruppimerceFiltro.Id)
                    {
                        GruppiMerceologici gpmitem = LGruppimerceFiltro.FirstOrDefault(x => x.Id == servizio.IdGruppoMerce);
                        // A different group that has no parent cannot have the filtered group as
                        // an ancestor, so the service is dropped at once.
                        if (gpmitem != null && gpmitem.IdParent == null) return false;

                        bool swGm3 = false;
                        while (gpmitem.IdParent != null)
                        {
                            gpmitem = LGruppimerceFiltro.FirstOrDefault(x => x.Id == gpmitem.IdParent);
                            if (gpmitem.Id == GruppimerceFiltro.Id) swGm3 = true;
                        }
                        if (!swGm3) return false;
                    }
                }
                #endregion

                // When ObsoletoServiziFiltro is null (Tutti), neither obsolete branch runs, so
                // only the description test can reject the service.
                bool swRitorno = true;

                #region ObsoleteServiziFiltro
                // "S" keeps services with an end date of today or earlier: an end date of today
                // counts as obsolete, tomorrow does not, and a service with no end date is never
                // obsolete.
                if (ObsoletoServiziFiltro == "S")
                {
                    if (servizio.DataFineUtilizzo.IsNullOrZero())
                        swRitorno = false;
                    else
                        swRitorno = servizio.DataFineUtilizzo <= DateTime.Today;
                }
                else if (ObsoletoServiziFiltro == "N")
                {
                    if (servizio.DataFineUtilizzo.IsNullOrZero())
                        swRitorno = true;
                    else
                        swRitorno = servizio.DataFineUtilizzo > DateTime.Today;
                }
                #endregion

                #region DescrizioneServiziFiltro
                // Case-insensitive substring test; a filter of "colaz" keeps a service described
                // as "Colazione".
                if (swRitorno && DescrizioneServiziFiltro != null && !String.IsNullOrEmpty(DescrizioneServiziFiltro)) swRitorno = servizio.Descrizione.ToUpper().Contains(DescrizioneServiziFiltro.ToUpper());
                #endregion

                return swRitorno;
            }
        }
        #endregion

        /// <summary>
        /// Prints the services as they currently appear in the filtered list.
        /// </summary>
        private void StampaServizi()
        {
            // Enumerating the default view yields only the items that pass the current filter, in
            // view order, so the report matches the screen.
            ObservableCollection<Model.Servizi> res = new ObservableCollection<Model.Servizi>(CollectionViewSource.GetDefaultView(ListaServizi).Cast<Model.Servizi>().ToList());
            // With a department filter, the price of each service's row for that department is
            // copied into Prezzoreparto for the report. Each printed service passed the department
            // filter, so it has such a row.
            if (RepartoServiziFiltro != null && RepartoServiziFiltro.Id != 0)
            {
                foreach (var record in res)
                {
                    Model.Servizireparti res1 = record.ServiziReparti.FirstOrDefault(z => z.Reparto.Id == RepartoServiziFiltro.Id);
                    record.Prezzoreparto = res1.Prezzo.ToDecimal();
                }
            }

            List<ParametriReport> listapar = new List<ParametriReport>();
            ParametriReport par = new ParametriReport();
            // The heading grows with the active filters. With both filters set it reads "Elenco
            // servizi del reparto X della cat.merc. Y", where X and Y are the descriptions.
            par.Nome = "Intestazione";
            par.Valore = "Elenco servizi";
            if (RepartoServiziFiltro != null && RepartoServiziFiltro.Id != 0) par.Valore += " del reparto " + RepartoServiziFiltro.Descrizione;
            if (GruppimerceFiltro != null && GruppimerceFiltro.Id != 0) par.Valore += " della cat.merc. " + GruppimerceFiltro.Descrizione;
            listapar.Add(par);
            par = new ParametriReport();
            par.Nome = "StampaPrezzi";
            // StampaPrezzi is "S" only when department prices were copied above, so the report
            // shows prices only in that case.
            if (RepartoServiziFiltro != null && RepartoServiziFiltro.Id != 0) par.Valore = "S";
            else par.Valore = "N";
            listapar.Add(par);

            // Passes the service list, the report definition name and the parameters to
            // ElsatixRepo and shows it modally.
            Main.ElsatixRepo stp = new Main.ElsatixRepo(res, "Servizi.rdlc", listapar);
            stp.ShowDialog(); 
        }

        /// <summary>
        /// The price-list page needs a specific department, because bridator rows are loaded per
        /// department.
        /// </summary>
        private bool CanListinoServizi()
        {
            // Neither a missing selection nor the blank entry counts as a department.
            if (RepartoServiziFiltro == null) return false;
            return RepartoServiziFiltro.Id != 0;
        }

        private void ListinoServizi()
        {
            // Repeats the CanExecute test, so a direct call without a department does nothing.
            if (RepartoServiziFiltro == null || RepartoServiziFiltro.Id == 0) return;

            // Rows are filtered by property, department, goods group and obsolete state. LListini
            // is what DuplicaServiziListino and AggiornaServiziListino later pass to the provider.
            LListini = provider.GetCaricaServiziListini(StrutturaCorrente.Id, RepartoServiziFiltro.Id, GruppimerceFiltro, ObsoletoServiziFiltro);

            InfoPage.VediPage<UCServiziListino>(ListaUC, this);
        }

        /// <summary>
        /// Prepares an unsaved service with defaults and opens the detail page. Nothing is stored
        /// until AggiornaServizi runs.
        /// </summary>
        public void NuovoServizi()
        {
            // Stops when the property has no company link, because AggiornaServizi later copies
            // StrutturaCorrente.IdAzienda into the service.
            if (StrutturaCorrente == null || StrutturaCorrente.IdAzienda.IsNullOrZero())
            {
                MessageBox.Show("Definire il collegamento con l'azienda!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Stop);
                return;
            }

            ServizioCorrente = new Model.Servizi();
            ServizioCorrente.htlTipoServizio = "S";
            // A new service takes bridator type from the active type filter, defaulting to "S".
            if (!String.IsNullOrEmpty(TipoServiziFiltro)) ServizioCorrente.htlTipoServizio = TipoServiziFiltro;
            ServizioCorrente.htlswAddebitoPersona = false;
            ServizioCorrente.DataFineUtilizzo = null;
            ServizioCorrente.htlswIncidenzaSalaBreakfast = false;
            ServizioCorrente.htlswIncidenzaSalaLunch = false;
            ServizioCorrente.htlswIncidenzaSalaDinner = false;
            ServizioCorrente.swCodiceIvaServiziAlberghieri = true;
            // The service's CodiceIva is replaced only when the hotel settings hold a non-empty
            // VAT code.
            if (!String.IsNullOrEmpty(DatiGeneraliHotel.CodiceIvaServiziAlberghieri)) ServizioCorrente.CodiceIva = DatiGeneraliHotel.CodiceIvaServiziAlberghieri;
            // When the warehouse article counter is active, the code comes from
            // FormazioneArticolo. The producer and goods group are copied only when it supplies
            // them.
            if (LibreriaMagazzino.DataAccess.ArchiviProvider.GetDgMagazzino().swAttivazioneContatoreArticoli.GetValueOrDefault())
            {
                LibreriaMagazzino.Model.FormazioneCodiceArticolo formart = LibreriaMagazzino.VarieMagazzino.FormazioneArticolo(LibreriaMagazzino.DataAccess.ArchiviProvider.GetDgMagazzino());
                ServizioCorrente.Codice = formart.Sigla;
                if (formart.IdProduttore.HasValue) ServizioCorrente.IdProduttore = (short)formart.IdProduttore;
                if (formart.IdGruppoMerceologico.HasValue) ServizioCorrente.IdGruppoMerce = formart.IdGruppoMerceologico;
            }

            VediPageServizioVisualizza();
        }

        /// <summary>
        /// Opens the detail page for ServizioCorrente, whether new or existing.
        /// </summary>
        public void VediPageServizioVisualizza()
        {
            // A service cannot be bridator own charge target, so it is removed from the candidate list.
            ListaServiziAddebito = new ObservableCollection<Model.Servizi>(ListaServizi.Where(x => x.Id != ServizioCorrente.Id));
            InfoPage.VediPage<UCServizi>(ListaUC, this);
            // The panel is shown only for a saved service, because its buttons lead to records
            // that use the service Id.
            if (ServizioCorrente.Id != 0) Pannello.Visibility = Visibility.Visible;
            swArticolo = true;
            if (ServizioCorrente.Id != 0) swArticolo = false;
        }

        private bool CanAggiornaServizi()
        {
            if (ServizioCorrente == null) return false;
            return ServizioCorrente.IsValid;
        }

        /// <summary>
        /// Saves ServizioCorrente after checks against the in-memory list. It returns false when a
        /// check rejects the save, so RichiamoPannelloTraduzioni and ModificaTraduzioneServizio do
        /// not open the translation page.
        /// </summary>
        public bool AggiornaServizi()
        {
            if (ListaServizi != null)
            {
                if (ServizioCorrente.Id == 0)
                {
                    // The duplicate-code test applies only to new services; an edited service is
                    // saved without it.
                    if (ListaServizi.Where(z => z.Codice == ServizioCorrente.Codice).Count() > 0)
                    {
                        MessageBox.Show("Attenzione! Esiste già questo servizio.", InfoGlobali.TitoloMessaggio);
                        return false;
                    }
                }
                // Only one base-priced item may exist. An arrangement with price type B is refused
                // when any other service in the list has htlTipoPrezzo "B". For example, with base
                // arrangement X already saved, a new base arrangement is refused, but re-saving X
                // passes because its own Id is excluded.
                if (ServizioCorrente.htlTipoServizio == "A" && ServizioCorrente.htlTipoPrezzo == "B" && ListaServizi.Where(z => z.htlTipoPrezzo == "B" && z.Id != ServizioCorrente.Id).Count() > 0)
                {
                    MessageBox.Show("Attenzione! Esiste già l'arrangiamento base.", InfoGlobali.TitoloMessaggio);
                    return false;
                }
                // A derived arrangement (price type D) is refused when no service in the list has
                // price type B.
                if (ServizioCorrente.htlTipoServizio == "A" && ServizioCorrente.htlTipoPrezzo == "D" && ListaServizi.Where(z => z.htlTipoPrezzo == "B").Count() == 0)
                {
                    MessageBox.Show("Attenzione! Manca l'arrangiamento base.", InfoGlobali.TitoloMessaggio);
                    return false;
                }
            }
            // Zero ids are normalised before saving: a missing company becomes the property's
            // company, and a goods group of 0 becomes null.
            if (ServizioCorrente.IdAziende == 0) ServizioCorrente.IdAziende = StrutturaCorrente.IdAzienda.Value;
            if (ServizioCorrente.IdGruppoMerce == 0) ServizioCorrente.IdGruppoMerce = null;
            
            provider.AggiornaServizi(ServizioCorrente);

            // The panel is rebuilt from the current type after every save, so changing the type
            // also changes the buttons.
            CreaPannelloServizi();
            Pannello.Visibility = Visibility.Visible;

            return true;
        }

        private bool CanCancellaServizi()
        {
            if (ServizioCorrente == null) return false;
            return ServizioCorrente.Id != 0;
        }

        private void CancellaServizi()
        {
            // No is the default button; only a confirmed delete reaches the provider, after which
            // the screen goes back one page.
            if (System.Windows.MessageBox.Show("Confermi la cancellazione del servizio e di tutti i reparti collegati?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            provider.CancellaServizi(ServizioCorrente);
            Esci();
        }

        public void CaricaRepartiGestioneFiltro()
        {
            // Builds the department filter choices: a blank entry first, then the departments in
            // description order.
            LRepartiFiltro = new ObservableCollection<Reparti>();
            ObservableCollection<Reparti> lrep = new ObservableCollection<Reparti>(LReparti);
            LRepartiFiltro.Add(new Reparti { Descrizione = "" });
            foreach (var record in lrep.OrderBy(z => z.Descrizione))
                LRepartiFiltro.Add(record);
        }

        public void CaricaServiziReparti()
        {
            // Loads the rows for the current service in the current property only.
            LServiziReparti = provider.GetCaricaServiziReparti(ServizioCorrente.Id, StrutturaCorrente.Id);
        }

        private void NuovoServiziReparti()
        {
            // The new row is linked to the current service and property. The departments offered
            // for it depend on the service type.
            ServiziRepartiCorrente = new Model.Servizireparti();
            ServiziRepartiCorrente.IdServizio = ServizioCorrente.Id;
            ServiziRepartiCorrente.StrutturaRicettiva = StrutturaCorrente;
            CaricaRepartiGestione(ServizioCorrente.htlTipoServizio);
            VediPageServizioRepartoVisualizza();
        }

        private void CaricaRepartiGestione(string tiposervizio)
        {
            LRepartiGestioneCombo = new ObservableRepartiList();
            // A type other than A, S or M leaves the check list empty.
            switch (tiposervizio)
            {
                case "A":
                    // Arrangements offer only departments with TipoProduzione 1.
                    foreach (Reparti record in LReparti.Where(x => x.TipoProduzione == 1))
                        LRepartiGestioneCombo.Add(record.Clone() as Reparti);
                    break;
                case "S":
                case "M":
                    // swControllo is true when every existing row has the same price as the first
                    // row, and also when there are no rows. For example, prices 10 and 10 give
                    // true, while 10 and 12 give false. The branch reads LServiziReparti, so that
                    // list must already be loaded, for example by CaricaServiziReparti.
                    bool swControllo = LServiziReparti.Count == LServiziReparti.Count(z => z.Prezzo == LServiziReparti.FirstOrDefault().Prezzo);
                    foreach (Reparti record in LReparti.Where(x => x.TipoProduzione != 1 && x.TipoProduzione != 6))
                    {
                        if (swControllo)
                        {
                            // Only when swControllo is true are departments that already have a
                            // row pre-ticked. The flag is set on the LReparti item itself before
                            // it is cloned into the check list.
                            if (LServiziReparti.FirstOrDefault(z => z.Reparto.Id == record.Id) != null) record.IsSelected = true;
                        }
                        LRepartiGestioneCombo.Add(record.Clone() as Reparti);
                    }
                    break;
            }
        }

        /// <summary>
        /// Opens the page for a department row. For a saved row the department cannot be changed.
        /// </summary>
        public void VediPageServizioRepartoVisualizza()
        {
            InfoPage.VediPage<UCServiziReparti>(ListaUC, this);
            if (ServiziRepartiCorrente.Id != 0)
            {
                // Fills the display text from LReparti and reads the page just opened from the top
                // of ListaUC. It then hides the combo and shows the text box, so a saved row's
                // department is shown but not editable.
                ServiziRepartiCorrente.Reparti = LReparti.FirstOrDefault(z => z.Id == ServiziRepartiCorrente.Reparto.Id).Descrizione;
                UCServiziReparti serviziRepartiPage = ListaUC.Peek() as UCServiziReparti;
                serviziRepartiPage.cboReparto.Visibility = Visibility.Hidden;
                serviziRepartiPage.txtReparti.Visibility = Visibility.Visible;

            }
        }

        /// <summary>
        /// A new row is saved once per ticked department. The same object is reused, and bridator Id is
        /// reset each time so that an existing row for that department is updated instead of
        /// duplicated.
        /// </summary>
        public void AggiornaServiziReparti()
        {
            if (ServiziRepartiCorrente.Id == 0)
            {
                // At least one department must be ticked before anything is saved.
                if (LRepartiGestioneCombo.Where(z => z.IsSelected == true).Count() == 0)
                {
                    MessageBox.Show("Attenzione bisogna selezionare almeno un reparto", InfoGlobali.TitoloMessaggio);
                    return;
                }
                foreach (Reparti record in LRepartiGestioneCombo.Where(z => z.IsSelected == true))
                {
                    ServiziRepartiCorrente.Id = 0;
                    // Looks for an existing row for the same service, property and department. For
                    // example, ticking departments 3 and 7 when department 7 already has row 42
                    // saves department 3 with Id 0 and department 7 with Id 42.
                    Servizireparti res = LServiziReparti.FirstOrDefault(z => z.IdServizio == ServizioCorrente.Id && z.StrutturaRicettiva.Id == ServiziRepartiCorrente.StrutturaRicettiva.Id && z.Reparto.Id == record.Id);
                    if (res != null) ServiziRepartiCorrente.Id = res.Id;
                    ServiziRepartiCorrente.Reparto = LReparti.FirstOrDefault(z => z.Id == record.Id);
                    provider.AggiornaServiziReparti(ServiziRepartiCorrente);
                }
            }
            else provider.AggiornaServiziReparti(ServiziRepartiCorrente);

            // Reloads the service's department rows, so the department filter and the printout see
            // the change.
            ServizioCorrente.ServiziReparti = provider.GetCaricaServiziReparti(ServizioCorrente.Id, ServiziRepartiCorrente.StrutturaRicettiva.Id);
            Esci();
        }

        private bool CanCancellaServiziReparti()
        {
            if (ServiziRepartiCorrente == null) return false;
            return ServiziRepartiCorrente.Id != 0;
        }

        private void CancellaServiziReparti()
        {
            if (System.Windows.MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            provider.CancellaServiziReparti(ServiziRepartiCorrente);
            // Reloads after deleting, for the same reason as after saving.
            ServizioCorrente.ServiziReparti = provider.GetCaricaServiziReparti(ServizioCorrente.Id, ServiziRepartiCorrente.StrutturaRicettiva.Id);
            Esci();
        }

        public void CaricaServiziQuote()
        {
            // Quotas are loaded by service Id alone, without a property filter.
            LServiziQuote = provider.GetCaricaServiziQuote(ServizioCorrente.Id);
        }

        private void NuovoServiziQuote()
        {
            ServiziQuoteCorrente = new Model.Serviziquote();
            ServiziQuoteCorrente.IdServizio = ServizioCorrente.Id;
            // The start date defaults to the current moment, time of day included.
            ServiziQuoteCorrente.DataDecorrenza = DateTime.Now;
            VediPageServizioQuoteVisualizza();
        }

        public void VediPageServizioQuoteVisualizza()
        {
            InfoPage.VediPage<UCServiziQuote>(ListaUC, this);
        }

        public void AggiornaServiziQuote()
        {
            // When no quota list is loaded, the duplicate check is skipped and the record is
            // saved.
            if (LServiziQuote != null)
            {
                if (ServiziQuoteCorrente.Id == 0)
                {
                    // A new quota is refused when a loaded quota for the same service has an equal
                    // DataDecorrenza. The comparison uses the whole DateTime value, time of day
                    // included.
                    if (LServiziQuote.Where(z => z.IdServizio == ServizioCorrente.Id && z.DataDecorrenza == ServiziQuoteCorrente.DataDecorrenza).Count() > 0)
                    {
                        MessageBox.Show("Attenzione quote già esistenti per questa data.", InfoGlobali.TitoloMessaggio);
                        return;
                    }
                }
            }

            provider.AggiornaServiziQuote(ServiziQuoteCorrente);
            Esci();
        }

        private bool CanCancellaServiziQuote()
        {
            if (ServiziQuoteCorrente == null) return false;
            return ServiziQuoteCorrente.Id != 0;
        }

        private void CancellaServiziQuote()
        {
            if (System.Windows.MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            // Deletes through the provider and goes back. LServiziQuote is not changed here.
            provider.CancellaServiziQuote(ServiziQuoteCorrente);

            Esci();
        }

        /// <summary>
        /// Offers the other departments as dialog choices, with each Id stored as a string code.
        /// Entries with Id 0 and the filtered department are left out. RepartoServiziFiltro is read
        /// without a null test, since the price-list page is reached only after a department is
        /// chosen.
        /// </summary>
        private void DuplicaServiziListino()
        {
            ObservableCollection<ModelRicerca> lricerca = new ObservableCollection<ModelRicerca>();
            foreach (var record in LRepartiFiltro)
            {
                if(record.Id != 0 && record.Id != RepartoServiziFiltro.Id)
                lricerca.Add(new ModelRicerca{Codice =record.Id.ToString(), Descrizione = record.Descrizione});
            }
            IUniemensModalDialogHost rc = new UCUniemensModelDialogHost(lricerca);
            rc.Title = "Seleziona un reparto";
            // The dialog reports the choice through DialogClosedReparto.
            rc.Show(DialogClosedReparto);
        }

        private void DialogClosedReparto(IUniemensModalDialogHost dialogHost)
        {
            var ucamdc = dialogHost.HostedContent as UCUniemensModelDialog;
            // An empty return value means no department was picked, so nothing happens.
            string repartoid = ucamdc.ValoreRitorno;

            if (String.IsNullOrEmpty(repartoid)) return;

            // Yes is the default button. Cancel aborts, while both Yes and No are passed to the
            // provider as the answer about services not yet active in the target department.
            MessageBoxResult res =  MessageBox.Show("Vuoi attivare i servizi non previsti nel reparto?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNoCancel, MessageBoxImage.Question, MessageBoxResult.Yes);
            if (res == MessageBoxResult.Cancel) return;
            // The string code built in DuplicaServiziListino is parsed back into the target
            // department Id.
            provider.DuplicaServiziListino(LListini, Convert.ToInt32(repartoid), res);
        }

        private void AggiornaServiziListino()
        {
            // Saves the edited price-list rows and leaves the page.
            provider.AggiornaServiziListino(LListini);
            Esci();
        }

        private void Chiudi()
        {
            // Closes the whole screen registered under the name "Servizi".
            InfoGlobali.ChiudiPagina("Servizi");
        }

        /// <summary>
        /// Goes back one page. When the page now on top is the service detail, bridator panel buttons
        /// are re-enabled to match the service type; on the list page the panel is hidden.
        /// </summary>
        public void Esci()
        {
            InfoPage.EsciPage(ListaUC);
            // After stepping back, the page now on top of ListaUC decides the panel state.
            UserControl res = ListaUC.Peek();
            if (res is UCServizi)
            {
                Pannello.Visibility = Visibility.Visible;
                // Types S and M get Reparti and Annotazioni back, and any other type gets Quote,
                // matching CreaPannelloServizi. Traduzioni is not re-enabled here.
                if (ServizioCorrente.htlTipoServizio == "S" || ServizioCorrente.htlTipoServizio == "M")
                {
                    Pannello.AbilitaBottone("Reparti");
                    Pannello.AbilitaBottone("Annotazioni");
                }
                else Pannello.AbilitaBottone("Quote");

            }
            // Back on the list page, the panel is hidden.
            if (res is UCServiziVisualizza) Pannello.Visibility = Visibility.Collapsed;
        }

        /// <summary>
        /// Clears and hides the panel, then adds buttons by service type. S and M get Reparti and
        /// Annotazioni, any other type gets Quote, and Traduzioni is added for every type.
        /// </summary>
        public void CreaPannelloServizi()
        {
            Pannello.Svuota();
            Pannello.Visibility = Visibility.Collapsed;
            if (ServizioCorrente.htlTipoServizio == "S" || ServizioCorrente.htlTipoServizio == "M")
            {
                Pannello.AggiungiBottone("Reparti", RichiamoPannelloReparti);
                Pannello.AggiungiBottone("Annotazioni", RichiamoPannelloAnnotazioni);
            }
            else Pannello.AggiungiBottone("Quote", RichiamoPannelloQuote);
            Pannello.AggiungiBottone("Traduzioni", RichiamoPannelloTraduzioni);
        }

        private void RichiamoPannelloReparti()
        {
            // Hides the panel before opening the list of department rows.
            Pannello.Visibility = Visibility.Collapsed;
            InfoPage.VediPage<UCServiziRepartiVisualizza>(ListaUC, this);
        }

        private void RichiamoPannelloQuote()
        {
            // Hides the panel before opening the quota list.
            Pannello.Visibility = Visibility.Collapsed;
            InfoPage.VediPage<UCServiziQuoteVisualizza>(ListaUC, this);
        }

        private void RichiamoPannelloTraduzioni()
        {
            // Saves the service first. When a check rejects the save, the current page stays open.
            if (!AggiornaServizi()) return;
            Pannello.Visibility = Visibility.Collapsed;
            InfoPage.VediPage<UCServiziTraduzioni>(ListaUC, this);
            // The translation page opens with no translation selected and editing off.
            TraduzioneCorrente = null;
            swModificabile = false;
        }

        private void RichiamoPannelloAnnotazioni()
        {
            // The annotation catalogue is loaded once and kept. The annotations linked to the
            // service are reloaded every time.
            if (ListaAnnotazioni == null) ListaAnnotazioni = provider.GetCaricaAnnotazioni();
            ListaArticoliAnnotazioni = provider.GetCaricaArticoliAnnotazioni(ServizioCorrente.Id);
            Pannello.Visibility = Visibility.Collapsed;
            InfoPage.VediPage<UCServiziAnnotazioni>(ListaUC, this);
        }

        /// <summary>
        /// Lets the user pick an article in a search window limited to hotel articles. Its
        /// properties are copied onto ServizioCorrente and the type is forced to "S". When the
        /// search returns null, the service is left unchanged.
        /// </summary>
        internal void CaricaArticolo()
        {
            GestioneAnagrafica.WPFRicercaArticoli finestra = new GestioneAnagrafica.WPFRicercaArticoli();
            finestra.swFiltroHotel = true;
            GestioneAnagrafica.Model.Articoli articolo = finestra.ShowDialog();
            if (articolo != null)
            {
                GestioneDB.CopiaProprieta(articolo, ServizioCorrente);
                ServizioCorrente.htlTipoServizio = "S";
            }
        }

        internal void AggiungiTraduzione()
        {
            // Starts a translation linked to the service Id and turns editing on.
            TraduzioneCorrente = new Model.Traduzioni();
            TraduzioneCorrente.IdArticoli = ServizioCorrente.Id;
            swModificabile = true;
        }

        internal void AggiornaTraduzione()
        {
            if (TraduzioneCorrente == null) return;
            // A language is required before the translation can be saved.
            if (String.IsNullOrEmpty(TraduzioneCorrente.CodiceLingua))
            {
                MessageBox.Show("Impostare la lingua!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Hand);
                return;
            }

            bool swinsert = false;

            // Whether the record is new is decided from its Id before the provider call, which
            // stores it.
            if (TraduzioneCorrente.Id == 0) swinsert = true;

            provider.AggiornaTraduzione(TraduzioneCorrente);

            // The language name comes from ListaLingue. First throws when the code is not in that
            // list.
            TraduzioneCorrente.DescrizioneLingua = ListaLingue.First(x => x.Codice == TraduzioneCorrente.CodiceLingua).Descrizione;

            // Only new translations are added to the service's list; an edited one is already in
            // it.
            if (swinsert) ServizioCorrente.ListaTraduzioni.Add(TraduzioneCorrente);

            TraduzioneCorrente = null;
            swModificabile = false;
        }

        internal void CancellaTraduzione()
        {
            if (TraduzioneCorrente == null) return;
            if (System.Windows.MessageBox.Show("Confermi la cancellazione della traduzione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            // Removes the translation from storage, then from the service's in-memory list.
            provider.CancellaTraduzione(TraduzioneCorrente);
            ServizioCorrente.ListaTraduzioni.Remove(TraduzioneCorrente);

            TraduzioneCorrente = null;

            swModificabile = false;
        }

        internal void ModificaTraduzione()
        {
            // Allows editing of the translation that is already selected.
            swModificabile = true;
        }

        /// <summary>
        /// Saves the service, then opens the translation page already in edit mode, unlike
        /// RichiamoPannelloTraduzioni.
        /// </summary>
        internal void ModificaTraduzioneServizio()
        {
            if (!AggiornaServizi()) return;

            Pannello.Visibility = Visibility.Collapsed;

            swModificabile = true;

            InfoPage.VediPage<UCServiziTraduzioni>(ListaUC, this);
        }

        /// <summary>
        /// Merges services the user ticks into ServizioCorrente through the provider, then reloads
        /// the list.
        /// </summary>
        public void Accorpa()
        {
            // An unsaved service cannot be the merge target.
            if (ServizioCorrente.Id == 0) return;

            ListaArticoliAccorpabili = new ObservableCollection<Model.Servizi>(ListaServizi.Where(x => x.Id != ServizioCorrente.Id));

            // Clears earlier ticks across ListaServizi. The candidates are the same objects, so
            // the dialog starts with nothing ticked.
            foreach (var record in ListaServizi.Where(x => x.Selezionato)) record.Selezionato = false;

            ListaArticoliAccorpabiliView = CollectionViewSource.GetDefaultView(ListaArticoliAccorpabili);

            // The candidate filter starts from the main list's description filter.
            FiltroArticoliAccorpabili = DescrizioneServiziFiltro;

            WPFServiziAccorpa finestra = new WPFServiziAccorpa(this);
            finestra.ShowDialog();

            // When the dialog closes with nothing ticked, nothing is merged.
            if (ListaArticoliAccorpabili.Where(x => x.Selezionato).Count() == 0)
                return;

            if (System.Windows.MessageBox.Show("Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.OKCancel, MessageBoxImage.Question, MessageBoxResult.OK) == MessageBoxResult.Cancel) return;

            // Shows a wait cursor while the provider is called once for each ticked service, with
            // that service's Id and the target Id.
            System.Windows.Input.Mouse.OverrideCursor = System.Windows.Input.Cursors.Wait;

            foreach (var record in ListaArticoliAccorpabili.Where(x => x.Selezionato)) provider.Accorpa(record.Id, ServizioCorrente.Id);

            System.Windows.Input.Mouse.OverrideCursor = System.Windows.Input.Cursors.Arrow;

            // Reloads the list so merged services disappear or change, then goes back one page.
            CaricaServizi();

            Esci();

            System.Windows.MessageBox.Show("Operazione Completata");
        }

        public void PacchettiServizi()
        {
            // Loads the packages for the current property before opening their page.
            LPacchetti = provider.GetCaricaPacchetti(StrutturaCorrente);
            InfoPage.VediPage<UCServiziPacchetti>(ListaUC, this);
        }

        internal void AggiungiPacchetto()
        {
            PacchettoCorrente = new Model.Pacchetti();
            // A new package takes its company from the current property.
            PacchettoCorrente.IdAziende = StrutturaCorrente.IdAzienda.Value;
            swModificabile = true;
        }

        internal void AggiornaPacchetto()
        {
            if (PacchettoCorrente == null) return;
            // A description is required before the package can be saved.
            if (String.IsNullOrEmpty(PacchettoCorrente.Descrizione))
            {
                MessageBox.Show("Impostare la descrizione!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Hand);
                return;
            }

            bool swinsert = false;

            if (PacchettoCorrente.Id == 0) swinsert = true;

            provider.AggiornaPacchetto(PacchettoCorrente);
            // A new package is added to LPacchetti. After saving, the package stays selected and
            // editing ends.
            if (swinsert) LPacchetti.Add(PacchettoCorrente);

            swModificabile = false;
        }

        internal void CancellaPacchetto()
        {
            if (PacchettoCorrente == null) return;
            if (System.Windows.MessageBox.Show("Confermi la cancellazione del pacchetto?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            provider.CancellaPacchetto(PacchettoCorrente);
            // Removes the package from storage and from LPacchetti, then clears the selection.
            LPacchetti.Remove(PacchettoCorrente);

            PacchettoCorrente = null;

            swModificabile = false;
        }

        internal void ModificaPacchetto()
        {
            swModificabile = true;
        }

        internal void DettaglioPacchetto()
        {
            // Opens the package detail with an empty department list. ModificaPacchettoAddebito
            // fills it for the selected charge.
            ListaRepartiPacchetto = new ObservableCollection<Reparti>();
            InfoPage.VediPage<UCServiziPacchettiDettaglio>(ListaUC, this);
        }

        internal void AggiungiPacchettoAddebito()
        {
            PacchettoAddebitoCorrente = new Model.Pacchettiaddebiti();
            // A new charge is linked to the selected package.
            PacchettoAddebitoCorrente.IdPacchetti = PacchettoCorrente.Id;
            swModificabile = true;
        }

        internal void AggiornaPacchettoAddebito()
        {
            if (PacchettoAddebitoCorrente == null) return;

            bool swinsert = false;

            if (PacchettoAddebitoCorrente.Id == 0) swinsert = true;

            provider.AggiornaPacchettoAddebito(PacchettoAddebitoCorrente);
            // Only new charges are added to the package's ListaAddebiti; the selection is then
            // cleared.
            if (swinsert) PacchettoCorrente.ListaAddebiti.Add(PacchettoAddebitoCorrente);

            PacchettoAddebitoCorrente = null;
            swModificabile = false;
        }

        internal void CancellaPacchettoAddebito()
        {
            if (PacchettoAddebitoCorrente == null) return;
            if (System.Windows.MessageBox.Show("Confermi la cancellazione dell'addebito?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            provider.CancellaPacchettoAddebito(PacchettoAddebitoCorrente);
            // Removes the charge from storage and from the package's list.
            PacchettoCorrente.ListaAddebiti.Remove(PacchettoAddebitoCorrente);

            PacchettoAddebitoCorrente = null;

            swModificabile = false;
        }

        internal void ModificaPacchettoAddebito()
        {
            // Turns editing on and loads the departments that apply to the charge's service.
            swModificabile = true;
            CaricaRepartiPacchettoAddebito();
        }

        internal void CaricaRepartiPacchettoAddebito()
        {
            // Departments for the charge's IdServizio within the current property.
            ListaRepartiPacchetto = provider.CaricaRepartiPacchettoAddebito(PacchettoAddebitoCorrente.IdServizio, StrutturaCorrente.Id);
        }

        /// <summary>
        /// Gets the default view of the current ListaServizi and attaches the filter predicate,
        /// which refreshes it.
        /// </summary>
        internal void VistaFiltrata()
        {
            ListaServiziView = CollectionViewSource.GetDefaultView(ListaServizi);
            ListaServiziView.Filter = ListaServiziFiltroDati;
        }

        #region Pacchetti
        ObservableCollection<Model.Pacchetti> lpacchetti;
        public ObservableCollection<Model.Pacchetti> LPacchetti
        {
            get { return lpacchetti; }
            set
            {
                lpacchetti = value;
                OnPropertyChanged("LPacchetti");
            }
        }

        Model.Pacchetti pacchettocorrente;
        public Model.Pacchetti PacchettoCorrente
        {
            get { return pacchettocorrente; }
            set
            {
                pacchettocorrente = value;
                OnPropertyChanged("PacchettoCorrente");
            }
        }

        Model.Pacchettiaddebiti pacchettoaddebitocorrente;
        public Model.Pacchettiaddebiti PacchettoAddebitoCorrente
        {
            get { return pacchettoaddebitocorrente; }
            set
            {
                pacchettoaddebitocorrente = value;
                OnPropertyChanged("PacchettoAddebitoCorrente");
            }
        }

        ObservableCollection<GestioneTabelle.Tabelle> listatipiaddebito;
        /// <summary>
        /// Charge-type choices filled in the constructor.
        /// </summary>
        public ObservableCollection<GestioneTabelle.Tabelle> ListaTipiAddebito
        {
            get { return listatipiaddebito; }
            set
            {
                listatipiaddebito = value;
                OnPropertyChanged("ListaTipiAddebito");
            }
        }

        ObservableCollection<GestioneTabelle.Tabelle> listaaddebito;
        public ObservableCollection<GestioneTabelle.Tabelle> ListaAddebito
        {
            get { return listaaddebito; }
            set
            {
                listaaddebito = value;
                OnPropertyChanged("ListaAddebito");
            }
        }

        ObservableCollection<Reparti> listarepartipacchetto;
        /// <summary>
        /// Departments offered for a package charge. DettaglioPacchetto empties it and
        /// CaricaRepartiPacchettoAddebito reloads it.
        /// </summary>
        public ObservableCollection<Reparti> ListaRepartiPacchetto
        {
            get { return listarepartipacchetto; }
            set
            {
                listarepartipacchetto = value;
                OnPropertyChanged("ListaRepartiPacchetto");
            }
        }

        ObservableCollection<Model.StruttureRicettive> listastruttureorigine;
        public ObservableCollection<Model.StruttureRicettive> ListaStruttureOrigine
        {
            get { return listastruttureorigine; }
            set
            {
                listastruttureorigine = value;
                OnPropertyChanged("ListaStruttureOrigine");
            }
        }

        Model.StruttureRicettive strutturaorigine;
        public Model.StruttureRicettive StrutturaOrigine
        {
            get { return strutturaorigine; }
            set
            {
                strutturaorigine = value;
                OnPropertyChanged("StrutturaOrigine");
            }
        }

        /// <summary>
        /// Colour choices loaded by the provider in the constructor.
        /// </summary>
        public ObservableCollection<GestioneTabelle.Tabelle> ListaColori { get; set; }

        ObservableCollection<GestioneTabelle.Tabelle> listatipiprezzo;
        public ObservableCollection<GestioneTabelle.Tabelle> ListaTipiPrezzo
        {
            get { return listatipiprezzo; }
            set
            {
                listatipiprezzo = value;
                OnPropertyChanged("ListaTipiPrezzo");
            }
        }

        #endregion

        #region Importa da un'altra Struttura

        /// <summary>
        /// Imports services from another property into the current one. The source list excludes
        /// the current property and defaults to bridator first entry.
        /// </summary>
        internal void ImportaAltraStruttura()
        {
            // The current property is left out of the source choices.
            ListaStruttureOrigine = new ObservableCollection<Model.StruttureRicettive>(LStruttureRicettive.Where(x => x.Id != StrutturaCorrente.Id));
            StrutturaOrigine = ListaStruttureOrigine.FirstOrDefault();

            WPFImportaStruttura finestra = new WPFImportaStruttura(this);

            finestra.ShowDialog();

            // When the window closes without a positive result, nothing is imported.
            if (finestra.DialogResult == null || finestra.DialogResult == false) return;

            // Yes is the default button; only an explicit No stops the import.
            if (MessageBox.Show("Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No) return;
            provider.ImportaAltraStruttura(StrutturaOrigine.Id, StrutturaCorrente.Id);
            MessageBox.Show("Importazione terminata");
            // Reloads the services for the current property. InfoPage.EsciPage then runs here and
            // once more inside Esci, so two back steps take place.
            CaricaServizi();
            InfoPage.EsciPage(ListaUC);
            Esci();
        }

        #endregion

        internal void AggiornaArticoliAnnotazioni()
        {
            // Does nothing when no saved annotation is selected.
            if (AnnotazioneCorrente == null || AnnotazioneCorrente.Id == 0) return;

            // An annotation already linked to the service is not added again.
            if (ListaArticoliAnnotazioni.FirstOrDefault(z => z.IdAnnotazioni == AnnotazioneCorrente.Id) != null) return;

            Model.Articoliannotazioni recordNew = new Model.Articoliannotazioni { IdArticoli = ServizioCorrente.Id, IdAnnotazioni = AnnotazioneCorrente.Id };
            provider.AggiornaArticoliAnnotazioni(recordNew);
            // Reloads the links from the provider after saving the new one.
            ListaArticoliAnnotazioni = provider.GetCaricaArticoliAnnotazioni(ServizioCorrente.Id);
        }

        internal void CancellaArticoliAnnotazioni(Model.Articoliannotazioni record)
        {
            if (record == null) return;
            if (System.Windows.MessageBox.Show("Confermi la cancellazione dell'annotazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;

            // Deletes the link, then reloads the service's links.
            provider.CancellaArticoliAnnotazioni(record);
            ListaArticoliAnnotazioni = provider.GetCaricaArticoliAnnotazioni(ServizioCorrente.Id);
        }

        /// <summary>
        /// Holds three strings, a property name, a value and a control type, all set through the
        /// constructor.
        /// </summary>
        private class CampoFiltro
        {
            public string proprieta;
            public string valore;
            public string tipocontrollo;

            public CampoFiltro(string proprieta, string valore, string tipocontrollo)
            {
                this.proprieta = proprieta;
                this.valore = valore;
                this.tipocontrollo = tipocontrollo;
            }
        }
    }
}
