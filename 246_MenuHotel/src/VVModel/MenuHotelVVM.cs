/*
 * Drives a WPF hotel-menu screen: it loads facilities, courses, menus and dishes through
 * MenuHotelProvider, edits one menu (MenuCorrente) and its numbered rows (ListaPiattiMenu), and
 * prints it. Dialogs and pages receive this instance and work on its "current" properties
 * (MenuCorrente, RigomenuCorrente, PiattoCorrente, MenuStampaCorrente, MenuImpostazioniCorrente),
 * so those must be set before a dialog opens. Printing first saves the menu in Stampa, then
 * StampaMenu uses either a method found by reflection in a print library or a custom layout stored
 * in the "MENU"/"MENUDETT" parameter tables. The same tables are edited by the Impostazioni
 * methods. ModificaEsterno and AggiungiEsterno let another page open the editor directly, which
 * changes how Esci leaves.
 */
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaStampe.Model;
using MenuHotel.DataAccess;
using MenuHotel.Interfacce;
using MenuHotel.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Reflection;
using System.Windows;
using System.Windows.Controls;
using LibreriaModelStampe.Model;
using GestioneAnagrafica.Model;
using MenuHotel.VVModel;
using System.Windows.Data;
namespace MenuHotel.VVModel
{
    /// <summary>
    /// View model shared by the list, edit, settings and print views; it raises property
    /// notifications through the base class's OnPropertyChanged.
    /// </summary>
    public class MenuHotelVVM : ZENRELORModel
    {
        /***************** Definizione delle liste per le combo **********************/  
        public ICollectionView ListaMenuView;

        /// <summary>
        /// Combo source for the menu weekday; the constructor fills it with a blank entry (null
        /// code) followed by codes M0 to M6, starting from Sunday.
        /// </summary>
        public ObservableCollection<Tabelle> TipiMenu { get; set; }
        public ObservableCollection<Tabelle> Sale { get; set; }
        /// <summary>
        /// Combo source for lunch or dinner, codes "L" and "D", after a blank entry with a null
        /// code.
        /// </summary>
        public ObservableCollection<Tabelle> MenuPC { get; set; }
        /*****************************************************************************/
        /**
         * Gestore degli accessi al database
         */
        MenuHotelProvider provider;
        /*
         * Lista delle pagine di tipo UserControl, dove si puo navigare
         */
        public Stack<UserControl> ListaUC;
        /**************** Definizione delle variabili di stato ***********************/
        private ObservableCollection<Strutturericettive> listastrutture;
        /// <summary>
        /// Filled once in the constructor; its first element becomes StrutturaCorrente, so an empty
        /// result makes construction fail.
        /// </summary>
        public ObservableCollection<Strutturericettive> ListaStrutture {
            get { return listastrutture; }
            set
            {
                this.listastrutture = value;
                OnPropertyChanged("ListaStrutture");
            }
        }
        private Strutturericettive strutturacorrente;
        /// <summary>
        /// Its IdAzienda selects which menus, dishes and languages the provider loads, and it is
        /// stamped on each new menu.
        /// </summary>
        public Strutturericettive StrutturaCorrente
        {
            get { return strutturacorrente; }
            set
            {
                this.strutturacorrente = value;
                OnPropertyChanged("StrutturaCorrente");
            }
        }
        private ObservableCollection<Articoli> listamenu;
        /// <summary>
        /// Menus of the current facility; ListaMenuView is the default WPF view over this same
        /// collection and is what the filter acts on.
        /// </summary>
        public ObservableCollection<Articoli> ListaMenu
        {
            get { return listamenu; }
            set
            {
                this.listamenu = value;
                OnPropertyChanged("ListaMenu");
            }
        }
        private Articoli menucorrente;
        /// <summary>
        /// Menu being edited or printed; Aggiorna, Cancella, Modifica and StampaMenu all read it.
        /// </summary>
        public Articoli MenuCorrente
        {
            get { return menucorrente; }
            set
            {
                this.menucorrente = value;
                OnPropertyChanged("MenuCorrente");
            }
        }
        private ObservableCollection<Articoli> listapiatti;
        public ObservableCollection<Articoli> ListaPiatti
        {
            get { return listapiatti; }
            set
            {
                this.listapiatti = value;
                OnPropertyChanged("ListaPiatti");
            }
        }
        private ObservableCollection<Articoli> listapiattiscelta;
        public ObservableCollection<Articoli> ListaPiattiScelta
        {
            get { return listapiattiscelta; }
            set
            {
                this.listapiattiscelta = value;
                OnPropertyChanged("ListaPiattiScelta");
            }
        }
        private Articolidistintabase rigomenucorrente;
        /// <summary>
        /// Row the row dialogs work on; its Progressivo is the 1-based position used by the insert,
        /// delete and move methods.
        /// </summary>
        public Articolidistintabase RigomenuCorrente
        {
            get { return rigomenucorrente; }
            set
            {
                this.rigomenucorrente = value;
                OnPropertyChanged("RigomenuCorrente");
            }
        }
        private string descrizionemenufiltro;
        /// <summary>
        /// Each assignment reassigns the Filter of ListaMenuView, which refreshes the view.
        /// CaricaMenuHotel must therefore have run first. An empty string matches every menu, while
        /// null hides every menu because the predicate returns false.
        /// </summary>
        public string DescrizioneMenuFiltro
        {
            get { return descrizionemenufiltro; }
            set
            {
                this.descrizionemenufiltro = value;
                OnPropertyChanged("DescrizioneMenuFiltro");
                this.ListaMenuView.Filter = ListamenuFiltroDati;
            }
        }

