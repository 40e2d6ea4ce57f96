/*
 * Backs the set of pages that maintain warehouse document types: it loads the document list and
 * every lookup list, opens an edit page for a new, edited or duplicated record, and saves or
 * deletes that record through DocumentiMagazzinoProvider. ItemCorrente is the single record that
 * all the pages bind to. NuovoItem tells the provider whether to insert or update it. Opening a
 * record goes through VediPageGestione, which pushes the first page onto ListaUC, builds fresh
 * commands and fills the shared Pannello with one button per page. EsciPageGestione reverses this:
 * it reloads the list, pops the page, disposes the commands and rebuilds the filtered view.
 * Pannello, ListaUC and UCDMAD are assigned from outside and must be set before the methods that
 * use them run.
 */
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using Controlli;
using Controlli.Command;
using DocumentiMagazzino.DataAccess;
using DocumentiMagazzino.Model;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaMagazzino.Model;
using LibreriaMagazzino.DataAccess;
using Main;
using System;
using System.Windows.Controls;
using System.Collections.Generic;
using System.Windows;
using GestioneAnagrafica.DataAccess;
using System.Windows.Data;
using Documentimagazzino = DocumentiMagazzino.Model.Documentimagazzino;
using Lineavenditeacquisti = DocumentiMagazzino.Model.Lineavenditeacquisti;
using Stampantiruoli = DocumentiMagazzino.Model.Stampantiruoli;

namespace DocumentiMagazzino.VVModel
{
    public class DocumentiMagazzinoVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Stack of pages handed to InfoPage on every page change, so the InfoPage calls that open,
        /// switch and leave pages all push onto or pop from this same stack.
        /// </summary>
        public Stack<UserControl> ListaUC;
        public event PropertyChangedEventHandler PropertyChanged;
        private Documentimagazzino itemcorrente;
        private double altezzapannello;
        private bool swordine;
        private int numerorighedefault;
        /// <summary>
        /// Assigned from outside; ctrAltriDati reads and sets its controls directly, so it must
        /// refer to the live "Altri Dati" page before ctrAltriDati is called.
        /// </summary>
        public UCDocumentiMagazzinoAltriDati UCDMAD;
        private ObservableCollection<Causalicontabili> listacausalidocumento;
        private ObservableCollection<Documentimagazzino> listadocumentimagazzino;
        private ObservableCollection<Documentimagazzino> elencodocumentimagazzino;
        /// <summary>
        /// True from Aggiungi or Duplica until the first successful Aggiorna, and passed to
        /// provider.Aggiorna on each save. VediPageGestione reads it to decide whether the page
        /// buttons start enabled.
        /// </summary>
        public bool NuovoItem = false;
        private Visibility swregistratorecassavisibility;
        private bool swregistratorecassaenable;
        private Visibility swdocumentivisibility;
        private bool swdocumentienable;
        private Visibility swcomodatovisibility;
        private bool swcomodatoenable;
        private int numerorighecomodatodefault;

