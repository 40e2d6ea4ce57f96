/*
 * Runs the guest registry screens. It loads guests through AnagraficaOspitiProvider and exposes
 * them, with many lookup lists, as change-notifying properties for WPF binding. User commands
 * become provider calls. Navigation uses the ListaUC stack of pages: InfoPage pushes onto it in
 * VediPage and pops from it in EsciPage. Side tasks such as merging, family lookups, email export
 * and labels open modal windows that bind back to this same instance. The vehicle, birthday and
 * label searches share the swSoloInCasa and swInCasaAl switches, the day and month filters and
 * ListaLivelliFiltro. AnagraficaOspitiCorrente is the guest that save, delete, history, merge and
 * family searches act on, so it must be set before they run.
 */
using AnagraficaOspiti.DataAccess;
using Controlli.Command;
using Libreria;
using Libreria.GestioneTabelle;
using Microsoft.Win32;
using System;
using System.CodeDom;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.IO;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Input;

namespace AnagraficaOspiti.VVModel
{
    using GestioneAnagrafica.DataAccess;
    using GestioneAnagrafica.Model;
    using LibreriaHotel;
    using LibreriaModelStampe.Model;
    using LibreriaStampe.Etichette;
    using Main;
    using System.Windows.Markup;
    using AnagraficaOspiti.Model;
    using Anagrafica = AnagraficaOspiti.Model.Anagrafica;

    public class AnagraficaOspitiVVM : ZENRELORModel
    {
        /// <summary>
        /// Stack of pages open in this registry, with the visible one on top. InfoPage pushes and
        /// pops on it, and Esci peeks at it after popping, so it must be assigned and still hold a
        /// page below the one being closed.
        /// </summary>
        public Stack<UserControl> ListaUC;

        /// <summary>
        /// Commands bound by the pages. Each one forwards to the method with the same root name.
        /// </summary>
        public DelegateCommand EsciCommand { get; private set; }
        public DelegateCommand ChiudiCommand { get; private set; }
        public DelegateCommand NuovoCommand { get; private set; }
        public DelegateCommand AggiornaCommand { get; private set; }
        public DelegateCommand CancellaCommand { get; private set; }

        /// <summary>
        /// Search text for the main list, passed unchanged to GetAnagraficaOspiti by Visualizza. It
        /// starts empty rather than null. It also seeds the merge filter in Accorpa and the heading
        /// of the charges report.
        /// </summary>
        public string AnagraficaOspitiFiltro
        {
            get { return anagraficaospitifiltro; }
            set
            {
                anagraficaospitifiltro = value;
                OnPropertyChanged("AnagraficaOspitiFiltro");
            }
        }
        private string anagraficaospitifiltro = string.Empty;
        /// <summary>
        /// When this holds a non-zero id, Visualizza opens that single guest instead of loading the
        /// list. Esci sets it back to null.
        /// </summary>
        public int? AnagraficaOspitiId
        {
            get { return anagraficaospitiid; }
            set
            {
                anagraficaospitiid = value;
                OnPropertyChanged("AnagraficaOspitiId");
            }
        }
        /// <summary>
        /// Guest being edited or viewed. Save, delete, history, merge and family searches all read
        /// it.
        /// </summary>
        private GestioneAnagrafica.Model.Anagrafica anagraficaospiticorrente;
        private ObservableCollection<Anagrafica> listaanagraficaospiti;
        private ObservableCollection<Listini> listalistini;
        private ObservableCollection<Arrangiamenti> listaarrangiamenti;
        private ObservableCollection<ClientiFornitori> listaclientifornitori;
        private int? anagraficaospitiid;

        public GestioneAnagrafica.Model.Anagrafica AnagraficaOspitiCorrente
        {
            get { return anagraficaospiticorrente; }
            set
            {
                anagraficaospiticorrente = value;
                OnPropertyChanged("AnagraficaOspitiCorrente");
            }
        }
        public ObservableCollection<Anagrafica> ListaAnagraficaOspiti
        {
            get { return listaanagraficaospiti; }
            set
            {
                listaanagraficaospiti = value;
                OnPropertyChanged("ListaAnagraficaOspiti");
            }
        }

        /// <summary>
        /// Listini, arrangements, payment types and clients/suppliers are loaded once by the
        /// constructor and never reloaded here.
        /// </summary>
        public ObservableCollection<Listini> ListaListini
        {
            get { return listalistini; }
            set
            {
                listalistini = value;
                OnPropertyChanged("ListaListini");
            }
        }

        public ObservableCollection<Arrangiamenti> ListaArrangiamenti
        {
            get { return listaarrangiamenti; }
            set
            {
                listaarrangiamenti = value;
                OnPropertyChanged("ListaArrangiamenti");
            }
        }

        public ObservableCollection<ClientiFornitori> ListaClientiFornitori
        {
            get { return listaclientifornitori; }
            set
            {
                listaclientifornitori = value;
                OnPropertyChanged("ListaClientiFornitori");
            }
        }


        /// <summary>
        /// Fixed lookup tables, loaded once in the constructor under the codes SESSO and
        /// TIPIDOCUMENTI.
        /// </summary>
        public ObservableCollection<Tabelle> ListaSesso { get; set; }
        public ObservableCollection<Tabelle> ListaTipiDocumenti { get; set; }
        /// <summary>
        /// Data access for this screen. Most loads and saves go through it, apart from the static
        /// GestioneAnagraficaProvider, GestoreTabelle and search-provider calls.
        /// </summary>
        AnagraficaOspitiProvider provider;

        private ObservableCollection<Tipiincassi> listatipiincassi;

        public ObservableCollection<Tipiincassi> ListaTipiincassi
        {
            get { return listatipiincassi; }
            set
            {
                listatipiincassi = value;
                OnPropertyChanged("ListaTipiincassi");
            }
        }

        /// <summary>
        /// Unfiltered result of the last vehicle search. VisualizzaVeicoliFiltro copies it into
        /// ListaAnagraficaVeicoli and then narrows that copy by make and plate.
        /// </summary>
        private ObservableCollection<Anagrafica> listaanagraficaveicolicompleta;

