/*
 * Runs the monthly takings screen for one activity and one IVA section. It loads takings per day
 * and per VAT rate and builds the day-by-rate grid in code. It also checks each day against its
 * account split rows and posts the month to the journal. LeggiCorrispettivi is the central reload:
 * it sets the month bounds, section, causals and rate list, and CalcoloTotali, the split page and
 * ContabilizzaCorrispettivi later read these back from shared properties. The split page opens by
 * setting DataCorrispettivoConti, whose setter calls RichiamoConti; swRichiamoConti decides
 * whether that call shows the page. Posting builds one Primanota in PNCorrente through ScriviPNC,
 * and AggiornaPN then saves its header, VAT lines and account lines.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Input;
using System.Windows.Media;
using System.Windows.Threading;
using System.Xml.Linq;
using Controlli;
using Controlli.Command;
using Corrispettivi.DataAccess;
using Corrispettivi.Model;
using GestioneAnagrafica;
using Libreria;
using LibreriaContabilita;
using LibreriaContabilita.DataAccess;
using LibreriaContabilita.Model;
using LibreriaContabilita.PianoConti;
using Main;

namespace Corrispettivi.VVModel
{
    /// <summary>
    /// View model shared by the month grid UCCorrispettivi, the per-day split page
    /// UCCorrispettiviConti and the print page UCCorrispettiviStampa. Besides raising
    /// PropertyChanged for bound properties, it creates and wires grid controls directly.
    /// </summary>
    public class CorrispettiviVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Page stack passed to Libreria.InfoPage.VediPage and EsciPage when the split and print
        /// pages are opened or left.
        /// </summary>
        public Stack<UserControl> ListaUC;
        private CorrispettiviProvider provider;
        /// <summary>
        /// Month grid control, created in the constructor with this view model. LeggiCorrispettivi
        /// and CalcoloTotali rebuild the children of its stackAliquote, stackIntesta and grdTotali.
        /// </summary>
        public UCCorrispettivi UCCO;
        /// <summary>
        /// Split page control. CalcoloTotaliGiorno, CtrCorrispettiviConto and the focus methods use
        /// its controls directly, so it has to be set before the split page logic runs.
        /// </summary>
        public UCCorrispettiviConti UCGCO;
        private Aziendeattivita attivitacorrente;
        private ObservableCollection<Aziendeattivita> listaattivita;
        private Aziendeattivitadatiannuali datiannuali;
        private ObservableCollection<Corrispettivi.Model.Corrispettivi> listacorrispettivi;
        private DateTime datacorrispettivoconti;
        private Corrispettiviconti itemcorrispettiviconti;
        private Sezionaliiva sezionalecorrente;
        private Causalicontabili causalecorrispettivi;
        private Causalicontabili causaleincassi;
        private ObservableCollection<Corrispettiviconti> listacorrispettiviconti;
        private Primanota pncorrente;
        private bool swincasso;
        private Pianoconti itemsottoconto;
        private bool swcentrocosto;
        private bool swrichiamoconti;
        private bool swerrori;
        private int rigo;
        private decimal totalericavo;
        private decimal totaleincassi;
        private decimal totaleacconti;
        private decimal totaleutilizzoacconti;
        private int sezionalefiltro;
        private int mesefiltro;
        private int annofiltro;
        private DateTime datainiziomese;
        private DateTime datafinemese;
        private int sezionaleinizialefiltro;
        private int sezionalefinalefiltro;
        private bool swdefinitivo;
        private int paginastampa;
        public DelegateCommand ContabilizzaCommand { get; private set; }

        /// <summary>
        /// The order matters. UCCO must exist before SceltaAttivita builds the grid. LetturaTabelle
        /// must fill ListaCausali and ElencoCodiciIva before LeggiCorrispettivi looks up causals
        /// and rates. AnnoFiltro must be set before CtrEsercizio checks the year.
        /// </summary>
        public CorrispettiviVVM(CorrispettiviProvider provider)
        {
            this.provider = provider;
            // The command runs ContabilizzaCorrispettivi and asks AbilitaContabilizzaCommand
            // whether it may run.
            ContabilizzaCommand = new DelegateCommand(obj => ContabilizzaCorrispettivi(), obj => AbilitaContabilizzaCommand());
            UCCO = new UCCorrispettivi(this);
            DgContabilita = ArchiviProvider.GetDgContabilita();
            AziendaCorrente = provider.GetAzienda((int)Libreria.InfoGlobali.IdAziendaCorrente);
            ListaAttivita = this.provider.CaricaAttivita();
            // Enumerable.First throws on an empty list, so at least one activity must exist; the
            // first one is selected by default.
            AttivitaCorrente = ListaAttivita.First();
            // With a single activity the selector is disabled, since there is nothing to choose.
            if (ListaAttivita.Count() == 1)
            {
                UCCO.cmbAttivita.Focusable = false;
                UCCO.cmbAttivita.IsEnabled = false;
            }
            // Row kinds for the split page. Their codes I, R, A, U and O are the TipoRigo values
            // that the reconciliation and posting code test.
            ListaTipoRigo = new ObservableCollection<Libreria.GestioneTabelle.Tabelle>();
            ListaTipoRigo.Add(new Libreria.GestioneTabelle.Tabelle{Codice = "I", Descrizione = "Incasso"});
            ListaTipoRigo.Add(new Libreria.GestioneTabelle.Tabelle{Codice = "R", Descrizione = "Ricavo"});
            ListaTipoRigo.Add(new Libreria.GestioneTabelle.Tabelle{Codice = "A", Descrizione = "Acconto"});
            ListaTipoRigo.Add(new Libreria.GestioneTabelle.Tabelle{Codice = "U", Descrizione = "Utilizzo acconto"});
            ListaTipoRigo.Add(new Libreria.GestioneTabelle.Tabelle{Codice = "O", Descrizione = "Omaggio"});
            LetturaTabelle();
            // Defaults are section 1, the current calendar month and the company's current fiscal
            // year. CtrEsercizio may then replace the section with the ventilation one.
            SezionaleFiltro = 1;
            MeseFiltro = DateTime.Now.Month;
            AnnoFiltro = (int)AziendaCorrente.EsercizioCorrente;
            swCentroCosto = true;
            swRaccordi = provider.LeggiRaccordi();
            SceltaAttivita();
        }

        public event PropertyChangedEventHandler PropertyChanged;
        public Dgcontabilita DgContabilita { get; set; }
        public Aziende AziendaCorrente { get; set; }

        public Aziendeattivita AttivitaCorrente
        {
            get => attivitacorrente;
            set
            {
                attivitacorrente = value;
                OnPropertyChanged("AttivitaCorrente");
            }
        }

        public ObservableCollection<Aziendeattivita> ListaAttivita
        {
            get => listaattivita;
            set
            {
                listaattivita = value;
                OnPropertyChanged("ListaAttivita");
            }
        }

        public Aziendeattivitadatiannuali DatiAnnuali
        {
            get => datiannuali;
            set
            {
                datiannuali = value;
                OnPropertyChanged("DatiAnnuali");
            }
        }

        public ObservableCollection<Corrispettivi.Model.Corrispettivi> ListaCorrispettivi
        {
            get => listacorrispettivi;
            set
            {
                listacorrispettivi = value;
                OnPropertyChanged("ListaCorrispettivi");
            }
        }

        /// <summary>
        /// The setter has no equality check, so setting the same day again still runs
        /// RichiamoConti.
        /// </summary>
        public DateTime DataCorrispettivoConti
        {
            get => datacorrispettivoconti;
            set
            {
                datacorrispettivoconti = value;
                OnPropertyChanged("DataCorrispettivoConti");
                // Changing the day reloads bridator split rows and opens the split page when requested.
                RichiamoConti();
            }
        }

        public Corrispettiviconti ItemCorrispettiviConti
        {
            get => itemcorrispettiviconti;
            set
            {
                itemcorrispettiviconti = value;
                OnPropertyChanged("ItemCorrispettiviConti");
            }
        }

        public Sezionaliiva SezionaleCorrente
        {
            get => sezionalecorrente;
            set
            {
                sezionalecorrente = value;
                OnPropertyChanged("SezionaleCorrente");
            }
        }

        public Causalicontabili CausaleCorrispettivi
        {
            get => causalecorrispettivi;
            set
            {
                causalecorrispettivi = value;
                OnPropertyChanged("CausaleCorrispettivi");
            }
        }

        public Causalicontabili CausaleIncassi
        {
            get => causaleincassi;
            set
            {
                causaleincassi = value;
                OnPropertyChanged("CausaleIncassi");
            }
        }

        public ObservableCollection<Corrispettiviconti> ListaCorrispettiviConti
        {
            get => listacorrispettiviconti;
            set
            {
                listacorrispettiviconti = value;
                OnPropertyChanged("ListaCorrispettiviConti");
            }
        }

        public Primanota PNCorrente
        {
            get => pncorrente;
            set
            {
                pncorrente = value;
                OnPropertyChanged("PNCorrente");
            }
        }

        /// <summary>
        /// Read only by FocusSottoconto, to choose which field gets focus after an account is
        /// picked.
        /// </summary>
        public bool swIncasso
        {
            get => swincasso;
            set
            {
                swincasso = value;
                OnPropertyChanged("swIncasso");
            }
        }

        public Pianoconti ItemSottoconto
        {
            get => itemsottoconto;
            set
            {
                itemsottoconto = value;
                OnPropertyChanged("ItemSottoconto");
            }
        }

        public bool swCentroCosto
        {
            get => swcentrocosto;
            set
            {
                swcentrocosto = value;
                OnPropertyChanged("swCentroCosto");
            }
        }

        /// <summary>
        /// When true, the next RichiamoConti opens the split page and LeggiCorrispettiviConti skips
        /// its on-screen check. VediPageConti clears it once the page is shown, and
        /// LeggiCorrispettivi, CancellaGiorno and the date button handler set it again.
        /// </summary>
        public bool swRichiamoConti
        {
            get => swrichiamoconti;
            set
            {
                swrichiamoconti = value;
                OnPropertyChanged("swRichiamoConti");
            }
        }

        /// <summary>
        /// True means reconciled. CalcoloTotali and CalcoloTotaliGiorno reset it to true and set it
        /// false on a mismatch, and AbilitaContabilizzaCommand returns it.
        /// </summary>
        public bool swErrori
        {
            get => swerrori;
            set
            {
                swerrori = value;
                OnPropertyChanged("swErrori");
            }
        }

        /// <summary>
        /// Loaded once in the constructor from provider.LeggiRaccordi.
        /// </summary>
        public bool swRaccordi { get; set; }
        public ObservableCollection<Libreria.GestioneTabelle.Tabelle> ListaTipoRigo { get; set; }
        /// <summary>
        /// ElencoCodiciIva holds every rate from the archive, while ListaCodiciIva is the subset
        /// shown as grid columns. LeggiCorrispettivi rebuilds ListaCodiciIva, and most loops below
        /// iterate it.
        /// </summary>
        public ObservableCollection<Codiciiva> ListaCodiciIva { get; set; }
        public ObservableCollection<Codiciiva> ElencoCodiciIva { get; set; }
        public ObservableCollection<Pianoconti> ListaSottoconti { get; set; }
        public ObservableCollection<Causalicontabili> ListaCausali { get; set; }
        public ObservableCollection<Aziendeappaltocommessa> ListaCommesse { get; set; }
        public ObservableCollection<Aziendecantieri> ListaCantieri { get; set; }
        public ObservableCollection<Centricosto> ListaCentriCosto { get; set; }

        /// <summary>
        /// Running line number of the journal entry being built. Each Registra method resets it to
        /// 0, and ScriviPNC increments it for each new line.
        /// </summary>
        public int Rigo
        {
            get => rigo;
            set
            {
                rigo = value;
                OnPropertyChanged("Rigo");
            }
        }

        /// <summary>
        /// TotaleRicavo, TotaleIncassi, TotaleAcconti and TotaleUtilizzoAcconti are the sums of one
        /// day's R, I, A and U split rows. Both CtrCorrispettiviConto overloads overwrite them.
        /// </summary>
        public decimal TotaleRicavo
        {
            get => totalericavo;
            set
            {
                totalericavo = value;
                OnPropertyChanged("TotaleRicavo");
            }
        }

        public decimal TotaleIncassi
        {
            get => totaleincassi;
            set
            {
                totaleincassi = value;
                OnPropertyChanged("TotaleIncassi");
            }
        }

        public decimal TotaleAcconti
        {
            get => totaleacconti;
            set
            {
                totaleacconti = value;
                OnPropertyChanged("TotaleAcconti");
            }
        }

        public decimal TotaleUtilizzoAcconti
        {
            get => totaleutilizzoacconti;
            set
            {
                totaleutilizzoacconti = value;
                OnPropertyChanged("TotaleUtilizzoAcconti");
            }
        }

        public int SezionaleFiltro
        {
            get => sezionalefiltro;
            set
            {
                sezionalefiltro = value;
                OnPropertyChanged("SezionaleFiltro");
            }
        }

        public int MeseFiltro
        {
            get => mesefiltro;
            set
            {
                mesefiltro = value;
                OnPropertyChanged("MeseFiltro");
            }
        }

        public int AnnoFiltro
        {
            get => annofiltro;
            set
            {
                annofiltro = value;
                OnPropertyChanged("AnnoFiltro");
            }
        }

        /// <summary>
        /// First and last day of the month chosen by MeseFiltro and AnnoFiltro, taken from
        /// InfoGlobali.DateMese. Every day loop below runs from one to the other inclusive.
        /// </summary>
        public DateTime DataInizioMese
        {
            get => datainiziomese;
            set
            {
                datainiziomese = value;
                OnPropertyChanged("DataInizioMese");
            }
        }

        public DateTime DataFineMese
        {
            get => datafinemese;
            set
            {
                datafinemese = value;
                OnPropertyChanged("DataFineMese");
            }
        }

        /// <summary>
        /// Section range that StampaCorrispettivi walks; Stampa sets it to 1..99.
        /// </summary>
        public int SezionaleInizialeFiltro
        {
            get => sezionaleinizialefiltro;
            set
            {
                sezionaleinizialefiltro = value;
                OnPropertyChanged("SezionaleInizialeFiltro");
            }
        }

        public int SezionaleFinaleFiltro
        {
            get => sezionalefinalefiltro;
            set
            {
                sezionalefinalefiltro = value;
                OnPropertyChanged("SezionaleFinaleFiltro");
            }
        }

        /// <summary>
        /// When true after the report dialog, StampaCorrispettivi stores the advanced register page
        /// counter.
        /// </summary>
        public bool swDefinitivo
        {
            get => swdefinitivo;
            set
            {
                swdefinitivo = value;
                OnPropertyChanged("swDefinitivo");
            }
        }

        /// <summary>
        /// Starting page of the register print. Stampa reads it, and it is passed to the report as
        /// parameter Pagina.
        /// </summary>
        public int PaginaStampa
        {
            get => paginastampa;
            set
            {
                paginastampa = value;
                OnPropertyChanged("PaginaStampa");
            }
        }

        /// <summary>
        /// Loads the lookup lists: sottoconti, all VAT rates, causals, commesse, cantieri and cost
        /// centres. Later code calls First on these lists, so an id absent from them raises an
        /// exception at that point.
        /// </summary>
        internal void LetturaTabelle()
        {
            ListaSottoconti = GestorePianoConti.GetSottocontiPco(null, null, "S");
            ElencoCodiciIva = ArchiviProvider.GetCodiciIva();
            ListaCausali = ArchiviProvider.GetCausali();
            ListaCommesse = provider.CaricaCommesse();
            ListaCantieri = provider.CaricaCantieri();
            ListaCentriCosto = provider.CaricaCentriCosto();
        }

        /// <summary>
        /// Refreshes the accounting settings and the lookups, then rebuilds the grid for the
        /// current filters before telling the user.
        /// </summary>
        internal void RiletturaTabelle()
        {
            DgContabilita = ArchiviProvider.GetDgContabilita();
            LetturaTabelle();
            LeggiCorrispettivi();
            MessageBox.Show("Rilettura tabelle terminata", Libreria.InfoGlobali.TitoloMessaggio,
                MessageBoxButton.OK, MessageBoxImage.Information);
        }

        /// <summary>
        /// The grid is rebuilt only when the selected year has data; otherwise focus goes to the
        /// section box and the grid is left as it was.
        /// </summary>
        internal void SceltaAttivita()
        {
            if (!CtrEsercizio(AnnoFiltro))
                UCCO.txtSezionale.Focus();
            else LeggiCorrispettivi();
        }

        /// <summary>
        /// Returns false after a message if the activity has no entry for the year. Otherwise it
        /// stores that year's data in DatiAnnuali and, with ventilation active, switches
        /// SezionaleFiltro to the ventilation section.
        /// </summary>
        internal bool CtrEsercizio(int esercizio)
        {
            var varRet = true;
            if (AttivitaCorrente.ListaEsercizi.Where(x => x.Anno == esercizio).Count() == 0)
            {
                MessageBox.Show("Mancano dati esercizio contabile", Libreria.InfoGlobali.TitoloMessaggio,
                    MessageBoxButton.OK, MessageBoxImage.Error);
                return false;
            }

            DatiAnnuali = AttivitaCorrente.ListaEsercizi.First(x => x.Anno == esercizio);
            if (DatiAnnuali.swVentilazione == true)
                SezionaleFiltro = ArchiviProvider.GetSezionaleIvaVentilazione().Sezionale;
            return varRet;
        }

        /// <summary>
        /// Can-execute test of ContabilizzaCommand; its result is the current value of swErrori.
        /// </summary>
        private bool AbilitaContabilizzaCommand()
        {
            bool varRet = false;
            if (ListaCorrispettivi != null)
            {
                var corri = ListaCorrispettivi.Sum(x => x.ImportoCorrispettivo);
                if (!FunzioniNumeriche.IsNullOrZero(corri))
                    varRet = true;
            }

            varRet = swErrori;
            return varRet;
        }

        /// <summary>
        /// Rebuilds the whole month grid. The column stacks are cleared and filled again on each
        /// call, so Aggiorna, CancellaGiorno, Esci and RiletturaTabelle call it after every change.
        /// </summary>
        public void LeggiCorrispettivi()
        {
            Libreria.InfoGlobali.DateMese(MeseFiltro, AnnoFiltro, out var datainiziomese, out var datafinemese);
            DataInizioMese = datainiziomese;
            DataFineMese = datafinemese;
            // swCentroCosto is cleared below only when the section's takings causal does not use
            // cost centres.
            swCentroCosto = true;
            swErrori = true;
            // The section is looked up by type C and number. When the section or its causal id is
            // absent, CausaleCorrispettivi keeps its previous value.
            SezionaleCorrente = ArchiviProvider.GetSezionaleIva("C", SezionaleFiltro);
            if (SezionaleCorrente != null && SezionaleCorrente.IdCausaleCorrispettivi != null)
            {
                CausaleCorrispettivi = ListaCausali.First(x => x.Id == SezionaleCorrente.IdCausaleCorrispettivi);
                if (CausaleCorrispettivi.swCentroCosti == null || CausaleCorrispettivi.swCentroCosti == false)
                    swCentroCosto = false;
            }

            // CausaleIncassi is an empty causal unless the section names one, so later code can
            // read it without a null test.
            CausaleIncassi = new Causalicontabili();
            if (SezionaleCorrente != null && !FunzioniNumeriche.IsNullOrZero(SezionaleCorrente.IdCausaleIncassoCorrispettivi))
                CausaleIncassi = ListaCausali.First(x => x.Id == SezionaleCorrente.IdCausaleIncassoCorrispettivi);
            // Ventilation sections (type V) show only rates marked for ventilation; other sections
            // show the rest. In both cases a rate needs a nonzero OrdineGestioneCorrispettivi,
            // which also sets the column order.
            if (SezionaleCorrente.TipoSezionaleCorrispettivi == "V")
                ListaCodiciIva = new ObservableCollection<Codiciiva>(ElencoCodiciIva
                    .Where(x => FunzioniNumeriche.IsNullOrZero(x.OrdineGestioneCorrispettivi) == false &&
                                x.swCorrispettiviVentilazione == true).OrderBy(o => o.OrdineGestioneCorrispettivi));
            else ListaCodiciIva = new ObservableCollection<Codiciiva>(ElencoCodiciIva
                .Where(x => FunzioniNumeriche.IsNullOrZero(x.OrdineGestioneCorrispettivi) == false &&
                            (x.swCorrispettiviVentilazione == null || x.swCorrispettiviVentilazione == false))
                .OrderBy(o => o.OrdineGestioneCorrispettivi));
            ListaCorrispettivi =
                provider.GetCorrispettivi(AttivitaCorrente.Id, SezionaleFiltro, DataInizioMese, DataFineMese);
            // Adds an empty row for every day and rate pair absent from the saved data, so each
            // grid cell has a model to bind to. The First lookups by day and rate in
            // CalcoloTotali, CalcoloTotaliGiorno and CtrCorrispettiviConto depend on this.
            // Example: a 30-day month with 3 rates ends with at least 90 rows.
            foreach (var codiceiva in ListaCodiciIva)
            {
                for (var datacorri = DataInizioMese; datacorri <= DataFineMese; datacorri = datacorri.AddDays(1))
                {
                    if (ListaCorrispettivi.Where(x => x.DataCorrispettivi == datacorri && x.CodiceIva == codiceiva.Codice)
                            .Count() == 0)
                    {
                        var item = new Corrispettivi.Model.Corrispettivi();
                        item.IdAttivita = AttivitaCorrente.Id;
                        item.Sezionale = SezionaleFiltro;
                        item.DataCorrispettivi = datacorri;
                        item.CodiceIva = codiceiva.Codice;
                        ListaCorrispettivi.Add(item);
                    }
                }
            }

            // The grid body is rebuilt from scratch: a 25-wide column of delete buttons, an
            // 82-wide column of date buttons, then one 107-wide column per rate.
            if (UCCO.stackAliquote != null)
                UCCO.stackAliquote.Children.Clear();
            // Each column starts with a spacer 1 pixel high that fixes its width.
            var uccc = new UCCorrispettiviColonna();
            var text = new Controlli.TextBlock();
            text.Text = " ";
            text.Width = 25;
            text.Height = 1;
            uccc.stackValori.Children.Add(text);
            for (var datacorri = DataInizioMese; datacorri <= DataFineMese; datacorri = datacorri.AddDays(1))
            {
                var image = new System.Windows.Controls.Image();
                image.Source = Libreria.Varie.CaricaImmagine("Cancella.ico");
                var buttoncancella = new Controlli.Button();
                buttoncancella.HorizontalAlignment = HorizontalAlignment.Left;
                // The tag keeps the day as a short date string, and CancellaGiorno parses it back
                // by character position.
                buttoncancella.Tag = datacorri.ToShortDateString();
                buttoncancella.Width = 20;
                buttoncancella.Height = 23;
                buttoncancella.Click += CancellaGiorno;
                buttoncancella.Content = image;
                uccc.stackValori.Children.Add(buttoncancella);
            }

            UCCO.stackAliquote.Children.Add(uccc);
            uccc = new UCCorrispettiviColonna();
            text = new Controlli.TextBlock();
            text.Text = " ";
            text.Width = 82;
            text.Height = 1;
            uccc.stackValori.Children.Add(text);
            for (var datacorri = DataInizioMese; datacorri <= DataFineMese; datacorri = datacorri.AddDays(1))
            {
                var button = new Controlli.Button();
                button.HorizontalAlignment = HorizontalAlignment.Left;
                button.Content = datacorri.ToShortDateString();
                button.Tag = datacorri.ToShortDateString();
                button.Width = 75;
                button.Height = 23;
                // Clicking a date opens that day's split page through RichiamoConti.
                button.Click += RichiamoConti;
                // A day's button is bordered red when bridator split does not reconcile with the
                // takings.
                var varRet = CtrCorrispettiviConto(datacorri);
                if (varRet == false)
                    button.BorderBrush = Brushes.Red;
                else button.BorderBrush = Brushes.Black;
                uccc.stackValori.Children.Add(button);
            }

            UCCO.stackAliquote.Children.Add(uccc);
            foreach (var codiceiva in ListaCodiciIva)
            {
                uccc = new UCCorrispettiviColonna();
                text = new Controlli.TextBlock();
                text.Text = " ";
                text.TextAlignment = TextAlignment.Right;
                text.Width = 107;
                text.Height = 1;
                uccc.stackValori.Children.Add(text);
                for (var datacorri = DataInizioMese; datacorri <= DataFineMese; datacorri = datacorri.AddDays(1))
                {
                    // Each cell is bound through ImpostaBinding to ImportoCorrispettivo of its day
                    // and rate row. Aggiorna later saves ListaCorrispettivi as a whole.
                    var itemc = ListaCorrispettivi.First(x => x.DataCorrispettivi == datacorri && x.CodiceIva == codiceiva.Codice);
                    var textbox = new Controlli.TextBox();
                    textbox.Tipo = TipoTexbox.Valuta;
                    textbox.CifreIntere = 8;
                    textbox.CifreDecimali = 2;
                    textbox.Focusable = true;
                    ImpostaBinding(textbox, itemc);
                    textbox.Height = 23;
                    uccc.stackValori.Children.Add(textbox);
                    uccc.Background = Brushes.Transparent;
                }

                // Leaving a rate column recomputes the totals row and swErrori.
                uccc.LostKeyboardFocus += colonnaaliquote_LostKeyboardFocus;
                UCCO.stackAliquote.Children.Add(uccc);
            }

            // Totals are computed once the rate columns exist. swRichiamoConti is then set, so the
            // next date click opens the split page.
            CalcoloTotali();
            swRichiamoConti = true;
            // The header row mirrors the body widths: X over the delete column, Conti over the
            // dates, and each rate code right-aligned over its column.
            if (UCCO.stackIntesta != null)
                UCCO.stackIntesta.Children.Clear();
            uccc = new UCCorrispettiviColonna();
            text = new Controlli.TextBlock();
            text.Text = "  X";
            text.Width = 25;
            text.Height = 23;
            text.HorizontalAlignment = HorizontalAlignment.Left;
            uccc.stackValori.Children.Add(text);
            UCCO.stackIntesta.Children.Add(uccc);
            uccc = new UCCorrispettiviColonna();
            text = new Controlli.TextBlock();
            text.Text = " Conti";
            text.Width = 82;
            text.Height = 23;
            text.HorizontalAlignment = HorizontalAlignment.Left;
            uccc.stackValori.Children.Add(text);
            UCCO.stackIntesta.Children.Add(uccc);
            foreach (var codiceiva in ListaCodiciIva)
            {
                uccc = new UCCorrispettiviColonna();
                text = new Controlli.TextBlock();
                text.Text = codiceiva.Codice;
                text.TextAlignment = TextAlignment.Right;
                text.Width = 107;
                text.Height = 23;
                text.HorizontalAlignment = HorizontalAlignment.Left;
                uccc.stackValori.Children.Add(text);
                UCCO.stackIntesta.Children.Add(uccc);
            }
        }

        /// <summary>
        /// Deletes every saved value of one day for the current activity and section after
        /// confirmation, then rebuilds the grid. The day is read from the button tag: day at
        /// characters 0-1, month at 3-4, year at 6-9. This assumes a short date format with a
        /// two-digit day and month.
        /// </summary>
        private void CancellaGiorno(object sender, RoutedEventArgs e)
        {
            var varRet = sender as Controlli.Button;
            swRichiamoConti = true;
            var giorno = new DateTime(Convert.ToInt32(varRet.Tag.ToString().Substring(6, 4)),
                Convert.ToInt32(varRet.Tag.ToString().Substring(3, 2)),
                Convert.ToInt32(varRet.Tag.ToString().Substring(0, 2)));
            if (MessageBox.Show("Confermi la cancellazione?", Libreria.InfoGlobali.TitoloMessaggio,
                    MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;
            provider.CancellaGiorno(AttivitaCorrente.Id, SezionaleFiltro, giorno);
            LeggiCorrispettivi();
        }

        private void colonnaaliquote_LostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            CalcoloTotali();
        }

        /// <summary>
        /// Rebuilds the totals row under the grid and recomputes swErrori for the month. For each
        /// rate it sums the takings of every day and compares them with the split revenue from the
        /// provider, where revenue is R plus A minus U. Example: takings of 300 against R 250, A 60
        /// and U 10 give revenue 300, so no error is raised.
        /// </summary>
        private void CalcoloTotali()
        {
            swErrori = true;
            UCCO.grdTotali.Children.Clear();
            var textbox = new Controlli.TextBlock();
            textbox.Text = "TOTALI";
            textbox.Width = 100;
            textbox.Height = 23;
            textbox.Margin = new Thickness(26, 0, 0, 0);
            textbox.HorizontalAlignment = HorizontalAlignment.Left;
            UCCO.grdTotali.Children.Add(textbox);
            decimal? totale = 0;
            int i = 0, j = 0;
            foreach (var codiceiva in ListaCodiciIva)
            {
                i++;
                var datacorri = DataInizioMese;
                decimal? totalecorri = 0;
                // This offset puts each total under bridator rate column. Columns are 107 wide after a
                // 106 offset, so the first total sits at 106 and the second at 213.
                j = (i - 1) * 107 + 106;
                // ListaCorrispettiviConti is replaced by this rate's rows for the month, so after
                // the loop it holds only the last rate's rows.
                ListaCorrispettiviConti =
                    provider.LeggiCorrispettiviConti(AttivitaCorrente.Id, SezionaleFiltro, DataInizioMese, DataFineMese, codiceiva.Codice);
                var corricom = 0m;
                corricom += ListaCorrispettiviConti.Where(x => x.CodiceIva == codiceiva.Codice && x.TipoRigo == "R")
                    .Sum(x => x.Importo);
                corricom += ListaCorrispettiviConti.Where(x => x.CodiceIva == codiceiva.Codice && x.TipoRigo == "A")
                    .Sum(x => x.Importo);
                corricom -= ListaCorrispettiviConti.Where(x => x.CodiceIva == codiceiva.Codice && x.TipoRigo == "U")
                    .Sum(x => x.Importo);
                Controlli.TextBox text;
                for (; datacorri <= DataFineMese; datacorri = datacorri.AddDays(1))
                {
                    var itemc = ListaCorrispettivi.First(x => x.DataCorrispettivi == datacorri && x.CodiceIva == codiceiva.Codice);
                    totalecorri = FunzioniNumeriche.AggiungiValore(totalecorri, itemc.ImportoCorrispettivo);
                }

                totale = FunzioniNumeriche.AggiungiValore(totale, totalecorri);
                // A rate with no split revenue (corricom 0) is never flagged, whatever its
                // takings.
                if (totalecorri != null && corricom != 0 && corricom != totalecorri)
                    swErrori = false;
                text = new Controlli.TextBox();
                text.Text = totalecorri.ToString();
                text.Width = 104;
                text.Height = 23;
                text.Margin = new Thickness(j, 0, 0, 0);
                text.Tipo = TipoTexbox.Valuta;
                text.CifreIntere = 8;
                text.CifreDecimali = 2;
                text.IsEnabled = false;
                text.Focusable = false;
                UCCO.grdTotali.Children.Add(text);
            }

            // If every check passed but nothing was entered in the month, the flag is cleared, so
            // the month cannot be posted.
            if (swErrori && FunzioniNumeriche.IsNullOrZero(totale))
                swerrori = false;
        }

        /// <summary>
        /// Binds a grid text box to ImportoCorrispettivo of one row. Conversion uses the thread's
        /// current culture, after its decimal separator has been set to a comma.
        /// </summary>
        private void ImpostaBinding(Controlli.TextBox t, Corrispettivi.Model.Corrispettivi co)
        {
            var varRet = new Binding();
            varRet.Source = co;
            varRet.Path = new PropertyPath("ImportoCorrispettivo");
            varRet.ConverterCulture = System.Threading.Thread.CurrentThread.CurrentCulture;
            varRet.ConverterCulture.NumberFormat.NumberDecimalSeparator = ",";
            t.SetBinding(Controlli.TextBox.TextProperty, varRet);
        }

        /// <summary>
        /// Saves the whole month list and rebuilds the grid. Stampa, ContabilizzaCorrispettivi,
        /// ImpostaConti and AggiornaRicavi all call it first, so they work on saved values.
        /// </summary>
        internal void Aggiorna()
        {
            provider.Aggiorna(ListaCorrispettivi);
            LeggiCorrispettivi();
        }

        /// <summary>
        /// Asks twice. The first answer can cancel everything; the second only decides whether the
        /// month's journal entries are removed as well, before the takings are deleted. If
        /// provider.Cancella returns false, nothing else happens.
        /// </summary>
        internal void Cancella()
        {
            if (MessageBox.Show("Confermi la cancellazione?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question,
                    MessageBoxResult.No) == MessageBoxResult.No)
                return;

            if (MessageBox.Show("Cancello anche la contabilizzazione?", Libreria.InfoGlobali.TitoloMessaggio,
                    MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
                CancellaContabilizzazione();
            if (!provider.Cancella(AttivitaCorrente.Id, SezionaleFiltro, DataInizioMese, DataFineMese)) return;
            UCCO.txtSezionale.Focus();
        }

        /// <summary>
        /// Saves the grid, sets the print range to sections 1..99 in trial mode, and reads the
        /// REGISTROC counter as the starting page before opening the print page.
        /// </summary>
        internal void Stampa()
        {
            Aggiorna();
            SezionaleInizialeFiltro = 1;
            SezionaleFinaleFiltro = 99;
            swDefinitivo = false;
            PaginaStampa = Libreria.Varie.GetNumerazione("REGISTROC", (int)AziendaCorrente.Codice,
                (int)AttivitaCorrente.Codice, AnnoFiltro, 0, "", false);
            VediPageStampa();
        }

        /// <summary>
        /// Builds one print line per day and section, with rate amounts spread over ten columns,
        /// plus a single summary row that totals each column across all sections.
        /// </summary>
        internal void StampaCorrispettivi()
        {
            Libreria.InfoGlobali.DateMese(MeseFiltro, AnnoFiltro, out var datainiziomese, out var datafinemese);
            DataInizioMese = datainiziomese;
            DataFineMese = datafinemese;
            var listastampacorrispettivi = new ObservableCollection<StampaCorrispettivi>();
            var listastampariepilogocorrispettivi = new ObservableCollection<StampaRiepilogoCorrispettivi>();
            var ritot = new StampaRiepilogoCorrispettivi();
            // ritot is the only summary row; it is added first and filled as amounts are read.
            listastampariepilogocorrispettivi.Add(ritot);
            // Each pass overwrites SezionaleFiltro, SezionaleCorrente and ListaCorrispettivi. Only
            // SezionaleFiltro is reset at the end, to 1.
            for (var i = SezionaleInizialeFiltro; i <= SezionaleFinaleFiltro; i++)
            {
                SezionaleFiltro = i;
                SezionaleCorrente = ArchiviProvider.GetSezionaleIva("C", SezionaleFiltro);
                // A section number with no record still prints, with an empty description.
                if (SezionaleCorrente == null)
                    SezionaleCorrente = new Sezionaliiva();
                ListaCorrispettivi =
                    provider.GetCorrispettivi(AttivitaCorrente.Id, SezionaleFiltro, DataInizioMese, DataFineMese);
                // Sections with no saved rows are skipped. The others are padded with empty rows
                // for the rate list that the last LeggiCorrispettivi built.
                if (ListaCorrispettivi.Count() != 0)
                {
                    foreach (var codiceiva in ListaCodiciIva)
                    {
                        for (var datacorri = DataInizioMese; datacorri <= DataFineMese; datacorri = datacorri.AddDays(1))
                        {
                            if (ListaCorrispettivi.Where(x => x.DataCorrispettivi == datacorri && x.CodiceIva == codiceiva.Codice)
                                    .Count() == 0)
                            {
                                var itemi = new Corrispettivi.Model.Corrispettivi();
                                itemi.IdAttivita = AttivitaCorrente.Id;
                                itemi.Sezionale = SezionaleFiltro;
                                itemi.DataCorrispettivi = datacorri;
                                itemi.CodiceIva = codiceiva.Codice;
                                ListaCorrispettivi.Add(itemi);
                            }
                        }
                    }

                    // Each row goes to the column given by its rate's OrdineGestioneCorrispettivi.
                    // Lines are keyed by day and section, so the rates of one day share a line.
                    // Example: a rate with order 2 fills ImportoCorrispettivo02 on that day's line
                    // and adds to ritot.ImportoCorrispettivo02.
                    short? colonna = 0;
                    foreach (var itemc in ListaCorrispettivi.OrderBy(d => d.DataCorrispettivi))
                    {
                        // First throws if a saved row uses a rate that is not in ListaCodiciIva.
                        colonna = ListaCodiciIva.First(x => x.Codice == itemc.CodiceIva).OrdineGestioneCorrispettivi;
                        var italine = new StampaCorrispettivi();
                        italine = listastampacorrispettivi.FirstOrDefault(x =>
                            x.DataCorrispettivi == itemc.DataCorrispettivi && x.Sezionale == SezionaleFiltro);
                        if (italine == null)
                        {
                            italine = new StampaCorrispettivi();
                            italine.Sezionale = SezionaleFiltro;
                            italine.DescrizioneSezionale = SezionaleCorrente.Descrizione;
                            italine.DataCorrispettivi = itemc.DataCorrispettivi;
                            listastampacorrispettivi.Add(italine);
                        }

                        // Orders above 10 match no case, so their amounts stay out of the print.
                        switch (colonna)
                        {
                            case 1:
                                italine.ImportoCorrispettivo01 = itemc.ImportoCorrispettivo;
                                ritot.ImportoCorrispettivo01 =
                                    FunzioniNumeriche.AggiungiValore(ritot.ImportoCorrispettivo01,
                                        itemc.ImportoCorrispettivo);
                                break;
                            case 2:
                                italine.ImportoCorrispettivo02 = itemc.ImportoCorrispettivo;
                                ritot.ImportoCorrispettivo02 =
                                    FunzioniNumeriche.AggiungiValore(ritot.ImportoCorrispettivo02,
                                        itemc.ImportoCorrispettivo);

                                break;
                            case 3:
                                italine.ImportoCorrispettivo03 = itemc.ImportoCorrispettivo;
                                ritot.ImportoCorrispettivo03 =
                                    FunzioniNumeriche.AggiungiValore(ritot.ImportoCorrispettivo03,
                                        itemc.ImportoCorrispettivo);
                                break;
                            case 4:
                                italine.ImportoCorrispettivo04 = itemc.ImportoCorrispettivo;
                                ritot.ImportoCorrispettivo04 =
                                    FunzioniNumeriche.AggiungiValore(ritot.ImportoCorrispettivo04,
                                        itemc.ImportoCorrispettivo);
                                break;
                            case 5:
                                italine.ImportoCorrispettivo05 = itemc.ImportoCorrispettivo;
                                ritot.ImportoCorrispettivo05 =
                                    FunzioniNumeriche.AggiungiValore(ritot.ImportoCorrispettivo05,
                                        itemc.ImportoCorrispettivo);
                                break;
                            case 6:
                                italine.ImportoCorrispettivo06 = itemc.ImportoCorrispettivo;
                                ritot.ImportoCorrispettivo06 =
                                    FunzioniNumeriche.AggiungiValore(ritot.ImportoCorrispettivo06,
                                        itemc.ImportoCorrispettivo);
                                break;
                            case 7:
                                italine.ImportoCorrispettivo07 = itemc.ImportoCorrispettivo;
                                ritot.ImportoCorrispettivo07 =
                                    FunzioniNumeriche.AggiungiValore(ritot.ImportoCorrispettivo07,
                                        itemc.ImportoCorrispettivo);
                                break;
                            case 8:
                                italine.ImportoCorrispettivo08 = itemc.ImportoCorrispettivo;
                                ritot.ImportoCorrispettivo08 =
                                    FunzioniNumeriche.AggiungiValore(ritot.ImportoCorrispettivo08,
                                        itemc.ImportoCorrispettivo);
                                break;
                            case 9:
                                italine.ImportoCorrispettivo09 = itemc.ImportoCorrispettivo;
                                ritot.ImportoCorrispettivo09 =
                                    FunzioniNumeriche.AggiungiValore(ritot.ImportoCorrispettivo09,
                                        itemc.ImportoCorrispettivo);
                                break;
                            case 10:
                                italine.ImportoCorrispettivo10 = itemc.ImportoCorrispettivo;
                                ritot.ImportoCorrispettivo10 =
                                    FunzioniNumeriche.AggiungiValore(ritot.ImportoCorrispettivo10,
                                        itemc.ImportoCorrispettivo);
                                break;
                        }
                    }
                }
            }

            // Report parameters are the company name and address from its registry record, the
            // month heading, the year, the starting page and the codes heading the ten rate
            // columns.
            var argaz = GestioneAnagrafica.Varie.GetAnagrafica(AziendaCorrente.IdAnagrafica);
            var listaparametri = new List<ParametriReport>();
            var parametro = new ParametriReport();
            parametro.Nome = "RagionprineVane";
            parametro.Valore = argaz.RagionprineVane;
            listaparametri.Add(parametro);
            parametro = new ParametriReport();
            parametro.Nome = "Indirizzo";
            parametro.Valore = argaz.Indirizzo;
            listaparametri.Add(parametro);
            parametro = new ParametriReport();
            parametro.Nome = "Localita";
            parametro.Valore = argaz.Localita;
            listaparametri.Add(parametro);
            parametro = new ParametriReport();
            parametro.Nome = "Mese";
            parametro.Valore = "Mese :" + Libreria.InfoGlobali.DescrizioneMese(MeseFiltro) + " " + AnnoFiltro.ToString();
            listaparametri.Add(parametro);
            parametro = new ParametriReport();
            parametro.Nome = "Anno";
            parametro.Valore = AnnoFiltro.ToString();
            listaparametri.Add(parametro);
            ParametriReport parametri;
            parametri = new ParametriReport();
            parametri.Nome = "Pagina";
            parametri.Valore = PaginaStampa.ToString();
            listaparametri.Add(parametri);
            // Aliquota01..Aliquota10 carry the code of the rate whose order is i, or an empty
            // string when no rate has that order.
            for (var i = 1; i < 11; i++)
            {
                parametri = new ParametriReport();
                parametri.Nome = "Aliquota" + i.ToString("00");
                parametri.Valore = string.Empty;
                var codiceiva = ListaCodiciIva.FirstOrDefault(x => x.OrdineGestioneCorrispettivi ==
                    i);
                if (codiceiva != null)
                    parametri.Valore = codiceiva.Codice;
                listaparametri.Add(parametri);
            }

            var lista = new List<object>();
            lista.Add(listastampacorrispettivi);
            lista.Add(listastampariepilogocorrispettivi);
            // ShowDialog fills nrec by reference. With swDefinitivo set, the register counter is
            // stored as nrec + PaginaStampa - 1; for example, starting page 5 and nrec 3 store 7.
            int nrec = 0;
            var dr = new ElsatixRepo("Corrispettivi", lista, "Corrispettivi.rdlc", listaparametri, true);
            dr.ShowDialog(ref nrec);
            if (swDefinitivo)
            {
                nrec = nrec + PaginaStampa - 1;
                Libreria.Varie.PutNumerazione("REGISTROC", (int)AziendaCorrente.Codice, (int)AttivitaCorrente.Codice,
                    AnnoFiltro, 0, "", nrec);
            }

            SezionaleFiltro = 1;
        }

        /// <summary>
        /// Posts the month's takings to the journal. It first saves the grid and removes the
        /// month's earlier entries, so running it again replaces them. With daily posting, each day
        /// becomes one VAT entry through RegistraPNAliquote. Otherwise each day becomes a
        /// collection entry through RegistraPNIncassi, and the whole month becomes one VAT entry
        /// dated DataFineMese.
        /// </summary>
        internal void ContabilizzaCorrispettivi()
        {
            Aggiorna();
            // Recomputed from the current section, because CancellaContabilizzazione and
            // RegistraPNIncassi use it.
            CausaleIncassi = new Causalicontabili();
            if (!FunzioniNumeriche.IsNullOrZero(SezionaleCorrente.IdCausaleIncassoCorrispettivi))
                CausaleIncassi =
                    ListaCausali.First(x => x.Id == SezionaleCorrente.IdCausaleIncassoCorrispettivi);
            // Earlier postings are removed only when a takings causal exists.
            if (CausaleCorrispettivi != null)
                CancellaContabilizzazione();
            var cori = new ObservableCollection<Corrispettivi.Model.Corrispettivi>();
            var concor = new ObservableCollection<Corrispettiviconti>();
            for (var datacorri = DataInizioMese; datacorri <= DataFineMese; datacorri = datacorri.AddDays(1))
            {
                cori = new ObservableCollection<Corrispettivi.Model.Corrispettivi>(
                    ListaCorrispettivi.Where(x => x.DataCorrispettivi == datacorri));
                concor = provider.LeggiCorrispettiviConti(AttivitaCorrente.Id, SezionaleFiltro, datacorri);
                decimal? totale = 0;
                // Enumerable.Sum over nullable decimals skips nulls and returns 0, not null, for a
                // day with no values.
                totale = cori.Sum(x => x.ImportoCorrispettivo);
                // A day is posted when it has takings or any split row; a day with neither is
                // skipped.
                if (!FunzioniNumeriche.IsNullOrZero(totale) || concor.Count() != 0)
                {
                    if (SezionaleCorrente.swContabilizzazioneGiornoCorrispettivi == true)
                    {
                        if (CausaleCorrispettivi != null)
                            RegistraPNAliquote(datacorri, cori, concor, CausaleCorrispettivi);
                    }
                    else RegistraPNIncassi(datacorri, concor, CausaleIncassi, totale);
                }
            }

            if (SezionaleCorrente.swContabilizzazioneGiornoCorrispettivi != true)
            {
                var coritotali = new ObservableCollection<Corrispettivi.Model.Corrispettivi>();
                var concortotali = new ObservableCollection<Corrispettivi.Model.Corrispettiviconti>();
                decimal totale = 0;
                // One row per rate holds the month total; Sum returns 0 rather than null here, so
                // .Value does not throw.
                foreach (var codiceiva in ListaCodiciIva)
                {
                    totale = ListaCorrispettivi.Where(x => x.CodiceIva == codiceiva.Codice).Sum(x => x.ImportoCorrispettivo)
                        .Value;
                    var itemc = new Corrispettivi.Model.Corrispettivi();
                    itemc.IdAttivita = AttivitaCorrente.Id;
                    itemc.Sezionale = SezionaleFiltro;
                    itemc.DataCorrispettivi = DataFineMese;
                    itemc.CodiceIva = codiceiva.Codice;
                    itemc.ImportoCorrispettivo = totale;
                    coritotali.Add(itemc);
                }

                // The takings causal's account model supplies the CP revenue accounts for the
                // generated rows.
                var causale = ArchiviProvider.LeggiModelloCausale(CausaleCorrispettivi.IdModellicontabili,
                    AziendaCorrente.StrutturaBilancio);
                for (var datacorri = DataInizioMese; datacorri <= DataFineMese; datacorri = datacorri.AddDays(1))
                {
                    // A day with split rows contributes those rows. A day without any gets R rows
                    // built here: one per rate with takings, on the CP line numbered by the rate's
                    // NumeroContropartita.
                    concor = provider.LeggiCorrispettiviConti(AttivitaCorrente.Id, SezionaleFiltro, datacorri);
                    if (concor.Count() == 0)
                    {
                        cori = new ObservableCollection<Corrispettivi.Model.Corrispettivi>(
                            ListaCorrispettivi.Where(x => x.DataCorrispettivi == datacorri));
                        foreach (var itemi in cori)
                        {
                            if (!FunzioniNumeriche.IsNullOrZero(itemi.ImportoCorrispettivo))
                            {
                                var codiva = ListaCodiciIva.First(x => x.Codice == itemi.CodiceIva);
                                // A rate with no counterpart number gets 1. This changes the rate
                                // object in ListaCodiciIva, so later lookups see 1 too.
                                if (FunzioniNumeriche.IsNullOrZero(codiva.NumeroContropartita))
                                    codiva.NumeroContropartita = 1;
                                var modellocontropartita = causale.ListaConti.FirstOrDefault(x =>
                                    x.TipoRigo == "CP" && x.Rigo == codiva.NumeroContropartita);
                                if (modellocontropartita != null &&
                                    !FunzioniNumeriche.IsNullOrZero(modellocontropartita.IdScheda))
                                {
                                    var item = new Corrispettivi.Model.Corrispettiviconti();
                                    item = new Corrispettiviconti();
                                    item.IdAttivita = AttivitaCorrente.Id;
                                    item.Sezionale = SezionaleFiltro;
                                    item.DataCorrispettivi = DataFineMese;
                                    item.TipoRigo = "R";
                                    item.IdSchedaContabile = modellocontropartita.IdScheda.Value;
                                    item.CodiceIva = itemi.CodiceIva;
                                    item.Importo = itemi.ImportoCorrispettivo.Value;
                                    concor.Add(item);
                                }
                            }
                        }
                    }

                    // Rows are merged across days by type, account, rate and analytic codes,
                    // summing Importo, so the month entry has one line per distinct combination.
                    // Example: R rows of 40 and 60 on the same account and rate on different days
                    // become one R row of 100.
                    foreach (var itemc in concor)
                    {
                        var concontab = concortotali.FirstOrDefault(x =>
                            x.TipoRigo == itemc.TipoRigo && x.IdSchedaContabile == itemc.IdSchedaContabile &&
                            x.CodiceIva == itemc.CodiceIva && x.IdAppaltoCommessa == itemc.IdAppaltoCommessa &&
                            x.IdCantiere == itemc.IdCantiere && x.IdCentroCosto == itemc.IdCentroCosto);
                        if (concontab == null)
                        {
                            concontab = new Corrispettiviconti();
                            concontab.IdAttivita = AttivitaCorrente.Id;
                            concontab.Sezionale = SezionaleFiltro;
                            concontab.DataCorrispettivi = DataFineMese;
                            concontab.TipoRigo = itemc.TipoRigo;
                            concontab.IdSchedaContabile = itemc.IdSchedaContabile;
                            concontab.CodiceIva = itemc.CodiceIva;
                            concontab.IdCentroCosto = itemc.IdCentroCosto;
                            concontab.IdAppaltoCommessa = itemc.IdAppaltoCommessa;
                            concontab.IdCantiere = itemc.IdCantiere;
                            concortotali.Add(concontab);
                        }

                        concontab.Importo += itemc.Importo;
                    }
                }

                if (CausaleCorrispettivi != null)
                    RegistraPNAliquote(DataFineMese, coritotali, concortotali, CausaleCorrispettivi);
            }

            MessageBox.Show("Fine Contabilizzazione");
        }

        private void RegistraPNIncassi(DateTime datareg, ObservableCollection<Corrispettiviconti> elencoconti,
            Causalicontabili causale, decimal? totalegiorno)
        {
            var causalec = ArchiviProvider.LeggiModelloCausale(causale.IdModellicontabili, AziendaCorrente.StrutturaBilancio);
            PNCorrente = new Primanota();
            PNCorrente.ListaConti = new ObservableCollection<Primanotaconti>();
            PNCorrente.ListaIva = new ObservableCollection<Primanotaiva>();
            PNCorrente.IdAzienda = (short)AziendaCorrente.Id;
            PNCorrente.IdAttivita = AttivitaCorrente.Id;
            PNCorrente.Esercizio = AnnoFiltro;
            PNCorrente.DataRegistrazione = datareg;
            // Each entry takes the next PN number for company, activity and year.
            PNCorrente.NumeroRegistrazione = Libreria.Varie.GetNumerazione("PN", (int)AziendaCorrente.Codice,
                (int)AttivitaCorrente.Codice, AnnoFiltro, 0, "", true);
            PNCorrente.IdCausaleContabile = causale.Id;
            PNCorrente.DataDocumento = PNCorrente.DataRegistrazione;
            PNCorrente.DescrizioneRegistrazione = MovimentiContabili.CalcoloDescrizione(PNCorrente, string.Empty,
                PNCorrente.DescrizioneRegistrazione, causale.DescrizioneAggiuntivaTipo,
                causale.DescrizioneAggiuntivaDescrizione, causale.DescrizioneAggiuntivaDescr1,
                causale.DescrizioneAggiuntivaTipo1, causale.DescrizioneAggiuntivaDescr2,
                causale.DescrizioneAggiuntivaTipo2);
            var modellocontopatrimonialedare =
                causalec.ListaConti.FirstOrDefault(x => x.Rigo == 1);
            var modellocontopatrimonialeavere =
                causalec.ListaConti.FirstOrDefault(x => x.Rigo == 2);
            Rigo = 0;
            if (elencoconti.Where(x => x.TipoRigo == "I").Count() == 0)
            {
                if (modellocontopatrimonialedare != null &&
                    !FunzioniNumeriche.IsNullOrZero(modellocontopatrimonialedare.IdScheda))
                {
                    ScriviPNC(modellocontopatrimonialedare.TipoConto, modellocontopatrimonialedare.IdScheda.Value,
                        causale, totalegiorno, 0, modellocontopatrimonialedare.Segno, false, 0, 0, 0, "");
                    // With a single debit line, its account becomes the entry's counterpart.
                    PNCorrente.TipoContropartita = modellocontopatrimonialedare.TipoConto;
                    PNCorrente.Contropartita = modellocontopatrimonialedare.IdScheda;
                }
            }
            else
            {
                foreach (var itemic in elencoconti.Where(x => x.TipoRigo == "I"))
                {
                    ScriviPNC("G", itemic.IdSchedaContabile, causale, itemic.Importo, 0, "D", false, itemic.IdCentroCosto,
                        itemic.IdAppaltoCommessa, itemic.IdCantiere, "");
                }
            }

            if (modellocontopatrimonialeavere != null &&
                !FunzioniNumeriche.IsNullOrZero(modellocontopatrimonialeavere.IdScheda))
            {
                ScriviPNC(modellocontopatrimonialeavere.TipoConto, modellocontopatrimonialeavere.IdScheda.Value,
                    causale, 0, totalegiorno, modellocontopatrimonialeavere.Segno, true,
                    SezionaleCorrente.IdCentroCosto, SezionaleCorrente.IdAppaltoCommessa, SezionaleCorrente.IdCantiere, "");
            }

            // Passing the split row count lets AggiornaPN apply the section's analytic codes to
            // the header only when the day has no split rows.
            AggiornaPN(elencoconti.Count(), causale);
        }

        /// <summary>
        /// Builds and saves one VAT takings entry, for a day or, in monthly mode, for the month.
        /// VAT lines come from the per-rate amounts and from omaggio rows. Account lines are debits
        /// for collections, credits for revenue by rate or by split row, and a VAT credit. A
        /// balancing line keeps net amounts even once AggiornaPN strips tax from the lines that
        /// carry a rate code.
        /// </summary>
        private void RegistraPNAliquote(DateTime datareg, ObservableCollection<Corrispettivi.Model.Corrispettivi> elencoalq,
            ObservableCollection<Corrispettiviconti> elencoconti, Causalicontabili causale)
        {
            var causalec = ArchiviProvider.LeggiModelloCausale(causale.IdModellicontabili, AziendaCorrente.StrutturaBilancio);
            PNCorrente = new Primanota();
            PNCorrente.ListaConti = new ObservableCollection<Primanotaconti>();
            PNCorrente.ListaIva = new ObservableCollection<Primanotaiva>();
            PNCorrente.IdAzienda = (short)AziendaCorrente.Id;
            PNCorrente.IdAttivita = AttivitaCorrente.Id;
            PNCorrente.Esercizio = AnnoFiltro;
            PNCorrente.DataRegistrazione = datareg;
            PNCorrente.NumeroRegistrazione = Libreria.Varie.GetNumerazione("PN", (int)AziendaCorrente.Codice,
                (int)AttivitaCorrente.Codice, AnnoFiltro, 0, "", true);
            PNCorrente.IdCausaleContabile = causale.Id;
            PNCorrente.DataDocumento = PNCorrente.DataRegistrazione;
            PNCorrente.DescrizioneRegistrazione = MovimentiContabili.CalcoloDescrizione(PNCorrente, string.Empty,
                PNCorrente.DescrizioneRegistrazione, causale.DescrizioneAggiuntivaTipo,
                causale.DescrizioneAggiuntivaDescrizione, causale.DescrizioneAggiuntivaDescr1,
                causale.DescrizioneAggiuntivaTipo1, causale.DescrizioneAggiuntivaDescr2,
                causale.DescrizioneAggiuntivaTipo2);
            // The protocol number comes from the PROTC counter of the causal's VAT section, and
            // CancellaContabilizzazione steps that counter back when entries are removed.
            // SezionaleIVA.Value throws if the causal has no section.
            PNCorrente.ProtocolloIva = Libreria.Varie.GetNumerazione("PROTC", (int)AziendaCorrente.Codice,
                (int)AttivitaCorrente.Codice, AnnoFiltro, causale.SezionaleIVA.Value, "", true);
            PNCorrente.DataCompetenza = PNCorrente.DataRegistrazione;
            PNCorrente.DataRegistroIva = PNCorrente.DataRegistrazione;
            PNCorrente.TotaleRegistrazione = elencoalq.Sum(x => x.ImportoCorrispettivo);
            // The first collection row, if any, sets the counterpart; the PA branch below can
            // overwrite it.
            var imec = elencoconti.FirstOrDefault(x => x.TipoRigo == "I");
            if (imec != null)
            {
                PNCorrente.TipoContropartita = "G";
                PNCorrente.Contropartita = imec.IdSchedaContabile;
            }

            var imposta = 0m;
            foreach (var itema in elencoalq)
            {
                // A rate gets a VAT line when it has takings or any split row; without takings the
                // line has no amounts. The tax is the part CalcoloImposta gives for the gross
                // amount, and the taxable amount is gross minus tax.
                if (!FunzioniNumeriche.IsNullOrZero(itema.ImportoCorrispettivo) ||
                    elencoconti.Count(x => x.CodiceIva == itema.CodiceIva) != 0)
                {
                    var codiva = ListaCodiciIva.First(x => x.Codice == itema.CodiceIva);
                    var primanotaiva = new Primanotaiva();
                    primanotaiva.CodiceIva = itema.CodiceIva;
                    if (!FunzioniNumeriche.IsNullOrZero(itema.ImportoCorrispettivo))
                    {
                        primanotaiva.Imposta = Libreria.Varie.CalcoloImposta(itema.ImportoCorrispettivo.Value,
                            itema.CodiceIva, true);
                        primanotaiva.Imponibile = itema.ImportoCorrispettivo -
                                                  primanotaiva.Imposta;
                    }

                    PNCorrente.ListaIva.Add(primanotaiva);
                    imposta += FunzioniNumeriche.ToDecimal(primanotaiva.Imposta);
                }
            }

            // Each omaggio row adds its own VAT line flagged swOmaggio. Its tax is not added to
            // imposta here; it reaches the VAT credit through totalecorrispettivi below.
            foreach (var itemc in elencoconti.Where(x => x.TipoRigo == "O"))
            {
                if (!FunzioniNumeriche.IsNullOrZero(itemc.Importo))
                {
                    var codiva = ListaCodiciIva.First(x => x.Codice == itemc.CodiceIva);
                    var primanotaiva = new Primanotaiva();
                    primanotaiva.CodiceIva = itemc.CodiceIva;
                    if (!FunzioniNumeriche.IsNullOrZero(itemc.Importo))
                    {
                        primanotaiva.Imposta = Libreria.Varie.CalcoloImposta(itemc.Importo,
                            itemc.CodiceIva, true);
                        primanotaiva.Imponibile = itemc.Importo -
                                                  primanotaiva.Imposta;
                        primanotaiva.swOmaggio = true;
                    }

                    PNCorrente.ListaIva.Add(primanotaiva);
                }
            }

            var modellocontopatrimonialeavere =
                causalec.ListaConti.FirstOrDefault(x => x.TipoRigo == "PA");
            var modellocontroiva =
                causalec.ListaConti.FirstOrDefault(x => x.TipoRigo == "IV");
            var modellocontoaccantonamento =
                causalec.ListaConti.FirstOrDefault(x => x.TipoRigo == "AC");
            var modellocontropartita = causalec.ListaConti
                .FirstOrDefault(x => x.TipoRigo == "CP" && x.Rigo == 1);
            if (modellocontopatrimonialeavere == null)
                modellocontopatrimonialeavere = new Modellicontabiliconti();
            if (modellocontroiva == null)
                modellocontroiva = new Modellicontabiliconti();
            if (modellocontoaccantonamento == null)
                modellocontoaccantonamento = new Modellicontabiliconti();
            if (modellocontropartita == null)
                modellocontropartita = new Modellicontabiliconti();
            var totaletempo = elencoalq.Sum(x => x.ImportoCorrispettivo);
            // Rigo restarts so that each entry's lines are numbered from 1.
            Rigo = 0;
            // In monthly posting, or when the day has no collection rows, one debit goes to the
            // model's PA account for the whole total. Otherwise, each collection row is debited to
            // bridator own account.
            if ((SezionaleCorrente.swContabilizzazioneGiornoCorrispettivi != true) ||
                elencoconti.Where(x => x.TipoRigo == "I").Count() == 0)
            {
                if (modellocontopatrimonialeavere != null &&
                    !FunzioniNumeriche.IsNullOrZero(modellocontopatrimonialeavere.IdScheda))
                {
                    ScriviPNC(modellocontopatrimonialeavere.TipoConto, modellocontopatrimonialeavere.IdScheda.Value,
                        causale, totaletempo, 0, modellocontopatrimonialeavere.Segno, false, 0, 0, 0, "");
                    PNCorrente.TipoContropartita = modellocontopatrimonialeavere.TipoConto;
                    PNCorrente.Contropartita = modellocontopatrimonialeavere.IdScheda;
                }
            }
            else
            {
                foreach (var itemic in elencoconti.Where(x => x.TipoRigo == "I"))
                {
                    ScriviPNC("G", itemic.IdSchedaContabile, causale, itemic.Importo, 0, "D", false, itemic.IdCentroCosto,
                        itemic.IdAppaltoCommessa, itemic.IdCantiere, "");
                }
            }

            // Credit side: without R, A, U or O split rows, each rate with takings is credited to
            // its CP account; otherwise the split rows decide.
            var totalecorrispettivi = 0m;
            if (elencoconti.Count(x => x.TipoRigo == "R" || x.TipoRigo == "A" ||
                                       x.TipoRigo == "U" || x.TipoRigo == "O") == 0)
            {
                foreach (var itemi in elencoalq)
                {
                    if (!FunzioniNumeriche.IsNullOrZero(itemi.ImportoCorrispettivo))
                    {
                        var codiva = ListaCodiciIva.First(x => x.Codice == itemi.CodiceIva);
                        // As in ContabilizzaCorrispettivi, a missing counterpart number becomes 1
                        // on the shared rate object.
                        if (FunzioniNumeriche.IsNullOrZero(codiva.NumeroContropartita))
                            codiva.NumeroContropartita = 1;
                        var modellocontropartitaiva = causalec.ListaConti.FirstOrDefault(x =>
                            x.TipoRigo == "CP" && x.Rigo == codiva.NumeroContropartita);
                        if (modellocontropartitaiva != null &&
                            !FunzioniNumeriche.IsNullOrZero(modellocontropartitaiva.IdScheda))
                        {
                            // The rate code goes with the line, so AggiornaPN later reduces it to
                            // its taxable part.
                            ScriviPNC(modellocontropartitaiva.TipoConto, modellocontropartitaiva.IdScheda.Value,
                                causale, 0, itemi.ImportoCorrispettivo, modellocontropartitaiva.Segno,
                                true, 0, 0, 0, itemi.CodiceIva);
                        }
                    }
                }
            }
            else
            {
                // R and A rows are credits and U rows are debits; all of them carry their rate
                // code.
                foreach (var itemic in elencoconti.Where(x => x.TipoRigo == "R"))
                {
                    ScriviPNC("G", itemic.IdSchedaContabile, causale, 0, itemic.Importo, "A", true,
                        itemic.IdCentroCosto, itemic.IdAppaltoCommessa,
                        itemic.IdCantiere, itemic.CodiceIva);
                }

                foreach (var itemic in elencoconti.Where(x => x.TipoRigo == "A"))
                {
                    ScriviPNC("G", itemic.IdSchedaContabile, causale, 0, itemic.Importo, "A", true,
                        itemic.IdCentroCosto, itemic.IdAppaltoCommessa,
                        itemic.IdCantiere, itemic.CodiceIva);
                }

                foreach (var itemic in elencoconti.Where(x => x.TipoRigo == "U"))
                {
                    ScriviPNC("G", itemic.IdSchedaContabile, causale, itemic.Importo, 0, "D", true,
                        itemic.IdCentroCosto, itemic.IdAppaltoCommessa,
                        itemic.IdCantiere, itemic.CodiceIva);
                }

                // An omaggio row debits its account with only the tax part, and that tax is also
                // added to the VAT credit through totalecorrispettivi.
                foreach (var itemic in elencoconti.Where(x => x.TipoRigo == "O"))
                {
                    var imp = Libreria.Varie.CalcoloImposta(itemic.Importo, itemic.CodiceIva, true);
                    ScriviPNC("G", itemic.IdSchedaContabile, causale, imp, 0, "D", true,
                        itemic.IdCentroCosto, itemic.IdAppaltoCommessa,
                        itemic.IdCantiere, "");
                    totalecorrispettivi += imp;
                }
            }

            // The VAT credit is imposta plus the omaggio tax, and it is written only when imposta
            // is nonzero.
            if (modellocontroiva != null && !FunzioniNumeriche.IsNullOrZero(modellocontroiva.IdScheda) &&
                imposta != 0)
            {
                ScriviPNC(modellocontroiva.TipoConto, modellocontroiva.IdScheda.Value,
                    causale, 0, imposta + totalecorrispettivi, modellocontroiva.Segno, true,
                    SezionaleCorrente.IdCentroCosto, SezionaleCorrente.IdAppaltoCommessa, SezionaleCorrente.IdCantiere, "");
            }

            decimal imponibilecorri = 0;
            foreach (var itemc in PNCorrente.ListaConti)
            {
                if (!FunzioniNumeriche.IsNullOrZero(itemc.ImportoDare))
                    imponibilecorri = imponibilecorri + (itemc.ImportoDare.Value -
                                                         Libreria.Varie.CalcoloImposta(itemc.ImportoDare.Value,
                                                             itemc.CodiceIvaorrispettivi, true));
                else imponibilecorri = imponibilecorri - (itemc.ImportoAvere.Value -
                                                          Libreria.Varie.CalcoloImposta(itemc.ImportoAvere.Value,
                                                              itemc.CodiceIvaorrispettivi, true));
            }

            if (imponibilecorri != 0)
            {
                foreach (var itemc in PNCorrente.ListaConti)
                {
                    if (itemc.TipoConto == "G" && itemc.IdScheda != modellocontroiva.IdScheda &&
                        itemc.IdScheda == modellocontropartita.IdScheda &&
                        !FunzioniNumeriche.IsNullOrZero(itemc.ImportoAvere))
                    {
                        itemc.ImportoAvere = itemc.ImportoAvere + imponibilecorri;
                        imponibilecorri = 0;
                        break;
                    }
                }

                if (imponibilecorri != 0)
                {
                    ScriviPNC(modellocontropartita.TipoConto, modellocontropartita.IdScheda.Value,
                        causale, 0, imponibilecorri, modellocontropartita.Segno, true, SezionaleCorrente.IdCentroCosto,
                        SezionaleCorrente.IdAppaltoCommessa, SezionaleCorrente.IdCantiere, "");
                }
            }

            AggiornaPN(elencoconti.Count(), causale);
        }

        private void ScriviPNC(string tipoconto, int idscheda, Causalicontabili causale, decimal? dare, decimal? avere,
            string segno, bool swannullabile, int? idcentrocosto, int? idappaltocommessa, int? idcantiere, string codiceiva)
        {
            var prnota = PNCorrente.ListaConti.FirstOrDefault(x => x.TipoConto == tipoconto && x.IdScheda == idscheda &&
                                                                   x.SegnoCausale == segno &&
                                                                   x.IdAppaltoCommessa == idappaltocommessa &&
                                                                   x.IdCantiere == idcantiere &&
                                                                   x.IdCentrocosto == idcentrocosto &&
                                                                   x.CodiceIvaorrispettivi == codiceiva);
            if (prnota == null)
            {
                Rigo++;
                var primanotaconto = new Primanotaconti();
                primanotaconto.Rigo = Rigo;
                primanotaconto.TipoConto = tipoconto;
                primanotaconto.IdScheda = idscheda;
                primanotaconto.DescrizioneRigo = MovimentiContabili.CalcoloDescrizione(PNCorrente, string.Empty,
                    primanotaconto.DescrizioneRigo, causale.DescrizioneAggiuntivaRigoTipo,
                    causale.DescrizioneAggiuntivaRigoDescrizione, causale.DescrizioneAggiuntivaRigoDescr1,
                    causale.DescrizioneAggiuntivaRigoTipo1, causale.DescrizioneAggiuntivaRigoDescr2,
                    causale.DescrizioneAggiuntivaRigoTipo2);
                primanotaconto.ImportoDare = dare;
                primanotaconto.ImportoAvere = avere;
                primanotaconto.SegnoCausale = segno;
                primanotaconto.swAnnullabile = swannullabile;
                primanotaconto.IdCentrocosto = idcentrocosto;
                primanotaconto.IdAppaltoCommessa = idappaltocommessa;
                primanotaconto.IdCantiere = idcantiere;
                primanotaconto.CodiceIvaorrispettivi = codiceiva;
                PNCorrente.ListaConti.Add(primanotaconto);
            }
            else
            {
                prnota.ImportoDare = prnota.ImportoDare + dare;
                prnota.ImportoAvere = prnota.ImportoAvere + avere;
            }
        }

        /// <summary>
        /// Reports whether the line's account requires cost bookings, using the flag of its
        /// sottoconto. First throws if the account is not in ListaSottoconti.
        /// </summary>
        private bool? ctrCentroCosto(Primanotaconti primanotaconto)
        {
            bool? varRet = false;
            var pianoconto = ListaSottoconti.First(x => x.Id == primanotaconto.IdScheda);
            varRet = pianoconto.SchedaContabile.swCentroCosto;
            return varRet;
        }

        /// <summary>
        /// Saves PNCorrente: the header first, then the VAT lines and account lines linked to its
        /// Id. Lines carrying a rate code are reduced to their taxable amount before they are
        /// saved. When the causal uses cost centres and the account requires them, analytic costs
        /// are booked per line.
        /// </summary>
        private void AggiornaPN(int conti, Causalicontabili causale)
        {
            // The section's analytic codes go on the header only when there are no split rows and
            // the causal uses cost centres.
            if (conti == 0 && causale.swCentroCosti == true)
            {
                PNCorrente.IdCentrocosto = SezionaleCorrente.IdCentroCosto;
                PNCorrente.IdAppaltoCommessa = SezionaleCorrente.IdAppaltoCommessa;
                PNCorrente.IdCantiere = SezionaleCorrente.IdCantiere;
            }

            // The header must be saved before its children, because they take PNCorrente.Id.
            MovimentiContabili.AggiornaPN(PNCorrente);
            foreach (var ivac in PNCorrente.ListaIva)
            {
                ivac.IdPrimaNota = PNCorrente.Id;
                MovimentiContabili.AggiornoIva(ivac);
            }

            foreach (var itemc in PNCorrente.ListaConti)
            {
                itemc.IdPrimaNota = PNCorrente.Id;
                // The tax for the rate code is subtracted from whichever side holds the amount:
                // dare if it is nonzero, otherwise avere.
                if (!String.IsNullOrEmpty(itemc.CodiceIvaorrispettivi))
                {
                    if (!FunzioniNumeriche.IsNullOrZero(itemc.ImportoDare))
                    {
                        var imp = Libreria.Varie.CalcoloImposta(itemc.ImportoDare.Value, itemc.CodiceIvaorrispettivi, true);
                        itemc.ImportoDare = itemc.ImportoDare - imp;
                    }
                    else
                    {
                        var imp = Libreria.Varie.CalcoloImposta(itemc.ImportoAvere.Value, itemc.CodiceIvaorrispettivi, true);
                        itemc.ImportoAvere = itemc.ImportoAvere - imp;
                    }
                }

                MovimentiContabili.AggiornoSottoconto(itemc);
                bool? swCentroCosto = false;
                // Cost bookings happen only when the causal flags cost centres and the account's
                // own flag is set too.
                if (causale.swCentroCosti == true)
                    swCentroCosto = ctrCentroCosto(itemc);
                if (swCentroCosto == true)
                {
                    // Costs are first recorded with the header's analytic codes and then again
                    // with the line's own codes. Each step runs only if at least one of bridator codes
                    // is set.
                    if (!(FunzioniNumeriche.IsNullOrZero(PNCorrente.IdCentrocosto) &&
                          FunzioniNumeriche.IsNullOrZero(PNCorrente.IdAppaltoCommessa)) ||
                        !FunzioniNumeriche.IsNullOrZero(PNCorrente.IdCantiere))
                        MovimentiContabili.AggiornaCosti(itemc, PNCorrente.IdCentrocosto, PNCorrente.IdAppaltoCommessa,
                            PNCorrente.IdCantiere);
                    if (!(FunzioniNumeriche.IsNullOrZero(itemc.IdCentrocosto) &&
                          FunzioniNumeriche.IsNullOrZero(itemc.IdAppaltoCommessa)) ||
                        !FunzioniNumeriche.IsNullOrZero(itemc.IdCantiere))
                        MovimentiContabili.AggiornaCosti(itemc, itemc.IdCentrocosto, itemc.IdAppaltoCommessa,
                            itemc.IdCantiere);
                }
            }
        }

        /// <summary>
        /// Deletes the month's journal entries for the collection causal and the takings causal.
        /// For the takings causal, the provider returns a string whose first six characters and
        /// next six are read as numbers, and the PROTC counter is stepped back from the higher one
        /// down. Example: 000012000015 gives pniniziale 11 and pnfinale 15, so ScalaNumerazione
        /// runs for 15, 14, 13 and 12.
        /// </summary>
        private void CancellaContabilizzazione()
        {
            // CausaleIncassi may be an empty causal here.
            if (CausaleIncassi != null)
                provider.CancellaPN(AziendaCorrente.Id, AttivitaCorrente.Id, AnnoFiltro, DataInizioMese, DataFineMese, CausaleIncassi);
            if (CausaleCorrispettivi != null)
            {
                var pnmin = provider.CancellaPN(AziendaCorrente.Id, AttivitaCorrente.Id, AnnoFiltro, DataInizioMese, DataFineMese,
                    CausaleCorrispettivi);
                if (!string.IsNullOrEmpty(pnmin))
                {
                    var pniniziale = Convert.ToInt32(pnmin.Substring(0, 6)) - 1;
                    var pnfinale = Convert.ToInt32(pnmin.Substring(6, 6));
                    for (var i = pnfinale; i > pniniziale; i--)
                    {
                        Libreria.Varie.ScalaNumerazione("PROTC", (int)AziendaCorrente.Codice, (int)AttivitaCorrente.Codice,
                            AnnoFiltro, CausaleCorrispettivi.SezionaleIVA.Value, "", i);
                    }
                }
            }
        }

        /// <summary>
        /// Date button handler. It sets swRichiamoConti so the page opens, then sets the day, whose
        /// setter runs RichiamoConti(). The tag is parsed by position, as in CancellaGiorno.
        /// </summary>
        private void RichiamoConti(object sender, RoutedEventArgs e)
        {
            var varRet = sender as Controlli.Button;
            swRichiamoConti = true;
            DataCorrispettivoConti = new DateTime(Convert.ToInt32(varRet.Tag.ToString().Substring(6, 4)),
                Convert.ToInt32(varRet.Tag.ToString().Substring(3, 2)),
                Convert.ToInt32(varRet.Tag.ToString().Substring(0, 2)));
        }

        /// <summary>
        /// Loads the split rows of DataCorrispettivoConti and opens the split page when
        /// swRichiamoConti is set. It then prepares a new row if the day has none, or selects the
        /// first row and its account; First throws if that account is not in ListaSottoconti.
        /// </summary>
        public void RichiamoConti()
        {
            LeggiCorrispettiviConti();
            ItemCorrispettiviConti = ListaCorrispettiviConti.FirstOrDefault();
            if (swRichiamoConti)
                VediPageConti();
            if (ListaCorrispettiviConti.Count() == 0)
                NuovoCorrispettiviConto();
            else
            {
                ItemCorrispettiviConti = ListaCorrispettiviConti.First();
                ItemSottoconto = new Pianoconti();
                ItemSottoconto = ListaSottoconti.First(x => x.Id == ItemCorrispettiviConti.IdSchedaContabile);
            }
        }

        /// <summary>
        /// Reloads the open day's split rows and fills their display descriptions from the lookup
        /// lists. First throws when a row type, account, cost centre, commessa or cantiere id is
        /// absent. A rate code absent from ListaCodiciIva only shows a message.
        /// </summary>
        private void LeggiCorrispettiviConti()
        {
            ListaCorrispettiviConti = provider.LeggiCorrispettiviConti(AttivitaCorrente.Id, SezionaleFiltro, DataCorrispettivoConti);
            foreach (var itemc in ListaCorrispettiviConti)
            {
                itemc.DescrizioneTipoRigo = ListaTipoRigo.First(x => x.Codice == itemc.TipoRigo).Descrizione;
                itemc.DescrizioneConto = ListaSottoconti.First(x => x.Id == itemc.IdSchedaContabile).Descrizione;
                if (!string.IsNullOrEmpty(itemc.CodiceIva))
                {
                    if (ListaCodiciIva.FirstOrDefault(x => x.Codice == itemc.CodiceIva) == null)
                        MessageBox.Show("Codice IVA non presente in tabella corrispettivi : " + itemc.CodiceIva,
                            Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    else
                        itemc.DescrizioneCodiceIva = ListaCodiciIva.First(x => x.Codice == itemc.CodiceIva).Descrizione;
                }
                if (!FunzioniNumeriche.IsNullOrZero(itemc.IdCentroCosto))
                    itemc.DescrizioneCentroCosto = ListaCentriCosto.First(x => x.Id == itemc.IdCentroCosto)
                        .Descrizione;
                if (!FunzioniNumeriche.IsNullOrZero(itemc.IdAppaltoCommessa))
                    itemc.DescrizioneCommessa = ListaCommesse.First(x => x.Id == itemc.IdAppaltoCommessa)
                        .Descrizione;
                if (!FunzioniNumeriche.IsNullOrZero(itemc.IdCantiere))
                    itemc.DescrizioneCantiere = ListaCantieri.First(x => x.Id == itemc.IdCantiere)
                        .Descrizione;
            }

            // The day check runs only once the split page is open. Before that, bridator controls are
            // not yet shown.
            if (!swRichiamoConti)
                CtrCorrispettiviConto();
        }

        private void CalcoloTotaliGiorno()
        {
            UCGCO.grdTotali.Children.Clear();
            var textbox = new Controlli.TextBlock();
            textbox.Text = "TOTALI IVA";
            textbox.Width = 100;
            textbox.Height = 23;
            textbox.Margin = new Thickness(0, 0, 0, 0);
            textbox.HorizontalAlignment = HorizontalAlignment.Left;
            UCGCO.grdTotali.Children.Add(textbox);
            var j = 0;
            var colonna = 0;
            swErrori = true;
            foreach (var codiceiva in ListaCodiciIva)
            {
                var incassicom = ListaCorrispettiviConti.Where(x => x.CodiceIva == codiceiva.Codice && x.TipoRigo == "I").Sum(x => x.Importo);
                var corricom = 0m;
                corricom += ListaCorrispettiviConti.Where(x => x.CodiceIva == codiceiva.Codice && x.TipoRigo == "R")
                    .Sum(x => x.Importo);
                corricom += ListaCorrispettiviConti.Where(x => x.CodiceIva == codiceiva.Codice && x.TipoRigo == "A")
                    .Sum(x => x.Importo);
                corricom -= ListaCorrispettiviConti.Where(x => x.CodiceIva == codiceiva.Codice && x.TipoRigo == "U")
                    .Sum(x => x.Importo);
                colonna++;
                j = (colonna - 1) * 120 + 100;
                var itemc = ListaCorrispettivi.First(x => x.DataCorrispettivi == DataCorrispettivoConti && x.CodiceIva == codiceiva.Codice);
                var text = new Controlli.TextBlock();
                text.Text = codiceiva.Codice.Trim() + "/" + itemc.ImportoCorrispettivo.ToString();
                text.Width = 102;
                text.Height = 23;
                text.Margin = new Thickness(j, 0, 0, 0);
                text.Focusable = false;
                text.Foreground = Brushes.Black;
                if (itemc.ImportoCorrispettivo != null && incassicom != 0 && incassicom != itemc.ImportoCorrispettivo)
                {
                    text.Foreground = Brushes.Red;
                    swErrori = false;
                }

                if (itemc.ImportoCorrispettivo != null && corricom != 0 && corricom != itemc.ImportoCorrispettivo)
                {
                    text.Foreground = Brushes.Red;
                    swErrori = false;
                }

                text.HorizontalAlignment = HorizontalAlignment.Left;
                UCGCO.grdTotali.Children.Add(text);
            }
        }

        public void CtrCorrispettiviConto()
        {
            CalcoloTotaliGiorno();
            decimal totcorri = 0;
            foreach (var itemc in ListaCorrispettivi.Where(x => x.DataCorrispettivi == DataCorrispettivoConti))
                totcorri = FunzioniNumeriche.AggiungiValore(totcorri, itemc.ImportoCorrispettivo).Value;
            TotaleRicavo = 0;
            TotaleIncassi = 0;
            TotaleAcconti = 0;
            TotaleUtilizzoAcconti = 0;
            foreach (var itemc in ListaCorrispettiviConti)
            {
                switch (itemc.TipoRigo)
                {
                    case "R":
                        TotaleRicavo += itemc.Importo;
                        break;
                    case "I":
                        TotaleIncassi += itemc.Importo;
                        break;
                    case "A":
                        TotaleAcconti += itemc.Importo;
                        break;
                    case "U":
                        TotaleUtilizzoAcconti += itemc.Importo;
                        break;
                }
            }

            if (TotaleRicavo + TotaleAcconti - TotaleUtilizzoAcconti != totcorri)
                UCGCO.txtRicavi.Foreground = Brushes.Red;
            else UCGCO.txtRicavi.Foreground = Brushes.Black;
            if (TotaleIncassi != totcorri)
                UCGCO.txtIncassi.Foreground = Brushes.Red;
            else UCGCO.txtIncassi.Foreground = Brushes.Black;
        }

        /// <summary>
        /// Same checks without the page, used to border the date buttons. It reads the day's rows
        /// again from the provider and returns false on any per-rate or day-wide mismatch. It also
        /// overwrites the four Totale properties. Example: a day with no takings and no rows
        /// returns true, while takings of 50 with no rows return false.
        /// </summary>
        public bool CtrCorrispettiviConto(DateTime giorno)
        {
            var swok = true;
            var lista = provider.LeggiCorrispettiviConti(AttivitaCorrente.Id, SezionaleFiltro, giorno);
            foreach (var codiceiva in ListaCodiciIva)
            {
                var incassicom = lista.Where(x => x.CodiceIva == codiceiva.Codice && x.TipoRigo == "I").Sum(x => x.Importo);
                var corricom = 0m;
                corricom += lista.Where(x => x.CodiceIva == codiceiva.Codice && x.TipoRigo == "R").Sum(x => x.Importo);
                corricom += lista.Where(x => x.CodiceIva == codiceiva.Codice && x.TipoRigo == "A").Sum(x => x.Importo);
                corricom -= lista.Where(x => x.CodiceIva == codiceiva.Codice && x.TipoRigo == "U").Sum(x => x.Importo);
                var itemc = ListaCorrispettivi.First(x => x.DataCorrispettivi == giorno && x.CodiceIva == codiceiva.Codice);
                if (itemc.ImportoCorrispettivo != null && incassicom != 0 && incassicom != itemc.ImportoCorrispettivo)
                    swok = false;
                if (itemc.ImportoCorrispettivo != null && corricom != 0 && corricom != itemc.ImportoCorrispettivo)
                    swok = false;
            }

            decimal totcorri = 0;
            decimal? importocorri;
            foreach (var itemc in ListaCorrispettivi.Where(x => x.DataCorrispettivi == giorno))
            {
                importocorri = FunzioniNumeriche.AggiungiValore(totcorri, itemc.ImportoCorrispettivo);
                totcorri = importocorri.Value;
            }

            TotaleRicavo = 0;
            TotaleIncassi = 0;
            TotaleAcconti = 0;
            TotaleUtilizzoAcconti = 0;
            foreach (var itemc in lista)
            {
                switch (itemc.TipoRigo)
                {
                    case "R":
                        TotaleRicavo += itemc.Importo;
                        break;
                    case "I":
                        TotaleIncassi += itemc.Importo;
                        break;
                    case "A":
                        TotaleAcconti += itemc.Importo;
                        break;
                    case "U":
                        TotaleUtilizzoAcconti += itemc.Importo;
                        break;
                }
            }

            if (TotaleRicavo + TotaleAcconti - TotaleUtilizzoAcconti != totcorri)
                swok = false;
            if (TotaleIncassi != totcorri)
                swok = false;
            return swok;
        }

        /// <summary>
        /// Starts a blank split row for the open day, activity and section, clears the account
        /// choice and moves focus to the row type.
        /// </summary>
        public void NuovoCorrispettiviConto()
        {
            ItemCorrispettiviConti = new Corrispettiviconti();
            ItemCorrispettiviConti.IdAttivita = AttivitaCorrente.Id;
            ItemCorrispettiviConti.Sezionale = SezionaleFiltro;
            ItemCorrispettiviConti.DataCorrispettivi = DataCorrispettivoConti;
            ItemSottoconto = new Pianoconti();
            UCGCO.cmbTipoRigo.Focus();
        }

        /// <summary>
        /// An account counts as chosen only when ItemSottoconto exists and has a nonzero Id.
        /// </summary>
        internal bool ctrSottoconto()
        {
            var varRet = true;
            if (ItemSottoconto == null || ItemSottoconto.Id == 0)
                varRet = false;
            return varRet;
        }

        /// <summary>
        /// Copies the chosen account into the row, then moves focus to the amount, or to the rate
        /// code when swIncasso is set.
        /// </summary>
        internal void FocusSottoconto()
        {
            ItemCorrispettiviConti.IdSchedaContabile = ItemSottoconto.Id;
            if (!swIncasso)
                UCGCO.txtImporto.Focus();
            else UCGCO.cmbCodiceIva.Focus();
        }

        /// <summary>
        /// With both commessa and cantiere set, the cantiere must be the commessa's own; when
        /// either is empty there is nothing to check. First throws if the commessa is not in
        /// ListaCommesse.
        /// </summary>
        internal bool ctrCantiere(int? idappaltocommessa, int? idcantiere)
        {
            var varRet = new Aziendeappaltocommessa();
            if (!FunzioniNumeriche.IsNullOrZero(idappaltocommessa) && !FunzioniNumeriche.IsNullOrZero(idcantiere))
            {
                varRet = ListaCommesse.First(x => x.Id == idappaltocommessa);
                if (idcantiere != varRet.Cantiere)
                    return false;
            }

            return true;
        }

        /// <summary>
        /// After the amount: when cost centres are in use, the row takes the section's analytic
        /// codes that are set, if the takings causal uses them, or has its codes cleared otherwise;
        /// focus then goes to commessa. Without cost centres the row is saved at once.
        /// </summary>
        internal void FocusImporto()
        {
            if (swCentroCosto)
            {
                if (CausaleCorrispettivi.swCentroCosti == true)
                {
                    if (!FunzioniNumeriche.IsNullOrZero(SezionaleCorrente.IdCentroCosto))
                        ItemCorrispettiviConti.IdCentroCosto = SezionaleCorrente.IdCentroCosto;
                    if (!FunzioniNumeriche.IsNullOrZero(SezionaleCorrente.IdAppaltoCommessa))
                        ItemCorrispettiviConti.IdAppaltoCommessa = SezionaleCorrente.IdAppaltoCommessa;
                    if (!FunzioniNumeriche.IsNullOrZero(SezionaleCorrente.IdCantiere))
                        ItemCorrispettiviConti.IdCantiere = SezionaleCorrente.IdCantiere;
                }
                else
                {
                    ItemCorrispettiviConti.IdCentroCosto = null;
                    ItemCorrispettiviConti.IdAppaltoCommessa = null;
                    ItemCorrispettiviConti.IdCantiere = null;
                }

                UCGCO.cmbCommessa.Focus();
            }
            else AggiornaConto();
        }

        /// <summary>
        /// Saves the edited row, reloads and checks the day again, and starts a blank row for the
        /// next entry.
        /// </summary>
        public void AggiornaConto()
        {
            provider.AggiornaConto(ItemCorrispettiviConti);
            LeggiCorrispettiviConti();
            CtrCorrispettiviConto();
            NuovoCorrispettiviConto();
        }

        /// <summary>
        /// The form edits the object returned by Clone, and the list is read again from the
        /// provider after saving.
        /// </summary>
        internal void ModificaConto(object corrispettivoselezionato)
        {
            ItemCorrispettiviConti = new Corrispettiviconti();
            ItemCorrispettiviConti = ((Corrispettiviconti)corrispettivoselezionato).Clone() as Corrispettiviconti;
            ItemSottoconto = ListaSottoconti.First(x => x.Id == ItemCorrispettiviConti.IdSchedaContabile);
            UCGCO.cmbTipoRigo.Focus();
        }

        /// <summary>
        /// Deletes the selected split row after confirmation; if the provider reports failure, the
        /// page is left as it was.
        /// </summary>
        internal void CancellaConto()
        {
            if (MessageBox.Show("Confermi la cancellazione?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo,
                    MessageBoxImage.Question,
                    MessageBoxResult.No) == MessageBoxResult.No)
                return;

            if (!provider.CancellaConto(ItemCorrispettiviConti.Id)) return;
            LeggiCorrispettiviConti();
            CtrCorrispettiviConto();
            NuovoCorrispettiviConto();
        }

        /// <summary>
        /// For each rate, overwrites the day's takings with the split revenue (R + A - U) when the
        /// two differ, then saves the day row and checks again. Example: takings of 100 against R
        /// 90 become 90, and takings of 40 with no split rows become 0.
        /// </summary>
        internal void CorreggiCorrispettivo()
        {
            foreach (var codiceiva in ListaCodiciIva)
            {
                var corricom = 0m;
                corricom += ListaCorrispettiviConti.Where(x =>
                    x.DataCorrispettivi == DataCorrispettivoConti && x.CodiceIva == codiceiva.Codice && x.TipoRigo == "R")
                    .Sum(x => x.Importo);
                corricom += ListaCorrispettiviConti.Where(x =>
                    x.DataCorrispettivi == DataCorrispettivoConti && x.CodiceIva == codiceiva.Codice && x.TipoRigo == "A")
                    .Sum(x => x.Importo);
                corricom -= ListaCorrispettiviConti.Where(x =>
                    x.DataCorrispettivi == DataCorrispettivoConti && x.CodiceIva == codiceiva.Codice && x.TipoRigo == "U")
                    .Sum(x => x.Importo);
                // Sum skips null amounts and returns 0 when there are none, so .Value does not
                // throw.
                var importocorri = ListaCorrispettivi.Where(x => x.DataCorrispettivi == DataCorrispettivoConti && x.CodiceIva == codiceiva.Codice)
                    .Sum(i => i.ImportoCorrispettivo).Value;
                if (corricom != importocorri)
                {
                    var correzione = ListaCorrispettivi.FirstOrDefault(x =>
                        x.DataCorrispettivi == DataCorrispettivoConti && x.CodiceIva == codiceiva.Codice);
                    correzione.ImportoCorrispettivo = corricom;
                    provider.AggiornaGiorno(correzione);
                    CtrCorrispettiviConto();
                }
            }
        }

        public void ImpostaConti()
        {
            if (MessageBox.Show("Confermi l'impostazione dei conti?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo,
                    MessageBoxImage.Question,
                    MessageBoxResult.No) == MessageBoxResult.No)
                return;

            Aggiorna();
            var azzeracorri = false;
            if (MessageBox.Show("Azzero valori precedenti? ", Libreria.InfoGlobali.TitoloMessaggio,
                    MessageBoxButton.YesNo, MessageBoxImage.Question,
                    MessageBoxResult.No) == MessageBoxResult.Yes)
                azzeracorri = true;
            var causalec = ArchiviProvider.LeggiModelloCausale(CausaleCorrispettivi.IdModellicontabili, AziendaCorrente.StrutturaBilancio);
            var cori = new ObservableCollection<Corrispettivi.Model.Corrispettivi>();
            var concor = new ObservableCollection<Corrispettiviconti>();
            CausaleIncassi = new Causalicontabili();
            var miccausale = new Modellicontabili();
            var moccorri = new Modellicontabiliconti();
            if (!FunzioniNumeriche.IsNullOrZero(SezionaleCorrente.IdCausaleIncassoCorrispettivi))
            {
                CausaleIncassi = ListaCausali.First(x => x.Id == SezionaleCorrente.IdCausaleIncassoCorrispettivi);
                miccausale = ArchiviProvider.LeggiModelloCausale(CausaleIncassi.IdModellicontabili,
                    AziendaCorrente.StrutturaBilancio);
                moccorri = miccausale.ListaConti.FirstOrDefault(x => x.Rigo == 1);
            }

            for (var datacorri = DataInizioMese; datacorri <= DataFineMese; datacorri = datacorri.AddDays(1))
            {
                cori = new ObservableCollection<Corrispettivi.Model.Corrispettivi>(
                    ListaCorrispettivi.Where(x => x.DataCorrispettivi == datacorri));
                concor = provider.LeggiCorrispettiviConti(AttivitaCorrente.Id, SezionaleFiltro, datacorri);
                if (azzeracorri)
                {
                    foreach (var itemc in concor.Where(x => x.TipoRigo == "R" || x.TipoRigo == "I"))
                    {
                        provider.CancellaConto(itemc.Id);
                    }

                    concor = new ObservableCollection<Corrispettiviconti>(concor.Where(x => x.TipoRigo != "R"
                        && x.TipoRigo != "I"));
                }

                // Rows with a null amount, such as the empty padding rows, are skipped; a zero
                // amount still produces rows.
                foreach (var itemi in cori.Where(x => x.ImportoCorrispettivo.HasValue))
                {
                    var codiva = ListaCodiciIva.First(x => x.Codice == itemi.CodiceIva);
                    // concor is not reread inside the loop, so this check sees only rows that
                    // existed before. Each rate with takings on such a day gets bridator own revenue
                    // row.
                    if (concor.Count(x => x.TipoRigo == "R") == 0)
                    {
                        var modellocontropartita = causalec.ListaConti.FirstOrDefault(x =>
                            x.TipoRigo == "CP" && x.Rigo == codiva.NumeroContropartita);
                        if (modellocontropartita != null &&
                            !FunzioniNumeriche.IsNullOrZero(modellocontropartita.IdScheda))
                        {
                            var item = new Corrispettiviconti();
                            item = new Corrispettiviconti();
                            item.IdAttivita = AttivitaCorrente.Id;
                            item.Sezionale = SezionaleFiltro;
                            item.DataCorrispettivi = datacorri;
                            item.TipoRigo = "R";
                            item.IdSchedaContabile = modellocontropartita.IdScheda.Value;
                            item.CodiceIva = itemi.CodiceIva;
                            item.Importo = itemi.ImportoCorrispettivo.Value;
                            item.IdCentroCosto = SezionaleCorrente.IdCentroCosto;
                            item.IdAppaltoCommessa = SezionaleCorrente.IdAppaltoCommessa;
                            item.IdCantiere = SezionaleCorrente.IdCantiere;
                            provider.AggiornaConto(item);
                        }
                    }

                    if (concor.Count(x => x.TipoRigo == "I") == 0)
                    {
                        if (moccorri != null && !FunzioniNumeriche.IsNullOrZero(moccorri.IdScheda))
                        {
                            var itemincasso = new Corrispettiviconti();
                            itemincasso = new Corrispettiviconti();
                            itemincasso.IdAttivita = AttivitaCorrente.Id;
                            itemincasso.Sezionale = SezionaleFiltro;
                            itemincasso.DataCorrispettivi = datacorri;
                            itemincasso.TipoRigo = "I";
                            itemincasso.IdSchedaContabile = moccorri.IdScheda.Value;
                            itemincasso.Importo = itemi.ImportoCorrispettivo.Value;
                            itemincasso.IdCentroCosto = SezionaleCorrente.IdCentroCosto;
                            itemincasso.IdAppaltoCommessa = SezionaleCorrente.IdAppaltoCommessa;
                            itemincasso.IdCantiere = SezionaleCorrente.IdCantiere;
                            provider.AggiornaConto(itemincasso);
                        }
                    }
                }
            }

            MessageBox.Show("Fine impostazione conti");
        }

        /// <summary>
        /// Regenerates the month's revenue split rows. Every R row is deleted, and each rate with a
        /// takings value gets a new R row on its CP account for that amount. I, A, U and O rows are
        /// kept.
        /// </summary>
        public void AggiornaRicavi()
        {
            if (MessageBox.Show("Confermi il calcolo", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo,
                    MessageBoxImage.Question,
                    MessageBoxResult.No) == MessageBoxResult.No)
                return;

            Aggiorna();
            var causalec = ArchiviProvider.LeggiModelloCausale(CausaleCorrispettivi.IdModellicontabili, AziendaCorrente.StrutturaBilancio);
            var cori = new ObservableCollection<Corrispettivi.Model.Corrispettivi>();
            var concor = new ObservableCollection<Corrispettiviconti>();
            for (var datacorri = DataInizioMese; datacorri <= DataFineMese; datacorri = datacorri.AddDays(1))
            {
                cori = new ObservableCollection<Corrispettivi.Model.Corrispettivi>(
                    ListaCorrispettivi.Where(x => x.DataCorrispettivi == datacorri));
                concor = provider.LeggiCorrispettiviConti(AttivitaCorrente.Id, SezionaleFiltro, datacorri);
                foreach (var itemc in concor.Where(x => x.TipoRigo == "R"))
                {
                    provider.CancellaConto(itemc.Id);
                }

                concor = new ObservableCollection<Corrispettiviconti>(concor.Where(x => x.TipoRigo != "R"));
                foreach (var itemi in cori.Where(x => x.ImportoCorrispettivo.HasValue))
                {
                    var codiva = ListaCodiciIva.First(x => x.Codice == itemi.CodiceIva);
                    var modellocontropartita = causalec.ListaConti.FirstOrDefault(x =>
                        x.TipoRigo == "CP" && x.Rigo == codiva.NumeroContropartita);
                    if (modellocontropartita != null &&
                        !FunzioniNumeriche.IsNullOrZero(modellocontropartita.IdScheda))
                    {
                        var item = new Corrispettiviconti();
                        item = new Corrispettiviconti();
                        item.IdAttivita = AttivitaCorrente.Id;
                        item.Sezionale = SezionaleFiltro;
                        item.DataCorrispettivi = datacorri;
                        item.TipoRigo = "R";
                        item.IdSchedaContabile = modellocontropartita.IdScheda.Value;
                        item.CodiceIva = itemi.CodiceIva;
                        item.Importo = itemi.ImportoCorrispettivo.Value;
                        item.IdCentroCosto = SezionaleCorrente.IdCentroCosto;
                        item.IdAppaltoCommessa = SezionaleCorrente.IdAppaltoCommessa;
                        item.IdCantiere = SezionaleCorrente.IdCantiere;
                        provider.AggiornaConto(item);
                    }
                }
            }

            MessageBox.Show("Calcolo");
        }

        public void VediPageStampa() => Libreria.InfoPage.VediPage<UCCorrispettiviStampa>(ListaUC, this);
        /// <summary>
        /// swRichiamoConti is cleared before the page is shown, so loads made while it is open run
        /// the on-screen day check.
        /// </summary>
        public void VediPageConti()
        {
            swRichiamoConti = false;
            Libreria.InfoPage.VediPage<UCCorrispettiviConti>(ListaUC, this);
        }

        /// <summary>
        /// Leaving a page rebuilds the grid, so date borders and totals reflect the edits made
        /// there.
        /// </summary>
        public void Esci()
        {
            Libreria.InfoPage.EsciPage(ListaUC);
            LeggiCorrispettivi();
        }

        /// <summary>
        /// Raises PropertyChanged for the given name; every notifying setter above calls it with
        /// its own property name.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
    }
}