        private Articoli piattocorrente;
        public Articoli PiattoCorrente
        {
            get { return piattocorrente; }
            set
            {
                this.piattocorrente = value;
                OnPropertyChanged("PiattoCorrente");
            }
        }

        private bool swcontinuainserimento;
        /// <summary>
        /// Read after the dish dialog closes in AggiungiRigoMenu: while it is true, another new row
        /// is prepared and the dialog opens again.
        /// </summary>
        public bool swContinuaInserimento
        {
            get { return swcontinuainserimento; }
            set
            {
                swcontinuainserimento = value;
                OnPropertyChanged("swContinuaInserimento");
            }
        }

        private ObservableCollection<Gruppimerce> listaportate;
        /// <summary>
        /// Courses loaded once in the constructor; they do not depend on the facility.
        /// </summary>
        public ObservableCollection<Gruppimerce> ListaPortate
        {
            get { return listaportate; }
            set
            {
                listaportate = value;
                OnPropertyChanged("ListaPortate");
            }
        }

        private Gruppimerce portatacorrente;
        public Gruppimerce PortataCorrente
        {
            get { return portatacorrente; }
            set
            {
                portatacorrente = value;
                OnPropertyChanged("PortataCorrente");
            }
        }

        private ObservableCollection<Articolidistintabase> listapiattimenu;

        /// <summary>
        /// Rows of the edited menu, expected sorted by Progressivo 1, 2, 3… with no gaps, because
        /// SpostaDettaglio turns a Progressivo straight into a list index.
        /// </summary>
        public ObservableCollection<Articolidistintabase> ListaPiattiMenu
        {
            get { return listapiattimenu; }
            set
            {
                listapiattimenu = value;
                OnPropertyChanged("ListaPiattiMenu");
            }
        }

        /// <summary>
        /// Set to true only by ModificaEsterno; when true, Esci closes the whole page instead of
        /// popping back to the previous user control.
        /// </summary>
        private bool swrichiamoesterno = false;

        private ObservableCollection<Lingue> listalingue;
        /// <summary>
        /// Languages of the current facility, loaded by CaricaMenuHotel and used to label
        /// translations in ModificaPiattoRigoMenu.
        /// </summary>
        public ObservableCollection<Lingue> ListaLingue
        {
            get { return listalingue; }
            set
            {
                listalingue = value;
                OnPropertyChanged("ListaLingue");
            }
        }

        private List<string> listamoduli;
        /// <summary>
        /// Print module names offered in the print dialog, rebuilt by every call to Stampa.
        /// </summary>
        public List<string> ListaModuli
        {
            get { return listamoduli; }
            set
            {
                listamoduli = value;
                OnPropertyChanged("ListaModuli");
            }
        }

        /// <summary>
        /// Print model filled by the print dialog and by provider.PreparaMenu; its ModuloStampa
        /// selects how StampaMenu prints.
        /// </summary>
        private LibreriaModelStampe.Model.MenuHotel menustampacorrente;

        public LibreriaModelStampe.Model.MenuHotel MenuStampaCorrente
        {
            get { return menustampacorrente; }
            set
            {
                menustampacorrente = value;
                OnPropertyChanged("MenuStampaCorrente");
            }
        }

        private ObservableCollection<Traduzioni> listamodificapiatto;
        /// <summary>
        /// Translations of the dish on the current row; AggiornaModificaPiatto saves them and
        /// copies the first entry's text onto the row.
        /// </summary>
        public ObservableCollection<Traduzioni> ListaModificaPiatto
        {
            get { return listamodificapiatto; }
            set
            {
                listamodificapiatto = value;
                OnPropertyChanged("ListaModificaPiatto");
            }
        }

        private ModuliStampa menuimpostazionicorrente;

        public ModuliStampa MenuImpostazioniCorrente
        {
            get { return menuimpostazionicorrente; }
            set
            {
                menuimpostazionicorrente = value;
                OnPropertyChanged("MenuImpostazioniCorrente");
            }
        }

        private ModuliStampaDettaglio menuimpostazionidettagliocorrente;

        public ModuliStampaDettaglio MenuImpostazioniDettaglioCorrente
        {
            get { return menuimpostazionidettagliocorrente; }
            set
            {
                menuimpostazionidettagliocorrente = value;
                OnPropertyChanged("MenuImpostazioniDettaglioCorrente");
            }
        }

        private ObservableCollection<ModuliStampa> listamenuimpostazioni;

        public ObservableCollection<ModuliStampa> ListaMenuImpostazioni
        {
            get { return listamenuimpostazioni; }
            set
            {
                listamenuimpostazioni = value;
                OnPropertyChanged("ListaMenuImpostazioni");
            }
        }

        private ObservableCollection<ModuliStampaDettaglio> listamenuimpostazionidettaglio;