        /// <summary>
        /// Null or empty means no text filter, so ListaDocumentoMagazzinoFiltro accepts every
        /// non-null row.
        /// </summary>
        private string filtrodocumentomagazzino = null;
        DocumentiMagazzinoProvider provider;
        /// <summary>
        /// Default view over the current ListaDocumentiMagazzino instance. It has to be fetched
        /// again whenever that instance is replaced, as EsciPageGestione does after LetturaTabella.
        /// </summary>
        public ICollectionView ListaDocumentoMagazzinoView;
        /// <summary>
        /// Shared button bar assigned from outside. CreaPannello, VediPageGestione, Aggiungi and
        /// Aggiorna all use it without a null check, so it must be set before a record is opened.
        /// </summary>
        public PannelloBottoni Pannello { get; set; }
        /// <summary>
        /// Replaced rather than edited in place by Aggiungi, Modifica and Duplica. The change
        /// notification makes the bound pages rebind to the new instance.
        /// </summary>
        public Documentimagazzino ItemCorrente
        {
            get { return itemcorrente; }
            set { itemcorrente = value; OnPropertyChanged("ItemCorrente"); }
        }
	    public double AltezzaPannello
	    {
		    get { return altezzapannello; }
		    set { altezzapannello=value;
                OnPropertyChanged("AltezzaPannello");
            }
	    }
        /// <summary>
        /// False only when the request type is "C". ctrOrdinePrezzo recomputes it, so it follows
        /// ItemCorrente only when that method is called.
        /// </summary>
        public bool swOrdine
        {
            get { return swordine; }
            set
            {
                swordine = value;
                OnPropertyChanged("swOrdine");
            }
        }
        /// <summary>
        /// The print row count that the print type would use by default. NumeroRighe recomputes it
        /// each time and never takes it from the record.
        /// </summary>
        public int NumeroRigheDefault
        {
            get { return numerorighedefault; }
            set
            {
                numerorighedefault = value;
                OnPropertyChanged("NumeroRigheDefault");
            }
        }
        public ObservableCollection<Tabelle> ListaTipoRichiesta { get; set; }
        public ObservableCollection<Tabelle> ListaTipoDocumenti { get; set; }
        public ObservableCollection<Tabelle> ListaGiornaleMagazzino { get; set; }
        public ObservableCollection<Tabelle> ListaAggiornamento { get; set; }
        public ObservableCollection<Tabelle> ListaCostoUltimo { get; set; }
        public ObservableCollection<Tabelle> ListaCalcoloPrezzi { get; set; }
        public ObservableCollection<Tabelle> ListaTipoNumerazione { get; set; }
        public ObservableCollection<Tabelle> ListaTrasportoCura { get; set; }
        public ObservableCollection<Tabelle> ListaDataRegistrazione { get; set; }
        public ObservableCollection<Tabelle> ListaTipoDocumentoStampa { get; set; }
        public ObservableCollection<Tabelle> ListaTipoIntestazioneDocumento { get; set; }
        public ObservableCollection<Tabelle> ListaControlloFido { get; set; }
        public ObservableCollection<Tabelle> ListaTipoRigo { get; set; }
        public ObservableCollection<Tabelle> ListaLotti { get; set; }
        public ObservableCollection<Tabelle> ListaTipiBuoni { get; set; }
        public ObservableCollection<Tabelle> ListaTipoDocumentiFE { get; set; }
        public ObservableCollection<Tabelle> ListaFocus { get; set; }
        /// <summary>
        /// Filled by LetturaTabella, so it is reloaded both at construction and each time a page is
        /// left.
        /// </summary>
        public ObservableCollection<Stampantiruoli> ListaRT { get; set; }
        public ObservableCollection<Tabellesian> ListaCausaliSian { get; set; }
        public ObservableCollection<Lineavenditeacquisti> ListaLnVenditeAcquisti { get; set; }
        /// <summary>
        /// Subset of ListaLnVenditeAcquisti that RichiamoAltriDati rebuilds on each visit to "Altri
        /// Dati". The last entry is always a blank item.
        /// </summary>
        public ObservableCollection<Lineavenditeacquisti> ElencoLnVenditeAcquisti { get; set; }
        public ObservableCollection<Causalitrasporto> ElencoCausaliTrasporto { get; set; }
        public ObservableCollection<Causalicontabili> ListaCausaliContabili { get; set; }
        /// <summary>
        /// Starts as null and stays null until RichiamoAltriDati runs. ctrAltriDati depends on it
        /// already having been built.
        /// </summary>
        public ObservableCollection<Causalicontabili> ListaCausaliDocumento
        {
            get { return listacausalidocumento; }
            set
            {
                listacausalidocumento = value;
                OnPropertyChanged("ListaCausaliDocumento");
            }
        }
        /// <summary>
        /// Causals with no VAT register. They are filtered once in the constructor and are not
        /// refreshed later.
        /// </summary>
        public ObservableCollection<Causalicontabili> ListaCausaliIncpag { get; set; }
        public ObservableCollection<ClientiFornitori> ListaClientiFornitori { get; set; }
        public ObservableCollection<Documentimagazzino> ListaDocumentiMagazzino
        {
            get { return listadocumentimagazzino; }
            set
            {
                listadocumentimagazzino = value;
                OnPropertyChanged("ListaDocumentiMagazzino");
            }
        }
        /// <summary>
        /// In Aggiungi this is the same instance as ListaDocumentiMagazzino. In Modifica it is a
        /// new list of every document except the one being edited, matched by Id.
        /// </summary>
        public ObservableCollection<Documentimagazzino> ElencoDocumentiMagazzino
        {
            get { return elencodocumentimagazzino; }
            set
            {
                elencodocumentimagazzino = value;
                OnPropertyChanged("ElencoDocumentiMagazzino");
            }
        }
        /// <summary>
        /// Recreated by every VediPageGestione and disposed by EsciPageGestione. The setter raises
        /// no change notification, so the page is shown before the new instances are assigned.
        /// </summary>
        public DelegateCommand DuplicaCommand { get; private set; }
        public DelegateCommand AggiornaCommand { get; private set; }
        public DelegateCommand CancellaCommand { get; private set; }
        /// <summary>
        /// Read by LetturaTabella and by the constructor's "AF" filter. It is reloaded on every
        /// LetturaTabella call.
        /// </summary>
        public Dgmagazzino DGMagazzino { get; set; }
        public ObservableCollection<Tabelleaccise> ListaUtfRegistri { get; set; }
        public ObservableCollection<Tabelleaccise> ListaUtfDocumenti { get; set; }
        public ObservableCollection<Tabelleaccise> ListaUtfCausaliCarico { get; set; }
        public ObservableCollection<Tabelleaccise> ListaUtfCausaliScarico { get; set; }
        public ObservableCollection<Tabelleaccise> ListaUtfTipoMovimenti { get; set; }
        public ObservableCollection<Tabelleaccise> ListaUtfTipoRichiesta { get; set; }
        public ObservableCollection<Tabelleaccise> ListaUtfStoccaggio { get; set; }
        /// <summary>
        /// NumeroRighe sets this together with swRegistratoreCassaEnable, and always to the
        /// opposite of the swDocumenti pair: print type "RC" shows the register settings, and every
        /// other type shows the document settings.
        /// </summary>
        public Visibility swRegistratoreCassaVisibility
        {
            get { return swregistratorecassavisibility; }
            set
            {
                swregistratorecassavisibility = value;
                OnPropertyChanged("swRegistratoreCassaVisibility");
            }
        }
        public bool swRegistratoreCassaEnable
        {
            get { return swregistratorecassaenable; }
            set
            {
                swregistratorecassaenable = value;
                OnPropertyChanged("swRegistratoreCassaEnable");
            }
        }
        public Visibility swDocumentiVisibility
        {
            get { return swdocumentivisibility; }
            set
            {
                swdocumentivisibility = value;
                OnPropertyChanged("swDocumentiVisibility");
            }
        }
        public bool swDocumentiEnable
        {
            get { return swdocumentienable; }
            set
            {
                swdocumentienable = value;
                OnPropertyChanged("swDocumentiEnable");
            }
        }

