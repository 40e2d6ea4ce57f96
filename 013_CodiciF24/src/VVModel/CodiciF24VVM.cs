/*
 * View model for the F24 code list, which handles filtering and Excel import. The constructor
 * takes the provider's collections and wraps the code list in its default collection view.
 * ApplicaFiltri attaches the predicate that combines the type, code and description filters.
 * CaricaDati asks for a sheet type and a file, then reads the workbook one row at a time from a
 * start row until a key cell is empty. It saves each code through the provider, then reloads the
 * provider and reapplies the filters so the list shows the stored data.
 */
using CodiciF24.DataAccess;
using Controlli.Command;
using Libreria.GestioneTabelle;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using CodiciF24.Model;
using System.Windows.Input;
using Libreria;

namespace CodiciF24.VVModel
{
    public class CodiciF24VVM : ZENRELORModel
    {
        #region Proprietà da chiamante
        /// <summary>
        /// The navigation stack used by VediPageCodiciF24 and Esci. The caller must set it before
        /// either is used.
        /// </summary>
        public Stack<UserControl> ListaUC;
        #endregion

        #region "Proprietà"
        /// <summary>
        /// Source of the shared collections. Its Aggiorna is called once for every code read during
        /// an import.
        /// </summary>
        private CodiciF24.DataAccess.CodiciF24Provider provider { get; set; }


        private ObservableCollection<CodiciF24.Model.CodiciF24> lcodiciF24;
        public ObservableCollection<CodiciF24.Model.CodiciF24> LCodiciF24
        {
            get { return lcodiciF24; }
            set
            {
                lcodiciF24 = value;
                OnPropertyChanged("LCodiciF24");
            }
        }

        /// <summary>
        /// The default view of LCodiciF24. It has no filter until ApplicaFiltri runs, and
        /// ApplicaFiltri fetches it again because a reload swaps in a new collection.
        /// </summary>
        public ICollectionView LCodiciF24View;

        private ObservableCollection<Tabelle> ltipo;
        /// <summary>
        /// The same instance as the provider's LTipo, including its blank Id 0 entry.
        /// </summary>
        public ObservableCollection<Tabelle> LTipo
        {
            get { return ltipo; }
            set
            {
                ltipo = value;
                OnPropertyChanged("LTipo");
            }
        }

        private ObservableCollection<Tabelle> listatipicaricamento;
        /// <summary>
        /// Import choices. Each Codice is matched against the switch in CaricaDati, and a Codice
        /// without a case there reads no rows.
        /// </summary>
        public ObservableCollection<Tabelle> ListaTipiCaricamento
        {
            get { return listatipicaricamento; }
            set
            {
                listatipicaricamento = value;
                OnPropertyChanged("ListaTipiCaricamento");
            }
        }

        private Tabelle tipocaricamento;
        /// <summary>
        /// Chosen in the import dialog. It is read without a null check once the dialog has not
        /// returned false.
        /// </summary>
        public Tabelle TipoCaricamento
        {
            get { return tipocaricamento; }
            set
            {
                tipocaricamento = value;
                OnPropertyChanged("TipoCaricamento");
            }
        }

        private string nomefile;
        public string NomeFile
        {
            get { return nomefile; }
            set
            {
                nomefile = value;
                OnPropertyChanged("NomeFile");
            }
        }

        private string percorsofile;
        /// <summary>
        /// Set by SceltaFile and opened by FunzioniExcel during CaricaDati.
        /// </summary>
        public string PercorsoFile
        {
            get { return percorsofile; }
            set
            {
                percorsofile = value;
                OnPropertyChanged("PercorsoFile");
            }
        }


        #endregion

        #region "Commands"
        public DelegateCommand EsciCommand { get; private set; }
        #endregion