        public ObservableCollection<Anagrafica> ListaAnagraficaVeicoliCompleta
        {
            get { return listaanagraficaveicolicompleta; }
            set
            {
                listaanagraficaveicolicompleta = value;
                OnPropertyChanged("ListaAnagraficaVeicoliCompleta");
            }
        }

        private ObservableCollection<Anagrafica> listaanagraficaveicoli;

        public ObservableCollection<Anagrafica> ListaAnagraficaVeicoli
        {
            get { return listaanagraficaveicoli; }
            set
            {
                listaanagraficaveicoli = value;
                OnPropertyChanged("ListaAnagraficaVeicoli");
            }
        }

        /// <summary>
        /// Case-insensitive substring filter on the vehicle make. An empty value skips it.
        /// </summary>
        private string anagraficaospitifiltroveicolo;

        public string AnagraficaOspitiFiltroVeicolo
        {
            get { return anagraficaospitifiltroveicolo; }
            set
            {
                anagraficaospitifiltroveicolo = value;
                OnPropertyChanged("AnagraficaOspitiFiltroVeicolo");
            }
        }
        /// <summary>
        /// Case-insensitive substring filter on the plate. An empty value skips it.
        /// </summary>
        private string anagraficaospitifiltrotarga;

        public string AnagraficaOspitiFiltroTarga
        {
            get { return anagraficaospitifiltrotarga; }
            set
            {
                anagraficaospitifiltrotarga = value;
                OnPropertyChanged("AnagraficaOspitiFiltroTarga");
            }
        }


        private bool swsoloincasa;

        /// <summary>
        /// Restricts the vehicle and birthday searches to guests in house on the work date. It and
        /// swInCasaAl exclude each other: turning one on turns the other off. Turning it on also
        /// changes the birthday start label and hides whatever is bound to VisibilitaAuguri.
        /// Turning it off shows that part again.
        /// </summary>
        public bool swSoloInCasa
        {
            get { return swsoloincasa; }
            set
            {
                swsoloincasa = value;
                OnPropertyChanged("swSoloInCasa");

                if (swsoloincasa)
                {
                    LabelAuguri = "Giorno e mese rif.";
                    VisibilitaAuguri = Visibility.Hidden;
                }
                else
                {
                    LabelAuguri = "Giorno e mese iniz.";
                    VisibilitaAuguri = Visibility.Visible;
                }

                // Example: with swInCasaAl on, ticking this sets swInCasaAl to false. That setter
                // then finds the pair no longer both true and stops, so the two setters do not
                // call each other back and forth.
                if (swSoloInCasa == true && swInCasaAl == true)
                {
                    swInCasaAl = false;
                    OnPropertyChanged("swInCasaAl");
                }
            }
        }

        private bool swincasaal;

        /// <summary>
        /// Vehicle search for guests in house on DataFiltro instead of the work date. It only takes
        /// effect when DataFiltro is set.
        /// </summary>
        public bool swInCasaAl
        {
            get { return swincasaal; }
            set
            {
                swincasaal = value;
                OnPropertyChanged("swInCasaAl");

                if (swSoloInCasa == true && swInCasaAl == true)
                {
                    swSoloInCasa = false;
                    OnPropertyChanged("swSoloInCasa");
                }
            }
        }


        private int giornofiltro;

        /// <summary>
        /// Start day of the birthday range, or the single day used by the in-house birthday search.
        /// VisualizzaAuguri and StampaVeicoli overwrite it from the work date.
        /// </summary>
        public int GiornoFiltro
        {
            get { return giornofiltro; }
            set
            {
                giornofiltro = value;
                OnPropertyChanged("GiornoFiltro");
            }
        }

        private int mesefiltro;

        /// <summary>
        /// Start month, paired with GiornoFiltro and reset by the same two methods.
        /// </summary>
        public int MeseFiltro
        {
            get { return mesefiltro; }
            set
            {
                mesefiltro = value;
                OnPropertyChanged("MeseFiltro");
            }
        }

        /// <summary>
        /// Result of the birthday search, printed by StampaAuguri.
        /// </summary>
        private ObservableCollection<Anagrafica> listaanagraficaauguri;

        public ObservableCollection<Anagrafica> ListaAnagraficaAuguri
        {
            get { return listaanagraficaauguri; }
            set
            {
                listaanagraficaauguri = value;
                OnPropertyChanged("ListaAnagraficaAuguri");
            }
        }


        private ObservableCollection<Tabelle> listastatiprenotazione;

        public ObservableCollection<Tabelle> ListaStatiPrenotazione
        {
            get { return listastatiprenotazione; }
            set
            {
                listastatiprenotazione = value;
                OnPropertyChanged("ListaStatiPrenotazione");
            }
        }

        private ObservableCollection<Prenotazioni> listastorico;

        public ObservableCollection<Prenotazioni> ListaStorico
        {
            get { return listastorico; }
            set
            {
                listastorico = value;
                OnPropertyChanged("ListaStorico");
            }
        }

        private ObservableCollection<Tabelle> listalivelli;

        public ObservableCollection<Tabelle> ListaLivelli
        {
            get { return listalivelli; }
            set
            {
                listalivelli = value;
                OnPropertyChanged("ListaLivelli");
            }
        }

        private ObservableCollection<Tabelle> listalivellifiltro;

        public ObservableCollection<Tabelle> ListaLivelliFiltro
        {
            get { return listalivellifiltro; }
            set
            {
                listalivellifiltro = value;
                OnPropertyChanged("ListaLivelliFiltro");
            }
        }


        /// <summary>
        /// Starts with the text that the true branch of swSoloInCasa sets. VisualizzaAuguri turns
        /// that switch on before the page is shown, so label and switch agree from the start.
        /// </summary>
        private string labelauguri = "Giorno e mese rif.";

        public string LabelAuguri
        {
            get { return labelauguri; }
            set
            {
                labelauguri = value;
                OnPropertyChanged("LabelAuguri");
            }
        }

        private Visibility visibilitaauguri = Visibility.Hidden;