        public ObservableCollection<Tabelle> ListaCom { get; set; }
        public ObservableCollection<Tabelle> ListaBaud { get; set; }
        public ObservableCollection<Tabelle> ListaParity { get; set; }
        public ObservableCollection<Tabelle> ListaDataBits { get; set; }
        public ObservableCollection<Tabelle> ListaStopBit { get; set; }
        public ObservableCollection<Tabelle> ListaHandshake { get; set; }
        /// <summary>
        /// Shown and enabled only when the print type is "DDT". NumeroRighe hides it again for
        /// every other type.
        /// </summary>
        public Visibility swComodatoVisibility
        {
            get { return swcomodatovisibility; }
            set
            {
                swcomodatovisibility = value;
                OnPropertyChanged("swComodatoVisibility");
            }
        }
        public bool swComodatoEnable
        {
            get { return swcomodatoenable; }
            set
            {
                swcomodatoenable = value;
                OnPropertyChanged("swComodatoEnable");
            }
        }
        public int NumeroRigheComodatoDefault
        {
            get { return numerorighecomodatodefault; }
            set
            {
                numerorighecomodatodefault = value;
                OnPropertyChanged("NumeroRigheComodatoDefault");
            }
        }
        /// <summary>
        /// Setting this reassigns the view's Filter, which makes the view evaluate every row again.
        /// It needs ListaDocumentoMagazzinoView to exist, and that is only true once the
        /// constructor has finished.
        /// </summary>
        public string FiltroDocumentoMagazzino
        {
            get { return filtrodocumentomagazzino; }
            set
            {
                filtrodocumentomagazzino = value;
                ListaDocumentoMagazzinoView.Filter = new Predicate<Object>(ListaDocumentoMagazzinoFiltro);
                OnPropertyChanged("FiltroDocumentoMagazzino");
            }
        }

