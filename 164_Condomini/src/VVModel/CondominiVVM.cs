/*
 * Holds the state of the WPF condominium management pages for data binding through
 * INotifyPropertyChanged, together with the operations behind their buttons. The constructor fills
 * fixed lookup lists and loads condominiums, offices and personal-data records through
 * CondominiProvider. Search and filtering rebuild ListaCondomini from the untouched full copy in
 * ListaCondominiCompleta. Opening a condominium sets CondominioCorrente, which also switches the
 * global current company. Its stairwells, fee types, tables, owners, yearly data and owner fees
 * are then edited in a similar way: a "current" property holds the item, AbilitaCampi enables the
 * fields, and save or delete methods write through the provider and update the in-memory lists.
 * TravasiGeco imports a whole data set from a folder of Excel sheets in a fixed order, because
 * later sheets look up records created by earlier ones.
 */
using System;
using System.Collections.ObjectModel;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using Condomini.Model;
using Libreria.GestioneTabelle;
using System.Windows.Controls;
using System.Windows;
using Libreria;
using Controlli;
using Condomini.DataAccess;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.DataAccess;
using Main.DataAccess;
using Aziende = Condomini.Model.Aziende;

namespace Condomini.VVModel
{
    public class CondominiVVM : INotifyPropertyChanged
    {
        // Pannello comune a tutte le classi
        public Stack<UserControl> ListaUC;
        /// <summary>
        /// Button panel shown next to the pages. It is not created here, so it must be assigned
        /// before CreaPannello or VediPaginaGestione run, since both dereference it.
        /// </summary>
        public PannelloBottoni Pannello { get; set; }
        
        /// <summary>
        /// Full list as loaded by CaricaDati. GetCondominio and GetCondominiFiltrati both start
        /// from this copy, so ListaCondomini can be narrowed again and again without reloading from
        /// the provider.
        /// </summary>
        private ObservableCollection<Aziende> listacondominicompleta;
        private ObservableCollection<Aziende> listaaziende = null;
        private ObservableCollection<Aziende> listacondomini = null;
        private Tabelle tiporicerca;
        private CondominiProvider provider;
        /// <summary>
        /// Set to true when Aggiungi picks a condominium and to false by Modifica, each time before
        /// the management page opens. VediPaginaGestione itself does not read it.
        /// </summary>
        public bool NuovoItem = false;
        public event PropertyChangedEventHandler PropertyChanged;
        /// <summary>
        /// Search text. GetCondominio matches it as a prefix and GetCondominiFiltrati as a
        /// substring. For code searches it is converted to an integer.
        /// </summary>
        public string StringaVaiA { get; set; }
        /// <summary>
        /// Search mode that both search methods switch on through its Codice. The constructor sets
        /// it to the first entry of ListaTipiRicerca.
        /// </summary>
        public Tabelle TipoRicercaAnagrafica { get; set; }

        public ObservableCollection<Aziende> ListaAziende
        {
            get { return listaaziende; }
            set
            {
                listaaziende = value;
                OnPropertyChanged(nameof(ListaAziende));
            }
        }

        public ObservableCollection<Aziende> ListaCondomini
        {
            get { return listacondomini; }
            set
            {
                listacondomini = value;
                OnPropertyChanged(nameof(ListaCondomini));
            }
        }

        public ObservableCollection<Aziende> ListaCondominiCompleta
        {
            get { return listacondominicompleta; }
            set
            {
                listacondominicompleta = value;
                OnPropertyChanged(nameof(ListaCondominiCompleta));
            }
        }
        /// <summary>
        /// Fixed search modes built in the constructor. Each Codice selects one branch of the
        /// search switches.
        /// </summary>
        public ObservableCollection<Tabelle> ListaTipiRicerca { get; set; }

        /// <summary>
        /// Bindable search mode with change notification. The search methods read
        /// TipoRicercaAnagrafica, not this property.
        /// </summary>
        public Tabelle TipoRicerca
        {
            get { return tiporicerca; }
            set
            {
                tiporicerca = value;
                OnPropertyChanged(nameof(TipoRicerca));
            }
        }

        private Aziende condominiocorrente;
        public Aziende CondominioCorrente
        {
            get { return condominiocorrente; }
            set
            {
                condominiocorrente = value;
                OnPropertyChanged(nameof(CondominioCorrente));
                // Choosing a condominium with a different Id also makes it the global current
                // company and refreshes users through CambioAziendaProvider. Setting null, or a
                // condominium whose Id equals the current one, only raises the notification. The
                // Id is narrowed to short, so it must fit that range.
                if (value != null && value.Id != InfoGlobali.IdAziendaCorrente)
                {
                    InfoGlobali.IdAziendaCorrente = (short)value.Id;
                    CambioAziendaProvider cp = new CambioAziendaProvider();
                    cp.AggiornaUtenti();
                }
            }
        }

        private Condominiscale scalacorrente;
        public Condominiscale ScalaCorrente
        {
            get { return scalacorrente; }
            set
            {
                scalacorrente = value;
                OnPropertyChanged(nameof(ScalaCorrente));
            }
        }

        private Condominiquote quotacorrente;
        public Condominiquote QuotaCorrente
        {
            get { return quotacorrente; }
            set
            {
                quotacorrente = value;
                OnPropertyChanged(nameof(QuotaCorrente));
            }
        }

        private Condominitabelle tabellacorrente;
        public Condominitabelle TabellaCorrente
        {
            get { return tabellacorrente; }
            set
            {
                tabellacorrente = value;
                OnPropertyChanged(nameof(TabellaCorrente));
            }
        }

        private ObservableCollection<Condomini.Model.Condomini> listacondominiscala;
        public ObservableCollection<Condomini.Model.Condomini> ListaCondominiScala
        {
            get { return listacondominiscala; }
            set
            {
                listacondominiscala = value;
                OnPropertyChanged(nameof(ListaCondominiScala));
            }
        }
        private Condomini.Model.Condomini condominocorrente;
        public Condomini.Model.Condomini CondominoCorrente
        {
            get { return condominocorrente; }
            set
            {
                condominocorrente = value;
                OnPropertyChanged(nameof(CondominoCorrente));
            }
        }
        private Condominidatiannuali datiannualicorrente;
        public Condominidatiannuali DatiAnnualiCorrente
        {
            get { return datiannualicorrente; }
            set
            {
                datiannualicorrente = value;
                OnPropertyChanged(nameof(DatiAnnualiCorrente));
            }
        }


        private ObservableCollection<Condominiquotecondomini> listaquoteanno;
        public ObservableCollection<Condominiquotecondomini> ListaQuoteAnno
        {
            get { return listaquoteanno; }
            set
            {
                listaquoteanno = value;
                OnPropertyChanged(nameof(ListaQuoteAnno));
            }
        }
        private Condominiquotecondomini quotacondominocorrente;
        public Condominiquotecondomini QuotaCondominoCorrente
        {
            get { return quotacondominocorrente; }
            set
            {
                quotacondominocorrente = value;
                OnPropertyChanged(nameof(QuotaCondominoCorrente));
            }
        }