        public Visibility VisibilitaAuguri
        {
            get { return visibilitaauguri; }
            set
            {
                visibilitaauguri = value;
                OnPropertyChanged("VisibilitaAuguri");
            }
        }


        private int giornofine;

        /// <summary>
        /// End day of the birthday range. Zero means it is not set: VisualizzaAuguriFiltro then
        /// uses the start day, and StampaAuguri prints a single date.
        /// </summary>
        public int GiornoFine
        {
            get { return giornofine; }
            set
            {
                giornofine = value;
                OnPropertyChanged("GiornoFine");
            }
        }

        private int mesefine;

        /// <summary>
        /// End month. Zero falls back to MeseFiltro in VisualizzaAuguriFiltro.
        /// </summary>
        public int MeseFine
        {
            get { return mesefine; }
            set
            {
                mesefine = value;
                OnPropertyChanged("MeseFine");
            }
        }

        private int totaleveicoli;

        /// <summary>
        /// Number of rows in ListaAnagraficaVeicoli after the make and plate filters.
        /// </summary>
        public int TotaleVeicoli
        {
            get { return totaleveicoli; }
            set
            {
                totaleveicoli = value;
                OnPropertyChanged("TotaleVeicoli");
            }
        }

        private ObservableCollection<GestioneAnagrafica.Model.Anagrafica> listaanagraficafamiliari;

        /// <summary>
        /// Filled by both CercaFamiliari and CercaCollegati, so it holds whichever search ran last.
        /// </summary>
        public ObservableCollection<GestioneAnagrafica.Model.Anagrafica> ListaAnagraficaFamiliari
        {
            get { return listaanagraficafamiliari; }
            set
            {
                listaanagraficafamiliari = value;
                OnPropertyChanged("ListaAnagraficaFamiliari");
            }
        }

        private GestioneAnagrafica.Model.Anagrafica anagraficacapofamiglia;

        /// <summary>
        /// First record returned by CercaFamiliari. That method removes it from
        /// ListaAnagraficaFamiliari before opening the window.
        /// </summary>
        public GestioneAnagrafica.Model.Anagrafica AnagraficaCapofamiglia
        {
            get { return anagraficacapofamiglia; }
            set
            {
                anagraficacapofamiglia = value;
                OnPropertyChanged("AnagraficaCapofamiglia");
            }
        }


        /// <summary>
        /// Predicate used by ListaAnagraficaAccorpabiliView. Items that are not Anagrafica are
        /// hidden.
        /// </summary>
        private bool ListaAnagraficaAccorpabiliViewFiltro(object item)
        {
            Anagrafica p = item as Anagrafica;
            if (p == null)
                return false;

            if (!string.IsNullOrEmpty(FiltroAnagraficaAccorpabili))
            {
                // The match is a case-insensitive substring match on RagionprineVane. An empty or
                // null filter lets every guest through.
                if (!p.RagionprineVane.ToUpper().Contains(FiltroAnagraficaAccorpabili.ToUpper()))
                    return false;
            }

            return true;
        }

        /// <summary>
        /// Default view over ListaAnagraficaAccorpabili. It stays null until Accorpa creates it.
        /// </summary>
        public ICollectionView ListaAnagraficaAccorpabiliView;

        /// <summary>
        /// Setting this reassigns the view's Filter, which makes the view test every item again. It
        /// therefore needs ListaAnagraficaAccorpabiliView to exist already.
        /// </summary>
        public string FiltroAnagraficaAccorpabili
        {
            get { return filtroanagraficaaccorpabili; }
            set
            {
                filtroanagraficaaccorpabili = value;
                ListaAnagraficaAccorpabiliView.Filter = ListaAnagraficaAccorpabiliViewFiltro;
                OnPropertyChanged("FiltroAnagraficaAccorpabili");
            }
        }
        private string filtroanagraficaaccorpabili = null;

        private ObservableCollection<Anagrafica> listaanagraficaaccorpabili;

        /// <summary>
        /// Guests that may be merged into the current one: the loaded list minus the current guest.
        /// </summary>
        public ObservableCollection<Anagrafica> ListaAnagraficaAccorpabili
        {
            get { return listaanagraficaaccorpabili; }
            set
            {
                listaanagraficaaccorpabili = value;
                OnPropertyChanged("ListaAnagraficaAccorpabili");
            }
        }

        private ObservableCollection<AnagraficaEmail> listaanagraficaemail;

        /// <summary>
        /// Rows for the email exports and the labels. ExportEmail and GestioneEtichette empty it
        /// before opening their windows, and CaricaEmail or CaricaEtichette fill it.
        /// </summary>
        public ObservableCollection<AnagraficaEmail> ListaAnagraficaEmail
        {
            get { return listaanagraficaemail; }
            set
            {
                listaanagraficaemail = value;
                OnPropertyChanged("ListaAnagraficaEmail");
            }
        }


        private DateTime? datainizio;

        /// <summary>
        /// Start of the date range passed to CaricaEmail and CaricaEtichette. It may be null.
        /// </summary>
        public DateTime? DataInizio
        {
            get { return datainizio; }
            set
            {
                datainizio = value;
                OnPropertyChanged("DataInizio");
            }
        }

        private DateTime? datafine;

        /// <summary>
        /// End of that range, passed on in the same way.
        /// </summary>
        public DateTime? DataFine
        {
            get { return datafine; }
            set
            {
                datafine = value;
                OnPropertyChanged("DataFine");
            }
        }

        private bool swpartenza;

        /// <summary>
        /// Flag forwarded to the provider by CaricaEmail, together with the date range.
        /// </summary>
        public bool swPartenza
        {
            get { return swpartenza; }
            set
            {
                swpartenza = value;
                OnPropertyChanged("swPartenza");
            }
        }

        private DateTime? datafiltro;

        /// <summary>
        /// Date used by the swInCasaAl vehicle search and the vehicle print heading.
        /// </summary>
        public DateTime? DataFiltro
        {
            get { return datafiltro; }
            set
            {
                datafiltro = value;
                OnPropertyChanged("DataFiltro");
            }
        }

        private ObservableCollection<Lingue> listalingue;