        #region "Costruttori"
        public CodiciF24VVM(CodiciF24.DataAccess.CodiciF24Provider provider)
        {
            this.provider = provider;
            LCodiciF24 = this.provider.LCodiciF24;
            LCodiciF24View = CollectionViewSource.GetDefaultView(LCodiciF24);
            LTipo = this.provider.LTipo;

            EsciCommand = new DelegateCommand(o => Esci(), o => true);
            ListaTipiCaricamento = new();
            ListaTipiCaricamento.Add(new Tabelle() { Codice = "E", Descrizione = "Erario" });
            ListaTipiCaricamento.Add(new Tabelle() { Codice = "CI", Descrizione = "Causali INPS" });
            ListaTipiCaricamento.Add(new Tabelle() { Codice = "CDL", Descrizione = "Consulenti del lavoro" });
            ListaTipiCaricamento.Add(new Tabelle() { Codice = "ACM", Descrizione = "Accise e monopoli" });
            ListaTipiCaricamento.Add(new Tabelle() { Codice = "IMU", Descrizione = "IMU, ICI e altri enti locali" });
            ListaTipiCaricamento.Add(new Tabelle() { Codice = "TA", Descrizione = "Tasse auto e art. 36" });
            ListaTipiCaricamento.Add(new Tabelle() { Codice = "CNPR", Descrizione = "CNPR ragionieri e periti commerciali" });
            ListaTipiCaricamento.Add(new Tabelle() { Codice = "INARCASSA", Descrizione = "INARCASSA" });
            ListaTipiCaricamento.Add(new Tabelle() { Codice = "ENPAB", Descrizione = "ENPAB" });
        }

        #endregion

        #region "Filtri"

        Tabelle? tipofiltro { get; set; }
        /// <summary>
        /// Changing any filter property only raises a notification. The list is filtered again only
        /// when ApplicaFiltri runs.
        /// </summary>
        public Tabelle? TipoFiltro
        {
            get { return tipofiltro; }
            set
            {
                tipofiltro = value;
                OnPropertyChanged("TipoFiltro");
            }
        }


        string? codicefiltro { get; set; }
        public string? CodiceFiltro
        {
            get { return codicefiltro; }
            set
            {
                codicefiltro = value;
                OnPropertyChanged("CodiceFiltro");
            }
        }


        string? descrizionefiltro { get; set; }
        public string? DescrizioneFiltro
        {
            get { return descrizionefiltro; }
            set
            {
                descrizionefiltro = value;
                OnPropertyChanged("DescrizioneFiltro");
            }
        }

        /// <summary>
        /// The three filters are combined with AND, and an empty one lets every item through.
        /// Codice and description are compared as upper-case substrings. For example, CodiceFiltro
        /// "10" keeps "1001" and "3910" but drops "4001".
        /// </summary>
        private bool LCodiciF24Filtro(object item)
        {
            bool bRet = true;
            CodiciF24.Model.CodiciF24 o = (CodiciF24.Model.CodiciF24)item;

            if (TipoFiltro != null)
                if (TipoFiltro.Id != 0 && o.Tipo != TipoFiltro.Id) bRet = false;

            if (!string.IsNullOrEmpty(CodiceFiltro)) {
                if (!o.Codice.ToUpper().Contains(CodiceFiltro.ToUpper())) bRet = false;
            }

            if (!string.IsNullOrEmpty(DescrizioneFiltro))
            {
                if (!o.Descrizione.ToUpper().Contains(DescrizioneFiltro.ToUpper())) bRet = false;
            }

            return bRet;

        }

        internal void ApplicaFiltri()
        {
            // The view is fetched again because LCodiciF24 may be a new collection after an
            // import. Setting Filter makes the view re-evaluate every item.
            LCodiciF24View = CollectionViewSource.GetDefaultView(LCodiciF24);
            LCodiciF24View.Filter = new Predicate<object>(LCodiciF24Filtro);
            OnPropertyChanged("LCodiciF24");
            OnPropertyChanged("LCodiciF24View");

        }
        #endregion

        #region "Dati selezionati"
        CodiciF24.Model.CodiciF24? codicif24corrente { get; set; }
        public CodiciF24.Model.CodiciF24? CodiciF24Corrente
        {
            get { return codicif24corrente; }
            set
            {
                codicif24corrente = value;
                OnPropertyChanged("CodiciF24Corrente");
            }
        }
        #endregion

        #region "Gestione Controlli"
        public void VediPageCodiciF24()
        {
            Libreria.InfoPage.VediPage<UCCodiciF24>(ListaUC, this);
        }
        public void Esci()
        {
            Libreria.InfoPage.EsciPage(ListaUC);
        }
        #endregion