        /// <summary>
        /// Enables the edit fields. It is set to true while an item is being added or edited, and
        /// to false after a save, a delete or a page change.
        /// </summary>
        private bool abilitacampi;
        public bool AbilitaCampi
        {
            get { return abilitacampi; }
            set
            {
                abilitacampi = value;
                OnPropertyChanged(nameof(AbilitaCampi));
            }
        }
        private ObservableCollection<Studio> listastudio;
        public ObservableCollection<Studio> ListaStudio
        {
            get { return listastudio; }
            set
            {
                listastudio = value;
                OnPropertyChanged(nameof(ListaStudio));
            }
        }
        private Studio studiofiltro;
        public Studio StudioFiltro
        {
            get { return studiofiltro; }
            set
            {
                studiofiltro = value;
                OnPropertyChanged(nameof(StudioFiltro));
            }
        }
        private ObservableCollection<Anagrafica> listaanagrafica;
        public ObservableCollection<Anagrafica> ListaAnagrafica
        {
            get { return listaanagrafica; }
            set
            {
                listaanagrafica = value;
                OnPropertyChanged(nameof(ListaAnagrafica));
            }
        }

        /// <summary>
        /// Year used by FiltraDatiAnno and stamped on new yearly records and owner fees.
        /// PaginaDatiContabili starts it at the current calendar year.
        /// </summary>
        private int annocorrente;
        public int AnnoCorrente
        {
            get { return annocorrente; }
            set
            {
                annocorrente = value;
                OnPropertyChanged(nameof(AnnoCorrente));
            }
        }
        /// <summary>
        /// Instalment types offered for fee types. AggiornaQuotaCondomino passes the chosen type's
        /// TipoRata into the generated description.
        /// </summary>
        private ObservableCollection<Tabelle> listatipirata;
        public ObservableCollection<Tabelle> ListaTipiRata
        {
            get { return listatipirata; }
            set
            {
                listatipirata = value;
                OnPropertyChanged(nameof(ListaTipiRata));
            }
        }

        /// <summary>
        /// Lookup lists are filled first. CaricaDati then runs so that ListaCondominiCompleta
        /// exists before any search. Offices and personal-data records are loaded last.
        /// </summary>
        public CondominiVVM(CondominiProvider provider)
        {
            this.provider = provider;
            ListaTipiRicerca = new ObservableCollection<Tabelle>();
            ListaTipiRicerca.Add(new Tabelle { Codice = "R", Descrizione = "Ragione sociale" });
            ListaTipiRicerca.Add(new Tabelle { Codice = "C", Descrizione = "Codice" });
            ListaTipiRicerca.Add(new Tabelle { Codice = "I", Descrizione = "Indirizzo" });
            ListaTipiRicerca.Add(new Tabelle { Codice = "L", Descrizione = "Comune" });
            // The default search is by ragione sociale, the "R" entry at index 0.
            TipoRicercaAnagrafica = ListaTipiRicerca[0];
            ListaTipiRata = new ObservableCollection<Tabelle>();
            // The empty first entry lets a fee type be left without an instalment type. The other
            // codes are single letters.
            ListaTipiRata.Add(new Tabelle { Codice = "", Descrizione = "" });
            ListaTipiRata.Add(new Tabelle { Codice = "M", Descrizione = "MENSILE" });
            ListaTipiRata.Add(new Tabelle { Codice = "B", Descrizione = "BIMESTRALE" });
            ListaTipiRata.Add(new Tabelle { Codice = "T", Descrizione = "TRIMESTRALE" });
            ListaTipiRata.Add(new Tabelle { Codice = "S", Descrizione = "SEMESTRALE" });
            ListaTipiRata.Add(new Tabelle { Codice = "A", Descrizione = "ANNUALE" });
            ListaTipiRata.Add(new Tabelle { Codice = "R", Descrizione = "RATA" });

            // Fills ListaAziende, ListaCondomini and the full copy before any search can run.
            CaricaDati();

            ListaStudio = provider.CaricaStudi();
            ListaAnagrafica = GestioneAnagraficaProvider.GetAnagrafiche(false);
        }

        protected void OnPropertyChanged(string propertyName)
        {
            // Every setter calls this. The null-conditional call avoids an exception when nothing
            // has subscribed to the event.
            PropertyChanged?.Invoke(this, new PropertyChangedEventArgs(propertyName));
        }

        #region Pagine

        /// <summary>
        /// Empties the panel before adding buttons, so repeated calls do not stack duplicates. A
        /// collapsed panel is made visible, and the active button is reset to an empty name.
        /// </summary>
        internal void CreaPannello()
        {
            Pannello.Svuota();
            if (Pannello.Visibility == Visibility.Collapsed) Pannello.Visibility = Visibility.Visible;
            Pannello.BottoneAttivo = "";
            Pannello.AggiungiBottone("Anagrafica", RichiamoAnagrafica);
            Pannello.AggiungiBottone("Scale", RichiamoScale);
            Pannello.AggiungiBottone("Quote", RichiamoQuote);
            Pannello.AggiungiBottone("Tabelle", RichiamoTabelle);
            Pannello.AggiungiBottone("Condòmini", RichiamoCondomini);
        }

        /// <summary>
        /// Switches to the personal-data page of the current condominium and passes this view model
        /// to it, with ListaUC as the page stack.
        /// </summary>
        private void RichiamoAnagrafica()
        {
            InfoPage.CambiaPage<UCCondominiAnagrafica>(ListaUC, this);
        }

        /// <summary>
        /// Like RichiamoQuote and RichiamoTabelle, this clears the current item and locks the
        /// fields before switching, so the page never opens with an item half-edited on another
        /// page.
        /// </summary>
        private void RichiamoScale()
        {
            AbilitaCampi = false;
            ScalaCorrente = null;
            InfoPage.CambiaPage<UCCondominiScale>(ListaUC, this);
        }
        private void RichiamoQuote()
        {
            AbilitaCampi = false;
            QuotaCorrente = null;
            InfoPage.CambiaPage<UCCondominiQuote>(ListaUC, this);
        }
        private void RichiamoTabelle()
        {
            AbilitaCampi = false;
            TabellaCorrente = null;
            InfoPage.CambiaPage<UCCondominiTabelle>(ListaUC, this);
        }
        private void RichiamoCondomini()
        {
            // With no stairwells the owners page is not opened at all. Otherwise the first
            // stairwell is preselected, because FiltraCondominiScala lists owners one stairwell at
            // a time.
            if (CondominioCorrente.ListaScale.Count() == 0) return;
            ScalaCorrente = CondominioCorrente.ListaScale.First();
            AbilitaCampi = false;
            CondominoCorrente = null;
            InfoPage.CambiaPage<UCCondominiCondomini>(ListaUC, this);
        }