        public ObservableCollection<Lingue> ListaLingue
        {
            get { return listalingue; }
            set
            {
                listalingue = value;
                OnPropertyChanged("ListaLingue");
            }
        }

        private bool swincludiesclusioniprivacy;

        /// <summary>
        /// Flag forwarded to the provider by CaricaEmail.
        /// </summary>
        public bool swIncludiEsclusioniPrivacy
        {
            get { return swincludiesclusioniprivacy; }
            set
            {
                swincludiesclusioniprivacy = value;
                OnPropertyChanged("swIncludiEsclusioniPrivacy");
            }
        }

        /// <summary>
        /// Loads every lookup list, wires the commands, then runs Visualizza. With a null id and an
        /// empty filter, Visualizza fills ListaAnagraficaOspiti from an unfiltered search. The
        /// lookups must be set first, because the level filter in Visualizza reads
        /// ListaLivelliFiltro.
        /// </summary>
        public AnagraficaOspitiVVM(AnagraficaOspitiProvider provider)
        {
            this.provider = provider;

            ListaSesso = GestoreTabelle.GetTabelle("SESSO");
            ListaTipiDocumenti = Libreria.GestioneTabelle.GestoreTabelle.GetTabelle("TIPIDOCUMENTI");
            ListaListini = this.provider.GetListini();
            ListaArrangiamenti = this.provider.GetArrangiamenti();
            ListaTipiincassi = this.provider.GetTipiincassi();
            ListaClientiFornitori = RicercaClientiFornitoriProvider.GetClientiFornitori();


            EsciCommand = new DelegateCommand((o) => Esci(), (o) => true);
            ChiudiCommand = new DelegateCommand((o) => Chiudi(), (o) => true);
            NuovoCommand = new DelegateCommand((o) => Nuovo(), (o) => true);
            // Save and delete are enabled only as CanAggiorna and CanCancella allow. The other
            // three commands are always enabled.
            AggiornaCommand = new DelegateCommand((o) => Aggiorna(), (o) => CanAggiorna());
            CancellaCommand = new DelegateCommand((o) => Cancella(), (o) => CanCancella());

            ListaStatiPrenotazione = GestoreTabelle.GetTabelle("STATOPRENOT");
            ListaLivelli = GestoreTabelle.GetTabelle("TIPOANAGRAFICA", OrdineTabelle.NessunOrdine, ValoreNullo.NessunValore);
            // The filter gets bridator own collection, so ticking levels here does not change
            // ListaLivelli. The items themselves are the same objects.
            ListaLivelliFiltro = new ObservableCollection<Tabelle>(ListaLivelli);

            ListaLingue = RicercaComuneProvider.ListaLingue;

            Visualizza();
        }

        /// <summary>
        /// Starts a blank guest with a default subject type and sex and both consents off, then
        /// pushes the detail page. It cannot be saved until a first and last name are entered.
        /// </summary>
        public void Nuovo()
        {
            AnagraficaOspitiCorrente = new Anagrafica();
            AnagraficaOspitiCorrente.TipoSoggetto = "01";
            AnagraficaOspitiCorrente.Sesso = "M";
            AnagraficaOspitiCorrente.swConsensoMarketing = false;
            AnagraficaOspitiCorrente.swConsensoMessaggi = false;
            VediPage();
        }

