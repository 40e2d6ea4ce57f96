/*
 * Drives a WPF screen that loads, computes, prints and posts ratei and risconti for the current
 * company, activity and year, and can also undo the computation and the posting. The constructor
 * loads the lookup lists, picks the company and causale, and calls ImpostaAzienda to choose the
 * activity, year and causale model. CaricaDati then loads the year's entries, and every command
 * except Visualizza stays disabled until that list is non-empty. The fields swCalcolo, swContab
 * and swCancella are shared state: each action sets them, and the Abilita methods read them to
 * enable or disable the other commands. Posting writes journal headers and rows through
 * CreaTestataPN and ScriviPNC, and marks each rateo row with the header Id it was posted to.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Collections.ObjectModel;
using System.Windows.Controls;
using RateiRisconti.Model;
using Libreria;
using GestioneAnagrafica.DataAccess;
using Controlli.Command;
using LibreriaContabilita.Model;
using LibreriaContabilita.DataAccess;
using LibreriaContabilita;
using LibreriaContabilita.PianoConti;
using GestioneAnagrafica.Model;


namespace RateiRisconti.VVModel
{
    /// <summary>
    /// Each property setter raises PropertyChanged with the property's name, so bound controls
    /// refresh when the constructor, CaricaDati or one of the actions reassigns a value.
    /// </summary>
    public class RateiRiscontiVVM : INotifyPropertyChanged
    {
        /// <summary>
        /// Esci passes this stack to InfoPage.EsciPage, but nothing in this class assigns it, so
        /// the screen's owner has to set it first.
        /// </summary>
        public Stack<UserControl> ListaUC;
        /// <summary>
        /// Supplies the activity list and saves the edits made in the header and amount dialogs.
        /// </summary>
        RateiRisconti.DataAccess.RateiRiscontiProvider provider;
        /// <summary>
        /// Can be null. SceltaAttivita only moves focus to its year box when it is set.
        /// </summary>
        public UCRateiRisconti UCRR;

        private Aziende aziendacorrente;
        private Aziendeattivita attivitacorrente;
        private int esercizio;
        /// <summary>
        /// When true, the calculation command is disabled. CaricaDati sets it only when some rateo
        /// row is already posted.
        /// </summary>
        private bool swcalcolo;
        /// <summary>
        /// When true, posting is disabled and undoing the posting is enabled. The other conditions
        /// in the Abilita methods also have to hold.
        /// </summary>
        private bool swcontab;
        /// <summary>
        /// When true, undoing the calculation is enabled, as long as the list is non-empty.
        /// </summary>
        private bool swcancella;

        private ObservableCollection<Aziende> listaaziende;
        private ObservableCollection<Aziendeattivita> listaattivita;

        private Aziendeattivitadatiannuali datiannuali;
        private PrimaNotaRateirisconti pnrateirisconti;
        private Rateirisconti rateirisconti;
        private ObservableCollection<PrimaNotaRateirisconti> listapnrateirisconti;
        private ObservableCollection<Rateirisconti> listarateirisconti;
        
        private Causalicontabili causalecorrente;
        private Modellicontabili modellocausale;


        public DelegateCommand VisualizzaCommand { get; private set; }
        public DelegateCommand CalcoloCommand { get; private set; }
        public DelegateCommand CancellaCalcoloCommand { get; private set; }
        public DelegateCommand StampaCommand { get; private set; }
        public DelegateCommand ContabCommand { get; private set; }
        public DelegateCommand CancellaContabCommand { get; private set; }

        public Aziende AziendaCorrente
        {
            get { return aziendacorrente; }
            set
            {
                aziendacorrente = value;
                OnPropertyChanged("AziendaCorrente");
            }
        }

        public Aziendeattivita AttivitaCorrente
        {
            get { return attivitacorrente; }
            set
            {
                attivitacorrente = value;
                OnPropertyChanged("AttivitaCorrente");
            }
        }
        public int Esercizio
        {
            get { return esercizio; }
            set
            {
                esercizio = value;
                OnPropertyChanged("Esercizio");
            }
        }

        public bool swCalcolo
        {
            get { return swcalcolo; }
            set
            {
                swcalcolo = value;
                OnPropertyChanged("swCalcolo");
            }
        }
        public bool swContab
        {
            get { return swcontab; }
            set
            {
                swcontab = value;
                OnPropertyChanged("swContab");
            }
        }
        public bool swCancella
        {
            get { return swcancella; }
            set
            {
                swcancella = value;
                OnPropertyChanged("swCancella");
            }
        }

        /// <summary>
        /// Its swRateiRiscontoCumulativa flag is a nullable bool that decides whether posting
        /// builds one combined header or one header per rateo row. Null is treated like false.
        /// </summary>
        public Dgcontabilita DgContabilita { get; set; }

        public ObservableCollection<Aziende> ListaAziende
        {
            get { return listaaziende; }
            set
            {
                listaaziende = value;
                OnPropertyChanged("ListaAziende");
            }
        }

        public ObservableCollection<Aziendeattivita> ListaAttivita
        {
            get { return listaattivita; }
            set
            {
                listaattivita = value;
                OnPropertyChanged("ListaAttivita");
            }
        }
        public Aziendeattivitadatiannuali DatiAnnuali
        {
            get { return datiannuali; }
            set
            {
                datiannuali = value;
                OnPropertyChanged("DatiAnnuali");
            }
        }

        public ObservableCollection<ClientiFornitori> ListaClientiFornitori { get; set; }
        /// <summary>
        /// Static, so every instance shares this list and each new instance's constructor replaces
        /// it. CaricaDati looks up account descriptions of type G in it.
        /// </summary>
        public static ObservableCollection<Pianoconti> ListaSottoconti { get; set; }
        public ObservableCollection<Causalicontabili> ListaCausali { get; set; }

        public PrimaNotaRateirisconti PNRateiRisconti
        {
            get { return pnrateirisconti; }
            set
            {
                pnrateirisconti = value;
                OnPropertyChanged("PNRateiRisconti");
            }
        }
        public Rateirisconti RateiRisconti
        {
            get { return rateirisconti; }
            set
            {
                rateirisconti = value;
                OnPropertyChanged("RateiRisconti");
            }
        }
        public  ObservableCollection<PrimaNotaRateirisconti> ListaPNRateiRisconti
        {
            get { return listapnrateirisconti; }
            set
            {
                listapnrateirisconti = value;
                OnPropertyChanged("ListaPNRateiRisconti");
            }
        }
        public ObservableCollection<Rateirisconti> ListaRateiRisconti
        {
            get { return listarateirisconti; }
            set
            {
                listarateirisconti = value;
                OnPropertyChanged("ListaRateiRisconti");
            }
        }


        public Causalicontabili CausaleCorrente
        {
            get { return causalecorrente; }
            set
            {
                causalecorrente = value;
                OnPropertyChanged("CausaleCorrente");
            }
        }

        public Modellicontabili ModelloCausale
        {
            get { return modellocausale; }
            set
            {
                modellocausale = value;
                OnPropertyChanged("ModelloCausale");
            }
        }


        public event PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// The order of these steps matters. AziendaCorrente has to be set before the
        /// clients-suppliers list is read, because that call uses its StrutturaBilancio.
        /// CausaleCorrente has to be chosen before ImpostaAzienda, which loads that causale's
        /// model. The commands are created last.
        /// </summary>
        public RateiRiscontiVVM(RateiRisconti.DataAccess.RateiRiscontiProvider provider)
        {
            this.provider = provider;

            DgContabilita = ArchiviProvider.GetDgContabilita();
            // Carica Dati da db
            ListaAziende = RicercaAziendaProvider.GetAziende();
            // First throws InvalidOperationException if no company matches
            // InfoGlobali.IdAziendaCorrente, so construction fails in that case.
            AziendaCorrente = ListaAziende.First(x => x.Id == InfoGlobali.IdAziendaCorrente);
            ListaClientiFornitori = ArchiviProvider.GetClientiFornitori(FunzioniNumeriche.ToInt(AziendaCorrente.StrutturaBilancio));
            ListaSottoconti = GestorePianoConti.GetSottocontiPco(null, null, "S");
            ListaCausali = ArchiviProvider.GetCausali();

            // Can be null when no causale has TipoCausale "RR". Posting and undoing the posting
            // then stay disabled, and ModelloCausale stays an empty model.
            CausaleCorrente = ListaCausali.FirstOrDefault(x => x.TipoCausale == "RR");

            ImpostaAzienda();

            VisualizzaCommand = new DelegateCommand(o => CaricaDati(), o => AbilitaVisualizzaCommand());
            CalcoloCommand = new DelegateCommand(o => CalcoloRateiRisconti(), o => AbilitaCalcoloCommand());
            CancellaCalcoloCommand = new DelegateCommand(o => CancellaCalcoloRateiRisconti(), o => AbilitaCancellaCalcoloCommand());
            StampaCommand = new DelegateCommand(o => StampaRateiRisconti(), o => AbilitaStampaCommand());
            ContabCommand = new DelegateCommand(o => ContabilizzazioneRateiRisconti(), o => AbilitaContabilizzazioneCommand());
            CancellaContabCommand = new DelegateCommand(o => CancellaContabilizzazioneRateiRisconti(), o => AbilitaCancellaContabilizzazioneCommand());
        }

        /// <summary>
        /// LeggiAttivita has to run first so that AttivitaCorrente exists. The year is then set to
        /// the default and checked against that activity's years in SceltaAttivita. The model is
        /// reset to an empty object before the optional load, so an earlier model never carries
        /// over.
        /// </summary>
        public void ImpostaAzienda()
        {
            LeggiAttivita();
            this.Esercizio = CalcoloEsercizio();
            SceltaAttivita();
            ModelloCausale = new Modellicontabili();
            if (CausaleCorrente != null && CausaleCorrente.IdModellicontabili != 0)
                ModelloCausale = ArchiviProvider.LeggiModelloCausale(CausaleCorrente.IdModellicontabili, AziendaCorrente.StrutturaBilancio);
        }

        private bool AbilitaVisualizzaCommand()
        {
            Boolean sw = true;
            return sw;
        }
        /// <summary>
        /// Enabled only when nothing is posted yet (swCalcolo false) and at least one entry is
        /// loaded.
        /// </summary>
        private bool AbilitaCalcoloCommand()
        {            
            bool sw = !swCalcolo;
            if (ListaPNRateiRisconti == null || ListaPNRateiRisconti.Count() == 0) sw = false;
            return sw;
        }
        /// <summary>
        /// Enabled by swCancella, which CaricaDati sets when the loaded entries have no rateo rows
        /// at all or some rows are posted.
        /// </summary>
        private bool AbilitaCancellaCalcoloCommand()
        {
            bool sw = swCancella;
            if (ListaPNRateiRisconti == null || ListaPNRateiRisconti.Count() == 0) sw = false;
            return sw;
        }
        /// <summary>
        /// Needs a causale as well, because CreaTestataPN and ScriviPNC read CausaleCorrente.
        /// </summary>
        private bool AbilitaContabilizzazioneCommand()
        {
            bool sw = !swContab;
            if (ListaPNRateiRisconti == null || ListaPNRateiRisconti.Count() == 0) sw = false;
            if (CausaleCorrente == null) sw = false;
            return sw;
        }
        /// <summary>
        /// This is the mirror of the posting check. It is enabled when swContab is true, under the
        /// same list and causale conditions.
        /// </summary>
        private bool AbilitaCancellaContabilizzazioneCommand()
        {
            bool sw = swContab;
            if (ListaPNRateiRisconti == null || ListaPNRateiRisconti.Count() == 0) sw = false;
            if (CausaleCorrente == null) sw = false;
            return sw;
        }
        /// <summary>
        /// Printing only needs a non-empty list, whatever the flags say.
        /// </summary>
        private bool AbilitaStampaCommand()
        {
            bool sw = true;
            if (ListaPNRateiRisconti == null || ListaPNRateiRisconti.Count() == 0) sw = false;
            return sw;
        }

        /// <summary>
        /// Skips entries with Id 0. AttivitaCorrente is null when there are none, and
        /// SceltaAttivita then falls into its empty-data branch.
        /// </summary>
        internal void LeggiAttivita()
        {
            this.ListaAttivita = provider.CaricaAttivita(AziendaCorrente.Id);
            AttivitaCorrente = ListaAttivita.FirstOrDefault(x => x.Id != 0);
        }

        /// <summary>
        /// A null or zero EsercizioCorrente gives the current calendar year. Any other value is
        /// used as it is.
        /// </summary>
        private int CalcoloEsercizio()
        {
            if (FunzioniNumeriche.IsNullOrZero(AziendaCorrente.EsercizioCorrente))
                return DateTime.Now.Year;
            else
                return AziendaCorrente.EsercizioCorrente.Value;
        }

        /// <summary>
        /// Checks that the current year exists among the activity's years and picks that year's
        /// data. With no usable activity, it resets both the data and the year.
        /// </summary>
        internal void SceltaAttivita()
        {

            if (AttivitaCorrente != null && AttivitaCorrente.Id != 0)
            {
                // If the chosen year has no yearly data, the error is shown and the year falls
                // back to the default. DatiAnnuali keeps bridator previous value.
                if (AttivitaCorrente.ListaEsercizi.Where(x => x.Anno == Esercizio).Count() == 0)
                {
                    MessageBox.Show("Mancano dati esercizio contabile", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                    Esercizio = CalcoloEsercizio();
                    // Moves focus back to the year box so the user can type another year.
                    if (UCRR != null) UCRR.txtEsercizio.Focus();
                }
                else
                {
                    DatiAnnuali = AttivitaCorrente.ListaEsercizi.FirstOrDefault(x => x.Anno == Esercizio);
                }
            }
            else
            {
                // With no activity, or with an activity whose Id is 0, an empty data object takes
                // the place of the yearly data.
                DatiAnnuali = new Aziendeattivitadatiannuali();
                Esercizio = CalcoloEsercizio();
            }
        }

        /// <summary>
        /// Needs a non-null AttivitaCorrente. It loads the entries for the activity and year, fills
        /// in their account and partita descriptions, and then works out the three flags. If no
        /// rateo row exists, Contab is disabled and both undo commands are enabled. If rows exist
        /// and none is posted, all three flags are false, which enables Calcolo and Contab. If any
        /// row is posted, all three flags are true, which leaves only the two undo commands
        /// enabled.
        /// </summary>
        internal void CaricaDati()
        {
            ListaPNRateiRisconti = MovimentiContabili.LeggiRateiRisconti(AttivitaCorrente.Id, Esercizio);

            swCalcolo = false;
            swContab = false;
            swCancella = false;
            
            Boolean sw = false;

            foreach (PrimaNotaRateirisconti item in ListaPNRateiRisconti)
            {
                // Types C, F and S are looked up in the clients-suppliers list and type G in the
                // sub-accounts list. First throws if the Id is missing. Any other type leaves the
                // description unchanged.
                switch (item.TipoConto)
                {
                    case "C":
                    case "F":
                    case "S":
                        item.DescrizioneConto = ListaClientiFornitori.First(x => x.Id == item.IdScheda).RagionprineVane;
                        break;
                    case "G":
                        item.DescrizioneConto = ListaSottoconti.First(x => x.Id == item.IdScheda).Descrizione;
                        break;
                }

                switch (item.TipoPartita)
                {
                    case "C":
                    case "F":
                    case "S":
                        item.DescrizionePartita = ListaClientiFornitori.First(x => x.Id == item.IdPartita).RagionprineVane;
                        break;
                    case "G":
                        item.DescrizionePartita = ListaSottoconti.First(x => x.Id == item.IdPartita).Descrizione;
                        break;
                }

                // Any rateo row at all sets sw. A row with a non-zero IdPrimaNota, which is what
                // ContabilizzazioneRateiRisconti writes, marks the entry set as posted.
                foreach (Rateirisconti item2 in item.ListaRateiRisconti)
                {
                    sw = true;
                    if (!item2.IdPrimaNota.IsNullOrZero())
                    {
                        swContab = true;
                        swCalcolo = true;
                        swCancella = true;
                    }
                }
            }

            if (!sw)
            {
                    swContab = true;
                    swCancella = true;
            }

        }

        /// <summary>
        /// The whole list goes to the library call. The end message appears whatever the result.
        /// Only a true result clears swCancella and swContab, which enables posting and disables
        /// undoing the calculation, while swCalcolo is left as it was.
        /// </summary>
        internal void CalcoloRateiRisconti()
        {
            bool sw = MovimentiContabili.CalcoloRateiRisconti(ListaPNRateiRisconti, true, true);
            MessageBox.Show("Fine calcolo", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            if (sw)
            {
                swCancella = false;
                swContab = false;
            }
        }
        internal void CancellaCalcoloRateiRisconti()
        {
            // The default button is No, so pressing Enter on the question does not delete
            // anything.
            if (MessageBox.Show("Confermi la cancellazione del calcolo", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
            {
                foreach (PrimaNotaRateirisconti item in ListaPNRateiRisconti)
                {
                    foreach (Rateirisconti item2 in item.ListaRateiRisconti)
                    {
                        // Deletes each stored rateo row. It does not check whether the row was
                        // already posted.
                        MovimentiContabili.CancellaRateoRisconto(item2);
                    }
                    // The collection is replaced only after the inner foreach has finished,
                    // because changing it while enumerating it would throw.
                    item.ListaRateiRisconti = new ObservableCollection<Rateirisconti>();
                }

                // This leaves the same flag state that CaricaDati gives when no rateo rows exist.
                swCancella = true;
                swContab = true;

                MessageBox.Show("Fine cancellazione calcolo", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            }
        }
        /// <summary>
        /// The dialog edits PNRateiRisconti through this view model. Only an explicit false result
        /// skips the save, so a dialog closed with a null result still saves.
        /// </summary>
        internal void ModificaTestata()
        {
            WPFRateiRisconti window = new WPFRateiRisconti(this);
            window.ShowDialog();
            if (window.DialogResult.HasValue && !window.DialogResult.Value) return;
            provider.AggiornaConto(PNRateiRisconti);
        }
        /// <summary>
        /// Works like ModificaTestata, but for the amount of the selected RateiRisconti row.
        /// </summary>
        internal void ModificaImporto()
        {
            WPFRateiRiscontiImporto window = new WPFRateiRiscontiImporto(this);
            window.ShowDialog();
            if (window.DialogResult.HasValue && !window.DialogResult.Value) return;
            provider.AggiornaImporto(this.RateiRisconti);
        }

        /// <summary>
        /// Builds one print row for each rateo row, copying the document data and descriptions from
        /// the parent entry and the computed amount from the row itself. It then opens the report
        /// as a modal window.
        /// </summary>
        internal void StampaRateiRisconti()
        {

            ObservableCollection<ListaStampa> listastampe = new ObservableCollection<ListaStampa>();
            foreach (PrimaNotaRateirisconti item in ListaPNRateiRisconti)
            {
                foreach (Rateirisconti item2 in item.ListaRateiRisconti)
                {
                    ListaStampa stampa = new ListaStampa();
                    // The four codes map to a type and a side. For example, RISP gives Risconto
                    // and Passivo. Any other code leaves both fields null.
                    switch (item2.TipoRateoRisconto)
                    {
                        case "RATA":                            
                            stampa.Tipo = "Rateo";
                            stampa.AttivoPassivo = "Attivo";
                            break;
                        case "RATP":
                            stampa.Tipo = "Rateo";
                            stampa.AttivoPassivo = "Passivo";
                            break;
                        case "RISA":
                            stampa.Tipo = "Risconto";
                            stampa.AttivoPassivo = "Attivo";
                            break;
                        case "RISP":
                            stampa.Tipo = "Risconto";
                            stampa.AttivoPassivo = "Passivo";
                            break;
                    }
                    stampa.DataInizio = item.DataInizioRateo;
                    stampa.DataFine = item.DataFineRateo;
                    stampa.RagionprineVane = item.DescrizionePartita;
                    stampa.DataDocumento = item.DataDocumento;
                    stampa.NumeroDocumento = item.NumeroDocumento;
                    stampa.ImportoDocumento = item.Importo;
                    stampa.Importo = item2.ImportoCalcolo;
                    stampa.DescrizioneConto = item.DescrizioneConto;
                    listastampe.Add(stampa);
                }
            }
            // Sorts by type and then by side with ordinal string order, so Rateo comes before
            // Risconto and Attivo before Passivo. Null values sort first.
            listastampe = new ObservableCollection<ListaStampa>(listastampe.OrderBy(t => t.Tipo).ThenBy(a => a.AttivoPassivo));

            List<Main.ParametriReport> listaparametri = new List<Main.ParametriReport>();
            Main.ParametriReport parametri = new Main.ParametriReport();
            parametri.Nome = "RagionprineVaneAzienda";
            parametri.Valore = AziendaCorrente.RagionprineVane;
            listaparametri.Add(parametri);
            parametri = new Main.ParametriReport();
            parametri.Nome = "Esercizio";
            // The "0000" format pads to four digits. For example, 987 becomes "0987".
            parametri.Valore = Esercizio.ToString("0000");
            listaparametri.Add(parametri);

            // Passes the dataset name, the rows, the RDLC layout file and the parameters to the
            // report viewer. ShowDialog blocks until the viewer closes.
            Main.ElsatixRepo print = new Main.ElsatixRepo("RateiRisconti", listastampe, "RateiRisconti.rdlc", listaparametri);
            print.ShowDialog();

        }

        /// <summary>
        /// After a confirmation that defaults to No, it posts each rateo row through the causale
        /// model. Entries flagged swRateoRiscontoNoContabilita are skipped. A row is also skipped,
        /// and keeps no IdPrimaNota, when its code has no model row or the model row has no
        /// account. In combined mode the header is created before the loop, even if no row is
        /// posted in the end.
        /// </summary>
        internal void ContabilizzazioneRateiRisconti()
        {
            if (MessageBox.Show("Confermi la contabilizzazione dei ratei/risconti?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
            {
                Primanota PN = new Primanota();
                Modellicontabiliconti contomodello = new Modellicontabiliconti();
                // With the combined flag set, one header dated 31 December of the year is created
                // before the loop, and every item adds bridator rows to it. Otherwise a new header is
                // made per item inside the loop.
                if (DgContabilita.swRateiRiscontoCumulativa == true)
                    PN = this.CreaTestataPN(Esercizio, new DateTime(Esercizio, 12, 31));
                // In non-combined mode a new header is created inside the inner loop, so each
                // posted rateo row gets its own header, and an entry with two rows gives two
                // headers.
                foreach (PrimaNotaRateirisconti item in ListaPNRateiRisconti)
                {
                    if (item.swRateoRiscontoNoContabilita == true) continue;

                    foreach (Rateirisconti item2 in item.ListaRateiRisconti)
                    {
                        // Reset for each row so that an unknown code cannot reuse the model row
                        // found for the previous rateo.
                        contomodello = null;
                        // Each code is matched to a model row type: RATA to R1, RATP to R2, RISA
                        // to R3 and RISP to R4.
                        switch (item2.TipoRateoRisconto)
                        {
                            case "RATA":
                                contomodello = ModelloCausale.ListaConti.FirstOrDefault(x => x.TipoRigo == "R1");
                                break;
                            case "RATP":
                                contomodello = ModelloCausale.ListaConti.FirstOrDefault(x => x.TipoRigo == "R2");
                                break;
                            case "RISA":
                                contomodello = ModelloCausale.ListaConti.FirstOrDefault(x => x.TipoRigo == "R3");
                                break;
                            case "RISP":
                                contomodello = ModelloCausale.ListaConti.FirstOrDefault(x => x.TipoRigo == "R4");
                                break;
                        }
                        if (contomodello != null)
                        {
                            if (!contomodello.IdScheda.IsNullOrZero())
                            {
                                // Null counts as "not combined" here, the same as false. Each item
                                // that has a model account gets bridator own header.
                                if (DgContabilita.swRateiRiscontoCumulativa == false || DgContabilita.swRateiRiscontoCumulativa == null)
                                    PN = this.CreaTestataPN(Esercizio, new DateTime(Esercizio, 12, 31));

                                // The template row takes the amount on bridator own side, and the
                                // item's account takes it on the opposite side, so each pair
                                // balances. Math.Abs makes a negative computed amount post as
                                // positive. For example, -120 becomes 120 debit on one row and 120
                                // credit on the other.
                                if (contomodello.Segno == "D")
                                    ScriviPNC(PN, contomodello.TipoConto, contomodello.IdScheda.Value, CausaleCorrente, Math.Abs(item2.ImportoCalcolo), 0, contomodello.Segno);
                                else
                                    ScriviPNC(PN, contomodello.TipoConto, contomodello.IdScheda.Value, CausaleCorrente, 0, Math.Abs(item2.ImportoCalcolo), contomodello.Segno);

                                if (contomodello.Segno == "A")
                                    ScriviPNC(PN, "G", item.IdScheda, CausaleCorrente, Math.Abs(item2.ImportoCalcolo), 0, "D");
                                else
                                    ScriviPNC(PN, "G", item.IdScheda, CausaleCorrente, 0, Math.Abs(item2.ImportoCalcolo), "A");

                                // CaricaDati reads this link to detect the posted state, and
                                // CancellaContabilizzazioneRateiRisconti uses it to find the
                                // header to delete. In combined mode every posted row gets the
                                // same Id.
                                item2.IdPrimaNota = PN.Id;
                                MovimentiContabili.AggiornaRateiRisconti(item2);
                            }
                        }
                    }
                }
                // Sets the posted state for the whole screen, even when some rows were skipped.
                swCalcolo = true;
                swCancella = true;
                swContab = true;
                MessageBox.Show("Fine contabilizazione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            }
        }

        /// <summary>
        /// Creates and saves a header before any row is written to it. The document date is the
        /// same as the registration date, and the registration number comes from the "PN" counter
        /// for the company, activity and year. ScriviPNC and the rateo link then read PN.Id. This
        /// needs CausaleCorrente, which the command checks guarantee.
        /// </summary>
        private Primanota CreaTestataPN(int esercizio, DateTime dataregistrazione)
        {
            Primanota PN = new Primanota();
            PN.ListaConti = new ObservableCollection<Primanotaconti>();
            PN.ListaIva = new ObservableCollection<Primanotaiva>();
            PN.IdAzienda =(short) AziendaCorrente.Id;
            PN.IdAttivita = AttivitaCorrente.Id;
            PN.Esercizio = esercizio;
            PN.DataRegistrazione = dataregistrazione;
            PN.NumeroRegistrazione = Libreria.Varie.GetNumerazione("PN", AziendaCorrente.Codice, AttivitaCorrente.Codice,PN.Esercizio,0,"",true);
            PN.IdCausaleContabile = CausaleCorrente.Id;
            PN.DataDocumento = dataregistrazione;
            MovimentiContabili.AggiornaPN(PN);
            return PN;
        }
        /// <summary>
        /// Writes one side of a posting pair. In combined mode it reuses the header's row that has
        /// the same IdScheda and segno, so repeated accounts merge into one row. TipoConto is not
        /// part of that match. Otherwise it always appends a new row.
        /// </summary>
        public void ScriviPNC(Primanota PN, string tipoconto, int idscheda,Causalicontabili causale, decimal? dare, decimal? avere, string segno)
        {
            Primanotaconti PNConto = new Primanotaconti();

            Int32 rigo=0;

            // CUMULATIVA
            if (DgContabilita.swRateiRiscontoCumulativa == true)
            {
                PNConto = PN.ListaConti.FirstOrDefault(x => x.IdScheda == idscheda && x.SegnoCausale == segno);
                if (PNConto == null)
                {
                    PNConto = new Primanotaconti();
                    rigo = 0;
                    // New rows are numbered one past the highest existing Rigo. For example, with
                    // rows 1, 2 and 5, the next row gets 6, and the first row of an empty header
                    // gets 1.
                    if (PN.ListaConti.Count != 0) rigo = PN.ListaConti.OrderByDescending(o => o.Rigo).First().Rigo;
                    rigo++;
                    PNConto.IdPrimaNota = PN.Id;
                    PNConto.Rigo = rigo;
                    PN.ListaConti.Add(PNConto);
                }
            }
            // NO CUMULATIVA
            else
            {
                rigo = 0;
                if (PN.ListaConti.Count != 0) rigo = PN.ListaConti.OrderByDescending(o => o.Rigo).First().Rigo;
                rigo++;
                PNConto.IdPrimaNota = PN.Id;
                PNConto.Rigo = rigo;
                PN.ListaConti.Add(PNConto);
            }

            PNConto.TipoConto = tipoconto;
            PNConto.IdScheda = idscheda;
            // The current DescrizioneRigo is passed in, so a reused row builds its text from what
            // it already has. The extra description settings come from the causale.
            PNConto.DescrizioneRigo = MovimentiContabili.CalcoloDescrizione(PN, string.Empty, PNConto.DescrizioneRigo, causale.DescrizioneAggiuntivaRigoTipo,causale.DescrizioneAggiuntivaRigoDescrizione, causale.DescrizioneAggiuntivaRigoDescr1,causale.DescrizioneAggiuntivaRigoTipo1, causale.DescrizioneAggiuntivaRigoDescr2, causale.DescrizioneAggiuntivaRigoTipo2);
            
            // The new debit and credit are combined with any amount the row already holds, which
            // matters when a combined row is reused.
            PNConto.ImportoDare = FunzioniNumeriche.AggiungiValore(PNConto.ImportoDare, dare);
            PNConto.ImportoAvere = FunzioniNumeriche.AggiungiValore(PNConto.ImportoAvere, avere);
            PNConto.SegnoCausale = segno;            
            PNConto.swAnnullabile = true;
            // Each row is saved at once, so a header can end up with only some of its rows if an
            // exception happens later in the loop.
            MovimentiContabili.AggiornoSottoconto(PNConto);

        }
        /// <summary>
        /// After a confirmation that defaults to No, it clears and saves each rateo row's link. It
        /// then deletes the header that was posted for that row, or, in combined mode, one header
        /// after the loop.
        /// </summary>
        internal void CancellaContabilizzazioneRateiRisconti()
        {
            if (MessageBox.Show("Confermi la cancellazione della contabilizzazione dei ratei/risconti?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
            {
                Int32 idprimanota=0;
                foreach (PrimaNotaRateirisconti item in ListaPNRateiRisconti)
                {
                    foreach (Rateirisconti item2 in item.ListaRateiRisconti)
                    {
                        idprimanota = 0;
                        // Remembers the Id before clearing it, because the delete calls below need
                        // it after the link is saved as null.
                        if (!item2.IdPrimaNota.IsNullOrZero()) idprimanota = item2.IdPrimaNota.Value;
                        item2.IdPrimaNota = null;
                        MovimentiContabili.AggiornaRateiRisconti(item2);

                        // The && binds tighter than ||, so with the flag false the entry is
                        // deleted even when idprimanota is 0; the idprimanota != 0 test applies
                        // only when the flag is null. Each item's own entry is deleted right after
                        // bridator link is cleared.
                        if (DgContabilita.swRateiRiscontoCumulativa == false || DgContabilita.swRateiRiscontoCumulativa == null && idprimanota!=0)
                            MovimentiContabili.CancellaPN(idprimanota,false,0,0,null);
                    }
                }

                // In combined mode only the Id seen last is deleted, which is the Id from the last
                // rateo row visited. If that row had no link, the value is 0.
                if (DgContabilita.swRateiRiscontoCumulativa == true)
                    MovimentiContabili.CancellaPN(idprimanota, false, 0, 0, null);

                // All flags false is the unposted-but-computed state, which enables Calcolo and
                // Contab.
                swCalcolo = false;
                swCancella = false;
                swContab = false;
                MessageBox.Show("Fine cancellazione contabilizazione", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            }
        }

        /// <summary>
        /// Does nothing when no handler is attached.
        /// </summary>
        protected void OnPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        /// <summary>
        /// Hands the control stack to InfoPage.EsciPage to leave the screen.
        /// </summary>
        public void Esci()
        {
            InfoPage.EsciPage(ListaUC);
        }
    
    }
}