        #endregion

        #region Condomini

        /// <summary>
        /// Returns the first condominium matching StringaVaiA under the current search mode and
        /// office filter, or null. As a side effect, ListaCondomini becomes the office-filtered
        /// full list, which drops any earlier text filter.
        /// </summary>
        internal Aziende GetCondominio()
        {
            Aziende p = null;

            ListaCondomini = new ObservableCollection<Aziende>(ListaCondominiCompleta);
            if (StudioFiltro != null) ListaCondomini = new ObservableCollection<Aziende>(ListaCondomini.Where(x => x.IdStudio == StudioFiltro.Id));

            switch (TipoRicercaAnagrafica.Codice)
            {
                case "C":
                    // A code search runs only when the text is numeric. For any other text p stays
                    // null, so "12a" finds nothing instead of throwing.
                    if (FunzioniNumeriche.IsNumeric(StringaVaiA)) p = ListaCondomini.FirstOrDefault(c => c.Codice == Convert.ToInt32(StringaVaiA));
                    break;
                case "R":
                    // Prefix match that ignores case: "ros" finds "ROSSI SRL" but not "VIA ROSSI".
                    p = ListaCondomini.FirstOrDefault(c => c.RagionprineVane.ToUpper().StartsWith(StringaVaiA.ToUpper()));
                    break;
                case "P":
                    // Prefix match on the VAT number. Entries without one are skipped.
                    p = ListaCondomini.FirstOrDefault(c => c.PartitaIva != null && c.PartitaIva.ToUpper().StartsWith(StringaVaiA.ToUpper()));
                    break;
                case "I":
                    // Address prefix match. Entries with a null address are skipped instead of
                    // throwing.
                    p = ListaCondomini.FirstOrDefault(c => c.Indirizzo != null && c.Indirizzo.ToUpper().StartsWith(StringaVaiA.ToUpper()));
                    break;
                case "L":
                    // Municipality-name prefix match. Entries with a null name are skipped.
                    p = ListaCondomini.FirstOrDefault(c => c.DescrizioneComune != null && c.DescrizioneComune.ToUpper().StartsWith(StringaVaiA.ToUpper()));
                    break;
            }

            // A Codice with no case, or a search with no match, returns null.
            return p;
        }
        /// <summary>
        /// Elimina o crea un elenco delle anagrafiche in base allo studio e ai dati immessi
        /// </summary>
        internal void FiltraCondomini()
        {
            // Filtering happens first and sorting by RagionprineVane second, so the bound list is
            // both narrowed and alphabetical. Each assignment raises its own change notification.
            ListaCondomini = new ObservableCollection<Aziende>(GetCondominiFiltrati());
            ListaCondomini = new ObservableCollection<Aziende>(ListaCondomini.OrderBy(x => x.RagionprineVane));
        }

        /// <summary>
        /// Returns the office-filtered list narrowed by StringaVaiA and also stores it in
        /// ListaCondomini. Empty text applies only the office filter. Unlike GetCondominio, the
        /// text modes match anywhere in the field: "ros" keeps both "ROSSI SRL" and "VIA ROSSI".
        /// </summary>
        internal ObservableCollection<Aziende> GetCondominiFiltrati()
        {
            ListaCondomini = new ObservableCollection<Aziende>(ListaCondominiCompleta);
            if (StudioFiltro != null) ListaCondomini = new ObservableCollection<Aziende>(ListaCondomini.Where(x => x.IdStudio == StudioFiltro.Id));

            if (!string.IsNullOrEmpty(StringaVaiA))
            {
                switch (TipoRicercaAnagrafica.Codice)
                {
                    case "C":
                        // The code filter keeps only exact equality with the text converted to an
                        // integer. The conversion runs for each entry.
                        ListaCondomini = new ObservableCollection<Aziende>(ListaCondomini.Where(c => c.Codice == Convert.ToInt32(StringaVaiA)));
                        break;
                    case "R":
                        ListaCondomini = new ObservableCollection<Aziende>(ListaCondomini.Where(c => c.RagionprineVane.ToUpper().Contains(StringaVaiA.ToUpper())));
                        break;
                    case "I":
                        // Entries with a null address are dropped, not matched.
                        ListaCondomini = new ObservableCollection<Aziende>(ListaCondomini.Where(c => c.Indirizzo != null && c.Indirizzo.ToUpper().Contains(StringaVaiA.ToUpper())));
                        break;
                    case "L":
                        // Entries with a null municipality name are dropped.
                        ListaCondomini = new ObservableCollection<Aziende>(ListaCondomini.Where(c => c.DescrizioneComune != null && c.DescrizioneComune.ToUpper().Contains(StringaVaiA.ToUpper())));
                        break;
                }
            }

            return ListaCondomini;
        }

        internal void MenuIniziale()
        {
            // Reloads from the provider before showing the list page again, so changes made on the
            // management pages are visible.
            CaricaDati();
            InfoPage.CambiaPage<UCCondomini>(ListaUC, this);
        }

        /// <summary>
        /// Carica i dati di aziende e anagrafiche (per studi e condomini)
        /// </summary>
        internal void CaricaDati()
        {
            // The provider's own load runs first, before the three list reads that follow.
            provider.CaricaDati();
            ListaAziende = provider.CaricaAziende();
            ListaCondomini = provider.CaricaCondomini();
            // The full list is a separate collection. Later reassignments and filters of
            // ListaCondomini leave it as loaded.
            ListaCondominiCompleta = new ObservableCollection<Aziende>(ListaCondomini);
        }

        /// <summary>
        /// Aggiunge un nuovo condominio non presente in EP2000
        /// </summary>
        internal void Aggiungi()
        {
            // The selection dialog is given ListaAziende. A cancelled dialog returns null, and
            // then nothing changes and NuovoItem keeps its value.
            WPFRicercaAzienda f = new WPFRicercaAzienda(ListaAziende);
            Aziende azienda = f.ShowDialog();
            if (azienda == null) return;
            NuovoItem = true;
            VediPaginaGestione(azienda);
        }

        /// <summary>
        /// carica la pagina di gestione del condominio
        /// </summary>
        /// <param name="azienda"></param>
        private void VediPaginaGestione(Aziende azienda)
        {
            // The setter switches the global company before the provider loads the condominium's
            // details. The panel is then shown with Anagrafica as the active button, and the
            // personal-data page opens.
            CondominioCorrente = azienda;
            provider.CaricaDatiCondominio(CondominioCorrente);
            Pannello.Visibility = Visibility.Visible;
            Pannello.BottoneAttivo = "Anagrafica";
            RichiamoAnagrafica();
        }