        /// <summary>
        /// Shows a row when the filter is empty, or when bridator Descrizione contains the filter text,
        /// ignoring case. For example, filter "ddt" matches "DDT vendita".
        /// </summary>
        private bool ListaDocumentoMagazzinoFiltro(object item)
        {
            // The direct cast throws for an item of any other type. A null item passes the cast
            // and is rejected on the next line.
            Documentimagazzino Riga = (Documentimagazzino)item;
            if (Riga == null) return false;
            else
            {
                if (!String.IsNullOrEmpty(FiltroDocumentoMagazzino))
                    if (!Riga.Descrizione.ToUpper().Contains(FiltroDocumentoMagazzino.ToUpper()))
                        return false;
            }
            return true;
        }
        /// <summary>
        /// The order of steps matters here. LetturaTabella must run first, because it loads
        /// DGMagazzino, which the "AF" filter further down reads. The collection view is created
        /// last, once ListaDocumentiMagazzino holds bridator final, already filtered instance.
        /// </summary>
        public DocumentiMagazzinoVVM(DocumentiMagazzinoProvider provider)
        {
            this.provider = provider;
            LetturaTabella();
            ListaLnVenditeAcquisti = provider.GetlnVenditeAcquisti();
            ElencoCausaliTrasporto = provider.GetCausaliTrasporto();
            ListaCausaliContabili = provider.GetCausaliContabili();
            // Only causals whose RegistroIVA is null are kept here. The full list stays in
            // ListaCausaliContabili for RichiamoAltriDati to filter by register.
            ListaCausaliIncpag = new ObservableCollection<Causalicontabili>(ListaCausaliContabili.Where(x => x.RegistroIVA == null));
            ListaCausaliSian = LibreriaMagazzino.DataAccess.Sian.GetTabellesian("01", true);
            ListaClientiFornitori = GestioneAnagrafica.DataAccess.RicercaClientiFornitoriProvider.GetClientiFornitori();
            // The codes "C", "F" and "D" drive the switches in ctrOrdinePrezzo, ctrAltriDati and
            // RichiamoAltriDati. Any other code follows their default branches.
            ListaTipoRichiesta = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaTipoRichiesta.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "C", Descrizione = "Cliente" });
            ListaTipoRichiesta.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "F", Descrizione = "Fornitore" });
            ListaTipoRichiesta.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "D", Descrizione = "Deposito" });
            // This list is loaded with ValoreNullo.No, unlike the print-type lists, and it must
            // contain an "INT" entry for Aggiungi to succeed.
            ListaTipoDocumenti = Libreria.GestioneTabelle.GestoreTabelle.GetTabelle("DOCMAG", OrdineTabelle.AlfaNumerico, ValoreNullo.No);
            ListaGiornaleMagazzino = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            // Many of the lists below start with an entry whose Codice is null. Choosing it leaves
            // the bound field null, and its Descrizione is what the user sees for that choice.
            ListaGiornaleMagazzino.Add(new Libreria.GestioneTabelle.Tabelle { Codice = null, Descrizione = "non aggiorna" });
            ListaGiornaleMagazzino.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "E", Descrizione = "Entrata" });
            ListaGiornaleMagazzino.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "U", Descrizione = "Uscita" });
            ListaAggiornamento = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaAggiornamento.Add(new Libreria.GestioneTabelle.Tabelle { Codice = null, Descrizione = " " });
            ListaAggiornamento.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "+", Descrizione = "Somma" });
            ListaAggiornamento.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "-", Descrizione = "Sottrae" });
            ListaAggiornamento.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "0", Descrizione = "Azzera" });
            ListaAggiornamento.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "S", Descrizione = "Sostituisce" });
            ListaCostoUltimo = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaCostoUltimo.Add(new Libreria.GestioneTabelle.Tabelle { Codice = null, Descrizione = " " });
            ListaCostoUltimo.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "0", Descrizione = "Azzera" });
            ListaCostoUltimo.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "S", Descrizione = "Sostituisce" });
            ListaCalcoloPrezzi = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaCalcoloPrezzi.Add(new Libreria.GestioneTabelle.Tabelle { Codice = null, Descrizione = " " });
            ListaCalcoloPrezzi.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "1", Descrizione = "Costo ultimo - Costo medio - Costo medio ponderato" });
            ListaCalcoloPrezzi.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "2", Descrizione = "Costo ultimo - Costo medio ponderato - Costo medio" });
            ListaCalcoloPrezzi.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "3", Descrizione = "Costo medio - Costo ultimo - Costo medio ponderato" });
            ListaCalcoloPrezzi.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "4", Descrizione = "Costo medio - Costo medio ponderato - Costo ultimo" });
            ListaCalcoloPrezzi.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "5", Descrizione = "Costo medio ponderato - Costo ultimo - Costo medio" });
            ListaCalcoloPrezzi.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "6", Descrizione = "Costo medio ponderato - Costo medio - Costo ultimo" });
            ListaTipoNumerazione = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaTipoNumerazione.Add(new Libreria.GestioneTabelle.Tabelle { Codice = null, Descrizione = " " });
            ListaTipoNumerazione.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "A", Descrizione = "Automatica" });
            ListaTipoNumerazione.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "M", Descrizione = "Manuale" });
            ListaTipoNumerazione.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "V", Descrizione = "Variabile" });
            ListaTrasportoCura = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaTrasportoCura.Add(new Libreria.GestioneTabelle.Tabelle { Codice = null, Descrizione = " " });
            ListaTrasportoCura.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "D", Descrizione = "Destinatario" });
            ListaTrasportoCura.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "M", Descrizione = "Mittente" });
            ListaTrasportoCura.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "V", Descrizione = "Vettore" });
            ListaDataRegistrazione = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaDataRegistrazione.Add(new Libreria.GestioneTabelle.Tabelle { Codice = null, Descrizione = " " });
            ListaDataRegistrazione.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "D", Descrizione = "Data documento" });
            ListaDataRegistrazione.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "F", Descrizione = "Fine mese" });
            ListaDataRegistrazione.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "M", Descrizione = "Richiesta data" });
            ListaTipoIntestazioneDocumento = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaTipoIntestazioneDocumento.Add(new Libreria.GestioneTabelle.Tabelle { Codice = null, Descrizione = "Nessuna intestazione" });
            ListaTipoIntestazioneDocumento.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "L", Descrizione = "Solo logo" });
            ListaTipoIntestazioneDocumento.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "C", Descrizione = "Con logo" });
            ListaTipoIntestazioneDocumento.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "Z", Descrizione = "Senza Logo" });
            ListaTipiBuoni = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaTipiBuoni.Add(new Libreria.GestioneTabelle.Tabelle { Codice = null, Descrizione = "Nessuna stampa" });
            ListaTipiBuoni.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "A5", Descrizione = "Formato A5" });
            ListaTipiBuoni.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "CU", Descrizione = "Rotolo (Custom)" });
            ListaControlloFido = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaControlloFido.Add(new Libreria.GestioneTabelle.Tabelle { Codice = null, Descrizione = "Nessun controllo" });
            ListaControlloFido.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "S", Descrizione = "Solo avviso" });
            ListaControlloFido.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "B", Descrizione = "Bloccante" });
            ListaControlloFido.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "P", Descrizione = "Consenti sblocco" });
            // These three lists come from numbered tables loaded with ValoreNullo.Si. The one for
            // electronic invoicing types then drops every entry whose Sottotipo is "S".
            ListaTipoDocumentoStampa = Libreria.GestioneTabelle.GestoreTabelle.GetTabelle(113, OrdineTabelle.AlfaNumerico, ValoreNullo.Si);
            ListaTipoRigo = Libreria.GestioneTabelle.GestoreTabelle.GetTabelle(72, OrdineTabelle.AlfaNumerico, ValoreNullo.Si);
            ListaTipoDocumentiFE = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>(Libreria.GestioneTabelle.GestoreTabelle.GetTabelle(138, OrdineTabelle.AlfaNumerico, ValoreNullo.Si).Where(x => x.Sottotipo != "S"));
            // While the current date is earlier than the fixed cutoff, only electronic invoicing
            // types with an Id below the fixed threshold stay in the list. From the cutoff onward
            // the whole list is offered.
            if (DateTime.Now.Date < new DateTime(2020, 10, 01))
                ListaTipoDocumentiFE = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>(ListaTipoDocumentiFE.Where(x => x.Id < 39046));
            ListaLotti = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaLotti.Add(new Libreria.GestioneTabelle.Tabelle { Codice = null, Descrizione = "Non gestito" });
            ListaLotti.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "+", Descrizione = "Somma" });
            ListaLotti.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "-", Descrizione = "Sottrae" });
            ListaLotti.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "C", Descrizione = "Carico nuovo lotto" });
            ListaFocus = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaFocus.Add(new Libreria.GestioneTabelle.Tabelle { Codice = null, Descrizione = "Non gestito" });
            ListaFocus.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "P", Descrizione = "Primo rigo" });
            ListaFocus.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "N", Descrizione = "Nuovo rigo" });
            ListaCom = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaCom.Add(new Libreria.GestioneTabelle.Tabelle { Codice = null, Descrizione = "Nessuna" });
            // Runs for indice 1 to 30, so the list holds "Nessuna" plus Com1 through Com30, which
            // is 31 entries. Each Codice is the bare number, for example "7" for "Com7".
            for (int indice=1;indice<31;indice++)
            {
                ListaCom.Add(new Libreria.GestioneTabelle.Tabelle { Codice = indice.ToString(), Descrizione = "Com"+indice.ToString() });
            }
            // Each baud rate is stored as text, with the same value in Codice and Descrizione.
            // That gives 18 rates plus the "Nessuna" entry.
            ListaBaud = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaBaud.Add(new Libreria.GestioneTabelle.Tabelle { Codice = null, Descrizione = "Nessuna" });
            ListaBaud.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "75", Descrizione = "75" });
            ListaBaud.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "110", Descrizione = "110" });
            ListaBaud.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "134", Descrizione = "134" });
            ListaBaud.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "150", Descrizione = "150" });
            ListaBaud.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "300", Descrizione = "300" });
            ListaBaud.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "600", Descrizione = "600" });
            ListaBaud.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "1200", Descrizione = "1200" });
            ListaBaud.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "1800", Descrizione = "1800" });
            ListaBaud.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "2400", Descrizione = "2400" });
            ListaBaud.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "4800", Descrizione = "4800" });
            ListaBaud.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "7200", Descrizione = "7200" });
            ListaBaud.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "9600", Descrizione = "9600" });
            ListaBaud.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "14400", Descrizione = "14400" });
            ListaBaud.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "19200", Descrizione = "19200" });
            ListaBaud.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "38400", Descrizione = "38400" });
            ListaBaud.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "57600", Descrizione = "57600" });
            ListaBaud.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "115200", Descrizione = "115200" });
            ListaBaud.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "128000", Descrizione = "128000" });
            ListaParity = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaParity.Add(new Libreria.GestioneTabelle.Tabelle { Codice = null, Descrizione = "Nessuna" });
            ListaParity.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "0", Descrizione = "None" });
            ListaParity.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "1", Descrizione = "Odd" });
            ListaParity.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "2", Descrizione = "Even" });
            ListaParity.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "3", Descrizione = "Mark" });
            ListaParity.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "4", Descrizione = "Space" });
            ListaDataBits = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaDataBits.Add(new Libreria.GestioneTabelle.Tabelle { Codice = null, Descrizione = "Nessuna" });
            ListaDataBits.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "4", Descrizione = "4" });
            ListaDataBits.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "5", Descrizione = "5" });
            ListaDataBits.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "6", Descrizione = "6" });
            ListaDataBits.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "7", Descrizione = "7" });
            ListaDataBits.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "8", Descrizione = "8" });
            ListaStopBit = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaStopBit.Add(new Libreria.GestioneTabelle.Tabelle { Codice = null, Descrizione = "Nessuna" });
            ListaStopBit.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "0", Descrizione = "None" });
            ListaStopBit.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "1", Descrizione = "1" });
            ListaStopBit.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "2", Descrizione = "2" });
            ListaHandshake = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaHandshake.Add(new Libreria.GestioneTabelle.Tabelle { Codice = null, Descrizione = "Nessuna" });
            ListaHandshake.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "0", Descrizione = "None" });
            ListaHandshake.Add(new Libreria.GestioneTabelle.Tabelle { Codice = "1", Descrizione = "XonXoff" });

            // Uses the same rule as LetturaTabella: type "AF" stays offered only when sezionali
            // are in use and the visibility level is 9. Any other combination removes it from both
            // type lists.
            if (DGMagazzino.UtilizzoSezionali != true || InfoGlobali.LivelloVisibilita != 9)
            {
                ListaTipoDocumenti = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>(ListaTipoDocumenti.Where(x => x.Codice != "AF"));
                ListaTipoDocumentoStampa = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>(ListaTipoDocumentoStampa.Where(x => x.Codice != "AF"));
            }
            // The excise tables are loaded once per instance, each by its table code. Unlike the
            // document list, they are not reloaded by LetturaTabella.
            ListaUtfRegistri = LibreriaMagazzino.DataAccess.Accise.GetTabelleaccise("TA15", true);
            ListaUtfDocumenti = LibreriaMagazzino.DataAccess.Accise.GetTabelleaccise("TA05", true);
            ListaUtfTipoMovimenti = LibreriaMagazzino.DataAccess.Accise.GetTabelleaccise("TA07", true);
            ListaUtfCausaliCarico = LibreriaMagazzino.DataAccess.Accise.GetTabelleaccise("TA21C", true);
            ListaUtfCausaliScarico = LibreriaMagazzino.DataAccess.Accise.GetTabelleaccise("TA21S", true);
            ListaUtfTipoRichiesta = LibreriaMagazzino.DataAccess.Accise.GetTabelleaccise("TA01", true);
            ListaUtfStoccaggio = LibreriaMagazzino.DataAccess.Accise.GetTabelleaccise("TA16", true);
            // The view is taken only after every reassignment of ListaDocumentiMagazzino. Taking
            // it earlier would bind it to an instance the list no longer holds.
            ListaDocumentoMagazzinoView = CollectionViewSource.GetDefaultView(ListaDocumentiMagazzino);
        }
        private void LetturaTabella()
        {
            // Called by the constructor and by EsciPageGestione. Every call replaces ListaRT,
            // ListaDocumentiMagazzino and DGMagazzino with fresh instances.
            ListaRT = provider.LeggiRegistratoreCassa();
            ListaDocumentiMagazzino = provider.GetDocumentiMagazzino();
            DGMagazzino = ArchiviProvider.GetDgMagazzino();
            // Rows of type "AF" survive only when UtilizzoSezionali is true and LivelloVisibilita
            // equals 9. For example, a user at level 5 never sees them, even with sezionali in
            // use.
            if (DGMagazzino.UtilizzoSezionali != true || InfoGlobali.LivelloVisibilita != 9)     // Visibile ai soli Admin
                ListaDocumentiMagazzino = new ObservableCollection<Documentimagazzino>(ListaDocumentiMagazzino.Where(x => x.TipoDocumento != "AF"));
        }
        private bool AbilitaAggiornaCommand()
        {
            // This command check changes state: it clears and then sets IsDuplicate on the current
            // record, so the flag follows the latest evaluation.
            ItemCorrente.IsDuplicate = false;
            // Counts the other rows with the same Codice. Only rows in ListaDocumentiMagazzino are
            // compared, and the record's own row is skipped by Id. Example: a saved row with
            // Codice "DDT" and Id 5, and a new record with Codice "DDT" and Id 0, give a count of
            // 1. The check then returns false and marks the record as a duplicate.
            int Contatore = ListaDocumentiMagazzino.Where(x => x.Codice == ItemCorrente.Codice && x.Id != ItemCorrente.Id).Count();     // Cerca duplicati
            bool valida = ItemCorrente.IsValid;
            if (Contatore != 0)
            {
                valida = false;
                ItemCorrente.IsDuplicate = true;
            }
            return valida;
        }
        /// <summary>
        /// Only a saved record (Id not 0) can be deleted. It also cannot be deleted while another
        /// document type points to it as bridator bill-of-materials load causal, bridator unload causal or
        /// bridator linked document.
        /// </summary>
        private bool AbilitaCancellaCommand()
        {
            // The initial true is overwritten right away. From here on, each reference check can
            // only turn the result to false, never back to true.
            bool valida=true;
            if (ItemCorrente.Id != 0)
                valida = true;
            else
                valida = false;
            // Example: if the current record has Id 12 and any row has
            // IdCausaleCaricoDistintaBase, IdCausaleScaricoDistintaBase or DocumentoCollegato
            // equal to 12, deletion is disabled.
            if (ListaDocumentiMagazzino.Where(x => x.IdCausaleCaricoDistintaBase == ItemCorrente.Id).Count() != 0)     
                valida = false;
            if (ListaDocumentiMagazzino.Where(x => x.IdCausaleScaricoDistintaBase == ItemCorrente.Id).Count() != 0)
                valida = false;
            if (ListaDocumentiMagazzino.Where(x => x.DocumentoCollegato == ItemCorrente.Id).Count() != 0)
                valida = false;
            return valida;
        }
        private bool AbilitaDuplicaCommand()
        {
            // Duplicating is allowed only for a record that has already been saved, meaning its Id
            // is not 0.
            if (ItemCorrente.Id != 0)
                return true;
            else
                return false;
        }
        protected void OnPropertyChanged(string propertyName)
        {
            // Raises the event only when at least one handler is attached. Each property setter
            // passes its own name as a literal string.
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        /// <summary>
        /// Starts a new record. Bridator type defaults to "INT" and bridator transport causal to the one
        /// marked as default, if any. First() throws when the type list has no "INT". The page
        /// buttons stay disabled until the first save, so the other pages cannot be opened for an
        /// unsaved record.
        /// </summary>
        public void Aggiungi()  
        {
            ItemCorrente = new Documentimagazzino();
            ItemCorrente.TipoDocumento = ListaTipoDocumenti.Where(x => x.Codice == "INT").First().Codice;
            Causalitrasporto CausaleTrasporto= ElencoCausaliTrasporto.Where(x => x.swDefault == true).FirstOrDefault();
            if (CausaleTrasporto != null)
                ItemCorrente.IdCausaleTrasporto = CausaleTrasporto.Id;
            ElencoDocumentiMagazzino = new ObservableCollection<Documentimagazzino>();
            ElencoDocumentiMagazzino = ListaDocumentiMagazzino;
            // This must be set before VediPageGestione, which enables the panel as !NuovoItem. The
            // next line disables it again after VediPageGestione has run.
            NuovoItem = true;
            VediPageGestione();
            Pannello.IsEnabled = false;
        }

        /// <summary>
        /// Edits a clone, so the list keeps bridator values until the save succeeds and the list is
        /// reloaded.
        /// </summary>
        public void Modifica(object documentoselezionato)
        {
            // Modifica works on a clone, so edits left unsaved when leaving the page never reach
            // the listed row. Leaving the page also reloads the list from the provider.
            ItemCorrente = (((Documentimagazzino)documentoselezionato).Clone()) as Documentimagazzino;
            // Only the edited record is excluded, matched by Id. All other documents stay
            // available in ElencoDocumentiMagazzino.
            ElencoDocumentiMagazzino = new ObservableCollection<Documentimagazzino>(ListaDocumentiMagazzino.Where(x => x.Id !=ItemCorrente.Id));
            NuovoItem = false;
            VediPageGestione();
        }

        public void Aggiorna()
        {
            // When the provider reports failure, the method returns at once. The page stays open
            // with the user's edits, and NuovoItem is unchanged.
            if (!provider.Aggiorna(ItemCorrente, NuovoItem))
                return;
            // A disabled panel means a new record whose first save just succeeded. The user stays
            // on the page, the record stops being new and the page buttons open up. An enabled
            // panel means an existing record, so the page is left and the list is reloaded.
            if (Pannello.IsEnabled)
                EsciPageGestione();
            else
            {
                NuovoItem = false;
                Pannello.IsEnabled = true;
            }
        }

        public void Cancella()
        {
            // The dialog's default button is No. Only an explicit Yes goes on to the provider.
            MessageBoxResult Result = MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No);
            if (Result == MessageBoxResult.No)
                return;
            // When the provider reports failure, the page stays open. On success, EsciPageGestione
            // reloads the list, so the deleted row disappears.
            if (!provider.Cancella(ItemCorrente))
                return;
            EsciPageGestione();
        }

        public void Duplica()
        {
            // Works on a clone of the current record with Codice cleared and Id set to 0, so the
            // next save inserts a new row instead of updating the source. Example: duplicating
            // "DDT" with Id 5 gives a new record with Codice "" and Id 0. The duplicate check then
            // needs a fresh code.
            Documentimagazzino Cloneitem = new Documentimagazzino();
            Cloneitem= (Documentimagazzino)ItemCorrente.Clone();
            Cloneitem.Codice = "";
            ItemCorrente = new Documentimagazzino();
            ItemCorrente = Cloneitem;
            ItemCorrente.Id = 0;
            // The panel state is left as it is. Duplicating a saved record therefore keeps the
            // panel enabled, and the first save of the copy leaves the page through
            // EsciPageGestione.
            NuovoItem = true;
        }
        internal void ctrOrdinePrezzo()
        {
            // Starts from true and turns false only for request type "C". In that case it also
            // clears OrdineCalcoloPrezzo, so a customer document keeps no price calculation order.
            swOrdine = true;
            if (ItemCorrente.TipoRichiesta == "C")
            {
                swOrdine = false;
                ItemCorrente.OrdineCalcoloPrezzo = null;
            }
        }
        internal void ctrAltriDati()
        {
            // Depends on UCDMAD being assigned and on ListaCausaliDocumento having been built by
            // RichiamoAltriDati. The combo boxes get the subsets prepared there.
            UCDMAD.cmbLinea.IsEnabled = true;
            UCDMAD.cmbLinea.Visibility = Visibility.Visible;
            switch (ItemCorrente.TipoRichiesta)
            {
                case "C":
                    UCDMAD.lblLinea.Content = "Linea Vendita";
                    break;
                case "F":
                    UCDMAD.lblLinea.Content = "Linea Acquisti";
                    break;
                default:
                    UCDMAD.lblLinea.Content = "Linea Vendita";
                    break;
            }
            UCDMAD.cmbLinea.ItemsSource = ElencoLnVenditeAcquisti;
            UCDMAD.cmbCauDoc.ItemsSource = ListaCausaliDocumento;
            // Selects the causal whose Id equals CausaleRegistrazioneDocumento. When no match
            // exists, the selection is null.
            UCDMAD.cmbCauDoc.SelectedItem = ListaCausaliDocumento.FirstOrDefault(x => x.Id == ItemCorrente.CausaleRegistrazioneDocumento);
            // For request type "D" the customer/supplier combo is disabled. This matches
            // RichiamoAltriDati, which clears IdClienteFisso for that type.
            if (ItemCorrente.TipoRichiesta == "D")
                UCDMAD.cmbClifor.IsEnabled = false;
        }
        internal void NumeroRighe()
        {
            // Resets every print-related flag to the defaults for a plain document first, so
            // switching away from "RC" or "DDT" hides those sections again.
            swRegistratoreCassaEnable = false;
            swRegistratoreCassaVisibility = Visibility.Hidden;
            swDocumentiEnable = true;
            swDocumentiVisibility = Visibility.Visible;
            if (ItemCorrente.TipoDocumentoStampa == "RC")
            {
                swRegistratoreCassaEnable = true;
                swRegistratoreCassaVisibility = Visibility.Visible;
                swDocumentiEnable = false;
                swDocumentiVisibility = Visibility.Hidden;
            }
            // The record's row count is filled from the print type's default only when it is null
            // or zero. A count the user has entered is kept.
            if (FunzioniNumeriche.IsNullOrZero(ItemCorrente.NumeroRigheStampa))
                ItemCorrente.NumeroRigheStampa = LibreriaMagazzino.StampaDocumenti.NumeroRighiDocumenti(ItemCorrente.TipoDocumentoStampa);
            // The default is recomputed from the print type on every call, whatever the record
            // holds.
            NumeroRigheDefault = (int)LibreriaMagazzino.StampaDocumenti.NumeroRighiDocumenti(ItemCorrente.TipoDocumentoStampa);
            swComodatoEnable = false;
            swComodatoVisibility = Visibility.Hidden;
            // Only "DDT" enables the second set of row settings. Its default count is read for the
            // print type "DDTC".
            if (ItemCorrente.TipoDocumentoStampa == "DDT")
            {
                swComodatoEnable = true;
                swComodatoVisibility = Visibility.Visible;
                NumeroRigheComodatoDefault = (int)LibreriaMagazzino.StampaDocumenti.NumeroRighiDocumenti("DDTC");
            }
        }
        internal void Stampa()
        {
            // Prints ListaDocumentiMagazzino itself, not the filtered view, so the text filter
            // does not narrow the report. The report window opens modally.
            ElsatixRepo ElsatixRepo = new ElsatixRepo("documentimagazzino", ListaDocumentiMagazzino, "DocumentiMagazzino.rdlc");
            ElsatixRepo.ShowDialog();
        }
        /// <summary>
        /// Reloads the list to pick up saved changes, then leaves the page. The old command
        /// instances are disposed because VediPageGestione creates new ones on each entry. The view
        /// and bridator filter are rebuilt because LetturaTabella replaced the list instance.
        /// </summary>
        public void EsciPageGestione()
        {
            LetturaTabella();
            InfoPage.EsciPage(ListaUC);
            AggiornaCommand.Dispose();
            CancellaCommand.Dispose();
            DuplicaCommand.Dispose();
            ListaDocumentoMagazzinoView = CollectionViewSource.GetDefaultView(ListaDocumentiMagazzino);
            ListaDocumentoMagazzinoView.Filter = new Predicate<Object>(ListaDocumentoMagazzinoFiltro);
        }
        public void VediPageGestione()
        {
            // The page is pushed before the commands and panel are built. Each entry replaces the
            // command instances that EsciPageGestione disposed.
            InfoPage.VediPage<UCDocumentiMagazzinoGestione>(ListaUC, this);
            DuplicaCommand = new DelegateCommand(o => Duplica(), o => AbilitaDuplicaCommand());
            AggiornaCommand = new DelegateCommand(o => Aggiorna(), o => AbilitaAggiornaCommand());
            CancellaCommand = new DelegateCommand(o => Cancella(), o => AbilitaCancellaCommand());
            // CreaPannello resets BottoneAttivo to "", so the active button must be set
            // afterwards.
            CreaPannello();
            Pannello.BottoneAttivo = "Anagrafica";
            // A new record starts with the page buttons disabled. Aggiorna enables them after the
            // first successful save.
            Pannello.IsEnabled = !NuovoItem;
        }
        internal void CreaPannello()
        {
            // The panel is emptied and refilled on every entry, so buttons never pile up across
            // repeated openings.
            Pannello.Svuota();
            if (Pannello.Visibility == Visibility.Collapsed)
                 Pannello.Visibility = Visibility.Visible;
            Pannello.BottoneAttivo = "";
            Pannello.AggiungiBottone("Anagrafica", RichiamoAnagrafica);
            Pannello.AggiungiBottone("Esistenze", RichiamoEsistenze);
            Pannello.AggiungiBottone("Indicatori", RichiamoIndicatori);
            Pannello.AggiungiBottone("Dati stampa", RichiamoDatiStampa);
            Pannello.AggiungiBottone("Altri Dati", RichiamoAltriDati);
            // The "Accise" button is added only when the module check passes for today's date.
            // Without it, that page cannot be reached from the panel.
            if (Varie.controlloattivazionemodulo(73, DateTime.Today) == true)
                Pannello.AggiungiBottone("Accise", RichiamoAccise);
        }
        private void RichiamoAnagrafica()
        {
            // Each button handler swaps the shown page on the same ListaUC stack and passes this
            // instance, so every page binds to the same ItemCorrente.
            InfoPage.CambiaPage<UCDocumentiMagazzinoGestione>(ListaUC, this);
        }
        private void RichiamoEsistenze()
        {
            InfoPage.CambiaPage<UCDocumentiMagazzinoEsistenze>(ListaUC, this);
        }
        private void RichiamoIndicatori()
        {
            InfoPage.CambiaPage<UCDocumentiMagazzinoIndicatori>(ListaUC, this);
        }
        private void RichiamoDatiStampa()
        {
            InfoPage.CambiaPage<UCDocumentiMagazzinoDatiStampa>(ListaUC, this);
        }
        private void RichiamoAltriDati()
        {
            // Both lists are rebuilt on every visit, so a change of request type since the last
            // visit is reflected here.
            ElencoLnVenditeAcquisti = new ObservableCollection<Lineavenditeacquisti>();
            ListaCausaliDocumento = new ObservableCollection<Causalicontabili>();
            switch (ItemCorrente.TipoRichiesta)
            {
                case "C":
                    // For "C": sales lines, and causals on the "V" or "C" registers. For "F":
                    // purchase lines, and causals on the "A" register. For any other code,
                    // including "D": sales lines, and causals on the "V" register only.
                    ElencoLnVenditeAcquisti = new ObservableCollection<Lineavenditeacquisti>(ListaLnVenditeAcquisti.Where(x => x.TipoLinea == "V"));
                    ListaCausaliDocumento = new ObservableCollection<Causalicontabili>(ListaCausaliContabili.Where(x => x.RegistroIVA == "V" || x.RegistroIVA == "C"));
                    break;
                case "F":
                    ElencoLnVenditeAcquisti = new ObservableCollection<Lineavenditeacquisti>(ListaLnVenditeAcquisti.Where(x => x.TipoLinea == "A"));
                    ListaCausaliDocumento = new ObservableCollection<Causalicontabili>(ListaCausaliContabili.Where(x => x.RegistroIVA == "A"));
                    break;
                default:
                    ElencoLnVenditeAcquisti = new ObservableCollection<Lineavenditeacquisti>(ListaLnVenditeAcquisti.Where(x => x.TipoLinea == "V"));
                    ListaCausaliDocumento = new ObservableCollection<Causalicontabili>(ListaCausaliContabili.Where(x => x.RegistroIVA == "V"));
                    break;
            }
            // A blank item is appended to each list, so the combo boxes offer an empty choice at
            // the end.
            ElencoLnVenditeAcquisti.Add(new Lineavenditeacquisti());
            ListaCausaliDocumento.Add(new Causalicontabili());
            // A deposit request keeps no fixed customer. The field is cleared before the page
            // opens, and ctrAltriDati also disables the combo.
            if (ItemCorrente.TipoRichiesta == "D")
                ItemCorrente.IdClienteFisso = null;
            // The page change comes last, so the page sees the lists and the cleared field as soon
            // as it is shown.
            InfoPage.CambiaPage<UCDocumentiMagazzinoAltriDati>(ListaUC, this);
        }
        private void RichiamoAccise()
        {
            InfoPage.CambiaPage<UCDocumentiMagazzinoAccise>(ListaUC, this);
        }
    }
}