        /// <summary>
        /// Either lists guests or opens one, then applies the level filter. Example: an id that
        /// IsNullOrZero treats as empty runs the list search on AnagraficaOspitiFiltro. An id of
        /// 125 loads guest 125 and pushes the detail page. If no guest 125 exists, it shows a
        /// message and returns before the level filter.
        /// </summary>
        public void Visualizza()
        {
            if ((FunzioniNumeriche.IsNullOrZero(AnagraficaOspitiId)))
            {
                ListaAnagraficaOspiti = provider.GetAnagraficaOspiti(AnagraficaOspitiFiltro);
            }
            else
            {
                GestioneAnagrafica.Model.Anagrafica bo = GestioneAnagraficaProvider.GetAnagrafica((int)AnagraficaOspitiId);
                if (bo == null)
                {
                    MessageBox.Show("Id inesistente!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                    return;
                }

                AnagraficaOspitiCorrente = bo;
                VediPage();

            }

            //Filtro livelli
            if (ListaLivelliFiltro.Count(x => x.Selezionato) != 0)
            {
                foreach (Anagrafica item in ListaAnagraficaOspiti)
                {
                    item.Selezionato = true;

                    string livello = item.Livello;
                    if (string.IsNullOrEmpty(livello))
                        livello = "NORMALE";

                    if (!ListaLivelliFiltro.First(x => x.Codice == livello).Selezionato)
                        item.Selezionato = false;
                }

                // Assigning a new collection raises the change notification for the bound list.
                ListaAnagraficaOspiti = new ObservableCollection<Anagrafica>(ListaAnagraficaOspiti.Where(x => x.Selezionato == true));
            }
        }



        /// <summary>
        /// A guest can be saved only when both first and last name are filled in. Null counts as
        /// empty.
        /// </summary>
        public bool CanAggiorna()
        {
            if (AnagraficaOspitiCorrente == null)
                return false;

            return ((!string.IsNullOrEmpty(AnagraficaOspitiCorrente.Nome) &&
                     !string.IsNullOrEmpty(AnagraficaOspitiCorrente.Cognome)));
        }


        /// <summary>
        /// Sends the current guest to the provider. The list is not reloaded here; Esci does that
        /// when the list page comes back on top.
        /// </summary>
        public void Aggiorna()
        {
            provider.Aggiorna(AnagraficaOspitiCorrente);
        }


        /// <summary>
        /// Only a guest with a non-zero Id can be deleted.
        /// </summary>
        public bool CanCancella()
        {
            if (AnagraficaOspitiCorrente == null)
                return false;

            return AnagraficaOspitiCorrente.Id != 0;
        }

        /// <summary>
        /// Asks for confirmation with No as the default button. After a successful delete it leaves
        /// through Esci, which refreshes the list. If the provider returns false, the page stays
        /// open.
        /// </summary>
        public void Cancella()
        {
            if (MessageBox.Show("Confermi la cancellazione dell'anagrafica ospite?",
                InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo,
                MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;

            if (provider.Cancella(AnagraficaOspitiCorrente))
                Esci();
        }

        public void VediPage()
        {
            InfoPage.VediPage<UCAnagraficaOspiti>(ListaUC, this);
        }

        /// <summary>
        /// Closes the whole AnagraficaOspiti page, not just the top screen in ListaUC.
        /// </summary>
        private void Chiudi()
        {
            InfoGlobali.ChiudiPagina("AnagraficaOspiti");
        }

        /// <summary>
        /// Set by ModificaAnagraficaEsterno. When another screen opened this one to edit a single
        /// guest, leaving closes everything instead of going back to a list.
        /// </summary>
        bool swrichiamosterno = false;
        /// <summary>
        /// Clears the id first, so the next Visualizza lists guests instead of reopening the same
        /// one. It then pops the top page and, if the list page is now on top, reloads it so that
        /// edits and deletions show.
        /// </summary>
        public void Esci()
        {
            if (!swrichiamosterno)
            {
                AnagraficaOspitiId = null;

                InfoPage.EsciPage(ListaUC);
                UserControl uc = ListaUC.Peek();

                if (uc is UCAnagraficaOspitiVisualizza)
                    Visualizza();
            }
            else
                Chiudi();
        }

        /// <summary>
        /// Resets both filters and the result, switches to in-house-today mode, pushes the vehicle
        /// page and runs the first search. Setting swSoloInCasa to true already clears swInCasaAl,
        /// so the next line only confirms that.
        /// </summary>
        internal void VisualizzaVeicoli()
        {
            AnagraficaOspitiFiltroVeicolo = string.Empty;
            AnagraficaOspitiFiltroTarga = string.Empty;
            ListaAnagraficaVeicoli = new ObservableCollection<Anagrafica>();

            swSoloInCasa = true;
            swInCasaAl = false;

            InfoPage.VediPage<UCAnagraficaOspitiVisualizzaVeicoli>(ListaUC, this);

            VisualizzaVeicoliFiltro();
        }

        /// <summary>
        /// Chooses the source from the switches: guests in house on the work date, guests in house
        /// on DataFiltro, or else every guest with a make or a plate. Example: swSoloInCasa off,
        /// swInCasaAl on and DataFiltro null fall through to the third source. The make and plate
        /// filters then narrow the result one after the other.
        /// </summary>
        internal void VisualizzaVeicoliFiltro()
        {
            if (swSoloInCasa)
                ListaAnagraficaVeicoliCompleta = provider.GetAnagraficaVeicoliInCasa(VarieHotel.GetObviTix().DataLavoro, swSoloInCasa);
            else if (swInCasaAl && !FunzioniNumeriche.IsNullOrZero(DataFiltro))
                ListaAnagraficaVeicoliCompleta = provider.GetAnagraficaVeicoliInCasa((DateTime)DataFiltro, swSoloInCasa);
            else
                ListaAnagraficaVeicoliCompleta = new ObservableCollection<Anagrafica>(provider.GetAnagraficaOspiti("").Where(x => (x.Veicolo != null && x.Veicolo != "") || x.VeicoloTarga != null && x.VeicoloTarga != ""));

            // A copy, so that narrowing it leaves the complete list untouched.
            ListaAnagraficaVeicoli = new ObservableCollection<Anagrafica>(ListaAnagraficaVeicoliCompleta);

            if (!string.IsNullOrEmpty(AnagraficaOspitiFiltroVeicolo))
                ListaAnagraficaVeicoli = new ObservableCollection<Anagrafica>(ListaAnagraficaVeicoli.Where(x => x.Veicolo != null && x.Veicolo.ToUpper().Contains(AnagraficaOspitiFiltroVeicolo.ToUpper())));

            if (!string.IsNullOrEmpty(AnagraficaOspitiFiltroTarga))
                ListaAnagraficaVeicoli = new ObservableCollection<Anagrafica>(ListaAnagraficaVeicoli.Where(x => x.VeicoloTarga != null && x.VeicoloTarga.ToUpper().Contains(AnagraficaOspitiFiltroTarga.ToUpper())));

            TotaleVeicoli = ListaAnagraficaVeicoli.Count();
        }

        /// <summary>
        /// Seeds the start day and month from the work date, empties the result, switches to
        /// in-house mode, pushes the birthday page and runs the first search.
        /// </summary>
        internal void VisualizzaAuguri()
        {
            GiornoFiltro = VarieHotel.GetObviTix().DataLavoro.Day;
            MeseFiltro = VarieHotel.GetObviTix().DataLavoro.Month;

            ListaAnagraficaAuguri = new ObservableCollection<Anagrafica>();

            swSoloInCasa = true;

            InfoPage.VediPage<UCAnagraficaOspitiVisualizzaAuguri>(ListaUC, this);

            VisualizzaAuguriFiltro();
        }

        /// <summary>
        /// In in-house mode, asks the provider for birthdays on GiornoFiltro/MeseFiltro among
        /// guests present on the work date, with no level filter. Otherwise it filters all guests
        /// by a day-month range and then by level.
        /// </summary>
        internal void VisualizzaAuguriFiltro()
        {
            if (swSoloInCasa)
                ListaAnagraficaAuguri = provider.GetAnagraficaAuguriInCasa(GiornoFiltro, MeseFiltro, VarieHotel.GetObviTix().DataLavoro);
            else
            {
                int giorno = GiornoFine;
                int mese = MeseFine;

                // A zero end day or month falls back to the start. An empty end therefore gives a
                // one-day range: with start 10/3 and no end, only births on 10 March pass.
                if (giorno == 0)
                    giorno = GiornoFiltro;

                if (mese == 0)
                    mese = MeseFiltro;

                // The range test has three clauses. Example with start 10/3 and end 20/5: a birth
                // in April passes the first clause, 15 March the second, and 20 May the third. 9
                // March fails because it is before day 10, and 21 May fails because it is after
                // day 20.
                ListaAnagraficaAuguri = new ObservableCollection<Anagrafica>(provider.GetAnagraficaOspiti("")
                    .Where(x => x.DataNascita.HasValue
                        && ((x.DataNascita.Value.Month > MeseFiltro && x.DataNascita.Value.Month < mese)
                        || (x.DataNascita.Value.Month == MeseFiltro && x.DataNascita.Value.Day >= giornofiltro && (x.DataNascita.Value.Month != mese || x.DataNascita.Value.Day <= giorno))
                        || (x.DataNascita.Value.Month == mese && x.DataNascita.Value.Month != MeseFiltro && x.DataNascita.Value.Day <= giorno))));



                //Filtro livelli
                if (ListaLivelliFiltro.Count(x => x.Selezionato) != 0)
                {
                    foreach (Anagrafica item in ListaAnagraficaAuguri)
                    {
                        item.Selezionato = true;

                        string livello = item.Livello;
                        if (string.IsNullOrEmpty(livello))
                            livello = "NORMALE";

                        if (!ListaLivelliFiltro.First(x => x.Codice == livello).Selezionato)
                            item.Selezionato = false;
                    }

                    ListaAnagraficaAuguri = new ObservableCollection<Anagrafica>(ListaAnagraficaAuguri.Where(x => x.Selezionato == true));
                }

            }
        }

        /// <summary>
        /// Loads the current guest's booking history and pushes the history page only if there is
        /// at least one booking. With none, nothing changes on screen. AnalisiAddebiti later reads
        /// this same ListaStorico.
        /// </summary>
        internal void VisualizzaStorico()
        {
            ListaStorico = provider.CaricaStorico(AnagraficaOspitiCorrente.Id, ListaStatiPrenotazione);

            if (ListaStorico.Count() == 0)
                return;

            InfoPage.VediPage<UCAnagraficaOspitiVisualizzaStorico>(ListaUC, this);
        }

        /// <summary>
        /// Pops only the top page and reloads nothing, unlike Esci.
        /// </summary>
        internal void EsciPageSecondaria()
        {
            InfoPage.EsciPage(ListaUC);
        }

        /// <summary>
        /// Merges other guests into the current one. The user picks them in a dialog, and each pick
        /// is then passed to GestioneAnagraficaProvider.Accorpa with the current guest as the
        /// target.
        /// </summary>
        public void Accorpa()
        {
            // Candidates come from the list loaded by the last search, so a guest outside that
            // search cannot be picked.
            ListaAnagraficaAccorpabili = new ObservableCollection<Anagrafica>(ListaAnagraficaOspiti.Where(x => x.Id != AnagraficaOspitiCorrente.Id));

            // Clears marks left by the level filter or an earlier merge, so only guests ticked in
            // this dialog are merged.
            foreach (var item in ListaAnagraficaAccorpabili.Where(x => x.Selezionato))
                item.Selezionato = false;

            // The view must be created before FiltroAnagraficaAccorpabili is set, because bridator
            // setter writes the view's Filter.
            ListaAnagraficaAccorpabiliView = CollectionViewSource.GetDefaultView(ListaAnagraficaAccorpabili);
            FiltroAnagraficaAccorpabili = AnagraficaOspitiFiltro;

            WPFAnagraficaOspitiAccorpa wpf = new WPFAnagraficaOspitiAccorpa(this);
            wpf.ShowDialog();

            // Closing the dialog with nothing ticked ends the merge without asking anything.
            if (ListaAnagraficaAccorpabili.Count(x => x.Selezionato) == 0)
                return;

            bool swDifferentiDati = false;

            swDifferentiDati = true;

            if (swDifferentiDati == false)
            {
                MessageBox.Show("Non tutti gli elementi sono accorpabili");
                return;
            }

            if (MessageBox.Show("Confermi?", InfoGlobali.TitoloMessaggio, MessageBoxButton.OKCancel,
                MessageBoxImage.Question, MessageBoxResult.OK) == MessageBoxResult.Cancel)
                return;

            // The wait cursor covers the whole loop, which makes one merge call per ticked guest.
            Mouse.OverrideCursor = Cursors.Wait;

            foreach (var item in ListaAnagraficaAccorpabili.Where(x => x.Selezionato))
                GestioneAnagraficaProvider.Accorpa(item.Id, AnagraficaOspitiCorrente.Id);

            Mouse.OverrideCursor = Cursors.Arrow;

            MessageBox.Show("Operazione Completata");
        }

        /// <summary>
        /// Prints the birthday list sorted by full birth date, year included, then by name. Heading
        /// example: start 5/3 and GiornoFine 12, MeseFine 4 give "Elenco per auguri dal 05/03 al
        /// 12/04". With GiornoFine 0 the heading is "Elenco per auguri del 05/03".
        /// </summary>
        internal void StampaAuguri()
        {
            ObservableCollection<Anagrafica> listaauguri = new ObservableCollection<Anagrafica>(ListaAnagraficaAuguri.OrderBy(o => o.DataNascita).ThenBy(o => o.RagionprineVane));

            List<ParametriReport> listaparametri = new List<ParametriReport>();
            ParametriReport par = new ParametriReport();
            par.Nome = "Intestazione";

            par.Valore = "Elenco per auguri ";
            if (!FunzioniNumeriche.IsNullOrZero(GiornoFine))
                par.Valore += "dal " + GiornoFiltro.ToString("00") + "/" + MeseFiltro.ToString("00") + " al " + GiornoFine.ToString("00") + "/" + MeseFine.ToString("00");
            else
                par.Valore += "del " + GiornoFiltro.ToString("00") + "/" + MeseFiltro.ToString("00");

            listaparametri.Add(par);

            ElsatixRepo dr = new ElsatixRepo("AnagraficaOspiti", listaauguri, "StampaAuguri.rdlc", listaparametri);
            dr.ShowDialog();
        }

        /// <summary>
        /// Prints ListaAnagraficaVeicoli as filtered on screen. In in-house mode it writes the work
        /// date's day and month into GiornoFiltro and MeseFiltro, which the birthday screen shares,
        /// and uses them in the heading. With swInCasaAl and a date, the heading names that date.
        /// Otherwise it stays "Elenco veicoli ".
        /// </summary>
        internal void StampaVeicoli()
        {
            List<ParametriReport> listaparametri = new List<ParametriReport>();
            ParametriReport par = new ParametriReport();
            par.Nome = "Intestazione";

            par.Valore = "Elenco veicoli ";
            if (swSoloInCasa)
            {
                GiornoFiltro = VarieHotel.GetObviTix().DataLavoro.Day;
                MeseFiltro = VarieHotel.GetObviTix().DataLavoro.Month;

                par.Valore += "del " + GiornoFiltro.ToString("00") + "/" + MeseFiltro.ToString("00");
            }
            else if (swInCasaAl && DataFiltro != null)
                par.Valore += "in casa il " + ((DateTime)DataFiltro).ToShortDateString();

            listaparametri.Add(par);

            ElsatixRepo dr = new ElsatixRepo("AnagraficaOspiti", ListaAnagraficaVeicoli, "StampaVeicoli.rdlc", listaparametri);
            dr.ShowDialog();
        }

        /// <summary>
        /// Needs at least two records. The first is taken as head of family and removed, so the
        /// list holds only the others. With fewer than two it returns without opening the window.
        /// </summary>
        internal void CercaFamiliari()
        {
            ListaAnagraficaFamiliari = provider.CercaFamiliari(AnagraficaOspitiCorrente.Id);

            if (ListaAnagraficaFamiliari.Count() < 2)
                return;

            AnagraficaCapofamiglia = ListaAnagraficaFamiliari[0];
            ListaAnagraficaFamiliari.Remove(AnagraficaCapofamiglia);

            WPFAnagraficaOspitiFamiliari wpf = new WPFAnagraficaOspitiFamiliari(this);
            wpf.ShowDialog();
        }

        /// <summary>
        /// Reuses ListaAnagraficaFamiliari for linked guests. No head is split off, and a single
        /// record is enough to open the window.
        /// </summary>
        internal void CercaCollegati()
        {
            ListaAnagraficaFamiliari = provider.CercaCollegati(AnagraficaOspitiCorrente.Id);

            if (ListaAnagraficaFamiliari.Count() == 0)
                return;

            WPFAnagraficaOspitiCollegati wpf = new WPFAnagraficaOspitiCollegati(this);
            wpf.ShowDialog();
        }

        /// <summary>
        /// Starts the export with an empty list. The window fills it through CaricaEmail.
        /// </summary>
        internal void ExportEmail()
        {
            ListaAnagraficaEmail = new ObservableCollection<AnagraficaEmail>();
            WPFAnagraficaOspitiEmail wpf = new WPFAnagraficaOspitiEmail(this);
            wpf.ShowDialog();
        }

        /// <summary>
        /// Writes ListaAnagraficaEmail as CSV. The header and columns depend on
        /// InfoGlobali.LicenzaUso: two values have their own layouts, and every other value gets
        /// the default layout. Nothing is written when the list is empty or no file name is chosen.
        /// </summary>
        internal void GeneraFileEmail()
        {
            if (ListaAnagraficaEmail.Count() == 0)
                return;

            string file = Varie.SalvaFile("", "csv");
            if (string.IsNullOrEmpty(file))
                return;

            StreamWriter ws = new StreamWriter(file);

            string riga = string.Empty;

            if (InfoGlobali.LicenzaUso == "68")
                riga = "Title,First Name ,Last Name ,Email ,City,State,Country,Check In,Check Out,";
            else if (InfoGlobali.LicenzaUso == "22")
                riga = "Reservation ID,Check-in date, Check-out date, First name, Last name, Country, Mobile phone / phone, Reservation Status, Email";
            else
                riga = "PMS ID,First Name,Last Name,Email,Arrival,Departure,Language,Country,Room number,Room type";


            ws.WriteLine(riga);

            foreach (AnagraficaEmail item in ListaAnagraficaEmail)
            {
                // The first column is the guest Id, except under two LicenzaUso values, where
                // every row gets a fixed text instead.
                string codice = item.Id.ToString();

                if (InfoGlobali.LicenzaUso == "787")
                    codice = "Albergo Alfa";
                else if (InfoGlobali.LicenzaUso == "301")
                    codice = "Albergo Beta";

                // The language comes from the guest's language record. If none is found,
                // ComuneLegale decides it: a code not starting with Z gives IT, two specific Z
                // codes give FR and DE, and any other Z code gives EN. An empty ComuneLegale
                // leaves it empty.
                string lingua = string.Empty;

                if (item.IdLingua != null)
                {

                    Lingue l = RicercaComuneProvider.ListaLingue.FirstOrDefault(x => x.Id == item.IdLingua);
                    if (l != null)
                        lingua = l.Codice;
                }

                if (string.IsNullOrEmpty(lingua))
                {
                    if (!string.IsNullOrEmpty(item.ComuneLegale))
                    {
                        if (item.ComuneLegale.ToUpper().StartsWith("Z") == false)
                            lingua = "IT";
                        else
                        {
                            switch (item.ComuneLegale)
                            {
                                case "Z110":
                                    lingua = "FR";
                                    break;
                                case "Z112":
                                    lingua = "DE";
                                    break;
                                default:
                                    lingua = "EN";
                                    break;
                            }

                        }
                    }
                }


                // Each layout reads DataArrivo.Value and DataPartenza.Value, so every row needs
                // both dates. They are written in the current culture's short date format.
                if (InfoGlobali.LicenzaUso == "68")
                    riga = item.Titolo + "," + item.Nome + "," + item.Cognome + "," + item.IndirizzoEmail + "," + item.LuogoResidenza + "," + item.ProvinciaResidenza + "," + item.StatoResidenza + "," + item.DataArrivo.Value.ToShortDateString() + "," + item.DataPartenza.Value.ToShortDateString() + ",";
                else if (InfoGlobali.LicenzaUso == "22")
                    riga = codice + "," + item.DataArrivo.Value.ToShortDateString() + "," + item.DataPartenza.Value.ToShortDateString() + "," + item.Nome + "," + item.Cognome + "," +
                        item.StatoResidenza + "," + item.NumeroTelefono1 + ",CO," + item.IndirizzoEmail;
                else
                    riga = codice + "," +
                       item.Nome + "," +
                       item.Cognome + "," +
                       item.IndirizzoEmail + "," +
                       item.DataArrivo.Value.ToShortDateString() + "," +
                       item.DataPartenza.Value.ToShortDateString() + "," +
                       lingua + "," +
                       item.StatoResidenza + "," +
                       item.Camera + "," +
                       item.Tipologia;

                ws.WriteLine(riga);
            }

            // Flush and Close write out the buffered rows and release the file.
            ws.Flush();
            ws.Close();
        }

        /// <summary>
        /// Writes a fixed layout whatever LicenzaUso holds. It has the same empty-list and no-file
        /// exits as GeneraFileEmail.
        /// </summary>
        internal void EsportaFileEmail()
        {
            if (ListaAnagraficaEmail.Count() == 0)
                return;

            string file = Varie.SalvaFile("", "csv");
            if (string.IsNullOrEmpty(file))
                return;

            StreamWriter ws = new StreamWriter(file);

            string riga = string.Empty;

            riga = "Nome,Cognome,Data di nascita,Email ,Data arrivo,DataPartenza,Luogo residenza,Provincia residenza,Stato residenza ,Camera,Tipologia ";

            ws.WriteLine(riga);

            foreach (AnagraficaEmail item in ListaAnagraficaEmail)
            {
                riga = item.Nome + "," + item.Cognome + ",";

                // A missing date is written as a single space, so the row keeps the same column
                // count as the header.
                if (item.DataNascita == null)
                    riga += " ";
                else
                    riga += item.DataNascita.Value.ToShortDateString();

                riga += "," + item.IndirizzoEmail + ",";

                if (item.DataArrivo == null)
                    riga += " ";
                else
                    riga += item.DataArrivo.Value.ToShortDateString();

                riga += ",";
                if (item.DataPartenza == null)
                    riga += " ";
                else
                    riga += item.DataPartenza.Value.ToShortDateString();

                riga += "," + item.LuogoResidenza + "," + item.ProvinciaResidenza + "," + item.StatoResidenza + ","
                    + item.Camera + "," + item.Tipologia;

                ws.WriteLine(riga);
            }

            ws.Flush();
            ws.Close();
        }

        /// <summary>
        /// Replaces the export rows with the provider's result for the date range and the two
        /// switches.
        /// </summary>
        internal void CaricaEmail()
        {
            ListaAnagraficaEmail = provider.CaricaEmail(DataInizio, DataFine, swPartenza, swIncludiEsclusioniPrivacy);
        }

        internal void GestioneEtichette()
        {
            // Shares ListaAnagraficaEmail with the email export, so it clears rows left over from
            // there.
            ListaAnagraficaEmail = new ObservableCollection<AnagraficaEmail>();
            WPFAnagraficaOspitiEtichette wpf = new WPFAnagraficaOspitiEtichette(this);
            wpf.ShowDialog();
        }

        /// <summary>
        /// Labels use the date range and the level filter, not the departure and privacy switches.
        /// </summary>
        internal void CaricaEtichette()
        {
            ListaAnagraficaEmail = provider.CaricaEtichette(DataInizio, DataFine, ListaLivelliFiltro);
        }

        /// <summary>
        /// Builds one label per ticked row from the legal address fields, joined by the
        /// GestioneAnagrafica helpers. If no row is ticked, no window opens.
        /// </summary>
        internal void StampaEtichette()
        {
            ObservableCollection<Etichette> listaetichette = new ObservableCollection<Etichette>();

            foreach (AnagraficaEmail item in ListaAnagraficaEmail.Where(x => x.swSelezionato))
            {
                LibreriaModelStampe.Model.Etichette etichetta = new LibreriaModelStampe.Model.Etichette();
                etichetta.RagionprineVane = item.RagionprineVane;
                etichetta.Indirizzo = GestioneAnagrafica.Varie.IndirizzoComuneCompleto(item.TipologiaIndirizzoLegale, item.IndirizzoLegale, item.NumeroCivicoLegale);
                etichetta.Localita = GestioneAnagrafica.Varie.DescrizioneComuneCompleta(item.CapLegale, item.ComuneLegale, item.LocalitaLegale);

                listaetichette.Add(etichetta);
            }

            if (listaetichette.Count == 0)
                return;
            WPFStampaEtichette wpf = new WPFStampaEtichette(listaetichette);
            wpf.ShowDialog();
        }

        /// <summary>
        /// Analyses charges on the bookings in ListaStorico, so VisualizzaStorico must have loaded
        /// them first. The heading quotes the current search text, not the guest's name.
        /// </summary>
        internal void AnalisiAddebiti()
        {
            ObservableCollection<AnalisiAddebiti> listaanalisi = provider.CaricaAnalisiAddebiti(ListaStorico);

            List<ParametriReport> listaparametri = new List<ParametriReport>();
            ParametriReport par = new ParametriReport();
            par.Nome = "Intestazione";
            par.Valore = "Analisi addebiti ospite " + AnagraficaOspitiFiltro + " e suoi collegati";
            listaparametri.Add(par);

            ElsatixRepo dr = new ElsatixRepo("AnagraficaOspiti", listaanalisi, "AnalisiAddebiti.rdlc", listaparametri);
            dr.ShowDialog();
        }


        /// <summary>
        /// Entry point for other screens to edit one guest by id. It marks the external call so
        /// that Esci closes the page, loads all guests with an empty filter and picks the one with
        /// that id. If none matches, it shows a message and opens nothing.
        /// </summary>
        public void ModificaAnagraficaEsterno(int idanagrafica)
        {
            swrichiamosterno = true;

            AnagraficaOspitiFiltro = string.Empty;
            ListaAnagraficaOspiti = provider.GetAnagraficaOspiti(AnagraficaOspitiFiltro);
            AnagraficaOspitiCorrente = listaanagraficaospiti.FirstOrDefault(x => x.Id == idanagrafica);
            if (AnagraficaOspitiCorrente == null)
            {
                MessageBox.Show("Impossibile individuare l'anagrafica ospite");
                return;
            }

            VediPage();
        }
    }
}