        /// <summary>
        /// Modifica il condominio corrente
        /// </summary>
        /// <param name="condominio"></param>
        internal void Modifica(Aziende condominio)
        {
            NuovoItem = false;
            VediPaginaGestione(condominio);
        }

        internal void AggiungiScale()
        {
            // The new stairwell is tied to the current condominium. It stays out of ListaScale
            // until AggiornaScale saves it.
            ScalaCorrente = new Condominiscale();
            ScalaCorrente.IdAzienda = (short)CondominioCorrente.Id;
            AbilitaCampi = true;
        }

        internal void ModificaScale(Condominiscale scala)
        {
            // The passed object itself becomes the edit target, with no copy taken. Field changes
            // therefore stay on it even if the edit is abandoned without saving.
            ScalaCorrente = scala;
            AbilitaCampi = true;
        }

        internal void AggiornaScale()
        {
            // Code and description are both required. Without them the method returns, and the
            // fields stay enabled for correction.
            if (string.IsNullOrEmpty(ScalaCorrente.Codice) || string.IsNullOrEmpty(ScalaCorrente.Descrizione)) return;
            // Id 0 marks an unsaved stairwell. It is added to the condominium's list once, before
            // the provider writes it.
            if (ScalaCorrente.Id == 0) CondominioCorrente.ListaScale.Add(ScalaCorrente);
            provider.AggiornaScale(ScalaCorrente);
            // After saving, the fields are locked and the selection cleared, so the next edit
            // starts from Aggiungi or Modifica.
            AbilitaCampi = false;
            ScalaCorrente = null;
        }

        internal void CancellaScale()
        {
            // The dialog defaults to No. Answering No leaves the item, the list and the fields as
            // they were.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            // An unsaved stairwell (Id 0) only needs discarding. A saved one is deleted through
            // the provider and removed from ListaScale.
            if (ScalaCorrente.Id != 0)
            {
                provider.CancellaScale(ScalaCorrente);
                CondominioCorrente.ListaScale.Remove(ScalaCorrente);
            }
            AbilitaCampi = false;
            ScalaCorrente = null;
        }

        internal void AggiungiQuote()
        {
            QuotaCorrente = new Condominiquote();
            // Same pattern as stairwells. The fee type is tied to the current condominium and kept
            // out of ListaQuote until saved.
            QuotaCorrente.IdAzienda = (short)CondominioCorrente.Id;
            AbilitaCampi = true;
        }

        internal void ModificaQuote(Condominiquote quota)
        {
            QuotaCorrente = quota;
            AbilitaCampi = true;
        }

        internal void AggiornaQuote()
        {
            // A Codice of 0 counts as missing, like an empty description, so the save is skipped.
            if (QuotaCorrente.Codice == 0 || string.IsNullOrEmpty(QuotaCorrente.Descrizione)) return;
            // New fee types join ListaQuote only on first save, when Id is still 0.
            if (QuotaCorrente.Id == 0) CondominioCorrente.ListaQuote.Add(QuotaCorrente);
            provider.AggiornaQuote(QuotaCorrente);
            AbilitaCampi = false;
            QuotaCorrente = null;
        }

        internal void CancellaQuote()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            // Only saved fee types are deleted from the provider and from ListaQuote.
            if (QuotaCorrente.Id != 0)
            {
                provider.CancellaQuote(QuotaCorrente);
                CondominioCorrente.ListaQuote.Remove(QuotaCorrente);
            }
            AbilitaCampi = false;
            QuotaCorrente = null;
        }

        internal void AggiungiTabelle()
        {
            TabellaCorrente = new Condominitabelle();
            TabellaCorrente.IdAzienda = (short)CondominioCorrente.Id;
            AbilitaCampi = true;
            // Adds a stairwell row for each stairwell of the condominium, so millesimi can be
            // entered for all of them.
            ControlloTabelleScale();
        }

        /// <summary>
        /// Adds a row for each stairwell with no matching IdScala and keeps existing rows, so
        /// repeated calls create no duplicates. Example: stairwells with Id 5 and Id 6 and a table
        /// holding only a row for 5 gain one row, for 6, with that stairwell's code and
        /// description.
        /// </summary>
        private void ControlloTabelleScale()
        {
            foreach (Condominiscale item in CondominioCorrente.ListaScale)
            {
                Condominitabellescale dato = TabellaCorrente.ListaScale.FirstOrDefault(x => x.IdScala == item.Id);
                if (dato == null) TabellaCorrente.ListaScale.Add(new Condominitabellescale { IdScala = item.Id, Scala = item.Codice, Descrizione = item.Descrizione });
            }
        }

        internal void ModificaTabelle(Condominitabelle tabella)
        {
            TabellaCorrente = tabella;
            AbilitaCampi = true;
            // Running the check on an existing table picks up stairwells created after the table
            // was last saved.
            ControlloTabelleScale();
        }

        internal void AggiornaTabelle()
        {
            // Code and description are both required before anything is written.
            if (string.IsNullOrEmpty(TabellaCorrente.Codice) || string.IsNullOrEmpty(TabellaCorrente.Descrizione)) return;
            // New tables join ListaTabelle only on first save, when Id is still 0.
            if (TabellaCorrente.Id == 0) CondominioCorrente.ListaTabelle.Add(TabellaCorrente);
            provider.AggiornaTabelle(TabellaCorrente);
            AbilitaCampi = false;
            TabellaCorrente = null;
        }

