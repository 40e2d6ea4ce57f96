/*
 * Manages a WPF panel that shows yearly income-tax tables for four areas: national rates, regional
 * rates, municipal rates and deductions, each loaded from the provider for the selected year.
 * CreaPannelloTabelleIrpef builds the side panel with a year selector and one button per table. A
 * click stores the button text in PannelloAttivo, and the shared command then opens the matching
 * page; changing the year reloads whichever table is active. Regional and municipal rows are shown
 * through default collection views, filtered by the chosen region or province. Municipal rates can
 * also be compared with an XML extract, read from a shared archive file or fetched from a SOAP
 * service, and each municipality whose rates differ is reported or saved.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.IO;
using System.Linq;
using System.ServiceModel;
using System.Text;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Input;
using System.Xml;
using System.Xml.Serialization;
using Controlli.Command;
using GestioneAnagrafica.DataAccess;
using Libreria;
using LibreriaWS;
using LibreriaWS.EstrattoAddizionali;
using TabelleIrpef.DataAccess;
using TabelleIrpef.Model;
using Button = Controlli.Button;
using StackPanel = Controlli.StackPanel;
using TextBox = System.Windows.Controls.TextBox;

namespace TabelleIrpef.VVModel
{
    public partial class TabelleIrpefVVM : ZENRELORModel
    {
        /// <summary>
        /// Backing text for the report built by LeggiXml. LeggiXml clears it through the property
        /// and then appends lines straight to the field, so bindings are not notified line by line.
        /// </summary>
        private string resoconto;
        public string Resoconto
        {
            get
            {
                return resoconto;
            }

            set
            {
                resoconto = value;
                OnPropertyChanged("Resoconto");
            }
        }

        /// <summary>
        /// Navigation stack passed to InfoPage.VediPage and InfoPage.EsciPage; nothing in this
        /// class assigns it.
        /// </summary>
        public Stack<UserControl> ListaUC;
        /// <summary>
        /// Source of every table; the AnnoCorrente setter keeps its year in step with this view
        /// model.
        /// </summary>
        private TabelleIrpefProvider provider;
        private int annocorrente;
        private string descrizioneannocorrente;
        private ObservableCollection<IrpefOrdinaria> lio;
        private ObservableCollection<Regioni> lregioni;
        private ObservableCollection<IrpefRegionale> lir;
        /// <summary>
        /// Default view over LIR, replaced on each CaricaIR. RegioneIRFiltro assigns its filter, so
        /// the view must exist before that setter runs.
        /// </summary>
        public ICollectionView LIRView;
        private Regioni regioneirfiltro;
        private string comuneimportazione;
        private ObservableCollection<Province> lprovince;
        /// <summary>
        /// Staging lists filled on the BackgroundWorker thread in CaricaIC and copied into the
        /// bound collections on completion.
        /// </summary>
        private ObservableCollection<Province> lprovinceapp = new ObservableCollection<Province>();
        private ObservableCollection<IrpefComunale> licapp = new ObservableCollection<IrpefComunale>();
        private ObservableCollection<Comuni> lcomuni;
        private Province provinceicfiltro;
        private ObservableCollection<IrpefComunale> lic;
        /// <summary>
        /// Default view over LIC; FineCaricoDati and GetAddizionali replace it, and
        /// ProvinceICFiltro applies its filter to it.
        /// </summary>
        public ICollectionView LICView;
        private ObservableCollection<IrpefDetrazioni> lid;
        private IrpefDetrazioni idcorrente;
        public StackPanel Pannello { get; set; }
        /// <summary>
        /// Holds the exact text of the last clicked panel button. VerificaCambioAnno and
        /// RichiamoPannello switch on these strings, so button texts and case labels must match.
        /// </summary>
        private string PannelloAttivo { get; set; }
        public DelegateCommand PannelloCommand { get; private set; }
        public DelegateCommand ChiudiCommand { get; private set; }
        public DelegateCommand EsciCommand { get; private set; }
        public DelegateCommand VisualizzaICCommand { get; private set; }

        public int AnnoCorrente
        {
            get
            {
                return annocorrente;
            }

            // The provider's year is set before VerificaCambioAnno reloads, so the reload queries
            // the new year. DescrizioneAnnoCorrente is notified too because its value is derived
            // from the year.
            set
            {
                annocorrente = value;
                provider.AnnoCorrente = value;
                OnPropertyChanged("AnnoCorrente");
                OnPropertyChanged("DescrizioneAnnoCorrente");
                VerificaCambioAnno();
            }
        }

        public string DescrizioneAnnoCorrente
        {
            // Joins the prefix and the year; "Anno " and 2024 give "Anno 2024". Before the prefix
            // is set, the null prefix yields just "2024".
            get
            {
                return descrizioneannocorrente + annocorrente.ToString();
            }

            set
            {
                descrizioneannocorrente = value;
                OnPropertyChanged("DescrizioneAnnoCorrente");
            }
        }

        public ObservableCollection<IrpefOrdinaria> LIO
        {
            get
            {
                return lio;
            }

            set
            {
                lio = value;
                OnPropertyChanged("LIO");
            }
        }

        public ObservableCollection<IrpefRegionale> LIR
        {
            get
            {
                return lir;
            }

            set
            {
                lir = value;
                OnPropertyChanged("LIR");
            }
        }

        public ObservableCollection<Regioni> LRegioni
        {
            get
            {
                return lregioni;
            }

            set
            {
                lregioni = value;
                OnPropertyChanged("LRegioni");
            }
        }

        public Regioni RegioneIRFiltro
        {
            get
            {
                return regioneirfiltro;
            }

            // Reassigning the predicate makes the view re-evaluate its rows against the new
            // region.
            set
            {
                regioneirfiltro = value;
                OnPropertyChanged("RegioneIRFiltro");
                LIRView.Filter = new Predicate<object>(LIRFiltroRegione);
            }
        }

    public string ComuneImportazione
        {
            get
            {
                return comuneimportazione;
            }

            set
            {
                comuneimportazione = value;
                OnPropertyChanged("ComuneImportazione");
            }
        }

        public ObservableCollection<IrpefComunale> LIC
        {
            get
            {
                return lic;
            }

            set
            {
                lic = value;
                OnPropertyChanged("LIC");
            }
        }

        public ObservableCollection<Province> LProvince
        {
            get
            {
                return lprovince;
            }

            set
            {
                lprovince = value;
                OnPropertyChanged("LProvince");
            }
        }

        public ObservableCollection<Comuni> LComuni
        {
            get
            {
                return lcomuni;
            }

            set
            {
                lcomuni = value;
                OnPropertyChanged("LComuni");
            }
        }

        // Filtri
        public Province ProvinceICFiltro
        {
            get
            {
                return provinceicfiltro;
            }

            // The filter is assigned before notification, so LICView must already point at the
            // current LIC.
            set
            {
                provinceicfiltro = value;
                LICView.Filter = new Predicate<object>(LICFiltroProvincia);
                OnPropertyChanged("ProvinceICFiltro");
            }
        }

        public ObservableCollection<IrpefDetrazioni> LID
        {
            get
            {
                return lid;
            }

            set
            {
                lid = value;
                OnPropertyChanged("LID");
            }
        }

        public IrpefDetrazioni IDCorrente
        {
            get
            {
                return idcorrente;
            }

            set
            {
                idcorrente = value;
                OnPropertyChanged("IDCorrente");
            }
        }

        /// <summary>
        /// The provider is stored first because the AnnoCorrente setter writes to it and, with
        /// PannelloAttivo already "Irpef Ordinaria", immediately loads the national table. Regions
        /// are loaded once here and reused by CaricaIR.
        /// </summary>
        public TabelleIrpefVVM(TabelleIrpefProvider provider)
        {
            this.provider = provider;
            PannelloAttivo = "Irpef Ordinaria";
            PannelloCommand = new DelegateCommand(o => RichiamoPannello(), o => true);
            ChiudiCommand = new DelegateCommand(o => ChiudiPage(), o => true);
            EsciCommand = new DelegateCommand(o => Esci(), o => true);
            AnnoCorrente = DateTime.Now.Year;
            DescrizioneAnnoCorrente = "Anno ";

            LRegioni = this.provider.GetRegioni();
        }

        /// <summary>
        /// Reloads only the active table; any other PannelloAttivo text does nothing.
        /// </summary>
        private void VerificaCambioAnno()
        {
            switch (PannelloAttivo)
            {
                case "Irpef Ordinaria":
                    CaricaIO();
                    break;

                case "Irpef Regionale":
                    CaricaIR();
                    break;

                case "Irpef Comunale":
                    CaricaIC();
                    break;

                case "Irpef Detrazioni":
                    CaricaID();
                    break;
            }
        }

        private void ChiudiPage()
        {
            InfoGlobali.ChiudiPagina("TabelleIrpef");
        }

        /// <summary>
        /// Re-enables the panel buttons that VediPageID disables, then leaves the current page
        /// through InfoPage.
        /// </summary>
        public void Esci()
        {
            AbilitaDisabilitaBottoniPannello(true);
            InfoPage.EsciPage(ListaUC);
        }
        #region Ordinaria

        public void CaricaIO()
        {
            LIO = provider.GetIrpefOrdinaria();
        }
        #endregion

        #region Regionale

        /// <summary>
        /// Keeps the region chosen before the reload; on the first load it falls back to the first
        /// region in LRegioni. If LRegioni is empty, the filter has no region and hides every row.
        /// </summary>
        public void CaricaIR()
        {
            Regioni r = RegioneIRFiltro;

            LIR = provider.GetIrpefORegionale();
            LIRView = CollectionViewSource.GetDefaultView(LIR);
            if (r != null)
                RegioneIRFiltro = r;
            else
                RegioneIRFiltro = LRegioni.FirstOrDefault();

        }

        /// <summary>
        /// A row passes only when its region Id equals the selected region's Id; a null row or no
        /// selection hides it.
        /// </summary>
        private bool LIRFiltroRegione(object item)
        {
            IrpefRegionale i = (IrpefRegionale)item;
            if (i == null || RegioneIRFiltro == null)
                return false;
            return i.Regione.Id == RegioneIRFiltro.Id;
        }
        #endregion

        #region Comunale


        /// <summary>
        /// A single worker field; each CaricaIC call replaces it, and FineCaricoDati disposes
        /// whichever worker is current.
        /// </summary>
        private BackgroundWorker _worker;
        /// <summary>
        /// Loads provinces and municipal rates off the UI thread into the staging lists. The
        /// completion handler runs on the UI thread when started from it, which lets FineCaricoDati
        /// touch Pannello and the bound collections. The wait cursor stays until then.
        /// </summary>
        public void CaricaIC()
        {
            Mouse.OverrideCursor = Cursors.Wait;
            _worker = new BackgroundWorker();
            _worker.WorkerReportsProgress = true;
            _worker.WorkerSupportsCancellation = true;
            _worker.DoWork += (s, args) =>
            {
                lprovinceapp = provider.GetProvince();
                licapp = provider.GetIrpefComunale();
            };
            _worker.RunWorkerCompleted += (s, args) =>
            {
                FineCaricoDati();
                Mouse.OverrideCursor = Cursors.Arrow;
            };
            _worker.RunWorkerAsync();
        }

        /// <summary>
        /// Removes StackPanel children from Pannello, then rebuilds the bound lists by adding the
        /// Clone of each staged item.
        /// </summary>
        private void FineCaricoDati()
        {
            for (int i = 0; i < Pannello.Children.Count; i++)
            {
                var g = Pannello.Children[i] as StackPanel;
                if (g != null)
                {
                    Pannello.Children.Remove(g);
                }
            }
            
            LProvince = new ObservableCollection<Province>();
            foreach (var p in lprovinceapp)
            {
                LProvince.Add(p.Clone() as Province);
            }
            LIC = new ObservableCollection<IrpefComunale>();
            foreach (var p in licapp)
            {
                LIC.Add(p.Clone() as IrpefComunale);
            }
            // The view must be replaced before ProvinceICFiltro is set, because bridator setter applies
            // the filter to LICView.
            LICView = CollectionViewSource.GetDefaultView(LIC);
            // Selects the first province, which applies the filter; with no provinces, every
            // municipal row is hidden.
            ProvinceICFiltro = LProvince.FirstOrDefault();

            _worker.Dispose();
        }

        private void PPPPP()
        {
            StackPanel sta = new StackPanel();
            CircularProgressBar a = new CircularProgressBar();

            sta.Children.Add(a);
            Pannello.Children.Add(sta);
        }


        /// <summary>
        /// A row passes only when its province Id matches the selected province.
        /// </summary>
        private bool LICFiltroProvincia(object item)
        {
            IrpefComunale ic = (IrpefComunale)item;
            if (ic == null || ProvinceICFiltro == null)
                return false;
            return ic.Provincia.Id == ProvinceICFiltro.Id;
        }
        #endregion

        #region Detrazioni
        public void CaricaID()
        {
            LID = provider.GetIrpefDetrazioni();
        }
        #endregion

        #region pannelli
        /// <summary>
        /// Panel buttons are disabled before the detail page opens; Esci enables them again. The
        /// page opens only when the current deduction has a non-zero year.
        /// </summary>
        public void VediPageID()
        {
            AbilitaDisabilitaBottoniPannello(false);
            if (IDCorrente.Anno != 0)
                InfoPage.VediPage<UCID>(ListaUC, this);
        }

        /// <summary>
        /// Must run before anything that reads Pannello. It adds the year selector first, then four
        /// buttons whose texts are the case labels used by the switches.
        /// </summary>
        public void CreaPannelloTabelleIrpef(StackPanel stackPanel1)
        {
            Pannello = stackPanel1;
            stackPanel1.Children.Clear();
            CreaBottoneAnno();

            AggiungiBottonePannello("Irpef Ordinaria");
            AggiungiBottonePannello("Irpef Regionale");
            AggiungiBottonePannello("Irpef Comunale");
            AggiungiBottonePannello("Irpef Detrazioni");
        }

        /// <summary>
        /// Builds a row of previous and next buttons around a disabled button whose content is
        /// bound to DescrizioneAnnoCorrente with this object as source, so the label follows each
        /// year change.
        /// </summary>
        private void CreaBottoneAnno()
        {
            StackPanel stackPanel;
            Button button;
            Button bindbutton;

            stackPanel = new StackPanel();
            stackPanel.Orientation = System.Windows.Controls.Orientation.Horizontal;

            button = new Button();
            button.Height = 20;
            button.Content = @"<";
            button.Click += new RoutedEventHandler(btnIndietro_Click);
            stackPanel.Children.Add(button);

            bindbutton = new Button();
            bindbutton.Height = 20;
            bindbutton.Width = 98;
            bindbutton.IsEnabled = false;
            var binding = new Binding("DescrizioneAnnoCorrente");
            binding.Source = this;
            bindbutton.SetBinding(ContentControl.ContentProperty, binding);
            stackPanel.Children.Add(bindbutton);

            button = new Button();
            button.Height = 20;
            button.Content = @">";
            button.Click += new RoutedEventHandler(btnAvanti_Click);
            stackPanel.Children.Add(button);
            Pannello.Children.Add(stackPanel);

        }

        private void btnIndietro_Click(object sender, RoutedEventArgs e)
        {
            // Steps the year through the setter, for example 2024 to 2023, which also reloads the
            // active table.
            AnnoCorrente = AnnoCorrente - 1;
        }

        private void btnAvanti_Click(object sender, RoutedEventArgs e)
        {
            AnnoCorrente = AnnoCorrente + 1;
        }
        
        /// <summary>
        /// Affects only buttons that are direct children of Pannello; the buttons inside the year
        /// row are left as they are.
        /// </summary>
        private void AbilitaDisabilitaBottoniPannello(bool valore)
        {
            foreach (var w in Pannello.Children)
            {
                Button button = w as Button;
                if (button != null)
                    button.IsEnabled = valore;
            }
        }
        
        /// <summary>
        /// Each button has both a Click handler and the shared command. btn_Click records which
        /// table was chosen, and PannelloCommand opens its page.
        /// </summary>
        private void AggiungiBottonePannello(string testo)
        {
            Button btn = new Button();
            btn.Content = testo;
            btn.HorizontalAlignment = HorizontalAlignment.Stretch;
            btn.Click += btn_Click;
            btn.Command = PannelloCommand;
            Pannello.Children.Add(btn);
        }

        /// <summary>
        /// Un-bolds every direct panel button, bolds the clicked one and stores its text as the
        /// active panel.
        /// </summary>
        private void btn_Click(object sender, RoutedEventArgs e)
        {
            foreach (var w in Pannello.Children)
            {
                Button button = w as Button;
                if (button != null)
                    button.FontWeight = FontWeights.Normal;
            }

            Button b = (Button)sender;
            b.FontWeight = FontWeights.Bold;

            PannelloAttivo = b.Content.ToString();
        }

        /// <summary>
        /// Opens the display page for the active table; an unrecognised text opens nothing.
        /// </summary>
        private void RichiamoPannello()
        {
            switch (PannelloAttivo)
            {
                case "Irpef Ordinaria":
                    InfoPage.VediPage<UCIOVisualizza>(ListaUC, this);
                    break;

                case "Irpef Regionale":
                    InfoPage.VediPage<UCIRVisualizza>(ListaUC, this);
                    break;

                case "Irpef Comunale":
                    InfoPage.VediPage<UCICVisualizza>(ListaUC, this);
                    break;

                case "Irpef Detrazioni":
                    InfoPage.VediPage<UCIDVisualizza>(ListaUC, this);
                    break;
            }
        }
        #endregion

        /// <summary>
        /// Asks for confirmation (default Yes), then reads the full extract for the year from the
        /// shared archive, with the year formatted as four digits (2024 gives ".2024.xml"). It runs
        /// LeggiXml in update mode, so changes are saved to the database.
        /// </summary>
        internal void CaricaAliquote()
        {
            if (MessageBox.Show("Confermi l'acquisizione delle aliquote per l'anno " + AnnoCorrente.ToString("0000") + "?",
                InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No)
                return;

            LeggiXml("\\\\fileserver.example\\esterno\\archivio\\addizionali\\estrattoAddizionaliCompleto." + AnnoCorrente.ToString("0000") + ".xml",true);

            MessageBox.Show("Fine acquisizione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
        }

        /// <summary>
        /// Deserializes the extract and walks every municipality in
        /// RicercaComuneProvider.ListaComuni. It matches each one by cadastral code against both
        /// the extract and the loaded LIC, builds a new IrpefComunale from the extract and compares
        /// it with the stored row. Differing municipalities are saved when swaggiornamento is true,
        /// and each is added to Resoconto. LIC must already hold the current year's rows.
        /// </summary>
        internal void LeggiXml(string nomefile,bool swaggiornamento)
        {
            // Upper cap for exemption amounts and bracket limits; for example, 1500000 becomes
            // 999999.
            int massimo = 999999;
            Resoconto = string.Empty;
            Mouse.OverrideCursor = Cursors.Wait;
            DateTime dt = DateTime.Now;

            var ww = new itwirpef();
            var x = new XmlSerializer(ww.GetType());
            bool swintestazione = false;
            XmlReader reader = XmlReader.Create(nomefile);
            ww = x.Deserialize(reader) as itwirpef;
            // The log name combines the year, the extract's event id and the current time to the
            // minute. It is written only in update mode with debug enabled.
            string nomelog = "\\\\fileserver.example\\esterno\\archivio\\addizionali\\anno" + AnnoCorrente.ToString("0000")+"-" + ww.idevento+"-" + dt.ToString("ddMMyyyyHHmm") + ".log";

            foreach(GestioneAnagrafica.Model.Comuni comune in RicercaComuneProvider.ListaComuni)
            {
                // cerco tra i dati provenienti dal ML
                TabelleIrpef.Model.comune c = ww.comune.FirstOrDefault(x => x.codicecatasto == comune.CodiceCatastale);
                // cerco tra i dati presenti nel db
                var ic = LIC.FirstOrDefault(x => x.Comune.CodiceCatastale == comune.CodiceCatastale);
                // A municipality absent from the extract is never touched, whether or not it has a
                // database row, because the block below needs a matching extract entry.
                bool swadd = false;
                if (c == null && ic != null)
                    swadd = true;
                if (!swadd && c != null)
                {
                    var com = new IrpefComunale();
                    com.Anno = AnnoCorrente;
                    com.Comune = new Comuni();
                    com.Comune.CodiceCatastale = comune.CodiceCatastale;
                    // Uses the last resolution when there are several; an entry with no
                    // resolutions makes First throw.
                    itwirpefComuneDelibereDelibera delibera = c.delibere.First();
                    if (c.delibere.Count() > 1)
                        delibera = c.delibere.Last(); // Se ci sono più delibere, porto le ultime


                    // Counts non-exempt rate rows. Row n fills AliquotaN and ScaglioneN by
                    // reflection, so the properties must exist with those exact names, and rows
                    // after the fifth are skipped. For example, three rows fill Aliquota1 to
                    // Aliquota3.
                    int covem = 0;
                    foreach (var a in delibera.aliquote)
                    {
                        if (a.esente == "S")
                        {
                            itwirpefComuneDelibereDeliberaAliquoteAliquotaEsenzione eee = a.esenzione;
                            // For exemption modes RT, RP and RND the amount is not taken, so
                            // Esenzione keeps bridator default and the comparison below sees only the
                            // other fields.
                            if (eee.modalitacalcolo != "RT" && eee.modalitacalcolo != "RP" && eee.modalitacalcolo != "RND")
                                com.Esenzione = Convert.ToDecimal(eee.importo);
                            if (com.Esenzione > massimo)
                                com.Esenzione = massimo;
                        }
                        else
                        {
                            covem = covem + 1;
                            if (covem > 5) continue;

                            com.GetType().GetProperty("Aliquota" + covem.ToString("0")).SetValue(com, Convert.ToDecimal(a.valore), null);

                            if (!string.IsNullOrEmpty(a.a))
                            {
                                // Bracket limits above the cap are clamped; an empty upper bound
                                // leaves that Scaglione unset.
                                decimal? d = Convert.ToDecimal(a.a);
                                if (d > massimo)
                                    d = massimo;
                                com.GetType().GetProperty("Scaglione" + covem.ToString("0")).SetValue(com, d, null);
                            }
                            if (a.descrizione == "Aliquota" + " unica")
                                com.swAliquotaUnica = true;

                        }
                    }

                    // A single taxed row is treated as a flat rate even when bridator description is
                    // not "Aliquota unica".
                    if (covem == 1)
                        com.swAliquotaUnica = true;
                    // A flat rate clears the first bracket limit, so it plays no part in the
                    // comparison or the save.
                    if (com.swAliquotaUnica)
                        com.Scaglione1 = null;
                    // A calculation type of "S" marks the municipality as bracket-based.
                    if (delibera.tipocalcolo == "S")
                        com.swScaglioni = true;

                    // Se i dati inviati sono diversi dal db, faccio selezione e salvataggio
                    bool swmodificato = false;

                    // A municipality with no database row always counts as changed. Otherwise any
                    // difference in the flags, the five rates, the five limits or the exemption
                    // does; resolution notes are not compared.
                    if (ic == null)
                        swmodificato = true;
                    else
                    {
                        if (com.swAliquotaUnica != ic.swAliquotaUnica)
                            swmodificato = true;

                        if (com.Aliquota1 != ic.Aliquota1)
                            swmodificato = true;

                        if (com.Aliquota2 != ic.Aliquota2)
                            swmodificato = true;

                        if (com.Aliquota3 != ic.Aliquota3)
                            swmodificato = true;

                        if (com.Aliquota4 != ic.Aliquota4)
                            swmodificato = true;

                        if (com.Aliquota5 != ic.Aliquota5)
                            swmodificato = true;

                        if (com.Scaglione1 != ic.Scaglione1)
                            swmodificato = true;

                        if (com.Scaglione2 != ic.Scaglione2)
                            swmodificato = true;

                        if (com.Scaglione3 != ic.Scaglione3)
                            swmodificato = true;

                        if (com.Scaglione4 != ic.Scaglione4)
                            swmodificato = true;

                        if (com.Scaglione5 != ic.Scaglione5)
                            swmodificato = true;
                        
                        if (com.Esenzione != ic.Esenzione)
                            swmodificato = true;

                        if (com.swScaglioni != ic.swScaglioni)
                            swmodificato = true;

                    }


                    // In preview mode nothing is saved, but the change is still reported and
                    // swintestazione records that at least one change exists.
                    if (swmodificato)
                    {
                        // Salvataggio su db
                        if (swaggiornamento)
                            provider.AggiornaAddizionaleComunale(com);

                        swintestazione = true;
                        // One report line per change: cadastral code; auto code; description;
                        // first rate with three decimals; notes. For example, 0.8 is written as
                        // 0.800.
                        resoconto += comune.CodiceCatastale+";"+comune.CodiceAuto + ";" + comune.Descrizione + ";" + com.Aliquota1.ToString("0.000")+";"+delibera.note +  Environment.NewLine;
                    }
                }

            }

            Mouse.OverrideCursor = Cursors.Arrow;
            // Preview mode opens the comparison window only when something changed, and otherwise
            // says there is nothing to update.
            if (!swaggiornamento)
            {
                if (swintestazione)
                {
                    var wPFAddizionaliComunali = new WPFAddizionaliComunali(this,nomefile);
                    wPFAddizionaliComunali.ShowDialog();
                }
                else
                    MessageBox.Show("Nessun aggiornamento");
            }
            else
            {
                if (InfoGlobali.ModalitaDebug)
                {
                    // SCrivo su file il log
                    StreamWriter swlog = new StreamWriter(nomelog);
                    swlog.Write(Resoconto);
                    swlog.Flush();
                    swlog.Close();
                }
            }

        }

        /// <summary>
        /// Asks the service for the year's extract limited to the selected province's CodiceAuto,
        /// so ProvinceICFiltro must be set. Any exception leaves the stream null and the method
        /// returns quietly. Otherwise it writes the extract to a file in the current directory and
        /// runs LeggiXml in preview mode, which does not write to the database.
        /// </summary>
        internal void VerificaAliquote()
        {
            Mouse.OverrideCursor = Cursors.Wait;
            MemoryStream ms = null;
            WSSoapClient p = EndPoints.CreaIstanzaEstrattoAddizionali();

            try
            {
                ms = new MemoryStream(Encoding.Default.GetBytes(p.EstrattoXmlAddizionaliComunali("YOUR_USERNAME", "YOUR_PASSWORD", AnnoCorrente.ToString(), ProvinceICFiltro.CodiceAuto, "")));
            }
            catch (FaultException)
            {
            }
            catch (Exception)
            {
            }
            // The client is aborted whether or not the call succeeded.
            p.Abort();

            if (ms == null)
            {
                Mouse.OverrideCursor = Cursors.Arrow;
                return;
            }

            var appdir = Environment.CurrentDirectory;

            string filename = appdir + "\\AddizionaliComunali.xml";
            // FileMode.Create overwrites the previous extract on each check.
            FileStream fs = new FileStream(filename, FileMode.Create);
            // The stream was just built from a byte array and is still at position 0, so one Read
            // copies all of it.
            int val = System.Convert.ToInt32(ms.Length);
            var byteArray = new byte[val];
            ms.Read(byteArray, 0, val);
            fs.Write(byteArray, 0, val);
            fs.Flush();
            fs.Close();

            // The text came from a .NET string encoded with the default encoding but bridator XML
            // declaration still says utf-16; rewriting the declaration lets XmlReader parse the
            // bytes actually written.
            string ttt = File.ReadAllText(filename).Replace("utf-16", "utf-8");
            File.WriteAllText(filename, ttt);

            Mouse.OverrideCursor = Cursors.Arrow;
            LeggiXml(filename, false);
        }

        /// <summary>
        /// Synchronous counterpart to CaricaIC for the municipal rows only. The filter is set again
        /// on the new view using the province already selected.
        /// </summary>
        internal void GetAddizionali()
        {
            Mouse.OverrideCursor = Cursors.Wait;
            LIC = provider.GetIrpefComunale();
            LICView = CollectionViewSource.GetDefaultView(LIC);
            LICView.Filter = new Predicate<object>(LICFiltroProvincia);
            Mouse.OverrideCursor = Cursors.Arrow;
        }
    }
}