        /// <summary>
        /// Detail rows of the selected settings module only, cut from
        /// ListaMenuImpostazioniDettaglioCompleta by IdModulo.
        /// </summary>
        public ObservableCollection<ModuliStampaDettaglio> ListaMenuImpostazioniDettaglio
        {
            get { return listamenuimpostazionidettaglio; }
            set
            {
                listamenuimpostazionidettaglio = value;
                OnPropertyChanged("ListaMenuImpostazioniDettaglio");
            }
        }

        private ObservableCollection<ModuliStampaDettaglio> listamenuimpostazionidettagliocompleta;

        /// <summary>
        /// Every row of the "MENUDETT" table for all modules; deletion of a module walks this list
        /// to remove its details.
        /// </summary>
        public ObservableCollection<ModuliStampaDettaglio> ListaMenuImpostazioniDettaglioCompleta
        {
            get { return listamenuimpostazionidettagliocompleta; }
            set
            {
                listamenuimpostazionidettagliocompleta = value;
                OnPropertyChanged("ListaMenuImpostazioniDettaglioCompleta");
            }
        }
        /// <summary>
        /// Installed system font names, filled in the constructor for the settings dialogs.
        /// </summary>
        public ObservableCollection<Tabelle> ListaFonts { get; set; }

        /// <summary>
        /// Bookmarks from the provider; CaricaImpostazioniMenuDettaglio looks up each detail's
        /// IdSegnalibro here to get its description.
        /// </summary>
        public ObservableCollection<Segnalibri> ListaOggettiMenu { get; set; }

        /// <summary>
        /// Alignment choices with codes L, C and R.
        /// </summary>
        public ObservableCollection<Tabelle> ListaAllineamenti {  get; set; }

        /// <summary>
        /// Order matters here. Facilities come first because StrutturaCorrente, taken as element 0,
        /// must be set before CaricaMenuHotel and CaricaPiatti read its IdAzienda. The combo lists
        /// are then built in memory.
        /// </summary>
        public MenuHotelVVM(MenuHotelProvider provider)
        {
            this.provider = provider;
            ListaStrutture = this.provider.CaricaStrutture();
            StrutturaCorrente = ListaStrutture[0];
            ListaPortate = this.provider.CaricaPortate();
            CaricaMenuHotel();
            CaricaPiatti();
            // System.Drawing lists the fonts installed on the machine; only each family's name is
            // kept.
            System.Drawing.Text.InstalledFontCollection installedFontCollection = new System.Drawing.Text.InstalledFontCollection();
            System.Drawing.FontFamily[] fontFamilies = installedFontCollection.Families;
            ListaFonts = new ObservableCollection<Tabelle>();
            foreach (System.Drawing.FontFamily font in fontFamilies)
                ListaFonts.Add(new Tabelle()
                {
                    Descrizione = font.Name
                });
            ListaOggettiMenu = this.provider.CaricaSegnalibri();
            ListaAllineamenti = new ObservableCollection<Tabelle>();
            ListaAllineamenti.Add(new Tabelle() { Codice = "L", Descrizione = "SINISTRA" });
            ListaAllineamenti.Add(new Tabelle() { Codice = "C", Descrizione = "CENTRATO" });
            ListaAllineamenti.Add(new Tabelle() { Codice = "R", Descrizione = "DESTRA" });
            TipiMenu = new ObservableCollection<Tabelle>();
            TipiMenu.Add(new Tabelle() { Codice = null, Descrizione = "" });
            TipiMenu.Add(new Tabelle() { Codice = "M0", Descrizione = "Domenica" });
            TipiMenu.Add(new Tabelle() { Codice = "M1", Descrizione = "Lunedi" });
            TipiMenu.Add(new Tabelle() { Codice = "M2", Descrizione = "Martedi" });
            TipiMenu.Add(new Tabelle() { Codice = "M3", Descrizione = "Mercoledi" });
            TipiMenu.Add(new Tabelle() { Codice = "M4", Descrizione = "Giovedi" });
            TipiMenu.Add(new Tabelle() { Codice = "M5", Descrizione = "Venerdi" });
            TipiMenu.Add(new Tabelle() { Codice = "M6", Descrizione = "Sabato" });
            MenuPC = new ObservableCollection<Tabelle>();
            MenuPC.Add(new Tabelle() { Codice = null, Descrizione = "" });
            MenuPC.Add(new Tabelle() { Codice = "L", Descrizione = "Lunch" });
            MenuPC.Add(new Tabelle() { Codice = "D", Descrizione = "Dinner" });
            Sale = this.provider.GetSale();
        }

        /// <summary>
        /// Case-insensitive substring test, done by upper-casing both sides. The menu description
        /// is searched, or the code when the description is null. For example, filter "pas" matches
        /// a menu described "Pasta fresca".
        /// </summary>
        private bool ListamenuFiltroDati(object item)
        {
            Articoli a = (Articoli)item;
            if (a == null || DescrizioneMenuFiltro == null)
                return false;
            else if (a.Descrizione!=null)
                return a.Descrizione.ToUpper().Contains(DescrizioneMenuFiltro.ToUpper());
            else
                return a.Codice.ToUpper().Contains(DescrizioneMenuFiltro.ToUpper());
        }