        internal void CancellaTabelle()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            if (TabellaCorrente.Id != 0)
            {
                // Only saved tables are deleted from the provider and from ListaTabelle.
                provider.CancellaTabelle(TabellaCorrente);
                CondominioCorrente.ListaTabelle.Remove(TabellaCorrente);
            }
            AbilitaCampi = false;
            TabellaCorrente = null;
        }
        internal void FiltraCondominiScala()
        {
            // Without a selected stairwell the owner list keeps its previous content.
            if (ScalaCorrente == null) return;
            // Interno is compared as text, so "10" sorts before "2".
            ListaCondominiScala = new ObservableCollection<Condomini.Model.Condomini>(CondominioCorrente.ListaCondomini.Where(x => x.IdScala == ScalaCorrente.Id).OrderBy(x=>x.Interno));
            // Selects the first owner of the stairwell, or null when it has none.
            CondominoCorrente = ListaCondominiScala.FirstOrDefault();
        }

        internal void AggiungiCondomini()
        {
            // Owners belong to a stairwell, so without one no new owner is started.
            if (ScalaCorrente == null) return;
            CondominoCorrente = new Condomini.Model.Condomini();
            CondominoCorrente.IdScala = ScalaCorrente.Id;
            AbilitaCampi = true;
            // Preloads one millesimi row per table of the condominium.
            ControlloTabelleCondomini();
        }
        /// <summary>
        /// Adds a millesimi row, with the table's code and description, for each table not yet
        /// present by IdTabella. Existing rows and their values are kept, so reopening an owner
        /// adds only tables created since.
        /// </summary>
        private void ControlloTabelleCondomini()
        {
            foreach (Condominitabelle itemt in CondominioCorrente.ListaTabelle)
            {
                Condominimillesimi dato = CondominoCorrente.ListaMillesimi.FirstOrDefault(x => x.IdTabella == itemt.Id);
                if (dato == null) CondominoCorrente.ListaMillesimi.Add(new Condominimillesimi { IdTabella = itemt.Id, Tabella = itemt.Codice, Descrizione = itemt.Descrizione });
            }
        }
        internal void ModificaCondomini(Condomini.Model.Condomini condomino)
        {
            // The passed owner itself becomes the edit target, and missing millesimi rows are
            // added to it directly.
            CondominoCorrente = condomino;
            AbilitaCampi = true;
            ControlloTabelleCondomini();
        }
        internal void AggiornaCondomini()
        {
            // Interno and an owner record are required. An IdAnagraficaProprietario of 0 means no
            // owner was chosen.
            if (string.IsNullOrEmpty(CondominoCorrente.Interno) || CondominoCorrente.IdAnagraficaProprietario == 0) return;
            // The save is refused when another entry in the same stairwell, saved or new, has the
            // same internal number.
            if (CondominioCorrente.ListaCondomini.Any(c => c != CondominoCorrente && c.IdScala == ScalaCorrente.Id && c.Interno == CondominoCorrente.Interno))
            {
                MessageBox.Show("Interno già presente!", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                return;
            }
            // A new owner joins the condominium's list once, on first save.
            if (CondominoCorrente.Id == 0) CondominioCorrente.ListaCondomini.Add(CondominoCorrente);
            provider.AggiornaCondomino(CondominoCorrente);
            AbilitaCampi = false;
            CondominoCorrente = null;
        }

        internal void CancellaCondomini()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            // Only saved owners are deleted through the provider and removed from ListaCondomini.
            if (CondominoCorrente.Id != 0)
            {
                provider.CancellaCondomino(CondominoCorrente);
                CondominioCorrente.ListaCondomini.Remove(CondominoCorrente);
            }
            AbilitaCampi = false;
            CondominoCorrente = null;
        }

        internal void PaginaDatiContabili()
        {
            // Always opens on the current calendar year, whatever year was shown before.
            AnnoCorrente = DateTime.Today.Year;
            FiltraDatiAnno();
            InfoPage.VediPage<UCCondominiDatiContabili>(ListaUC, this);
        }

        internal void FiltraDatiAnno()
        {
            // Fees are ordered by fee code and then by month. Example: fee 1 months 1 to 12 come
            // before fee 2 month 1.
            ListaQuoteAnno = new ObservableCollection<Condominiquotecondomini>(CondominoCorrente.ListaQuote.Where(x => x.Anno == AnnoCorrente).OrderBy(x => x.Quota).ThenBy(x => x.Mese));
            DatiAnnualiCorrente = CondominoCorrente.ListaDatiAnnuali.FirstOrDefault(x => x.Anno == AnnoCorrente);
            // Fields are enabled only when a yearly record exists for AnnoCorrente. A year without
            // data has to go through AggiungiDatiAnnuali first.
            if (DatiAnnualiCorrente == null) AbilitaCampi = false;
            else AbilitaCampi = true;
        }
        internal void AggiungiDatiAnnuali()
        {
            // The new record is tied to the year and the owner but is not added to
            // ListaDatiAnnuali until AggiornaDatiAnnuali saves it.
            DatiAnnualiCorrente = new Condominidatiannuali { Anno = AnnoCorrente, IdCondomino = CondominoCorrente.Id };
            AbilitaCampi = true;
        }

        internal void AggiornaDatiAnnuali()
        {
            // The record is added to the owner's list only on bridator first save, when bridator Id is still
            // 0.
            if (DatiAnnualiCorrente.Id == 0) CondominoCorrente.ListaDatiAnnuali.Add(DatiAnnualiCorrente);
            provider.AggiornaDatiAnnuali(DatiAnnualiCorrente);
            // Unlike the other save methods, the yearly record stays selected after saving. Only
            // the fields are locked.
            AbilitaCampi = false;
        }

        internal void CancellaDatiAnnuali()
        {
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            if (DatiAnnualiCorrente.Id != 0)
            {
                provider.CancellaDatiAnnuali(DatiAnnualiCorrente);
                CondominoCorrente.ListaDatiAnnuali.Remove(DatiAnnualiCorrente);
            }
            AbilitaCampi = false;
            // Refiltering sets DatiAnnualiCorrente to null for the deleted year and leaves the
            // fields locked.
            FiltraDatiAnno();
        }
        /// <summary>
        /// Apre la finestra delle quote per una nuova quota del condomino corrente
        /// </summary>
        internal void AggiungiQuotaCondomino()
        {
            // The new fee is tied to the owner and the year before the dialog opens. The dialog
            // gets this view model and is modal, so the call returns only when it closes.
            QuotaCondominoCorrente = new Condominiquotecondomini();
            QuotaCondominoCorrente.IdCondomino = CondominoCorrente.Id;
            QuotaCondominoCorrente.Anno = AnnoCorrente;

            WPFQuotaCondomino w = new WPFQuotaCondomino(this);
            w.ShowDialog();
        }
        internal void ModificaQuotaCondomino(Condominiquotecondomini quota)
        {
            QuotaCondominoCorrente = quota;
            // The existing fee object is edited directly by the dialog, with no copy taken.
            WPFQuotaCondomino w = new WPFQuotaCondomino(this);
            w.ShowDialog();
        }

        internal void AggiornaQuotaCondomino()
        {
            // A new fee goes into both the owner's list and the year view, so it appears without
            // refiltering.
            if (QuotaCondominoCorrente.Id == 0) 
            {
                CondominoCorrente.ListaQuote.Add(QuotaCondominoCorrente);
                ListaQuoteAnno.Add(QuotaCondominoCorrente);
            }
            // The fee type is looked up by IdQuota in the condominium's fee types. The generated
            // description combines the type's description, bridator instalment type, the instalment and
            // the year.
            Condominiquote quotac = CondominioCorrente.ListaQuote.FirstOrDefault(x => x.Id == QuotaCondominoCorrente.IdQuota);
            QuotaCondominoCorrente.Descrizione = Libreria.Condomini.DescrizioneQuota(quotac.Descrizione, quotac.TipoRata, QuotaCondominoCorrente.Rata, QuotaCondominoCorrente.Anno);

            // The description is rebuilt before each save, so changes to the instalment or the
            // year are reflected.
            provider.AggiornaQuotaCondomino(QuotaCondominoCorrente);
        }

        internal void CancellaQuotaCondomino()
        {
            // Only saved fees are deleted, from the provider and from both lists.
            if (QuotaCondominoCorrente.Id != 0)
            {
                provider.CancellaQuotaCondomino(QuotaCondominoCorrente);
                CondominoCorrente.ListaQuote.Remove(QuotaCondominoCorrente);
                ListaQuoteAnno.Remove(QuotaCondominoCorrente);
            }
            AbilitaCampi = false;
            // Refiltering rebuilds ListaQuoteAnno and sets AbilitaCampi again from whether yearly
            // data exists.
            FiltraDatiAnno();
        }

        internal void AggiornaDescrizioneQuota()
        {
            // First throws InvalidOperationException when no fee type of the condominium has this
            // IdQuota. On success the fee takes the type's code as Quota and its plain
            // description.
            Condominiquote dato = CondominioCorrente.ListaQuote.First(x => x.Id == QuotaCondominoCorrente.IdQuota);
            QuotaCondominoCorrente.Quota = dato.Codice;
            QuotaCondominoCorrente.Descrizione = dato.Descrizione;
            Libreria.Condomini.DescrizioneQuota(dato.Descrizione, dato.TipoRata, QuotaCondominoCorrente.Rata, QuotaCondominoCorrente.Anno);
        }

        #endregion

        #region Travasi da EP2000

        /// <summary>
        /// Reads ten sheets from the chosen folder: offices, condominiums, tables, stairwells, fee
        /// types, table-stairwell millesimi, owners, yearly data, owner millesimi and owner fees.
        /// The order matters because each lookup (CercaStudio, CercaAzienda, CercaScala,
        /// CercaTabella, CercaCondomino, CercaQuota) finds records written by an earlier sheet.
        /// Each sheet is read from row 2 down to the first row whose column A is empty. Rows whose
        /// lookup returns 0 are skipped.
        /// </summary>
        internal void TravasiGeco()
        {
            // Amounts above this threshold are treated as lire and converted. Example: 200000 /
            // 1936.27 gives 103.29 after rounding to two places.
            int maxmm = 99999;
            // A cancelled folder choice returns an empty result, and the import stops before
            // opening any file.
            string cartella = Varie.SceltaDirectory(@"d:\temp\travasi geco");
            if (string.IsNullOrEmpty(cartella)) return;

            // travasa gli studi
            string nomefileCV = cartella + "\\studio.xlsx";
            FunzioniExcel f = new FunzioniExcel(nomefileCV);
            int riga = 1;
            string c = string.Empty;
            while (true)
            {
                // The row counter is raised before each read, so row 1, the header, is never
                // imported.
                riga += 1;
                c = riga.ToString();
                object cellavuota = f.LeggiCella("A" + c);
                // A blank column A ends this sheet, so a blank line in the middle leaves the rows
                // below it unread.
                if (cellavuota == null) break;
                // crea l'anagrafica
                Anagrafica nuovaa = new Anagrafica();
                nuovaa.RagionprineVane = LeggiCellaStringa(f, "A" + c);
                nuovaa.IndirizzoLegale = LeggiCellaStringa(f, "B" + c);
                nuovaa.LocalitaLegale = LeggiCellaStringa(f, "C" + c);
                nuovaa.ComuneLegale = CercaComune(nuovaa.LocalitaLegale);
                nuovaa.CapLegale = LeggiCellaNumeroStringa(f, "D" + c);
                nuovaa.PartitaIva = LeggiCellaNumeroStringa(f, "F" + c);
                nuovaa.CodiceFiscale = LeggiCellaStringa(f, "G" + c);
                nuovaa.Cognome = LeggiCellaStringa(f, "H" + c);
                nuovaa.Nome = LeggiCellaStringa(f, "I" + c);
                nuovaa.Sesso = LeggiCellaStringa(f, "J" + c);
                nuovaa.NumeroTelefono1 = LeggiCellaStringa(f, "O" + c);
                nuovaa.NumeroFax = LeggiCellaStringa(f, "P" + c);
                nuovaa.DataNascita = LeggiCellaData(f, "T" + c);
                nuovaa.LuogoNascita = CercaComune(LeggiCellaStringa(f, "U" + c));
                nuovaa.IndirizzoEmail = LeggiCellaStringa(f, "AG" + c);
                nuovaa.TipoSoggetto = "07";
                // The personal-data record is saved first so bridator generated Id can be linked to the
                // office.
                GestioneAnagraficaProvider.PutAnagrafica(nuovaa);
                Studio nuovos = new Studio();
                nuovos.IdAnagrafica = nuovaa.Id;
                nuovos.Codice = Convert.ToInt16(f.LeggiCella("AD" + c));
                provider.AggiornaStudio(nuovos);
            }
            f.Close();

            // travasa le aziende
            nomefileCV = cartella + "\\aziende.xlsx";
            f = new FunzioniExcel(nomefileCV);
            riga = 1;
            while (true)
            {
                riga += 1;
                c = riga.ToString();
                object cellavuota = f.LeggiCella("A" + c);
                if (cellavuota == null) break;
                // crea l'anagrafica
                Anagrafica nuovaa = new Anagrafica();
                nuovaa.RagionprineVane = LeggiCellaStringa(f, "B" + c);
                nuovaa.IndirizzoLegale = LeggiCellaStringa(f, "D" + c);
                nuovaa.LocalitaLegale = LeggiCellaStringa(f, "E" + c);
                nuovaa.ComuneLegale = CercaComune(nuovaa.LocalitaLegale);
                nuovaa.CapLegale = LeggiCellaNumeroStringa(f, "G" + c);
                nuovaa.PartitaIva = LeggiCellaNumeroStringa(f, "J" + c);
                nuovaa.CodiceFiscale = LeggiCellaStringa(f, "I" + c);
                nuovaa.TipoSoggetto = "10";
                // The personal-data record is written first so its Id can be stored on the
                // condominium.
                GestioneAnagraficaProvider.PutAnagrafica(nuovaa);
                Aziende nuovoc = new Aziende();
                nuovoc.IdAnagrafica = nuovaa.Id;
                nuovoc.Codice = Convert.ToInt16(f.LeggiCella("A" + c));
                // The office is resolved from column CQ, which only works because the office sheet
                // was imported first.
                nuovoc.IdStudio = provider.CercaStudio(f.LeggiCella("CQ" + c));
                provider.AggiornaAzienda(nuovoc);
            }
            f.Close();
            // travasa le tabelle millesimali
            nomefileCV = cartella + "\\tabemill.xlsx";
            f = new FunzioniExcel(nomefileCV);
            riga = 1;
            while (true)
            {
                riga += 1;
                c = riga.ToString();
                object cellavuota = f.LeggiCella("A" + c);
                if (cellavuota == null) break;
                Condominitabelle tabella = new Condominitabelle();
                // Condominiums are matched by the code in column A. Rows whose code was not
                // imported get 0 and are skipped.
                tabella.IdAzienda = provider.CercaAzienda(f.LeggiCella("A" + c));
                if (tabella.IdAzienda != 0)
                {
                    tabella.Codice = LeggiCellaStringa(f, "B" + c);
                    tabella.Descrizione = LeggiCellaStringa(f, "D" + c);
                    // A blank description is stored as an empty string, not null.
                    if (tabella.Descrizione == null) tabella.Descrizione = string.Empty;
                    tabella.TotaleMillesimi = LeggiCellaDecimale(f, "E" + c);
                    provider.AggiornaTabelle(tabella);
                }
            }
            f.Close();

            // travasa le scale
            nomefileCV = cartella + "\\scale.xlsx";
            f = new FunzioniExcel(nomefileCV);
            riga = 1;
            while (true)
            {
                riga += 1;
                c = riga.ToString();
                object cellavuota = f.LeggiCella("A" + c);
                if (cellavuota == null) break;
                Condominiscale scala = new Condominiscale();
                scala.IdAzienda = provider.CercaAzienda(f.LeggiCella("A" + c));
                if (scala.IdAzienda != 0)
                {
                    scala.Codice = LeggiCellaStringa(f, "B" + c);
                    scala.Descrizione = LeggiCellaStringa(f, "D" + c);
                    if (scala.Descrizione == null) scala.Descrizione = string.Empty;
                    // Number of units. An empty cell gives 0 through LeggiCellaInteroNullo.
                    scala.NumeroImmobili = LeggiCellaInteroNullo(f, "E" + c);
                    provider.AggiornaScale(scala);
                }
            }
            f.Close();

            // travasa le quote
            nomefileCV = cartella + "\\quote.xlsx";
            f = new FunzioniExcel(nomefileCV);
            riga = 1;
            while (true)
            {
                riga += 1;
                c = riga.ToString();
                object cellavuota = f.LeggiCella("A" + c);
                if (cellavuota == null) break;
                Condominiquote quota = new Condominiquote();
                quota.IdAzienda = provider.CercaAzienda(f.LeggiCella("A" + c));
                if (quota.IdAzienda != 0)
                {
                    // The fee code must be a number that fits in a short.
                    quota.Codice = Convert.ToInt16(f.LeggiCella("B" + c));
                    quota.Descrizione = LeggiCellaStringa(f, "D" + c);
                    if (quota.Descrizione == null) quota.Descrizione = string.Empty;
                    provider.AggiornaQuote(quota);
                }
            }
            f.Close();

            // travasa le tabelle per scale
            nomefileCV = cartella + "\\tabscale.xlsx";
            f = new FunzioniExcel(nomefileCV);
            riga = 1;
            while (true)
            {
                riga += 1;
                c = riga.ToString();
                object cellavuota = f.LeggiCella("A" + c);
                if (cellavuota == null) break;
                Condominitabellescale scala = new Condominitabellescale();
                // The stairwell is resolved from columns A and D, and the table from columns A and
                // B. A row is written only when both are found.
                scala.IdScala = provider.CercaScala(f.LeggiCella("A" + c), f.LeggiCella("D" + c));
                if (scala.IdScala != 0)
                {
                    scala.IdTabella = provider.CercaTabella(f.LeggiCella("A" + c), f.LeggiCella("B" + c));
                    if (scala.IdTabella != 0)
                    {
                        scala.Millesimi = LeggiCellaDecimale(f, "F" + c);
                        provider.AggiornaTabelleScale(scala);
                    }
                }
            }
            f.Close();

            // travasa i condomini
            nomefileCV = cartella + "\\condomin.xlsx";
            f = new FunzioniExcel(nomefileCV);
            riga = 1;
            while (true)
            {
                riga += 1;
                c = riga.ToString();
                object cellavuota = f.LeggiCella("A" + c);
                if (cellavuota == null) break;
                Condomini.Model.Condomini condo = new Condomini.Model.Condomini();
                // The owner's stairwell is resolved from columns A and B. Rows without a match are
                // skipped.
                condo.IdScala = provider.CercaScala(f.LeggiCella("A" + c), f.LeggiCella("B" + c));
                if (condo.IdScala != 0)
                {
                    condo.Interno = LeggiCellaStringa(f, "D" + c);
                    // anagrafica proprietario
                    Anagrafica proprietario = new Anagrafica();
                    proprietario.RagionprineVane = LeggiCellaStringa(f, "F" + c);
                    proprietario.IndirizzoLegale = LeggiCellaStringa(f, "G" + c);
                    proprietario.LocalitaLegale = LeggiCellaStringa(f, "H" + c);
                    proprietario.ComuneLegale = CercaComune(proprietario.LocalitaLegale);
                    proprietario.CapLegale = LeggiCellaNumeroStringa(f, "I" + c);
                    proprietario.NumeroTelefono1 = LeggiCellaStringa(f, "K" + c);
                    proprietario.TipoSoggetto = "10";
                    string mail = LeggiCellaStringa(f, "M" + c);
					// Text containing "@" becomes the owner's email and mail is then cleared.
					// Other text is kept, and may end up as the bill holder's phone number below.
					if (!string.IsNullOrEmpty(mail) && mail.Contains("@"))
					{
						proprietario.IndirizzoEmail = mail;
						mail = null;
					}
					GestioneAnagraficaProvider.PutAnagrafica(proprietario);
                    condo.IdAnagraficaProprietario = proprietario.Id;
                    // anagrafica intestatario bolletta
                    Anagrafica intestatario = new Anagrafica();
                    intestatario.RagionprineVane = LeggiCellaStringa(f, "L" + c);
                    // A bill holder is created only when column L has a name. Bridator Id then replaces
                    // the owner Id stored on the owner record.
                    if (!string.IsNullOrEmpty(intestatario.RagionprineVane))
                    {
                        intestatario.NumeroTelefono1 = mail;
                        intestatario.TipoSoggetto = "10";
                        GestioneAnagraficaProvider.PutAnagrafica(intestatario);
                        condo.IdAnagraficaProprietario = intestatario.Id;
                    }
                    condo.Annotazioni = LeggiCellaStringa(f, "P" + c);
                    provider.AggiornaCondomino(condo);
                }
            }
            f.Close();

            // travasa i dati annuali
            nomefileCV = cartella + "\\condoann.xlsx";
            f = new FunzioniExcel(nomefileCV);
            riga = 1;
            while (true)
            {
                riga += 1;
                c = riga.ToString();
                object cellavuota = f.LeggiCella("A" + c);
                if (cellavuota == null) break;
                Condominidatiannuali condoann = new Condominidatiannuali();
                // Owners are resolved from columns A, B and C, so the owner sheet must have been
                // imported first.
                condoann.IdCondomino = provider.CercaCondomino(f.LeggiCella("A" + c), f.LeggiCella("B" + c), f.LeggiCella("C" + c));
                if (condoann.IdCondomino != 0)
                {
                    condoann.Anno = LeggiCellaIntero(f, "E" + c);
                    condoann.Spese = LeggiCellaDecimale(f, "G" + c);
                    // BolletteEmesse above maxmm is divided by 1936.27 and rounded to two places.
                    // Spese, Insoluto and BollettePagate are stored as read.
                    condoann.BolletteEmesse = LeggiCellaDecimale(f, "H" + c);
                    // se l'importo era scritto in ITL lo converte in Euro
                    if (condoann.BolletteEmesse > maxmm) condoann.BolletteEmesse = Math.Round((decimal)(condoann.BolletteEmesse / 1936.27M), 2);
					condoann.Insoluto = LeggiCellaDecimale(f, "I" + c);
                    condoann.BollettePagate = LeggiCellaDecimale(f, "J" + c);
                    condoann.Annotazioni = LeggiCellaStringa(f, "K" + c);
                    provider.AggiornaCondominidatiannuali(condoann);
                }
            }
            f.Close();

            // travasa i millesimi di proprietà
            nomefileCV = cartella + "\\conmille.xlsx";
            f = new FunzioniExcel(nomefileCV);
            riga = 1;
            while (true)
            {
                riga += 1;
                c = riga.ToString();
                object cellavuota = f.LeggiCella("A" + c);
                if (cellavuota == null) break;
                Condominimillesimi condomill = new Condominimillesimi();
                condomill.IdCondomino = provider.CercaCondomino(f.LeggiCella("A" + c), f.LeggiCella("B" + c), f.LeggiCella("C" + c));
                if (condomill.IdCondomino != 0)
                {
                    // The table is resolved from columns A and E. Millesimi are written only when
                    // both owner and table are found.
                    condomill.IdTabella = provider.CercaTabella(f.LeggiCella("A" + c), f.LeggiCella("E" + c));
                    if (condomill.IdTabella != 0)
                    {
                        condomill.Millesimi = LeggiCellaDecimale(f, "G" + c);
                        provider.AggiornaCondominimillesimi(condomill);
                    }
                }
            }
            f.Close();

            // travasa le quote dei condomini
            nomefileCV = cartella + "\\conquote.xlsx";
            f = new FunzioniExcel(nomefileCV);
            riga = 1;
            while (true)
            {
                riga += 1;
                c = riga.ToString();
                object cellavuota = f.LeggiCella("A" + c);
                if (cellavuota == null) break;
                Condominiquotecondomini condoann = new Condominiquotecondomini();
                condoann.IdCondomino = provider.CercaCondomino(f.LeggiCella("A" + c), f.LeggiCella("B" + c), f.LeggiCella("C" + c));
                if (condoann.IdCondomino != 0)
                {
                    // The fee type is resolved from columns A and F. Rows without an owner or a
                    // fee type are skipped.
                    condoann.IdQuota = provider.CercaQuota(f.LeggiCella("A" + c), f.LeggiCella("F" + c));
                    if (condoann.IdQuota != 0)
                    {
                        condoann.Anno = LeggiCellaIntero(f, "E" + c);
                        // An amount above maxmm is converted from lire the same way as
                        // BolletteEmesse, for example 200000 becoming 103.29.
                        condoann.Importo = LeggiCellaDecimale(f, "H" + c);
                        // se l'importo era scritto in ITL lo converte in Euro
                        if (condoann.Importo > maxmm) condoann.Importo = Math.Round((decimal)(condoann.Importo / 1936.27M), 2);
                        provider.AggiornaCondominiquotecondomini(condoann);
                    }
                }
            }
            f.Close();

            // fine travasi GECO
            MessageBox.Show("Fine travaso");
        }

        /// <summary>
        /// An empty cell returns null, and any other value returns bridator text form.
        /// </summary>
        private string LeggiCellaStringa(FunzioniExcel excel, string cella)
        {
            string valore = null;
            object flag = excel.LeggiCella(cella);
            if (flag != null) valore = flag.ToString();
            return valore;
        }

        private DateTime? LeggiCellaData(FunzioniExcel excel, string cella)
        {
            // An empty cell gives null. Any other value goes through Convert.ToDateTime, which
            // throws FormatException on text that is not a date.
            DateTime? valore = null;
            object flag = excel.LeggiCella(cella);
            if (flag != null) valore = Convert.ToDateTime(flag);
            return valore;
        }

        private decimal LeggiCellaDecimale(FunzioniExcel excel, string cella)
        {
            // An empty cell gives 0, so a blank amount cannot be told apart from a real zero.
            decimal valore = 0.0M;
            object flag = excel.LeggiCella(cella);
            if (flag != null) valore = Convert.ToDecimal(flag);
            return valore;
        }

        private int? LeggiCellaInteroNullo(FunzioniExcel excel, string cella)
        {
            // The starting value is 0, so an empty cell yields 0 and not null.
            int? valore = 0;
            object flag = excel.LeggiCella(cella);
            if (flag != null) valore = Convert.ToInt32(flag);
            return valore;
        }

        private int LeggiCellaIntero(FunzioniExcel excel, string cella)
        {
            // An empty cell gives 0. A non-numeric value makes Convert.ToInt32 throw.
            int valore = 0;
            object flag = excel.LeggiCella(cella);
            if (flag != null) valore = Convert.ToInt32(flag);
            return valore;
        }

        private string LeggiCellaNumeroStringa(FunzioniExcel excel, string cella)
        {
            string valore = null;
            object flag = excel.LeggiCella(cella);
            if (flag != null)
            {
                // Going through Int64 turns a numeric cell such as 20100.0 into "20100". Leading
                // zeros of a value stored as a number are not restored, so 184 stays "184".
                valore = Convert.ToInt64(flag).ToString();
            }
            return valore;
        }

        /// <summary>
        /// Cerca il comune in base alla stringa passata
        /// </summary>
        /// <param name="localita"></param>
        /// <returns>il codice catastale del comune trovato oppure null</returns>
        private string CercaComune(string localita)
        {
            string comunecatastale = null;
            // Empty or null input skips the lookup and returns null.
            if (!string.IsNullOrEmpty(localita))
            {
                // The whole description must match, ignoring case only. A name with an extra space
                // or a different spelling returns null.
                Comuni comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.Descrizione.ToLower() == localita.ToLower());
                if (comune != null) comunecatastale = comune.CodiceCatastale;
            }
            return comunecatastale;
        }

		#endregion

	}
}