        #region Carica dati da excel
        /// <summary>
        /// Shows the import dialog, where TipoCaricamento and PercorsoFile are chosen, then runs
        /// the branch for the chosen sheet. Each row is read as one range, and val[1, n] is its
        /// n-th column with A as 1. A key cell holding several codes joined by '-' (for example
        /// "1001-1002") produces one saved code per part, each trimmed and given the same row data.
        /// </summary>
        internal void CaricaDati()
        {
            WPFCaricaDati f = new(this);
            f.ShowDialog();
            // Only an explicit false cancels. A null DialogResult goes on with the import.
            if (f.DialogResult != null)
                if (!(bool)f.DialogResult) return;

            Mouse.OverrideCursor = Cursors.Wait;
            FunzioniExcel fe = new FunzioniExcel(PercorsoFile);
            string cellada = string.Empty;
            string cellaa = string.Empty;
            // CI starts reading at row 2. Every other branch adds one first, so it starts at row
            // 3, and TA adds one more to start at row 4.
            int i = 2;
            switch (TipoCaricamento.Codice)
            {
                case "CI":
                    #region foglio CI

                    while (true)
                    {
                        cellada = $"A{i}"; cellaa = $"F{i}";
                        object[,] val = fe.LeggiCelle(cellada, cellaa);
                        // The loop stops at the first row whose column A is null or empty.
                        if (val[1, 1] != null && !string.IsNullOrEmpty(val[1, 1].ToString()))
                        {
                            // In this sheet a row marked "errata" is skipped and reading goes on.
                            // The other branches stop at such a row.
                            if (val[1, 1].ToString().ToLower() == "errata") { i++; continue; }
                            string[] codici = val[1, 1].ToString().Split('-');
                            foreach (string codice in codici)
                            {
                                CodiciF24.Model.CodiciF24 cF24;

                                // The lookup runs only against the list loaded before the import.
                                // A new code is not added to it, so if it appears again later in
                                // the sheet a second object is built, and Aggiorna updates the row
                                // the first save created.
                                cF24 = LCodiciF24.FirstOrDefault(x => x.Codice == codice.Trim());
                                if (cF24 == null)
                                {
                                    cF24 = new Model.CodiciF24();
                                    // The type is set only on new codes; an existing code keeps
                                    // bridator stored type even when imported from another sheet.
                                    cF24.Tipo = (int)TipoCF24.INPS;
                                    cF24.Codice = codice.Trim();
                                }
                                cF24.Descrizione = val[1, 2].ToString();

                                // Maps the "formato n" text in column C to a matricola layout. Any
                                // other text leaves FormatoMatricola as it was.
                                switch (val[1, 3].ToString().ToLower())
                                {
                                    case "formato 1": cF24.FormatoMatricola = "10 numerici (+ 7 blank a riempimento)"; break;
                                    case "formato 2": cF24.FormatoMatricola = "5 numerici + 12 alfanumerici"; break;
                                    case "formato 3":
                                    case "formato 5":
                                    case "formato 8": cF24.FormatoMatricola = "17 numerici"; break;
                                    case "formato 4": cF24.FormatoMatricola = "8 numerici + 2 alfabetici"; break;
                                    case "formato 6": cF24.FormatoMatricola = "17 blank"; break;
                                    case "formato 7": cF24.FormatoMatricola = "16 alfanumerici"; break;
                                    case "formato 9": cF24.FormatoMatricola = "12 numerici (+ 5 blank a riempimento)"; break;
                                    case "formato 10":
                                    case "formato 12": cF24.FormatoMatricola = "14 alfanumerici (+ 3 blank a riempimento)"; break;
                                }
                                cF24.FormatoInizio = val[1, 4].ToString();
                                // A "0" in the start or end format columns is stored as empty.
                                if (cF24.FormatoInizio.Trim() == "0") cF24.FormatoInizio = string.Empty;
                                cF24.FormatoFine = val[1, 5].ToString();
                                if (cF24.FormatoFine.Trim() == "0") cF24.FormatoFine = string.Empty;
                                // Column F only ever sets the flag to true. Other values leave an
                                // existing code's flag unchanged.
                                if (val[1, 6].ToString() == "R" || val[1, 6].ToString() == "E") cF24.swCompensabile = true;
                                provider.Aggiorna(cF24);
                            }
                            i++; continue;
                        }
                        break;
                    }
                    break;
                #endregion
                case "CDL":
                    #region Consulenti del Lavoro
                    i++;
                    while (true)
                    {
                        cellada = $"A{i}"; cellaa = $"E{i}";
                        object[,] val = fe.LeggiCelle(cellada, cellaa);
                        // CDL copies columns B to E as plain text into description, matricola
                        // format, start and end formats.
                        if (val[1, 1] != null && !string.IsNullOrEmpty(val[1, 1].ToString()))
                        {
                            if (val[1, 1].ToString().ToLower() == "errata") break;
                            string[] codici = val[1, 1].ToString().Split('-');
                            foreach (string codice in codici)
                            {
                                CodiciF24.Model.CodiciF24 cF24;

                                cF24 = LCodiciF24.FirstOrDefault(x => x.Codice == codice.Trim());
                                if (cF24 == null)
                                {
                                    cF24 = new Model.CodiciF24();
                                    cF24.Tipo = (int)TipoCF24.CDL;
                                    cF24.Codice = codice.Trim();
                                }
                                cF24.Descrizione = val[1, 2].ToString();
                                cF24.FormatoMatricola = val[1, 3].ToString();
                                cF24.FormatoInizio = val[1, 4].ToString();
                                cF24.FormatoFine = val[1, 5].ToString();
                                provider.Aggiorna(cF24);
                            }
                            i++; continue;
                        }
                        break;
                    }
                    break;
                #endregion
                case "CNPR":
                    #region CNPR RAGIONIERI E PERITI COMMERCIALI
                    i++;
                    while (true)
                    {
                        cellada = $"A{i}"; cellaa = $"D{i}";
                        object[,] val = fe.LeggiCelle(cellada, cellaa);
                        // CNPR, INARCASSA and ENPAB share one layout: code in A, description in B,
                        // start format in C, end format in D.
                        if (val[1, 1] != null && !string.IsNullOrEmpty(val[1, 1].ToString()))
                        {
                            if (val[1, 1].ToString().ToLower() == "errata") break;
                            string[] codici = val[1, 1].ToString().Split('-');
                            foreach (string codice in codici)
                            {
                                CodiciF24.Model.CodiciF24 cF24;

                                cF24 = LCodiciF24.FirstOrDefault(x => x.Codice == codice.Trim());
                                if (cF24 == null)
                                {
                                    cF24 = new Model.CodiciF24();
                                    cF24.Tipo = (int)TipoCF24.CNPR;
                                    cF24.Codice = codice.Trim();
                                }
                                cF24.Descrizione = val[1, 2].ToString();
                                cF24.FormatoInizio = val[1, 3].ToString();
                                cF24.FormatoFine = val[1, 4].ToString();
                                provider.Aggiorna(cF24);
                            }
                            i++; continue;
                        }
                        break;
                    }
                    break;
                #endregion
                case "INARCASSA":
                    #region INARCASSA
                    i++;
                    while (true)
                    {
                        cellada = $"A{i}"; cellaa = $"D{i}";
                        object[,] val = fe.LeggiCelle(cellada, cellaa);
                        if (val[1, 1] != null && !string.IsNullOrEmpty(val[1, 1].ToString()))
                        {
                            if (val[1, 1].ToString().ToLower() == "errata") break;
                            string[] codici = val[1, 1].ToString().Split('-');
                            foreach (string codice in codici)
                            {
                                CodiciF24.Model.CodiciF24 cF24;

                                cF24 = LCodiciF24.FirstOrDefault(x => x.Codice == codice.Trim());
                                if (cF24 == null)
                                {
                                    cF24 = new Model.CodiciF24();
                                    cF24.Tipo = (int)TipoCF24.INARCASSA;
                                    cF24.Codice = codice.Trim();
                                }
                                cF24.Descrizione = val[1, 2].ToString();
                                cF24.FormatoInizio = val[1, 3].ToString();
                                cF24.FormatoFine = val[1, 4].ToString();
                                provider.Aggiorna(cF24);
                            }
                            i++; continue;
                        }
                        break;
                    }
                    break;
                #endregion
                case "ENPAB":
                    #region ENPAB
                    i++;
                    while (true)
                    {
                        cellada = $"A{i}"; cellaa = $"D{i}";
                        object[,] val = fe.LeggiCelle(cellada, cellaa);
                        if (val[1, 1] != null && !string.IsNullOrEmpty(val[1, 1].ToString()))
                        {
                            if (val[1, 1].ToString().ToLower() == "errata") break;
                            string[] codici = val[1, 1].ToString().Split('-');
                            foreach (string codice in codici)
                            {
                                CodiciF24.Model.CodiciF24 cF24;

                                cF24 = LCodiciF24.FirstOrDefault(x => x.Codice == codice.Trim());
                                if (cF24 == null)
                                {
                                    cF24 = new Model.CodiciF24();
                                    cF24.Tipo = (int)TipoCF24.ENPAB;
                                    cF24.Codice = codice.Trim();
                                }
                                cF24.Descrizione = val[1, 2].ToString();
                                cF24.FormatoInizio = val[1, 3].ToString();
                                cF24.FormatoFine = val[1, 4].ToString();
                                provider.Aggiorna(cF24);
                            }
                            i++; continue;
                        }
                        break;
                    }
                    break;
                #endregion
                case "ACM":
                    #region ACCISE E MINOPOLI
                    i++;
                    while (true)
                    {
                        cellada = $"A{i}"; cellaa = $"K{i}";
                        object[,] val = fe.LeggiCelle(cellada, cellaa);
                        // In this sheet the code is in column C and the description in column K.
                        // New codes get the ERARIO type.
                        if (val[1, 3] != null && !string.IsNullOrEmpty(val[1, 3].ToString()))
                        {
                            if (val[1, 3].ToString().ToLower() == "errata") break;
                            string[] codici = val[1, 3].ToString().Split('-');
                            foreach (string codice in codici)
                            {
                                CodiciF24.Model.CodiciF24 cF24;

                                cF24 = LCodiciF24.FirstOrDefault(x => x.Codice == codice.Trim());
                                if (cF24 == null)
                                {
                                    cF24 = new Model.CodiciF24();
                                    cF24.Tipo = (int)TipoCF24.ERARIO;
                                    cF24.Codice = codice.Trim();
                                }
                                cF24.Descrizione = val[1, 11].ToString();
                                provider.Aggiorna(cF24);
                            }
                            i++; continue;
                        }
                        break;
                    }
                    break;
                #endregion
                case "E":
                case "TA":
                    #region ERARI E TASSE AUTO
                    i++;
                    if (TipoCaricamento.Codice == "TA") i++;
                    while (true)
                    {
                        cellada = $"A{i}"; cellaa = $"I{i}";
                        object[,] val = fe.LeggiCelle(cellada, cellaa);
                        if (val[1, 1] != null && !string.IsNullOrEmpty(val[1, 1].ToString()))
                        {
                            if (val[1, 1].ToString().ToLower() == "errata") break;

                            // A row with an empty column C is skipped without ending the loop.
                            if (val[1, 3] == null) { i++; continue; }


                            string[] codici = val[1, 1].ToString().Split('-');
                            // TA always uses ERARIO. For E, the text in column C can change the
                            // type, and later checks override earlier ones, so text containing
                            // both "regione" and "enti locali" ends up as COMUNE.
                            int tipocf24 = (int)TipoCF24.ERARIO;
                            if (TipoCaricamento.Codice == "E")
                            {
                                if (val[1, 3].ToString().ToLower().Contains("regioni")) tipocf24 = (int)TipoCF24.REGIONE;
                                if (val[1, 3].ToString().ToLower().Contains("regione")) tipocf24 = (int)TipoCF24.REGIONE;
                                if (val[1, 3].ToString().ToLower().Contains("enti locali")) tipocf24 = (int)TipoCF24.COMUNE;
                                if (val[1, 3].ToString().ToLower().Contains("enti locali (**)")) tipocf24 = (int)TipoCF24.COMUNE;
                                if (val[1, 3].ToString().ToLower().Contains("enti locali-camere di commercio (*)")) tipocf24 = (int)TipoCF24.COMUNE;
                            }
                            foreach (string codice in codici)
                            {
                                CodiciF24.Model.CodiciF24 cF24;

                                cF24 = LCodiciF24.FirstOrDefault(x => x.Codice == codice.Trim());
                                if (cF24 == null)
                                {
                                    cF24 = new Model.CodiciF24();
                                    cF24.Tipo = tipocf24;
                                    cF24.Codice = codice.Trim();
                                }
                                cF24.Descrizione = val[1, 9].ToString();
                                cF24.FormatoInizio = val[1, 5].ToString();
                                // Unlike CI and IMU, this branch sets every flag to true or false,
                                // so a re-import clears flags that the sheet no longer marks.
                                // Column B R/E means compensabile, D NNRR/NNMM rateizzabile, D
                                // 00MM mese di riferimento, F and G "SI" codice ufficio and codice
                                // atto.
                                if (val[1, 2].ToString() == "R" || val[1, 2].ToString() == "E") cF24.swCompensabile = true; else cF24.swCompensabile = false;
                                if (val[1, 4] != null && (val[1, 4].ToString() == "NNRR" || val[1, 4].ToString() == "NNMM")) cF24.swRateizzabile = true; else cF24.swRateizzabile = false;
                                if (val[1, 4] != null && val[1, 4].ToString() == "00MM") cF24.swMeseRiferimento = true; else cF24.swMeseRiferimento = false;
                                if (val[1, 6] != null && val[1, 6].ToString() == "SI") cF24.swCodiceUfficio = true; else cF24.swCodiceUfficio = false;
                                if (val[1, 7] != null && val[1, 7].ToString() == "SI") cF24.swCodiceAtto = true; else cF24.swCodiceAtto = false;
                                provider.Aggiorna(cF24);
                            }
                            i++; continue;
                        }
                        break;
                    }
                    break;
                #endregion
                case "IMU":
                    #region IMU, ICI E ALTRI MINICIPI
                    i++;
                    while (true)
                    {
                        cellada = $"A{i}"; cellaa = $"M{i}";
                        object[,] val = fe.LeggiCelle(cellada, cellaa);
                        if (val[1, 4] != null && !string.IsNullOrEmpty(val[1, 4].ToString()))
                        {
                            if (val[1, 4].ToString().ToLower() == "errata") break;


                            string[] codici = val[1, 4].ToString().Split('-');
                            int tipocf24 = (int)TipoCF24.COMUNE;
                            foreach (string codice in codici)
                            {
                                CodiciF24.Model.CodiciF24 cF24;

                                cF24 = LCodiciF24.FirstOrDefault(x => x.Codice == codice.Trim());
                                if (cF24 == null)
                                {
                                    cF24 = new Model.CodiciF24();
                                    cF24.Tipo = tipocf24;
                                    cF24.Codice = codice.Trim();
                                }
                                cF24.Descrizione = val[1, 13].ToString();
                                cF24.FormatoInizio = val[1, 8].ToString();
                                if (val[1, 5].ToString() == "R" || val[1, 5].ToString() == "E") cF24.swCompensabile = true;
                                if (val[1, 7] != null)
                                    if (val[1, 7].ToString() == "NNRR") cF24.swRateizzabile = true;
                                if (val[1, 7] != null)
                                    if (val[1, 7].ToString() == "00MM") cF24.swMeseRiferimento = true;
                                if (val[1, 9] != null)
                                    if (val[1, 9].ToString() == "SI") cF24.swCodiceUfficio = true;
                                if (val[1, 10] != null)
                                    if (val[1, 10].ToString() == "SI") cF24.swCodiceAtto = true;
                                provider.Aggiorna(cF24);
                            }
                            i++; continue;
                        }
                        break;
                    }
                    break;
                #endregion

            }
            // This runs after any branch, including a TipoCaricamento code with no case, which
            // reads nothing.
            fe.Close();
            Mouse.OverrideCursor = Cursors.Arrow;
            MessageBox.Show("Acquisizione terminata!");
            // The reload creates new collections, so LCodiciF24 is assigned again, which raises
            // its change notification. ApplicaFiltri then rebinds the view and its filter to the
            // new list.
            provider.CaricaDati();
            LCodiciF24 = provider.LCodiciF24;
            ApplicaFiltri();

        }
        #endregion
        #region Gestione dati su Excel
        internal void SceltaFile()
        {
            // Opens a file chooser on a fixed share limited to xls and xlsx, and keeps only the
            // first name it returns.
            string[] nomie = Varie.SceltaFile(@"\\files.example\ESTERNO\Archivio\F24", "*.xls;*.xlsx");
            PercorsoFile = nomie[0];
        }
        #endregion

    }
}