        /// <summary>
        /// Returns false only when the code is empty or provider.Aggiorna reports failure. If
        /// CheckTipomenu returns false, nothing is saved and true is still returned. An empty
        /// description is replaced by the code before saving.
        /// </summary>
        public bool Aggiorna()
        {
            if (string.IsNullOrEmpty(MenuCorrente.Codice))
            {
                MessageBox.Show("Impostare il codice del menu!", InfoGlobali.TitoloMessaggio);
                return false;
            }
            if (string.IsNullOrEmpty(MenuCorrente.Descrizione))
                MenuCorrente.Descrizione = MenuCorrente.Codice;
            //
            // Controllare se ci sono forse due codici uguali per la tipologia di menu selezionato
            //
            if (provider.CheckTipomenu(MenuCorrente))
            {
                // Saves the menu header together with all its rows in one provider call.
                if(!provider.Aggiorna(MenuCorrente, ListaPiattiMenu))
                    return false;
            }
            return true;
        }

        internal void Cancella()
        {
            // The default button is No, so pressing Enter does not delete.
            if (MessageBox.Show("Confermi la cancellazione del menu?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Warning, MessageBoxResult.No)
                == MessageBoxResult.No)
                return;
            // The menu is deleted by Id without a prior Aggiorna; Esci then reloads the list so
            // the deleted menu disappears.
            provider.Cancella(MenuCorrente.Id);
            Esci();
        }

        internal void Chiudi()
        {
            InfoGlobali.ChiudiPagina("MenuHotel");
        }

        /**
         * Su questa pagina non sifanno aggiornamenti direttamente,
         * quindi SEMPRE la pagina riparte da principio, ogni volta che viene presentata
         */
        public void Esci()
        {
            // In normal navigation the menu list is reloaded before going back, so the list page
            // always shows fresh data.
            if (!swrichiamoesterno)
            {
                CaricaMenuHotel();
                InfoPage.EsciPage(ListaUC);
            }
            else
                InfoGlobali.ChiudiPagina("MenuHotel");
        }

        /// <summary>
        /// A new collection is loaded each time and its default view is fetched again. A filter set
        /// on the previous view is therefore not carried over until DescrizioneMenuFiltro is
        /// assigned again.
        /// </summary>
        internal void CaricaMenuHotel()
        {
            ListaMenu = provider.CaricaMenuHotel(StrutturaCorrente.IdAzienda);
            ListaMenuView = CollectionViewSource.GetDefaultView(ListaMenu);
            ListaLingue = provider.GetLingueMenu(StrutturaCorrente.IdAzienda);
        }

        internal void CaricaPiatti()
        {
            // Dishes available to the current facility, used as the choice list in the dish
            // dialog.
            ListaPiatti = provider.CaricaPiatti(StrutturaCorrente.IdAzienda);
        }

        /// <summary>
        /// Starts a blank menu bound to the current facility's company, with an empty row list,
        /// then shows the edit page.
        /// </summary>
        internal void Aggiungi()
        {
            MenuCorrente = new Articoli();
            MenuCorrente.IdAziende = StrutturaCorrente.IdAzienda;
            ListaPiattiMenu = new ObservableCollection<Articolidistintabase>();
            InfoPage.VediPage<UCMenuHotelGestione>(ListaUC, this);
        }

        internal void Modifica()
        {
            // Rows are reloaded from the database for the selected menu before the edit page
            // opens.
            ListaPiattiMenu = provider.CaricaMenu(MenuCorrente.Id);
            InfoPage.VediPage<UCMenuHotelGestione>(ListaUC, this);
        }

        /// <summary>
        /// The new row's number is the last row's Progressivo plus one, e.g. rows 1 to 4 give 5, or
        /// 1 when the list is empty. This relies on the list being sorted. Each continued insertion
        /// recurses, opening a fresh dialog.
        /// </summary>
        internal void AggiungiRigoMenu()
        {
            Articolidistintabase u = ListaPiattiMenu.LastOrDefault();
            RigomenuCorrente = new Articolidistintabase();
            PiattoCorrente = null;
            if (u == null)
                RigomenuCorrente.Progressivo = 1;
            else
            {
                RigomenuCorrente.Progressivo = u.Progressivo;
                RigomenuCorrente.Progressivo++;
            }
            WPFMenuHotelPiatto wPFMenuHotelPiatto = new WPFMenuHotelPiatto(this);
            wPFMenuHotelPiatto.ShowDialog();
            if (swContinuaInserimento)
                AggiungiRigoMenu();
        }

        internal void ModificaRigoMenu()
        {
            WPFMenuHotelPiatto wPFMenuHotelPiatto = new WPFMenuHotelPiatto(this);
            wPFMenuHotelPiatto.ShowDialog();
        }

        /// <summary>
        /// Removes the current row and closes the gap. For example, with rows 1 to 5, deleting 3
        /// turns 4 and 5 into 3 and 4. The removed row is already out of the list when the
        /// renumbering runs, so it is not touched. A row not in the list leaves everything
        /// unchanged.
        /// </summary>
        internal void EliminaRigoMenu()
        {
            short prg = RigomenuCorrente.Progressivo;
            int prog = this.ListaPiattiMenu.IndexOf(RigomenuCorrente);
            if (prog >= 0)
            {
                this.ListaPiattiMenu.Remove(RigomenuCorrente);
                foreach (Articolidistintabase item in ListaPiattiMenu.Where(x => x.Progressivo >= prg))
                    item.Progressivo--;
            }
        }

        /// <summary>
        /// Loads the dish's translations and fills each one's language name from ListaLingue;
        /// entries without a language code or with an unknown code keep their name. No translations
        /// means no dialog.
        /// </summary>
        internal void ModificaPiattoRigoMenu()
        {
            ListaModificaPiatto = provider.CaricaModificaPiatto(RigomenuCorrente.Articolo.Id);
            if (ListaModificaPiatto == null || ListaModificaPiatto.Count() == 0)
                return;
            foreach (Traduzioni item in ListaModificaPiatto.Where(x => !string.IsNullOrEmpty(x.CodiceLingua)))
            {
                Lingue tr = ListaLingue.FirstOrDefault(x => x.Codice == item.CodiceLingua);
                if (tr != null)
                    item.DescrizioneLingua = tr.Descrizione;
            }
            WPFMenuHotelModificaPiatto wPFMenuHotelModificaPiatto = new WPFMenuHotelModificaPiatto(this);
            wPFMenuHotelModificaPiatto.ShowDialog();
        }

        /// <summary>
        /// Saves all translations, then copies the first entry's description and extra description
        /// onto the row's article so the edit page shows the new text.
        /// </summary>
        internal void AggiornaModificaPiatto()
        {
            provider.AggiornaModificaPiatto(ListaModificaPiatto);
            RigomenuCorrente.Articolo.Descrizione = ListaModificaPiatto.First().Descrizione;
            RigomenuCorrente.Articolo.DescrizioneAggiuntiva = ListaModificaPiatto.First().DescrizioneAggiuntiva;
        }

        /// <summary>
        /// Opens a gap at the current row's number and puts a blank row there. For example, with
        /// rows 1 to 4 and current row 3, old rows 3 and 4 become 4 and 5 and the new row gets 3.
        /// </summary>
        internal void InserisciRigoMenu()
        {
            short prg = RigomenuCorrente.Progressivo;
            foreach (Articolidistintabase item in ListaPiattiMenu.Where(x => x.Progressivo >= prg))
                item.Progressivo++;
            RigomenuCorrente = new Articolidistintabase();
            PiattoCorrente = null;
            RigomenuCorrente.Progressivo = prg;
            ListaPiattiMenu.Add(RigomenuCorrente);
            // The collection is rebuilt sorted so the new row shows at bridator position. Replacing the
            // property also notifies the binding.
            ListaPiattiMenu = new ObservableCollection<Articolidistintabase>(ListaPiattiMenu.OrderBy(o => o.Progressivo));
            WPFMenuHotelPiatto wPFMenuHotelPiatto = new WPFMenuHotelPiatto(this);
            wPFMenuHotelPiatto.ShowDialog();
        }

        /// <summary>
        /// "S" swaps the current row with the one above, any other value with the one below. Row n
        /// is assumed to be at index n-1. For example, moving 3 up makes index 1 (row 2) become 3
        /// and index 2 become 2, then the list is re-sorted. The first row cannot move up and the
        /// last cannot move down.
        /// </summary>
        internal void SpostaDettaglio(string verso)
        {
            short prg = RigomenuCorrente.Progressivo;
            if (verso == "S")
            {
                if (prg == 1)
                    return;
                ListaPiattiMenu[prg - 2].Progressivo++;
                ListaPiattiMenu[prg - 1].Progressivo--;
                ListaPiattiMenu = new ObservableCollection<Articolidistintabase>(ListaPiattiMenu.OrderBy(o => o.Progressivo));
            }
            else
            {
                if (prg == ListaPiattiMenu.Last().Progressivo)
                    return;
                ListaPiattiMenu[prg].Progressivo--;
                ListaPiattiMenu[prg - 1].Progressivo++;
                ListaPiattiMenu = new ObservableCollection<Articolidistintabase>(ListaPiattiMenu.OrderBy(o => o.Progressivo));
            }
        }

        /// <summary>
        /// The menu is saved first, and a failed save stops printing. Module names are collected
        /// from the public print library, then from the licence-specific one, then from "MENU"
        /// table descriptions, skipping duplicates. The first name becomes the default choice.
        /// </summary>
        internal void Stampa()
        {
            if (!Aggiorna())
                return;
            string nomedllpubblica = "LibreriaStampe.dll";
            string nomedllmodifica = $"LibreriaStampe{InfoGlobali.LicenzaUso.Trim().ToString()}.dll";
            string percorso = Environment.CurrentDirectory.ToString() + @"\" + nomedllpubblica;
            string percorsopers = Environment.CurrentDirectory.ToString() + @"\" + nomedllmodifica;
            // In debug mode both libraries are read from build output folders relative to the
            // working directory instead of from next to the executable.
            if (InfoGlobali.ModalitaDebug)
            {
                percorsopers = Environment.CurrentDirectory.ToString() + InfoGlobali.PathDebug + @"..\LibreriaStampe\LibreriaStampe" + $"{InfoGlobali.LicenzaUso.Trim().ToString()}" + @"\bin\debug\" + InfoGlobali.Framework + nomedllmodifica;
                percorso = Environment.CurrentDirectory.ToString() + InfoGlobali.PathDebug  + @"LibreriaStampe\bin\debug\" + InfoGlobali.Framework + nomedllpubblica;
            }
            List<string> moduliperstamp = LeggiModuli(percorsopers);
            ListaModuli = LeggiModuli(percorso);
            foreach (string m in moduliperstamp)
            {
                if (!ListaModuli.Contains(m))
                    ListaModuli.Add(m);
            }
            ObservableCollection<ModuliStampa> lm = TabellaParametri.LetturaTabella<ModuliStampa>("MENU", new ModuliStampa());
            foreach (ModuliStampa m in lm)
            {
                if (!ListaModuli.Contains(m.Descrizione))
                    ListaModuli.Add(m.Descrizione);
            }
            MenuStampaCorrente = new LibreriaModelStampe.Model.MenuHotel();
            MenuStampaCorrente.ModuloStampa = ListaModuli.First();
            WPFMenuHotelStampa wPFMenuHotelStampa = new WPFMenuHotelStampa(this);
            wPFMenuHotelStampa.ShowDialog();
        }

        /// <summary>
        /// Returns an empty list when the file does not exist. Otherwise the assembly is loaded and
        /// only types whose full name contains "Hotel.StampaMenu.Metodi" are searched.
        /// </summary>
        private List<string> LeggiModuli(string percorso)
        {
            List<string> l = new List<string>();
            if (System.IO.File.Exists(percorso))
            {
                Assembly asm = Assembly.LoadFrom(percorso);
                AppDomain.CurrentDomain.Load(asm.GetName());
                foreach (Type type in asm.GetTypes())
                {
                    if (type.FullName.Contains("Hotel.StampaMenu.Metodi"))
                    {
                        foreach (var item in type.GetMethods())
                        {
                            // Every public method whose name starts with "stampamenu", in any
                            // case, becomes a module name with bridator first ten characters removed.
                            // For example, "StampaMenuClassico" becomes "Classico", which
                            // StampaMenu later prefixes with "StampaMenu" again to call it.
                            if (item.Name.ToLower().StartsWith("stampamenu"))
                                l.Add(item.Name.Substring(10, item.Name.Length - 10));
                        }
                    }
                }
            }
            return l;
        }

        /// <summary>
        /// PreparaMenu fills the print model from the menu. A module name found in the "MENU" table
        /// is printed with the stored layout. Any other name is called by reflection as method
        /// "StampaMenu" + name under "Hotel.StampaMenu", receiving a one-item list with the print
        /// model.
        /// </summary>
        internal void StampaMenu()
        {
            provider.PreparaMenu(MenuStampaCorrente, MenuCorrente);
            ObservableCollection<LibreriaModelStampe.Model.MenuHotel> l = new ObservableCollection<LibreriaModelStampe.Model.MenuHotel>();
            l.Add(MenuStampaCorrente);
            ObservableCollection<ModuliStampa> lm = TabellaParametri.LetturaTabella<ModuliStampa>("MENU", new ModuliStampa());
            ModuliStampa m = lm.FirstOrDefault(x => x.Descrizione == MenuStampaCorrente.ModuloStampa);
            if (m != null)
                RichiamoPersonalizzazione(m.Id);
            else
                LibreriaStampe.ControlloPersonalizzazioni.RichiamoMetodo(this, l, "Hotel.StampaMenu", "StampaMenu" + MenuStampaCorrente.ModuloStampa);
        }

        /// <summary>
        /// Builds a stored layout by filling bookmarks. 360 is the logo, 361 the print date, 447
        /// the course divider, and 362 to 365 the dish lines. The detail rows come from the table
        /// named by the module's TipoTabella plus "DETT", restricted to this module.
        /// </summary>
        private void RichiamoPersonalizzazione(int idmenu)
        {
            ModuliStampa m = new ModuliStampa();
            TabellaParametri.LetturaTabella<ModuliStampa>(idmenu, m);
            ObservableCollection<ModuliStampaDettaglio> lmd = new ObservableCollection<ModuliStampaDettaglio>(TabellaParametri.LetturaTabella<ModuliStampaDettaglio>(m.TipoTabella.Trim() + "DETT", new ModuliStampaDettaglio()).Where(x => x.IdModulo == idmenu));
            //
            // Personalizzazione particolare che non ha senso se usata su elenchi di piatti -> Uso i modelli
            //
            LibreriaStampe.GestioneModulo modulo = new LibreriaStampe.GestioneModulo(idmenu);
            //
            // Inserisco l'intestazione dell'Albergo
            string pathimmagini = @"\\" + InfoGlobali.NomeServer + @"\" + InfoGlobali.NomeCartellaCondivisa + @"\Immagini\";
            // Both images are read from the Immagini folder of the shared folder on the configured
            // server.
            string logo = pathimmagini + @"logomenu.bmp";
            string divisorereportate = pathimmagini + @"divisoreportate.bmp";
            // The logo is added only if the file exists. The divider image is always passed on,
            // whether or not bridator file exists.
            if (System.IO.File.Exists(logo))
                modulo.AggiungiImmagine(360, logo);
            modulo.AggiungiData(361, MenuStampaCorrente.DataStampa);
            modulo.AggiungiImmagine(447, divisorereportate);
            // Cerco segnalibri portata 1
            if (lmd.FirstOrDefault(x => x.IdSegnalibro >= 362 && x.IdSegnalibro <= 365 && x.Rigo == 0) != null)
            {
                // multilingua su segnalibri fissi
                for (int segnalibro = 362; segnalibro <= 365; segnalibro++)
                {
                    //
                    // Verifico che la lingua sia presente
                    string lingua = "";
                    // The language of the bookmark comes back in lingua; an empty or null value
                    // means the dish's own description, any other value picks the matching
                    // translation.
                    if (modulo.EsisteOggettoLingua(segnalibro, out lingua) == true)
                    {
                        // Lines are counted across all dishes, and an extra description takes its
                        // own line. For example, dish A with an extra text and dish B give A=1,
                        // extra=2, B=3.
                        int riga = 0;
                        foreach (var item in MenuStampaCorrente.ListaPiatti)
                        {
                            riga++;
                            switch (lingua)
                            {
                                case "":
                                case null:
                                    modulo.AggiungiOggetto(segnalibro, item.Descrizione, riga);
                                    if (!string.IsNullOrWhiteSpace(item.DescrizioneAggiuntiva))
                                    {
                                        riga++;
                                        modulo.AggiungiOggetto(segnalibro, item.DescrizioneAggiuntiva, riga);
                                    }
                                    break;
                                default:
                                    Traduzione tr = item.ListaTraduzioni.FirstOrDefault(x => x.CodiceLingua == lingua);
                                    // A dish without a translation for this language is skipped,
                                    // and its line number is still used.
                                    if (tr != null)
                                    {
                                        modulo.AggiungiOggetto(segnalibro, tr.Descrizione, riga);
                                        // Non esiste la gestione della lingua aggiuntiva
                                        if (!string.IsNullOrWhiteSpace(item.DescrizioneAggiuntiva))
                                        {
                                            riga++;
                                            modulo.AggiungiOggetto(segnalibro, tr.DescrizioneAggiuntiva, riga);
                                        }
                                    }
                                    break;
                            }
                        }
                    }
                }
            }
            else
            {
                foreach (ModuliStampaDettaglio d in lmd.Where(x => x.IdSegnalibro >= 362 && x.IdSegnalibro <= 365))
                {
                    string lingua = d.CodiceNazione;
                    int riga = d.Rigo;
                    // Rows beyond the dish count are skipped. For example, with 3 dishes a detail
                    // with Rigo 5 prints nothing. Rigo is treated as 1-based.
                    if (MenuStampaCorrente.ListaPiatti.Count() < riga)
                        continue;
                    var item = MenuStampaCorrente.ListaPiatti[riga - 1];
                    switch (lingua)
                    {
                        case "":
                        case null:
                            modulo.AggiungiRigoDettaglio(d.Id, item.Descrizione);
                            break;
                        default:
                            Traduzione tr = item.ListaTraduzioni.FirstOrDefault(x => x.CodiceLingua == lingua);
                            if (tr != null)
                            {
                                modulo.AggiungiRigoDettaglio(d.Id, tr.Descrizione);
                            }
                            break;
                    }
                }
            }
            ObservableCollection<LibreriaModelStampe.Model.MenuHotel> l = new ObservableCollection<LibreriaModelStampe.Model.MenuHotel>();
            //
            // Richiamo il programma 
            for (int i = 0; i < MenuStampaCorrente.NumeroCopie; i++)
                l.Add(MenuStampaCorrente); // forzo le copie della stampa
            // The module is shown in a preview dialog, and after it closes the same module is sent
            // to Main.ElsatixXPS.StampaWPF.
            LibreriaStampe.WPFModuliStampa wPFModuliStampa = new LibreriaStampe.WPFModuliStampa(modulo.modulo);
            wPFModuliStampa.ShowDialog();
            Main.ElsatixXPS.StampaWPF(modulo.modulo);
        }

        /// <summary>
        /// Clears the selected module so the settings page opens with nothing selected, then
        /// reloads modules and details.
        /// </summary>
        internal void ImpostazioniMenu()
        {
            MenuImpostazioniCorrente = null;
            CaricaImpostazioniMenu();
            InfoPage.VediPage<UCMenuHotelImpostazioni>(ListaUC, this);
        }

        private void CaricaImpostazioniMenu()
        {
            ListaMenuImpostazioni = TabellaParametri.LetturaTabella<ModuliStampa>("MENU", new ModuliStampa());
            CaricaImpostazioniMenuDettaglio();
        }

        /// <summary>
        /// Each detail gets its bookmark description from ListaOggettiMenu. First throws if an
        /// IdSegnalibro is not in that list, so every stored detail must point to a known bookmark.
        /// </summary>
        private void CaricaImpostazioniMenuDettaglio()
        {
            ListaMenuImpostazioniDettaglioCompleta = TabellaParametri.LetturaTabella<ModuliStampaDettaglio>("MENUDETT", new ModuliStampaDettaglio());
            foreach(var item in ListaMenuImpostazioniDettaglioCompleta)
                item.DescrizioneSegnalibro = ListaOggettiMenu.First(x => x.Id == item.IdSegnalibro).Descrizione; 
        }

        internal void AggiungiRigoMenuImpostazioni()
        {
            MenuImpostazioniCorrente = new ModuliStampa();
            WPFMenuHotelImpostazioni wPFMenuHotelImpostazioni = new WPFMenuHotelImpostazioni(this);
            wPFMenuHotelImpostazioni.ShowDialog();
        }

        /// <summary>
        /// Saves the module under "MENU" and reloads both modules and details so the page reflects
        /// the database.
        /// </summary>
        internal void AggiornaMenuImpostazioni()
        {
            TabellaParametri.AggiornaTabella<ModuliStampa>(MenuImpostazioniCorrente, "MENU");
            CaricaImpostazioniMenu();
        }

        internal void ModificaRigoMenuImpostazioni()
        {
            WPFMenuHotelImpostazioni wPFMenuHotelImpostazioni = new WPFMenuHotelImpostazioni(this);
            wPFMenuHotelImpostazioni.ShowDialog();
        }

        /// <summary>
        /// Details of the module are deleted before the module itself, then the lists are reloaded
        /// and the selection cleared.
        /// </summary>
        internal void EliminaRigoMenuImpostazioni()
        {
            foreach(ModuliStampaDettaglio d in this.ListaMenuImpostazioniDettaglioCompleta.Where(x => x.IdModulo == MenuImpostazioniCorrente.Id))
              TabellaParametri.CancellaTabella(d.Id);
            TabellaParametri.CancellaTabella(MenuImpostazioniCorrente.Id);
            CaricaImpostazioniMenu();
            MenuImpostazioniCorrente = null;
        }

        /// <summary>
        /// A new detail belongs to the selected module and starts on bookmark 1 until the dialog
        /// changes it.
        /// </summary>
        internal void AggiungiRigoMenuImpostazioniDettaglio()
        {
            MenuImpostazioniDettaglioCorrente = new ModuliStampaDettaglio();
            MenuImpostazioniDettaglioCorrente.IdModulo = MenuImpostazioniCorrente.Id;
            MenuImpostazioniDettaglioCorrente.IdSegnalibro = 1;
            WPFMenuHotelImpostazioniDettaglio wPFMenuHotelImpostazioniDettaglio = new WPFMenuHotelImpostazioniDettaglio(this);
            wPFMenuHotelImpostazioniDettaglio.ShowDialog();
        }

        /// <summary>
        /// After saving, the full detail list is reloaded and the module's slice is rebuilt from it
        /// so the grid shows the saved row.
        /// </summary>
        internal void AggiornaMenuImpostazioniDettaglio()
        {
            TabellaParametri.AggiornaTabella<ModuliStampaDettaglio>(MenuImpostazioniDettaglioCorrente, "MENUDETT");
            CaricaImpostazioniMenuDettaglio();
            ListaMenuImpostazioniDettaglio = new ObservableCollection<ModuliStampaDettaglio>(ListaMenuImpostazioniDettaglioCompleta.Where(x => x.IdModulo == MenuImpostazioniCorrente.Id));
        }

        internal void ModificaRigoMenuImpostazioniDettaglio()
        {
            WPFMenuHotelImpostazioniDettaglio wPFMenuHotelImpostazioniDettaglio = new WPFMenuHotelImpostazioniDettaglio(this);
            wPFMenuHotelImpostazioniDettaglio.ShowDialog();
        }

        /// <summary>
        /// The detail is deleted by Id, then the full list and the module's slice are rebuilt the
        /// same way as after a save.
        /// </summary>
        internal void EliminaRigoMenuImpostazioniDettaglio()
        {
            TabellaParametri.CancellaTabella(MenuImpostazioniDettaglioCorrente.Id);
            MenuImpostazioniDettaglioCorrente = null;
            CaricaImpostazioniMenuDettaglio();
            ListaMenuImpostazioniDettaglio = new ObservableCollection<ModuliStampaDettaglio>(ListaMenuImpostazioniDettaglioCompleta.Where(x => x.IdModulo == MenuImpostazioniCorrente.Id));
        }

        /// <summary>
        /// Entry point for another page: it loads the menu and its rows by id and sets the flag so
        /// Esci closes the page.
        /// </summary>
        public void ModificaEsterno(int idmenu)
        {
            swrichiamoesterno = true;
            MenuCorrente = provider.GetMenu(idmenu);
            ListaPiattiMenu = provider.CaricaMenu(MenuCorrente.Id);
            InfoPage.VediPage<UCMenuHotelGestione>(ListaUC, this);
        }

        /// <summary>
        /// Entry point for another page to create a menu for a given facility. An id not in
        /// ListaStrutture leaves StrutturaCorrente null, and reading its IdAzienda then throws.
        /// </summary>
        public void AggiungiEsterno(int idstruttura)
        {
            MenuCorrente = new Articoli();
            StrutturaCorrente = ListaStrutture.FirstOrDefault(x => x.Id == idstruttura);
            MenuCorrente.IdAziende = StrutturaCorrente.IdAzienda;
            ListaPiattiMenu = new ObservableCollection<Articolidistintabase>();
            InfoPage.VediPage<UCMenuHotelGestione>(ListaUC, this);
        }
    }
}
