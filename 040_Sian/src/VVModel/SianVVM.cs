/*
 * Builds three WPF pages, switched through a button panel: upkeep of four code tables, editing of
 * company sites, and creation of fixed-width, semicolon-separated text files, with a preview list
 * of the same movements. The constructor loads the company, the warehouse settings, the depots,
 * the kilogram unit id and the four cached table lists. The pages then read and edit these through
 * bound properties that raise PropertyChanged. CreaFile opens one file per enabled section through
 * CreaNomeFile and builds each record in the shared Riga string with ScriviRiga and
 * ScriviRigaDecimale. ScriviRecord then pads the record and writes it to Sw. Movements are split
 * by lot, converted to kilograms by CalcoloQuantita and laid out field by field in GestioneRigo,
 * while ControlloDati walks the same movements into ListaControllo through RigoControllo instead
 * of writing them.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Sian.VVModel
{
    /// <summary>
    /// One instance serves all three pages, so a value set on one page, such as SedeCorrente or
    /// ListaSedi, is seen by the others. Methods that move focus dereference the page fields, so
    /// the page in use must be assigned first.
    /// </summary>
    public class SianVVM : INotifyPropertyChanged
    {
        #region parms
        /// <summary>
        /// Navigation stack that the Richiamo methods pass to InfoPage.CambiaPage, together with
        /// this object.
        /// </summary>
        public Stack<UserControl> ListaUC;
        /// <summary>
        /// UCST is used by ModificaTabella and UCSA by ModificaSede, in each case to move focus to
        /// the first field being edited.
        /// </summary>
        public UCSianTabelle UCST;
        public UCSianAzienda UCSA;
        public UCSianFile UCSF;
        /// <summary>
        /// Data source given to the constructor. It supplies depots, sites, customers and
        /// suppliers, movements, kilogram coefficients and the yearly country list.
        /// </summary>
        private Sian.DataAccess.SianProvider provider;
        public Controlli.PannelloBottoni Pannello { get; set; }
        /// <summary>
        /// Loaded once in the constructor from the global current company id. Its PartitaIva opens
        /// every written record and the start of every file name.
        /// </summary>
        public GestioneAnagrafica.Model.Aziende AziendaCorrente { get; set; }
        /// <summary>
        /// Its AnnoUltimaChiusura sets the default date range in RichiamoFile, where .Value is read
        /// without a null check.
        /// </summary>
        public LibreriaMagazzino.Model.Dgmagazzino DGMagazzino { get; set; }
        private string tipotabella;
        /// <summary>
        /// Holds one of the codes "01" to "04" from ListaTipiTabelle. VisualizzaTabella uses it to
        /// choose which cached list to show.
        /// </summary>
        public string TipoTabella
        {
            get { return tipotabella; }
            set
            {
                tipotabella = value;
                OnPropertyChanged("TipoTabella");
            }
        }
        private Sian.Model.Aziendesedi sedecorrente;
        /// <summary>
        /// Site whose sianCodiceStabilimento goes into every depot and movement record. It is also
        /// the record being edited on the company page.
        /// </summary>
        public Sian.Model.Aziendesedi SedeCorrente
        {
            get { return sedecorrente; }
            set
            {
                sedecorrente = value;
                OnPropertyChanged("SedeCorrente");
            }
        }
        private bool swsede;
        /// <summary>
        /// Edit-mode flag of the company page. AggiornaSede does nothing while it is false.
        /// </summary>
        public bool swSede
        {
            get { return swsede; }
            set
            {
                swsede = value;
                OnPropertyChanged("swSede");
            }
        }
        private DateTime dalladata;
        /// <summary>
        /// Start of the range for customer and movement reads. Its Year also selects the country
        /// list loaded into ListaNazioniIntra.
        /// </summary>
        public DateTime DallaData
        {
            get { return dalladata; }
            set
            {
                dalladata = value;
                OnPropertyChanged("DallaData");
            }
        }
        private DateTime alladata;
        /// <summary>
        /// End of the range passed with DallaData to LeggiClifor and LeggiMovimenti.
        /// </summary>
        public DateTime AllaData
        {
            get { return alladata; }
            set
            {
                alladata = value;
                OnPropertyChanged("AllaData");
            }
        }
        private bool swmovimenti;
        /// <summary>
        /// Together with swClifor and swDepositi, chooses which of the three files CreaFile writes
        /// in one run. RichiamoFile enables only movements by default.
        /// </summary>
        public bool swMovimenti
        {
            get { return swmovimenti; }
            set
            {
                swmovimenti = value;
                OnPropertyChanged("swMovimenti");
            }
        }
        private bool swclifor;
        public bool swClifor
        {
            get { return swclifor; }
            set
            {
                swclifor = value;
                OnPropertyChanged("swClifor");
            }
        }
        private bool swdepositi;
        public bool swDepositi
        {
            get { return swdepositi; }
            set
            {
                swdepositi = value;
                OnPropertyChanged("swDepositi");
            }
        }
        private DateTime datagiacenze;
        /// <summary>
        /// Written in every depot record as ddMMyyyy, with the same value for all depots.
        /// </summary>
        public DateTime DataGiacenze
        {
            get { return datagiacenze; }
            set
            {
                datagiacenze = value;
                OnPropertyChanged("DataGiacenze");
            }
        }
        private int progressivo;
        /// <summary>
        /// Goes into file names as five digits, so 3 becomes "00003". All files created in one
        /// CreaFile run share it and differ only by their type suffix.
        /// </summary>
        public int Progressivo
        {
            get { return progressivo; }
            set
            {
                progressivo = value;
                OnPropertyChanged("Progressivo");
            }
        }
        /// <summary>
        /// Id of the kilogram unit read from the provider. It is passed with the article id to
        /// LeggiCoefficienteKg.
        /// </summary>
        public int IdKg { get; set; }
        /// <summary>
        /// Full path of the file most recently prepared by CreaNomeFile.
        /// </summary>
        public string FileTelematico { get; set; }
        /// <summary>
        /// Writer opened by CreaNomeFile and closed at the end of each CreaFile section.
        /// ScriviRecord needs it open.
        /// </summary>
        public System.IO.StreamWriter Sw { get; set; }
        /// <summary>
        /// Record being assembled. It is reset to empty before each record, then grows field by
        /// field until ScriviRecord writes it.
        /// </summary>
        public string Riga { get; set; }
        private ObservableCollection<Sian.Model.ListaMovimentiCtr> listacontrollo;
        /// <summary>
        /// Replaced by a new collection on each ControlloDati run, so old rows never mix with new
        /// ones.
        /// </summary>
        public ObservableCollection<Sian.Model.ListaMovimentiCtr> ListaControllo
        {
            get { return listacontrollo; }
            set
            {
                listacontrollo = value;
                OnPropertyChanged("ListaControllo");
            }
        }
        /// <summary>
        /// The four table types offered for choice. Their codes must match the cases in
        /// VisualizzaTabella and the Tipo values written by ImportTabella.
        /// </summary>
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipiTabelle { get; set; }
        private ObservableCollection<Sian.Model.Aziendesedi> listasedi;
        public ObservableCollection<Sian.Model.Aziendesedi> ListaSedi
         {
            get { return listasedi; }
            set
            {
                listasedi = value;
                OnPropertyChanged("ListaSedi");
            }
        }
        private ObservableCollection<LibreriaMagazzino.Model.Tabellesian> tabellasian;
        /// <summary>
        /// Collection shown on the tables page, rebuilt by VisualizzaTabella from one of the cached
        /// lists.
        /// </summary>
        public ObservableCollection<LibreriaMagazzino.Model.Tabellesian> TabellaSian
        {
            get { return tabellasian; }
            set
            {
                tabellasian = value;
                OnPropertyChanged("TabellaSian");
            }
        }
        private LibreriaMagazzino.Model.Tabellesian tabellasiancorrente;
        /// <summary>
        /// Record being edited on the tables page. ImportTabella also uses it as its working record
        /// for the first sheet.
        /// </summary>
        public LibreriaMagazzino.Model.Tabellesian TabellaSianCorrente
        {
            get { return tabellasiancorrente; }
            set
            {
                tabellasiancorrente = value;
                OnPropertyChanged("TabellaSianCorrente");
            }
        }

        public ObservableCollection<Sian.Model.Deposito> ListaDepositi { get; set; }
        /// <summary>
        /// Cached table lists, reloaded after an import. Their setters raise no change
        /// notification, so the page only sees new content once VisualizzaTabella copies a list
        /// into TabellaSian.
        /// </summary>
        public ObservableCollection<LibreriaMagazzino.Model.Tabellesian> Lista01 { get; set; }
        public ObservableCollection<LibreriaMagazzino.Model.Tabellesian> Lista02 { get; set; }
        public ObservableCollection<LibreriaMagazzino.Model.Tabellesian> Lista03 { get; set; }
        public ObservableCollection<LibreriaMagazzino.Model.Tabellesian> Lista04 { get; set; }
        private bool swsian;
        /// <summary>
        /// Edit-mode flag of the tables page. It is set by ModificaTabella and cleared on save, on
        /// display or when the page is opened.
        /// </summary>
        public bool swSian
        {
            get { return swsian; }
            set
            {
                swsian = value;
                OnPropertyChanged("swSian");
            }
        }
        /// <summary>
        /// Countries for the year of DallaData. CalcoloCausaleSian and the customer section read
        /// it, so CreaFile and ControlloDati load it before anything else.
        /// </summary>
        public ObservableCollection<Sian.Model.nazioniintra> ListaNazioniIntra { get; set; }
        #endregion
        #region new e notify
        /// <summary>
        /// Reads everything the pages need at start. The TabellaSian collection stays null until
        /// VisualizzaTabella runs.
        /// </summary>
        public SianVVM(Sian.DataAccess.SianProvider provider)
        {
            this.provider = provider;
            // The global current company id is cast to int here, which fails if it has no value.
            AziendaCorrente = GestioneAnagrafica.DataAccess.RicercaAziendaProvider.GetAzienda((int)Libreria.InfoGlobali.IdAziendaCorrente);
            DGMagazzino = LibreriaMagazzino.DataAccess.ArchiviProvider.GetDgMagazzino();
            ListaDepositi = provider.LeggiDepositi();
            IdKg = provider.LeggiKG();

            ListaTipiTabelle = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaTipiTabelle.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "01", Descrizione = "Operazioni" });
            ListaTipiTabelle.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "02", Descrizione = "Categoria" });
            ListaTipiTabelle.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "03", Descrizione = "Macroarea" });
            ListaTipiTabelle.Add(new Libreria.GestioneTabelle.Tabelle() { Codice = "04", Descrizione = "origine specifica" });
            Lista01 = LibreriaMagazzino.DataAccess.Sian.GetTabellesian("01", false);
            Lista02 = LibreriaMagazzino.DataAccess.Sian.GetTabellesian("02", false);
            Lista03 = LibreriaMagazzino.DataAccess.Sian.GetTabellesian("03", false);
            Lista04 = LibreriaMagazzino.DataAccess.Sian.GetTabellesian("04", false);
            // Only picks the default type; nothing is displayed until VisualizzaTabella is called.
            TipoTabella = "01";
        }
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        #endregion
        #region Tabelle
        /// <summary>
        /// Enters edit mode by pointing TabellaSianCorrente at the cached item with the same Id. A
        /// null selection is ignored, and First throws InvalidOperationException when no cached
        /// item matches.
        /// </summary>
        public void ModificaTabella(LibreriaMagazzino.Model.Tabellesian tabellaselezionata)
        {
            if (tabellaselezionata == null) return;
            TabellaSianCorrente = Lista01.First(x => x.Id == tabellaselezionata.Id);
            swSian = true;
            UCST.txtCampiObbligatori.Focus();
        }
        /// <summary>
        /// Saves whatever TabellaSianCorrente holds, then clears it with an empty record and leaves
        /// edit mode. It does not check swSian.
        /// </summary>
        public void AggiornaTabella()
        {
            LibreriaMagazzino.DataAccess.Sian.AggiornaTabellesian(TabellaSianCorrente);
            TabellaSianCorrente = new LibreriaMagazzino.Model.Tabellesian();
            swSian = false;
        }
        /// <summary>
        /// Wraps the chosen cached list in a new collection. The rows are the same objects, but
        /// adding to or removing from TabellaSian leaves the cache alone. A code outside "01" to
        /// "04" leaves the previous TabellaSian in place.
        /// </summary>
        public void VisualizzaTabella()
        {
            switch (TipoTabella)
            {
                case "01":
                    TabellaSian = new ObservableCollection<LibreriaMagazzino.Model.Tabellesian>(Lista01);
                    break;
                case "02":
                    TabellaSian = new ObservableCollection<LibreriaMagazzino.Model.Tabellesian>(Lista02);
                    break;
                case "03":
                    TabellaSian = new ObservableCollection<LibreriaMagazzino.Model.Tabellesian>(Lista03);
                    break;
                case "04":
                    TabellaSian = new ObservableCollection<LibreriaMagazzino.Model.Tabellesian>(Lista04);
                    break;
            }
            TabellaSianCorrente = new LibreriaMagazzino.Model.Tabellesian();
            swSian = false;
        }

        /// <summary>
        /// Loads the four tables from the sheets of a spreadsheet. Each sheet is read row by row
        /// from row 1 until the first row with an empty first cell. Type 01 is merged into existing
        /// records, so fields the sheet does not carry survive. Types 02, 03 and 04 are deleted
        /// first and written again from scratch. Afterwards all four caches are reloaded and the
        /// current type is shown again.
        /// </summary>
        public void ImportTabella()
        {
            Libreria.FunzioniExcel xls = null;
            string cella1 = string.Empty;
            string cella2 = string.Empty;
            int i = 0;
            string codice = string.Empty;
            string descrizione = string.Empty;
            string acronimo = string.Empty;

            Mouse.OverrideCursor = Cursors.Wait;
            xls = new Libreria.FunzioniExcel(@"\\\\files.example\esterno\Archivio\Sian\tabelle sian.xls");
            xls.CambiaFoglio("Operazioni");
            i = 1;
            while (true)
            {
                cella1 = "A" + i.ToString();
                cella2 = "B" + i.ToString();
                // LeggiCelle returns the range as a two-dimensional array, read here with indexes
                // starting at 1. So dati[1, 1] is column A of row i and dati[1, 2] is column B.
                var dati = xls.LeggiCelle(cella1, cella2);

                if (dati[1, 1] == null || string.IsNullOrEmpty(dati[1, 1].ToString())) break;
                codice = dati[1, 1].ToString();
                descrizione = dati[1, 2].ToString();

                // An existing operation keeps its Id and its other fields and only takes the new
                // Descrizione. An unknown code becomes a new type 01 record.
                TabellaSianCorrente = Lista01.FirstOrDefault(x => x.Codice == codice);
                if (TabellaSianCorrente == null)
                {
                    TabellaSianCorrente = new LibreriaMagazzino.Model.Tabellesian();
                    TabellaSianCorrente.Tipo = "01";
                    TabellaSianCorrente.Codice = codice;
                }
                TabellaSianCorrente.Descrizione = descrizione;

                LibreriaMagazzino.DataAccess.Sian.AggiornaTabellesian(TabellaSianCorrente);

                i++;
            }

            // Categories are rebuilt completely, so any category missing from the sheet
            // disappears.
            LibreriaMagazzino.DataAccess.Sian.CancellaTabellesian("02");
            xls.CambiaFoglio("Categoria");
            i = 1;
            while (true)
            {
                cella1 = "A" + i.ToString();
                cella2 = "C" + i.ToString();
                var dati = xls.LeggiCelle(cella1, cella2);

                if (dati[1, 1] == null || string.IsNullOrEmpty(dati[1, 1].ToString())) break;
                // Numeric codes are normalised to two digits, so a cell holding 7 becomes "07",
                // which makes codes match however the cell was typed.
                codice = Convert.ToInt32(dati[1, 1].ToString()).ToString("00");
                acronimo = dati[1, 2].ToString();
                descrizione = dati[1, 3].ToString();
                LibreriaMagazzino.Model.Tabellesian categoria = new LibreriaMagazzino.Model.Tabellesian();
                categoria.Tipo = "02";
                categoria.Codice = codice;
                categoria.Descrizione = descrizione;
                categoria.Acronimo = acronimo;
                LibreriaMagazzino.DataAccess.Sian.AggiornaTabellesian(categoria);

                i++;
            }

            // After the sheet rows, one fixed category with code "99" is always added, so it
            // exists even though the table was just emptied.
            LibreriaMagazzino.Model.Tabellesian olive = new LibreriaMagazzino.Model.Tabellesian();
            olive.Tipo = "02";
            olive.Codice = "99";
            olive.Descrizione = "Olive";
            olive.Acronimo = "OLIVE";
            LibreriaMagazzino.DataAccess.Sian.AggiornaTabellesian(olive);

            LibreriaMagazzino.DataAccess.Sian.CancellaTabellesian("03");
            xls.CambiaFoglio("Macroarea");
            i = 1;
            while (true)
            {
                cella1 = "A" + i.ToString();
                cella2 = "D" + i.ToString();
                var dati = xls.LeggiCelle(cella1, cella2);

                if (dati[1, 1] == null || string.IsNullOrEmpty(dati[1, 1].ToString())) break;
                codice = Convert.ToInt32(dati[1, 1].ToString()).ToString("00");
                acronimo = dati[1, 2].ToString();
                descrizione = dati[1, 3].ToString();
                LibreriaMagazzino.Model.Tabellesian macroarea = new LibreriaMagazzino.Model.Tabellesian();
                macroarea.Tipo = "03";
                macroarea.Codice = codice;
                macroarea.Descrizione = descrizione;
                macroarea.Acronimo = acronimo;
                // A D column equal to "O" marks the macroarea with swOrigineSpecifica. Any other
                // value leaves the flag at its default.
                if (dati[1, 4].ToString() == "O") macroarea.swOrigineSpecifica = true;
                LibreriaMagazzino.DataAccess.Sian.AggiornaTabellesian(macroarea);

                i++;
            }

            LibreriaMagazzino.DataAccess.Sian.CancellaTabellesian("04");
            xls.CambiaFoglio("Origine specifica");
            i = 1;
            while (true)
            {
                cella1 = "A" + i.ToString();
                cella2 = "C" + i.ToString();
                var dati = xls.LeggiCelle(cella1, cella2);

                if (dati[1, 1] == null || string.IsNullOrEmpty(dati[1, 1].ToString())) break;
                // Origin codes are padded to three digits instead of two, so 5 becomes "005".
                codice = Convert.ToInt32(dati[1, 1].ToString()).ToString("000");
                acronimo = dati[1, 2].ToString();
                descrizione = dati[1, 3].ToString();
                // A dash in the acronym column is stored as an empty acronym.
                if (acronimo == "-") acronimo = string.Empty;
                LibreriaMagazzino.Model.Tabellesian origine = new LibreriaMagazzino.Model.Tabellesian();
                origine.Tipo = "04";
                origine.Codice = codice;
                origine.Descrizione = descrizione;
                origine.Acronimo = acronimo;
                LibreriaMagazzino.DataAccess.Sian.AggiornaTabellesian(origine);
                i++;
            }
            // The workbook is closed before the caches are reloaded. The cursor is restored only
            // once every sheet has been read.
            xls.Close();

            Mouse.OverrideCursor = Cursors.Arrow;
            MessageBox.Show("Importazione terminata!");
            Lista01 = LibreriaMagazzino.DataAccess.Sian.GetTabellesian("01", false);
            Lista02 = LibreriaMagazzino.DataAccess.Sian.GetTabellesian("02", false);
            Lista03 = LibreriaMagazzino.DataAccess.Sian.GetTabellesian("03", false);
            Lista04 = LibreriaMagazzino.DataAccess.Sian.GetTabellesian("04", false);
            // Refreshes TabellaSian from the reloaded cache for the currently selected type and
            // leaves edit mode.
            VisualizzaTabella();
        }
        #endregion
        #region Sede
        /// <summary>
        /// Looks the site up again in ListaSedi by Id, so the edit works on the listed object. If
        /// nothing matches, edit mode is not entered.
        /// </summary>
        public void ModificaSede(Sian.Model.Aziendesedi sede)
        {
            if (sede == null) return;
            SedeCorrente = ListaSedi.FirstOrDefault(x => x.Id == sede.Id);
            if (SedeCorrente == null) return;
            swSede = true;
            UCSA.txtCodiceStabilimento.Focus();
        }
        /// <summary>
        /// Saves only while in edit mode, then clears the current site with an empty object. A
        /// second call does nothing until ModificaSede runs again.
        /// </summary>
        public void AggiornaSede()
        {
            if (!swSede) return;
            provider.AggiornaSede(SedeCorrente);
            swSede = false;
            SedeCorrente = new Sian.Model.Aziendesedi();
        }
        #endregion
        #region File
        /// <summary>
        /// Reloads the sites and selects the first one, or null when there are none. The file
        /// records then read sianCodiceStabilimento from it.
        /// </summary>
        private void LeggiSede()
        {
            ListaSedi = provider.LeggiSedi();
            SedeCorrente = ListaSedi.FirstOrDefault();
        }

        /// <summary>
        /// Writes up to three files, one per enabled flag, each opened by CreaNomeFile and closed
        /// at the end of its own section. The country list is loaded before the confirmation
        /// question because the customer and movement sections both depend on it. A "Fine creazione
        /// file" message ends every confirmed run.
        /// </summary>
        internal void CreaFile()
        {
            ListaNazioniIntra = provider.GetStatiIntra(DallaData.Year);
            // The dialog offers only Yes and No, with Yes as the default button. Answering No
            // leaves without creating any file.
            if (MessageBox.Show("Confermi la creazione del file?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No) return;
            if (swDepositi)
            {
                CreaNomeFile("ANAGSILO");
                // Only depots with a sianCapacita value get a record, so a depot without capacity
                // is skipped.
                foreach (Sian.Model.Deposito deposito in ListaDepositi.Where(x => x.sianCapacita.HasValue))
                {
                    Riga = string.Empty;
                    // The 17 fields of a depot record total 184 characters. With one separator
                    // each that makes 201, the length passed to ScriviRecord, whenever every value
                    // fits its width.
                    ScriviRiga(AziendaCorrente.PartitaIva, 16);
                    ScriviRiga(SedeCorrente.sianCodiceStabilimento, 10);
                    ScriviRiga(deposito.Codice, 10);
                    ScriviRigaDecimale(deposito.sianCapacita, 13);
                    ScriviRiga("", 1);
                    ScriviRiga("", 16);
                    ScriviRiga("", 8);
                    // These literal zeros and blanks fill positions that hold no data, keeping
                    // every later field at a fixed offset.
                    ScriviRiga("0000000000000", 13);
                    ScriviRiga(DataGiacenze.ToString("ddMMyyyy"), 8);
                    ScriviRiga("00", 2);
                    ScriviRiga("00", 2);
                    ScriviRiga("", 80);
                    ScriviRiga("", 1);
                    ScriviRiga("", 1);
                    ScriviRiga("", 1);
                    ScriviRiga("", 1);
                    ScriviRiga("", 1);
                    ScriviRecord(201);
                }
                Sw.Close();
            }

            if (swClifor)
            {
                // Customers and suppliers are read for the same date range as the movements. An
                // empty result creates no file and shows a message instead.
                ObservableCollection<Sian.Model.Clifor> listaclifor = provider.LeggiClifor(DallaData, AllaData);
                if (listaclifor.Count != 0)
                {
                    CreaNomeFile("ANAGFTCO");
                    foreach (var clifor in listaclifor)
                    {
                        Riga = string.Empty;
                        ScriviRiga(AziendaCorrente.PartitaIva, 16);
                        // Nation marker: "IT" by default. A ComuneLegale starting with "Z" becomes
                        // "CE" when found in ListaNazioniIntra and "NE" otherwise.
                        string indiceistat = "IT";
                        GestioneAnagrafica.Model.Comuni comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == clifor.ComuneLegale);
                        Sian.Model.nazioniintra nazione = null;
                        if (clifor.ComuneLegale.StartsWith("Z"))
                        {
                            nazione = ListaNazioniIntra.FirstOrDefault(x => x.CodiceCatastale == clifor.ComuneLegale);
                            if (nazione == null) indiceistat = "NE"; else indiceistat = "CE";
                        }
                        ScriviRiga(indiceistat, 2);
                        // PartitaIva is preferred, and the fiscal code is written only when
                        // PartitaIva is null or empty.
                        if (!string.IsNullOrEmpty(clifor.PartitaIva)) ScriviRiga(clifor.PartitaIva, 16); else ScriviRiga(clifor.CodiceFiscale, 16);
                        // Codice is padded to ten digits, so 42 becomes "0000000042".
                        ScriviRiga(clifor.Codice.ToString("0000000000"), 10);
                        ScriviRiga(clifor.RagionprineVane, 150);
                        ScriviRiga(clifor.Indirizzo, 150);
                        // Italian records carry a blank field followed by the three-digit province
                        // and municipality codes. Foreign records put the country code or blanks
                        // in the first field and blanks in the other two, so the widths stay the
                        // same in both branches.
                        if (indiceistat == "IT")
                        {
                            ScriviRiga("  ", 2);
                            ScriviRiga(comune.IdProvincia.ToString("000"), 3);
                            ScriviRiga(comune.CodiceIstat.ToString("000"), 3);
                        }
                        else
                        {
                            if (nazione != null) ScriviRiga(comune.CodiceIntra, 2);
                            else ScriviRiga("  ", 2);
                            ScriviRiga("   ", 3);
                            ScriviRiga("   ", 3);
                        }
                        // Nine fields totalling 352 characters plus nine separators make 361,
                        // whichever branch was taken.
                        ScriviRecord(361);
                    }
                    Sw.Close();
                    // The written list is handed to AggiornaClifor only after the file has been
                    // closed, and only when it held at least one entry.
                    provider.AggiornaClifor(listaclifor);
                }
                else
                {
                    MessageBox.Show("Nessun cliente da inviare", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                }
            }

            if (swMovimenti)
            {
                // The file is opened before any movement is read, so it exists even when all four
                // groups are empty.
                CreaNomeFile("OPERREGI");
                // Running record number shared by all four groups, so numbering continues from
                // purchases through to sales without restarting. The first record is "0000000001".
                int i = 0;
                ObservableCollection<Sian.Model.ListaMovimenti> lista;
                decimal? qtarimanente;
                //Acquisti
                lista = provider.LeggiMovimenti(DallaData, AllaData, "P");
                if (lista.Count != 0)
                {
                    foreach (Sian.Model.ListaMovimenti movimento in lista)
                    {
                        ObservableCollection<LibreriaMagazzino.Model.Movimentazionearticoli> movimenti = LibreriaMagazzino.MovimentiMagazzino.GetMovimentiArticoli(movimento.IdMovimentoArticolo);
                        // Each movement is split across bridator lots, and the remainder not covered by
                        // lots is written as one more record without a lot. A remainder left after
                        // some lots were found, or lots that add up to more than the movement, is
                        // reported for checking.
                        qtarimanente = movimento.Quantita;
                        bool swscrivi = false;
                        foreach (LibreriaMagazzino.Model.Movimentazionearticoli movart in movimenti)
                        {
                            Riga = string.Empty;
                            i++;
                            // Every record starts with the same four fields, 44 characters plus
                            // four separators. GestioneRigo appends the rest.
                            ScriviRiga(AziendaCorrente.PartitaIva, 16);
                            ScriviRiga(SedeCorrente.sianCodiceStabilimento, 10);
                            ScriviRiga(i.ToString("0000000000"), 10);
                            ScriviRiga(movimento.DataDocumento.ToString("ddMMyyyy"), 8);
                            GestioneRigo(movimento, movart.Lotto, movart.Quantita, "I");
                            qtarimanente = Libreria.FunzioniNumeriche.SottraiValore(qtarimanente, movart.Quantita);
                            swscrivi = true;
                        }
                        // Example: a movement of 100 with lots of 60 and 30 leaves 10, so this
                        // warning appears and one more record without a lot follows for 10. With
                        // no lots at all, no warning appears and a single record carries 100. Lots
                        // totalling 110 leave -10, which gives a warning and no extra record.
                        if ((qtarimanente > 0 && swscrivi) || qtarimanente < 0) MessageBox.Show("Verifica lotti del documento " + movimento.DataDocumento.ToShortDateString() + " nr. " + movimento.NumeroDocumento.Trim() + " - " + movimento.Causale + " rigo " + movimento.Rigo, Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        if (qtarimanente > 0)
                        {
                            Riga = string.Empty;
                            i++;
                            ScriviRiga(AziendaCorrente.PartitaIva, 16);
                            ScriviRiga(SedeCorrente.sianCodiceStabilimento, 10);
                            ScriviRiga(i.ToString("0000000000"), 10);
                            ScriviRiga(movimento.DataDocumento.ToString("ddMMyyyy"), 8);
                            GestioneRigo(movimento, string.Empty, qtarimanente.Value, "I");
                        }
                    }
                }
                //Carichi
                lista = provider.LeggiMovimenti(DallaData, AllaData, "C");
                // Same lot split and remainder logic as the purchase group, applied to the next
                // movement kind.
                if (lista.Count != 0)
                {
                    foreach (Sian.Model.ListaMovimenti movimento in lista)
                    {
                        ObservableCollection<LibreriaMagazzino.Model.Movimentazionearticoli> movimenti = LibreriaMagazzino.MovimentiMagazzino.GetMovimentiArticoli(movimento.IdMovimentoArticolo);
                        qtarimanente = movimento.Quantita;
                        bool swscrivi = false;
                        foreach (LibreriaMagazzino.Model.Movimentazionearticoli movart in movimenti)
                        {
                            Riga = string.Empty;
                            i++;
                            ScriviRiga(AziendaCorrente.PartitaIva, 16);
                            ScriviRiga(SedeCorrente.sianCodiceStabilimento, 10);
                            ScriviRiga(i.ToString("0000000000"), 10);
                            ScriviRiga(movimento.DataDocumento.ToString("ddMMyyyy"), 8);
                            GestioneRigo(movimento, movart.Lotto, movart.Quantita, "I");
                            qtarimanente = Libreria.FunzioniNumeriche.SottraiValore(qtarimanente, movart.Quantita);
                            swscrivi = true;
                        }
                        if ((qtarimanente > 0 && swscrivi) || qtarimanente < 0) MessageBox.Show("Verifica lotti del documento " + movimento.DataDocumento.ToShortDateString() + " nr. " + movimento.NumeroDocumento.Trim() + " - " + movimento.Causale + " rigo " + movimento.Rigo, Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        if (qtarimanente > 0)
                        {
                            Riga = string.Empty;
                            i++;
                            ScriviRiga(AziendaCorrente.PartitaIva, 16);
                            ScriviRiga(SedeCorrente.sianCodiceStabilimento, 10);
                            ScriviRiga(i.ToString("0000000000"), 10);
                            ScriviRiga(movimento.DataDocumento.ToString("ddMMyyyy"), 8);
                            GestioneRigo(movimento, string.Empty, qtarimanente.Value, "I");
                        }
                    }
                }
                //Produzione
                lista = provider.LeggiMovimenti(DallaData, AllaData, "c");
                // The lowercase "c" is a distinct code from the uppercase "C" read above, since
                // LeggiMovimenti is called with each separately.
                if (lista.Count != 0)
                {
                    foreach (Sian.Model.ListaMovimenti movimento in lista)
                    {
                        ObservableCollection<LibreriaMagazzino.Model.Movimentazionearticoli> movimenti = LibreriaMagazzino.MovimentiMagazzino.GetMovimentiArticoli(movimento.IdMovimentoArticolo);
                        qtarimanente = movimento.Quantita;
                        bool swscrivi = false;
                        foreach (LibreriaMagazzino.Model.Movimentazionearticoli movart in movimenti)
                        {
                            Riga = string.Empty;
                            i++;
                            ScriviRiga(AziendaCorrente.PartitaIva, 16);
                            ScriviRiga(SedeCorrente.sianCodiceStabilimento, 10);
                            ScriviRiga(i.ToString("0000000000"), 10);
                            ScriviRiga(movimento.DataDocumento.ToString("ddMMyyyy"), 8);
                            GestioneRigo(movimento, movart.Lotto, movart.Quantita, "I");
                            qtarimanente = Libreria.FunzioniNumeriche.SottraiValore(qtarimanente, movart.Quantita);
                            swscrivi = true;
                        }
                        if ((qtarimanente > 0 && swscrivi) || qtarimanente < 0) MessageBox.Show("Verifica lotti del documento " + movimento.DataDocumento.ToShortDateString() + " nr. " + movimento.NumeroDocumento.Trim() + " - " + movimento.Causale + " rigo " + movimento.Rigo, Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        if (qtarimanente > 0)
                        {
                            Riga = string.Empty;
                            i++;
                            ScriviRiga(AziendaCorrente.PartitaIva, 16);
                            ScriviRiga(SedeCorrente.sianCodiceStabilimento, 10);
                            ScriviRiga(i.ToString("0000000000"), 10);
                            ScriviRiga(movimento.DataDocumento.ToString("ddMMyyyy"), 8);
                            GestioneRigo(movimento, string.Empty, qtarimanente.Value, "I");
                        }
                    }
                }
                //vendite
                lista = provider.LeggiMovimenti(DallaData, AllaData, "S");
                // Sales follow the same pattern, except for the per-lot handling of
                // sianEstrattoFreddo below.
                if (lista.Count != 0)
                {
                    foreach (Sian.Model.ListaMovimenti movimento in lista)
                    {
                        ObservableCollection<LibreriaMagazzino.Model.Movimentazionearticoli> movimenti = LibreriaMagazzino.MovimentiMagazzino.GetMovimentiArticoli(movimento.IdMovimentoArticolo);
                        qtarimanente = movimento.Quantita;
                        bool swscrivi = false;
                        // The flag as read is saved so that each lot starts from the same value,
                        // whatever the previous lot's lookup set.
                        bool? estrattofreddo = movimento.sianEstrattoFreddo;
                        foreach (LibreriaMagazzino.Model.Movimentazionearticoli movart in movimenti)
                        {
                            // For sale codes starting with "S" whose flag is not already true, the
                            // flag is taken from the lot itself through SianFreddo before the
                            // record is written.
                            if (movimento.CausaleSian.StartsWith("S") && (movimento.sianEstrattoFreddo == null || movimento.sianEstrattoFreddo == false))
                                movimento.sianEstrattoFreddo = LibreriaMagazzino.DataAccess.Sian.SianFreddo(movart.Lotto);

                            Riga = string.Empty;
                            i++;
                            ScriviRiga(AziendaCorrente.PartitaIva, 16);
                            ScriviRiga(SedeCorrente.sianCodiceStabilimento, 10);
                            ScriviRiga(i.ToString("0000000000"), 10);
                            ScriviRiga(movimento.DataDocumento.ToString("ddMMyyyy"), 8);
                            GestioneRigo(movimento, movart.Lotto, movart.Quantita, "I");
                            qtarimanente = Libreria.FunzioniNumeriche.SottraiValore(qtarimanente, movart.Quantita);
                            swscrivi = true;
                            // Restored after each lot, so the remainder record below also uses the
                            // flag as it was first read.
                            movimento.sianEstrattoFreddo = estrattofreddo;
                        }
                        if ((qtarimanente > 0 && swscrivi) || qtarimanente < 0) MessageBox.Show("Verifica lotti del documento " + movimento.DataDocumento.ToShortDateString() + " nr. " + movimento.NumeroDocumento.Trim() + " - " + movimento.Causale + " rigo " + movimento.Rigo, Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                        if (qtarimanente > 0)
                        {
                            Riga = string.Empty;
                            i++;
                            ScriviRiga(AziendaCorrente.PartitaIva, 16);
                            ScriviRiga(SedeCorrente.sianCodiceStabilimento, 10);
                            ScriviRiga(i.ToString("0000000000"), 10);
                            ScriviRiga(movimento.DataDocumento.ToString("ddMMyyyy"), 8);
                            GestioneRigo(movimento, string.Empty, qtarimanente.Value, "I");
                        }
                    }
                }

                // One Close for the whole movement file, after all four groups.
                Sw.Close();
            }
            MessageBox.Show("Fine creazione file", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }
        #endregion
        /// <summary>
        /// Appends fields 05 to 48 and the record type to the 48-character prefix already in Riga,
        /// then writes the line. These 45 fields total 784 characters, and with separators 829, so
        /// the line is 877 long when every value fits. When the quantity is zero, before or after
        /// conversion, nothing is written, and the next record's reset of Riga discards the prefix.
        /// </summary>
        private void GestioneRigo(Sian.Model.ListaMovimenti movimento, string lotto, decimal quantita, string tiporecord)
        {
            if (quantita == 0) return;
            decimal? qta = CalcoloQuantita(movimento, quantita);
            if (qta == 0) return;
            // The derived code, such as "A1", goes into the record. The table lookup below uses
            // the raw CausaleSian.
            string causale = CalcoloCausaleSian(movimento);
            LibreriaMagazzino.Model.Tabellesian sian = new LibreriaMagazzino.Model.Tabellesian();
            // The operation table entry for the raw code decides, through CampiObbligatori and
            // ListaOpzioni, which fields are filled.
            sian = LibreriaMagazzino.DataAccess.Sian.GetTabellasian("01", movimento.CausaleSian);
            // CampiObbligatori lists the field numbers required by the registry operation code.
            // Each field below is written from the movement when bridator number is present, and
            // otherwise as blanks or zeros of the same width, so the layout never shifts.
            if (sian.CampiObbligatori.Contains("05"))
                ScriviRiga(movimento.NumeroDocumento, 10);
            else
                ScriviRiga("          ", 10);
            if (sian.CampiObbligatori.Contains("06"))
                ScriviRiga(movimento.DataDocumento.ToString("ddMMyyyy"), 8);
            else
                ScriviRiga("        ", 8);
            // The operation code is always written, whatever CampiObbligatori holds.
            ScriviRiga(causale, 10);
            // Optional numeric references are written only when present and nonzero, padded to ten
            // digits. Otherwise they are blank.
            if (sian.CampiObbligatori.Contains("08") && !Libreria.FunzioniNumeriche.IsNullOrZero(movimento.sianCodice))
                ScriviRiga(movimento.sianCodice.Value.ToString("0000000000"), 10);
            else
                ScriviRiga("          ", 10);
            if (sian.CampiObbligatori.Contains("09") && !Libreria.FunzioniNumeriche.IsNullOrZero(movimento.sianCommittente))
                ScriviRiga(movimento.sianCommittente.Value.ToString("0000000000"), 10);
            else
                ScriviRiga("          ", 10);
            // Quantities go through ScriviRigaDecimale, so 12.5 is written as "0000000012500".
            if (sian.CampiObbligatori.Contains("10"))
                ScriviRigaDecimale(qta, 13);
            else
                ScriviRiga("0000000000000", 13);
            if (sian.CampiObbligatori.Contains("11"))
                ScriviRigaDecimale(qta, 13);
            else
                ScriviRiga("0000000000000", 13);
            // Field 12 takes the movement's depot code when it is required, or when an option
            // 12-23 or 12-24 applies to a bulk movement (sianswSfuso true). First throws if
            // IdDeposito matches no depot.
            if (sian.CampiObbligatori.Contains("12"))
            {
                ScriviRiga(ListaDepositi.First(x => x.Id == movimento.IdDeposito).Codice, 10); //formato A6
            }
            else
            {
                bool swvaloreinserito = false;
                foreach (LibreriaMagazzino.Model.Opzioni opzione in sian.ListaOpzioni)
                {
                    if (opzione.PrimaOpzione == "12-23" || opzione.PrimaOpzione == "12-24")
                    {
                        if (movimento.sianswSfuso != null && movimento.sianswSfuso == true)
                        {
                            ScriviRiga(ListaDepositi.First(x => x.Id == movimento.IdDeposito).Codice, 10);
                            swvaloreinserito = true;
                        }
                    }
                }
                if (!swvaloreinserito) ScriviRiga("          ", 10);
            }
            // Field 13 uses the linked depot. A missing match throws, as with field 12.
            if (sian.CampiObbligatori.Contains("13"))
                ScriviRiga(ListaDepositi.First(x => x.Id == movimento.IdDepositoCollegato).Codice, 10); //formato A6
            else
                ScriviRiga("          ", 10);
            if (sian.CampiObbligatori.Contains("14") && !Libreria.FunzioniNumeriche.IsNullOrZero(movimento.sianStabilimentoProvenienzaDestinazione))
                ScriviRiga(movimento.sianStabilimentoProvenienzaDestinazione.Value.ToString("0000000000"), 10);
            else
                ScriviRiga("0000000000", 10);
            if (sian.CampiObbligatori.Contains("15"))
                ScriviRiga(movimento.sianCategoria, 2);
            else
                ScriviRiga("00", 2);
            // When required, field 16 repeats the category, except for the operation code "M3",
            // which always gets "05".
            if (sian.CampiObbligatori.Contains("16"))
            {
                if (causale == "M3")
                    ScriviRiga("05", 2);
                else
                    ScriviRiga(movimento.sianCategoria, 2);
            }
            else
                ScriviRiga("00", 2);
            if (sian.CampiObbligatori.Contains("17"))
                ScriviRiga(movimento.sianMacroArea, 2);
            else
                ScriviRiga("00", 2);
            // One leading zero is removed before writing, so "012" is written as "12". A missing
            // origin leaves 80 blanks.
            if (sian.CampiObbligatori.Contains("18") && !string.IsNullOrEmpty(movimento.sianOrigineSpecifica))
            {
                string origine = movimento.sianOrigineSpecifica;
                if(origine.StartsWith("00"))
                    origine=origine.Substring(1,1);
                else if (origine.StartsWith("0"))
                    origine = origine.Substring(1, 2);
                ScriviRiga(origine.Trim(), 80);
            }
            else
                ScriviRiga("", 80);
            // When required, field 19 uses the article code from LeggiArticolo if IdArticoloSian
            // is set, and the macroarea otherwise.
            if (sian.CampiObbligatori.Contains("19"))
            {
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(movimento.IdArticoloSian))
                    ScriviRiga(provider.LeggiArticolo(movimento.IdArticoloSian), 2);
                else
                    ScriviRiga(movimento.sianMacroArea, 2);
            }
            else
                ScriviRiga("00", 2);
            if (sian.CampiObbligatori.Contains("20"))
                ScriviRiga(movimento.sianCampo20, 80);
            else
                ScriviRiga("", 80);
            if (sian.CampiObbligatori.Contains("21"))
                ScriviRigaDecimale(qta, 13);
            else
                ScriviRiga("0000000000000", 13);
            if (sian.CampiObbligatori.Contains("22"))
                ScriviRigaDecimale(qta, 13);
            else
                ScriviRiga("0000000000000", 13);
            // Fields 23 and 24 carry the quantity when required, or when the matching 12-23 or
            // 12-24 option applies to a bulk movement. One option and the bulk flag therefore fill
            // both field 12 and one of these two.
            if (sian.CampiObbligatori.Contains("23"))
            {
                ScriviRigaDecimale(qta, 13);
            }
            else
            {
                bool swvaloreinserito = false;
                foreach (LibreriaMagazzino.Model.Opzioni opzione in sian.ListaOpzioni)
                {
                    if (opzione.PrimaOpzione == "12-23")
                    {
                        if (movimento.sianswSfuso != null && movimento.sianswSfuso == true)
                        {
                            ScriviRigaDecimale(qta, 13);
                            swvaloreinserito = true;
                        }
                    }
                }
                if (!swvaloreinserito) ScriviRiga("0000000000000", 13);
            }
            if (sian.CampiObbligatori.Contains("24"))
            {
                ScriviRigaDecimale(qta, 13);
            }
            else
            {
                bool swvaloreinserito = false;
                foreach (LibreriaMagazzino.Model.Opzioni opzione in sian.ListaOpzioni)
                {
                    if (opzione.PrimaOpzione == "12-24")
                    {
                        if (movimento.sianswSfuso != null && movimento.sianswSfuso == true)
                        {
                            ScriviRigaDecimale(qta, 13);
                            swvaloreinserito = true;
                        }
                    }
                }
                if (!swvaloreinserito) ScriviRiga("0000000000000", 13);
            }
            // Fields 25 and 26 are the non-bulk alternative: the quantity divided by 0.916 and
            // scaled by 1000. A quantity of 91.6 becomes 100, written as "0000000100000".
            if (sian.CampiObbligatori.Contains("25"))
                ScriviRigaDecimale(qta / (decimal)0.916, 13);
            else
            {
                bool swvaloreinserito = false;
                foreach (LibreriaMagazzino.Model.Opzioni opzione in sian.ListaOpzioni)
                {
                    if (opzione.PrimaOpzione == "12-23" && opzione.Alternativa == "25-28")
                    {
                        if (movimento.sianswSfuso == null || movimento.sianswSfuso == false)
                        {
                            ScriviRigaDecimale(qta / (decimal)0.916, 13);
                            swvaloreinserito = true;
                        }
                    }
                }
                if (!swvaloreinserito) ScriviRiga("0000000000000", 13);
            }
            if (sian.CampiObbligatori.Contains("26"))
                ScriviRigaDecimale(qta / (decimal)0.916, 13);
            else
            {
                bool swvaloreinserito = false;
                foreach (LibreriaMagazzino.Model.Opzioni opzione in sian.ListaOpzioni)
                {
                    if (opzione.PrimaOpzione == "12-24" && opzione.Alternativa == "26-28")
                    {
                        if (movimento.sianswSfuso == null || movimento.sianswSfuso == false)
                        {
                            ScriviRigaDecimale(qta / (decimal)0.916, 13);
                            swvaloreinserito = true;
                        }
                    }
                }
                if (!swvaloreinserito) ScriviRiga("0000000000000", 13);
            }
            if (sian.CampiObbligatori.Contains("27"))
                ScriviRigaDecimale(movimento.sianQuantitaPerditeCali, 13);
            else
                ScriviRiga("             ", 13);
            // The lot goes into field 28 when required, or under option 12-24 with alternative
            // 26-28 for a movement that is not bulk. Otherwise the field is blank.
            if (sian.CampiObbligatori.Contains("28"))
            {
                ScriviRiga(lotto, 20);
            }
            else
            {
                bool swvaloreinserito = false;
                foreach (LibreriaMagazzino.Model.Opzioni opzione in sian.ListaOpzioni)
                {
                    if (opzione.PrimaOpzione == "12-24" && opzione.Alternativa == "26-28")
                    {
                        if (movimento.sianswSfuso == null || movimento.sianswSfuso == false)
                        {
                            ScriviRiga(lotto, 20);
                            swvaloreinserito = true;
                        }
                    }
                }
                if (!swvaloreinserito) ScriviRiga(" ", 20);
            }
            if (sian.CampiObbligatori.Contains("29"))
                ScriviRiga(movimento.DescrizioneAggiuntiva, 300);
            else
                ScriviRiga(" ", 300);
            // Field 30 is marked "X" whenever it is required, with no movement flag involved.
            if (sian.CampiObbligatori.Contains("30"))
                ScriviRiga("X", 1);
            else
                ScriviRiga(" ", 1);
            if (sian.CampiObbligatori.Contains("31") && movimento.sianPrimaSpremituraFreddo == true)
                ScriviRiga("X", 1);
            else
                ScriviRiga(" ", 1);
            if (sian.CampiObbligatori.Contains("32") && movimento.sianPrimaSpremituraFreddoFine == true)
                ScriviRiga("X", 1);
            else
                ScriviRiga(" ", 1);
            if (sian.CampiObbligatori.Contains("33") && movimento.sianEstrattoFreddo == true)
                ScriviRiga("X", 1);
            else
                ScriviRiga(" ", 1);
            if (sian.CampiObbligatori.Contains("34") && movimento.sianEstrattoFreddoFine == true)
                ScriviRiga("X", 1);
            else
                ScriviRiga(" ", 1);
            // Field 35 is marked when required with sianBiologico true, or when any option 35 or
            // 35-36 exists and sianBiologico is true.
            if (sian.CampiObbligatori.Contains("35") && movimento.sianBiologico == true)
            {
                ScriviRiga("X", 1);
            }
            else
            {
                bool swvaloreinserito = false;
                foreach (LibreriaMagazzino.Model.Opzioni opzione in sian.ListaOpzioni)
                {
                    if ((opzione.PrimaOpzione == "35" || opzione.PrimaOpzione == "35-36") && movimento.sianBiologico == true)
                        swvaloreinserito = true;
                }
                if (swvaloreinserito) ScriviRiga("X", 1); else ScriviRiga(" ", 1);
            }
            // Field 36 is marked when required with sianBiologicoFine true, or when an option
            // 35-36 exists and sianBiologico is true.
            if (sian.CampiObbligatori.Contains("36") && movimento.sianBiologicoFine == true)
            {
                ScriviRiga("X", 1);
            }
            else
            {
                bool swvaloreinserito = false;
                foreach (LibreriaMagazzino.Model.Opzioni opzione in sian.ListaOpzioni)
                {
                    if (opzione.PrimaOpzione == "35-36" && movimento.sianBiologico == true)
                        swvaloreinserito = true;
                }
                if (swvaloreinserito) ScriviRiga("X", 1); else ScriviRiga(" ", 1);
            }
            if (sian.CampiObbligatori.Contains("37") && movimento.sianInConversione == true)
                ScriviRiga("X", 1);
            else
                ScriviRiga(" ", 1);
            if (sian.CampiObbligatori.Contains("38") && movimento.sianInConversioneFine == true)
                ScriviRiga("X", 1);
            else
                ScriviRiga(" ", 1);
            if (sian.CampiObbligatori.Contains("39") && movimento.sianNonEtichettato == true)
                ScriviRiga("X", 1);
            else
                ScriviRiga(" ", 1);
            if (sian.CampiObbligatori.Contains("40") && movimento.sianNonEtichettatoFine == true)
                ScriviRiga("X", 1);
            else
                ScriviRiga(" ", 1);
            // Date, dash and time give 8 + 1 + 8 = 17 characters, the full width. Both parts must
            // be set, or the field stays blank.
            if (sian.CampiObbligatori.Contains("41") && !Libreria.FunzioniNumeriche.IsNullOrZero(movimento.sianDataRaccoltaOlive) && !Libreria.FunzioniNumeriche.IsNullOrZero(movimento.sianOraRaccoltaOlive))
            {
                string data = movimento.sianDataRaccoltaOlive.Value.ToString("ddMMyyyy") + "-" + movimento.sianOraRaccoltaOlive.Value.ToString(@"hh\:mm\:ss");
                ScriviRiga(data, 17);
            }
            else
                ScriviRiga(" ", 17);
            if (sian.CampiObbligatori.Contains("42") && !Libreria.FunzioniNumeriche.IsNullOrZero(movimento.sianDataMolituraOlive) && !Libreria.FunzioniNumeriche.IsNullOrZero(movimento.sianOraMolituraOlive))
            {
                string data = movimento.sianDataMolituraOlive.Value.ToString("ddMMyyyy") + "-" + movimento.sianOraMolituraOlive.Value.ToString(@"hh\:mm\:ss");
                ScriviRiga(data, 17);
            }
            else
                ScriviRiga(" ", 17);
            // The vintage year is written as four digits. Without it the field is "0000".
            if (sian.CampiObbligatori.Contains("43") && !Libreria.FunzioniNumeriche.IsNullOrZero(movimento.sianAnnata))
                ScriviRiga(movimento.sianAnnata.Value.ToString("0000"), 4);
            else
                ScriviRiga("0000", 4);
            if (sian.CampiObbligatori.Contains("44"))
                ScriviRiga(movimento.sianCollariniDal, 10);
            else
                ScriviRiga(" ", 10);
            if (sian.CampiObbligatori.Contains("45"))
                ScriviRiga(movimento.sianCollariniAl, 10);
            else
                ScriviRiga(" ", 10);
            if (sian.CampiObbligatori.Contains("46"))
                ScriviRigaDecimale(movimento.sianCapacitaConfezione, 13);
            else
                ScriviRiga("0000000000000", 13);
            if (sian.CampiObbligatori.Contains("47") && !Libreria.FunzioniNumeriche.IsNullOrZero(movimento.sianDataCertificato))
            {
                ScriviRiga(movimento.sianDataCertificato.Value.ToString("ddMMyyyy"), 8);
            }
            else
                ScriviRiga(" ", 8);
            if (sian.CampiObbligatori.Contains("48"))
                ScriviRiga(movimento.sianNumeroCertificato, 10);
            else
                ScriviRiga(" ", 10);
            // Every caller in this class passes "I".
            ScriviRiga(tiporecord, 1);
            ScriviRecord(877);
        }

        /// <summary>
        /// Expands the generic codes "A", "C" and "S" into three variants each, based on the
        /// counterpart's ComuneLegale. A code not starting with "Z" gives A1, C0 or S1. A "Z" code
        /// found in ListaNazioniIntra gives A2, C1 or S2, and one not found gives A3, C2 or S3. Any
        /// other code is returned unchanged, so a sale from a "Z" location in the list yields "S2".
        /// </summary>
        private string CalcoloCausaleSian(Sian.Model.ListaMovimenti movimento)
        {
            string causale = movimento.CausaleSian;
            GestioneAnagrafica.Model.Comuni comune = GestioneAnagrafica.DataAccess.RicercaComuneProvider.ListaComuni.FirstOrDefault(x => x.CodiceCatastale == movimento.ComuneLegale);
            // Matching by CodiceCatastale needs ListaNazioniIntra loaded for the right year, which
            // CreaFile and ControlloDati do before calling here.
            Sian.Model.nazioniintra nazione = ListaNazioniIntra.FirstOrDefault(x => x.CodiceCatastale == movimento.ComuneLegale);
            if (comune == null) comune = new GestioneAnagrafica.Model.Comuni();
            switch (movimento.CausaleSian)
            {
                case "A":
                    if (movimento.ComuneLegale.StartsWith("Z"))
                    {
                        if (nazione == null)
                            causale = "A3";
                        else
                            causale = "A2";
                    }
                    else
                        causale = "A1";
                    break;
                case "C":
                    if (movimento.ComuneLegale.StartsWith("Z"))
                    {
                        if (nazione == null)
                            causale = "C2";
                        else
                            causale = "C1";
                    }
                    else
                        causale = "C0";
                    break;
                case "S":
                    if (movimento.ComuneLegale.StartsWith("Z"))
                    {
                        if (nazione == null)
                            causale = "S3";
                        else
                            causale = "S2";
                    }
                    else
                        causale = "S1";
                    break;
            }
            return causale;
        }
        /// <summary>
        /// Returns the quantity in kilograms. A movement already in "KG" passes through unchanged.
        /// Otherwise the quantity is multiplied by the article's coefficient and rounded to three
        /// decimals, so 10 units at 0.75 become 7.5. qta must not be null, because .Value is read
        /// at once.
        /// </summary>
        private decimal? CalcoloQuantita(Sian.Model.ListaMovimenti movimento, decimal? qta)
        {
            decimal quantita = qta.Value;
            if (movimento.Um != "KG")
            {
                // The coefficient is read for each call, so every lot of the same movement looks
                // it up again.
                decimal coefficente = provider.LeggiCoefficienteKg(movimento.IdArticolo,IdKg);
                // A zero coefficient means no kilogram conversion exists. The user is warned and
                // the quantity goes on unconverted in bridator original unit.
                if (coefficente != 0)
                    quantita = Libreria.FunzioniNumeriche.Arrotonda(quantita * coefficente, 3);
                else
                {
                    LibreriaMagazzino.Model.Articoli articolo = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo(movimento.IdArticolo);
                    // The warning names the article by code and description. It appears once for
                    // each lot or remainder converted.
                    MessageBox.Show("Articolo senza UM alternativa " + articolo.Codice + " " + articolo.Descrizione, Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                }
            }
            return quantita;
        }
        /// <summary>
        /// Builds the file name from the company's PartitaIva padded to 11 characters, today's date
        /// as yyyyMMdd, Progressivo as five digits and the type. For Progressivo 3 and type
        /// "ANAGSILO" this gives PartitaIva_yyyyMMdd_00003_ANAGSILO. SalvaFile turns this into the
        /// path, with the TXT extension, under the Telematici\Sian folder of the configured server
        /// share.
        /// </summary>
        private void CreaNomeFile(string tipo)
        {
            string percorso = @"\\" + Libreria.InfoGlobali.NomeServer + @"\" + Libreria.InfoGlobali.NomeCartellaCondivisa + @"\Telematici\Sian";
            string nomefile = string.Empty;
            nomefile = Libreria.FunzioniStringhe.PadRight(AziendaCorrente.PartitaIva, 11) + "_" + DateTime.Now.ToString("yyyyMMdd") + "_" + Progressivo.ToString("00000") + "_" + tipo.Trim();
            FileTelematico = Libreria.Varie.SalvaFile(percorso, nomefile, "TXT");
            // An existing file with the same name is deleted first. If another program holds it
            // open, Delete throws IOException, and the method shows a message and returns without
            // opening a writer.
            if (System.IO.File.Exists(FileTelematico))
            {
                try
                {
                    System.IO.File.Delete(FileTelematico);
                }
                catch (System.IO.IOException)
                {
                    MessageBox.Show("Il file che si sta tentando di sovrascrivere risulta aperto da un'altra applicazione. Chiudere l'applicazione e ripetere l'operazione", Libreria.InfoGlobali.TitoloMessaggio);
                    return;
                }
            }
            Sw = null;
            // The StreamWriter is created on the path returned by SalvaFile and stays open until
            // the caller's section calls Sw.Close.
            Sw = new System.IO.StreamWriter(FileTelematico);
        }
        /// <summary>
        /// Only appends to Riga. Nothing reaches the file until ScriviRecord.
        /// </summary>
        private void ScriviRiga(string valore, int lunghezza)
        {
            // Every field is padded on the right to bridator fixed width and followed by a semicolon,
            // so a record is a sequence of width-plus-one segments.
            Riga += Libreria.FunzioniStringhe.PadRight(valore, lunghezza) + ";";
        }
        /// <summary>
        /// Scales the value by 1000 and formats it as a whole number padded with zeros to the
        /// width, so 12.5 at width 13 becomes "0000000012500". Digits beyond the third decimal are
        /// rounded away by the format.
        /// </summary>
        private void ScriviRigaDecimale(decimal? valore, int lunghezza)
        {
            decimal val = Libreria.FunzioniNumeriche.ToDecimal(valore) * 1000;
            string formato = new string('0', lunghezza);
            ScriviRiga(val.ToString(formato), lunghezza);
        }
        /// <summary>
        /// Pads the whole record to its fixed line length and writes it as one line. CreaNomeFile
        /// must have opened Sw beforehand.
        /// </summary>
        private void ScriviRecord(int lunghezza)
        {
            Sw.WriteLine(Libreria.FunzioniStringhe.PadRight(Riga, lunghezza));
        }

        /// <summary>
        /// Runs the same four movement groups and lot split as CreaFile, but adds preview rows to
        /// ListaControllo instead of writing a file. The lot mismatch warnings appear here too.
        /// RigoControllo reads no flag that the sale loop in CreaFile adjusts per lot, so that
        /// lookup is not repeated.
        /// </summary>
        internal void ControlloDati()
        {
            ListaControllo = new ObservableCollection<Sian.Model.ListaMovimentiCtr>();
            // The preview derives operation codes with CalcoloCausaleSian, so it needs the same
            // year's country list as the file creation.
            ListaNazioniIntra = provider.GetStatiIntra(DallaData.Year);

            ObservableCollection<Sian.Model.ListaMovimenti> lista;
            decimal? qtarimanente;
            //Acquisti
            lista = provider.LeggiMovimenti(DallaData, AllaData, "P");
            if (lista.Count != 0)
            {
                foreach (Sian.Model.ListaMovimenti movimento in lista)
                {
                    ObservableCollection<LibreriaMagazzino.Model.Movimentazionearticoli> movimenti = LibreriaMagazzino.MovimentiMagazzino.GetMovimentiArticoli(movimento.IdMovimentoArticolo);
                    qtarimanente = movimento.Quantita;
                    bool swscrivi = false;
                    foreach (LibreriaMagazzino.Model.Movimentazionearticoli movart in movimenti)
                    {
                        RigoControllo(movimento, movart.Lotto, movart.Quantita);
                        qtarimanente = Libreria.FunzioniNumeriche.SottraiValore(qtarimanente, movart.Quantita);
                        swscrivi = true;
                    }
                    if ((qtarimanente > 0 && swscrivi) || qtarimanente < 0) MessageBox.Show("Verifica lotti del documento " + movimento.DataDocumento.ToShortDateString() + " nr. " + movimento.NumeroDocumento.Trim() + " - " + movimento.Causale + " rigo " + movimento.Rigo, Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    if (qtarimanente > 0)
                    {
                        RigoControllo(movimento, string.Empty, qtarimanente.Value);
                    }
                }
            }
            //Carichi
            lista = provider.LeggiMovimenti(DallaData, AllaData, "C");
            if (lista.Count != 0)
            {
                foreach (Sian.Model.ListaMovimenti movimento in lista)
                {
                    ObservableCollection<LibreriaMagazzino.Model.Movimentazionearticoli> movimenti = LibreriaMagazzino.MovimentiMagazzino.GetMovimentiArticoli(movimento.IdMovimentoArticolo);
                    qtarimanente = movimento.Quantita;
                    bool swscrivi = false;
                    foreach (LibreriaMagazzino.Model.Movimentazionearticoli movart in movimenti)
                    {
                        RigoControllo(movimento, movart.Lotto, movart.Quantita);
                        qtarimanente = Libreria.FunzioniNumeriche.SottraiValore(qtarimanente, movart.Quantita);
                        swscrivi = true;
                    }
                    if ((qtarimanente > 0 && swscrivi) || qtarimanente < 0) MessageBox.Show("Verifica lotti del documento " + movimento.DataDocumento.ToShortDateString() + " nr. " + movimento.NumeroDocumento.Trim() + " - " + movimento.Causale + " rigo " + movimento.Rigo, Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    if (qtarimanente > 0)
                    {
                        RigoControllo(movimento, string.Empty, qtarimanente.Value);
                    }
                }
            }
            //Produzione
            lista = provider.LeggiMovimenti(DallaData, AllaData, "c");
            if (lista.Count != 0)
            {
                foreach (Sian.Model.ListaMovimenti movimento in lista)
                {
                    ObservableCollection<LibreriaMagazzino.Model.Movimentazionearticoli> movimenti = LibreriaMagazzino.MovimentiMagazzino.GetMovimentiArticoli(movimento.IdMovimentoArticolo);
                    qtarimanente = movimento.Quantita;
                    bool swscrivi = false;
                    foreach (LibreriaMagazzino.Model.Movimentazionearticoli movart in movimenti)
                    {
                        RigoControllo(movimento, movart.Lotto, movart.Quantita);
                        qtarimanente = Libreria.FunzioniNumeriche.SottraiValore(qtarimanente, movart.Quantita);
                        swscrivi = true;
                    }
                    if ((qtarimanente > 0 && swscrivi) || qtarimanente < 0) MessageBox.Show("Verifica lotti del documento " + movimento.DataDocumento.ToShortDateString() + " nr. " + movimento.NumeroDocumento.Trim() + " - " + movimento.Causale + " rigo " + movimento.Rigo, Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    if (qtarimanente > 0)
                    {
                        RigoControllo(movimento, string.Empty, qtarimanente.Value);
                    }
                }
            }
            //vendite
            lista = provider.LeggiMovimenti(DallaData, AllaData, "S");

            if (lista.Count != 0)
            {
                foreach (Sian.Model.ListaMovimenti movimento in lista)
                {
                    ObservableCollection<LibreriaMagazzino.Model.Movimentazionearticoli> movimenti = LibreriaMagazzino.MovimentiMagazzino.GetMovimentiArticoli(movimento.IdMovimentoArticolo);
                    qtarimanente = movimento.Quantita;
                    bool swscrivi = false;
                    foreach (LibreriaMagazzino.Model.Movimentazionearticoli movart in movimenti)
                    {
                        RigoControllo(movimento, movart.Lotto, movart.Quantita);
                        qtarimanente = Libreria.FunzioniNumeriche.SottraiValore(qtarimanente, movart.Quantita);
                        swscrivi = true;
                    }
                    if ((qtarimanente > 0 && swscrivi) || qtarimanente < 0) MessageBox.Show("Verifica lotti del documento " + movimento.DataDocumento.ToShortDateString() + " nr. " + movimento.NumeroDocumento.Trim() + " - " + movimento.Causale + " rigo " + movimento.Rigo, Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    if (qtarimanente > 0)
                    {
                        RigoControllo(movimento, string.Empty, qtarimanente.Value);
                    }
                }
            }
        }

        /// <summary>
        /// Adds one preview row per lot or remainder, skipping zero quantities before and after
        /// conversion, as GestioneRigo does. A movement with a counterpart code but no ComuneLegale
        /// gives an error message and no row.
        /// </summary>
        private void RigoControllo(Sian.Model.ListaMovimenti movimento, string lotto, decimal quantita)
        {
            if (quantita == 0) return;
            decimal? qta = CalcoloQuantita(movimento, quantita);
            if (qta == 0) return;
            Sian.Model.ListaMovimentiCtr movimentoctr;
            movimentoctr = new Sian.Model.ListaMovimentiCtr();
            LibreriaMagazzino.Model.Tabellesian sian = new LibreriaMagazzino.Model.Tabellesian();
            sian = LibreriaMagazzino.DataAccess.Sian.GetTabellasian("01", movimento.CausaleSian);
            movimentoctr.DataDocumento = movimento.DataDocumento;
            movimentoctr.NumeroDocumento = movimento.NumeroDocumento;
            movimentoctr.Causale = movimento.Causale;
            movimentoctr.Rigo = movimento.Rigo;
            movimentoctr.CodiceClifor = movimento.CodiceClifor;
            // This check comes before CalcoloCausaleSian, which calls StartsWith on ComuneLegale
            // for the codes "A", "C" and "S".
            if (string.IsNullOrEmpty(movimento.ComuneLegale) && !Libreria.FunzioniNumeriche.IsNullOrZero(movimento.CodiceClifor))
            {
                MessageBox.Show("Manca comune sul cliente " + movimento.CodiceClifor.ToString(), Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
            }
            else
            {
                movimentoctr.CausaleSian = CalcoloCausaleSian(movimento);
                // The list shows the whole movement quantity in bridator original unit, not the lot
                // share that was converted to kilograms.
                movimentoctr.Quantita = movimento.Quantita;
                // The depot code shown is the one written in field 12. First throws when
                // IdDeposito matches no depot.
                movimentoctr.Deposito = ListaDepositi.First(x => x.Id == movimento.IdDeposito).Codice; //formato A6
                // The lot is filled under the same rules as field 28 of the file, so the preview
                // shows what the file will carry.
                if (sian.CampiObbligatori.Contains("28"))
                {
                    movimentoctr.Lotto = lotto;
                }
                else
                {
                    foreach (LibreriaMagazzino.Model.Opzioni opzione in sian.ListaOpzioni)
                    {
                        if (opzione.PrimaOpzione == "12-24" && opzione.Alternativa == "26-28")
                        {
                            if (movimento.sianswSfuso == null || movimento.sianswSfuso == false)
                            {
                                movimentoctr.Lotto = lotto;
                            }
                        }
                    }
                }
                // QuantitaSian mirrors fields 25 and 26: the converted quantity divided by 0.916,
                // unscaled. Example: 45.8 kg gives 50. When no rule applies it keeps its default.
                if (sian.CampiObbligatori.Contains("25") || sian.CampiObbligatori.Contains("26"))
                    movimentoctr.QuantitaSian = qta / (decimal)0.916;
                else
                {
                    foreach (LibreriaMagazzino.Model.Opzioni opzione in sian.ListaOpzioni)
                    {
                        if (opzione.PrimaOpzione == "12-23" && opzione.Alternativa == "25-28")
                        {
                            if (movimento.sianswSfuso == null || movimento.sianswSfuso == false)
                            {
                                movimentoctr.QuantitaSian = qta / (decimal)0.916;
                            }
                        }
                        if (opzione.PrimaOpzione == "12-24" && opzione.Alternativa == "26-28")
                        {
                            if (movimento.sianswSfuso == null || movimento.sianswSfuso == false)
                            {
                                movimentoctr.QuantitaSian = qta / (decimal)0.916;
                            }
                        }
                    }
                }
                ListaControllo.Add(movimentoctr);
            }
        }
        #region funzioni
        /// <summary>
        /// Raises PropertyChanged with the literal name passed in. The property setters pass their
        /// own names, so bindings only refresh if the spelling matches exactly.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
        }
        #endregion

        #region Pannello
        /// <summary>
        /// Rebuilds the button panel from empty, so repeated calls never duplicate buttons. It also
        /// makes a collapsed panel visible and clears the active button. Pannello must be assigned
        /// before this runs.
        /// </summary>
        internal void CreaPannello()
        {
            Pannello.Svuota();
            if (Pannello.Visibility == System.Windows.Visibility.Collapsed) Pannello.Visibility = System.Windows.Visibility.Visible;
            Pannello.BottoneAttivo = "";
            Pannello.AggiungiBottone("Tabelle", RichiamoTabelle);
            Pannello.AggiungiBottone("Azienda", RichiamoAzienda);
            Pannello.AggiungiBottone("File", RichiamoFile);
        }
        #endregion
        #region Pulsanti
        /// <summary>
        /// Leaves table edit mode before showing the page. The table page shows no content until
        /// VisualizzaTabella runs.
        /// </summary>
        private void RichiamoTabelle()
        {
            swSian = false;
            Libreria.InfoPage.CambiaPage<UCSianTabelle>(ListaUC, this);
        }
        /// <summary>
        /// Leaves site edit mode and reloads the sites before showing the page, so the list
        /// reflects stored data.
        /// </summary>
        private void RichiamoAzienda()
        {
            swSede = false;
            LeggiSede();

            Libreria.InfoPage.CambiaPage<UCSianAzienda>(ListaUC, this);
        }
        /// <summary>
        /// Resets every file option each time the page is opened. The choices are movements only,
        /// no depot or customer files, and Progressivo 1.
        /// </summary>
        private void RichiamoFile()
        {
            LeggiSede();
            SedeCorrente = ListaSedi.FirstOrDefault();
            // The default range is the whole calendar year after the last closed one: with
            // AnnoUltimaChiusura N it runs from 1 January to 31 December of N + 1.
            DallaData = new DateTime(DGMagazzino.AnnoUltimaChiusura.Value + 1, 1, 1);
            AllaData = new DateTime(DGMagazzino.AnnoUltimaChiusura.Value + 1, 12, 31);
            swMovimenti = true; swClifor = false;
            swDepositi = false;
            // The stock date defaults to the current moment. Only its ddMMyyyy form is written.
            DataGiacenze = DateTime.Now;
            Progressivo = 1;
            // An empty preview list replaces the one from any previous ControlloDati run.
            ListaControllo = new ObservableCollection<Sian.Model.ListaMovimentiCtr>();
            Libreria.InfoPage.CambiaPage<UCSianFile>(ListaUC, this);
        }
        #endregion
    }
}
