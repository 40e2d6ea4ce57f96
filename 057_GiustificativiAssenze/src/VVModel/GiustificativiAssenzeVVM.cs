/*
 * Manages Giustificativiassenze records (each with an employment id, a start and end date and a
 * presence code) for the current company and month. It drives a list page, an edit page, a grid
 * page for creating records for many employees at once, and two printed reports. The constructor
 * sets the month and year in GGACorrente, which later queries and date checks use as the working
 * period. All data access goes through the GiustificativiAssenzeProvider given to the constructor.
 * Pages open and close through InfoPage on the ListaUC stack, and each grid cell is a reflected
 * per-day property of DipendentiMultipli whose image path records that cell's state.
 */
using Controlli;
using Controlli.Command;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Collections.ObjectModel;
using System.Windows;
using System.Windows.Controls;
using GestioneAnagrafica.DataAccess;
using Libreria;
using GiustificativiAssenze.Model;
using GiustificativiAssenze.DataAccess;
using System.Windows.Media;

namespace GiustificativiAssenze.VVModel
{
    public class GiustificativiAssenzeVVM : ZENRELORModel
    {

        #region Interfaccia


        #region COMMAND


        public DelegateCommand EsciCommand { get; private set; }
        public DelegateCommand ChiudiCommand { get; private set; }
        public DelegateCommand NuovoCommand { get; private set; }
        public DelegateCommand VisualizzaCommand { get; private set; }
        public DelegateCommand MultipliCommand { get; private set; }
        public DelegateCommand StampaCommand { get; private set; }
        public DelegateCommand CreaMultipliCommand { get; private set; }
        public DelegateCommand AggiornaCommand { get; private set; }
        public DelegateCommand CancellaCommand { get; private set; }
        public DelegateCommand StampaStampaCommand { get; private set; }
        public DelegateCommand ModuloSEACommand { get; private set; }

        #endregion


        #region GESTIONE_PAGINA

        /// <summary>
        /// Page stack shared with InfoPage; CreaMultipli reads its top with Peek and expects the
        /// multi-employee page there.
        /// </summary>
        public Stack<UserControl> ListaUC;

        #endregion


        #region GESTIONE_MODULO

        #region GESTIONE

        /// <summary>
        /// Holds the working filter: month, year, date range, company, selected employee, chosen
        /// presence codes and the totals string shown with the list.
        /// </summary>
        private GestioneGiustificativiAssenze ggacorrente;
        public GestioneGiustificativiAssenze GGACorrente
        {
            get { return ggacorrente; }
            set { ggacorrente = value; OnPropertyChanged("GGACorrente"); }
        }

        private GestioneAnagrafica.Model.Aziende aziendacorrente;
        public GestioneAnagrafica.Model.Aziende AziendaCorrente
        {
            get
            {
                return aziendacorrente;
            }
            // Null values are ignored, so the previous company and its loaded lists stay in place;
            // the constructor relies on this when no company matches the global id.
            set
            {
                if (value != null)
                {
                    // The field is set first because the next lines read it back through the
                    // getter to publish the id globally.
                    aziendacorrente = value;
                    Main.DataAccess.CambioAziendaProvider a = new Main.DataAccess.CambioAziendaProvider();
                    // The global company id is narrowed to short; AggiornaUtenti runs after it so
                    // the provider sees the new id.
                    InfoGlobali.IdAziendaCorrente = (short)AziendaCorrente.Id;
                    a.AggiornaUtenti();
                    OnPropertyChanged("AziendaCorrente");
                    // GGACorrente must already exist here, which is why the constructor creates it
                    // before assigning AziendaCorrente.
                    GGACorrente.Azienda = AziendaCorrente;
                    CaricaAttivita();
                    CaricaDipendenti();
                }
            }
        }
        private ObservableCollection<GestioneAnagrafica.Model.Aziende> listaaziende;
        public ObservableCollection<GestioneAnagrafica.Model.Aziende> ListaAziende
        {
            get
            {
                return listaaziende;
            }
            set
            {
                listaaziende = value;
                OnPropertyChanged("ListaAziende");
            }
        }

        private ObservableCollection<GestioneAnagrafica.Model.Attivita> listaattivita;
        public ObservableCollection<GestioneAnagrafica.Model.Attivita> ListaAttivita
        {
            get
            {
                return listaattivita;
            }
            set
            {
                listaattivita = value;
                OnPropertyChanged("ListaAttivita");
            }
        }

        /// <summary>
        /// Source list of presence codes loaded once in the constructor; the combo below is filled
        /// from Clone() of each entry.
        /// </summary>
        public ObservableCollection<Presenzecodici> ListaCodiciPresenza { get; set; }

        private ObservablePresenzecodiciList listacodicigestionecombo;
        /// <summary>
        /// Its items' IsSelected flags choose which presence codes StampaStampa and ModuloSea pass
        /// to the print query.
        /// </summary>
        public ObservablePresenzecodiciList ListaCodiciGestioneCombo
        {
            get
            {
                return listacodicigestionecombo;
            }
            set
            {
                listacodicigestionecombo = value;
                OnPropertyChanged("ListaCodiciGestioneCombo");
            }
        }

        #endregion


        #region GESTIONE_GIUSTIFICATIVIASSENZE

        private Giustificativiassenze giustificativiassenzecorrente;
        public Giustificativiassenze GiustificativiAssenzeCorrente
        {
            get { return giustificativiassenzecorrente; }
            set { giustificativiassenzecorrente = value; OnPropertyChanged("GiustificativiAssenzeCorrente"); }
        }


        private GiustificativiAssenzeProvider provider;
        private ObservableCollection<Giustificativiassenze> listagiustificativiassenze;
        public ObservableCollection<Giustificativiassenze> ListaGiustificativiAssenze
        {
            get
            {
                return listagiustificativiassenze;
            }
            set
            {
                listagiustificativiassenze = value;
                OnPropertyChanged("ListaGiustificativiAssenze");
            }
        }


        #endregion


        #region GESTIONE_MULTIPLI


        /// <summary>
        /// Employees of the current company for the working month, as loaded by CaricaDipendenti;
        /// the grid rows are built from this list.
        /// </summary>
        private ObservableCollection<Dipendenti> listadipendenti;
        public ObservableCollection<Dipendenti> ListaDipendenti
        {
            get { return listadipendenti; }
            set { listadipendenti = value; OnPropertyChanged("ListaDipendenti"); }
        }

        private GiustificativiAssenzeMultipli giustificativiassenzemultiplicorrente;
        public GiustificativiAssenzeMultipli GiustificativiAssenzeMultipliCorrente
        {
            get { return giustificativiassenzemultiplicorrente; }
            set { giustificativiassenzemultiplicorrente = value; OnPropertyChanged("GiustificativiAssenzeMultipliCorrente"); }
        }


        /// <summary>
        /// One row per employee on the multi-employee grid, with one set of reflected properties
        /// for each day of the month.
        /// </summary>
        private ObservableCollection<DipendentiMultipli> listadipendentimultipli;
        public ObservableCollection<DipendentiMultipli> ListaDipendentiMultipli
        {
            get { return listadipendentimultipli; }
            set { listadipendentimultipli = value; OnPropertyChanged("ListaDipendentiMultipli"); }
        }


        /// <summary>
        /// Pending days to create, one entry per employee and date; AggiornaListViewMultipli keeps
        /// it in step with the cells showing the ok image.
        /// </summary>
        private ObservableCollection<DipendentiMultipliCrea> listadipendentimultiplicrea;
        public ObservableCollection<DipendentiMultipliCrea> ListaDipendentiMultipliCrea
        {
            get { return listadipendentimultiplicrea; }
            set { listadipendentimultiplicrea = value; OnPropertyChanged("ListaDipendentiMultipliCrea"); }
        }


        /// <summary>
        /// Plain list of cost centres from the provider, used by StampaStampa to look up a centre's
        /// description.
        /// </summary>
        private ObservableCollection<CentriCosto> listacentricosto;
        public ObservableCollection<CentriCosto> ListaCentriCosto
        {
            get { return listacentricosto; }
            set { listacentricosto = value; OnPropertyChanged("ListaCentriCosto"); }
        }

        private ObservableCentriCostoList listacentricostocombo;
        /// <summary>
        /// Selectable copies of the cost centres; its CaricaListaDipendenti event rebuilds the grid
        /// rows.
        /// </summary>
        public ObservableCentriCostoList ListaCentriCostoCombo
        {
            get { return listacentricostocombo; }
            set { listacentricostocombo = value; OnPropertyChanged("ListaCentriCostoCombo"); }
        }

        #endregion

        #endregion


        #region GESTIONE_MODULOPAGE

        #region GESTIONE_MULTIPLI


        private bool isenabledcctipo;
        /// <summary>
        /// Bound enable flag; it is false while any pending day exists and true again once none
        /// remain or the grid is reset.
        /// </summary>
        public bool IsEnabledCCTipo
        {
            get { return isenabledcctipo; }
            set { isenabledcctipo = value; OnPropertyChanged("IsEnabledCCTipo"); }
        }


        #endregion

        #endregion

        #endregion


        #region Costruttore

        /// <summary>
        /// The steps run in order: the period is set up before the company is chosen, because the
        /// company setter loads employees for the month held in GGACorrente.
        /// </summary>
        public GiustificativiAssenzeVVM(GiustificativiAssenzeProvider provider)
        {
            this.provider = provider;


            #region MODULO


            // The final argument true is passed through to InfoGlobali.MeseAnnoCorrente, which
            // returns the working month and year.
            InfoGlobali.MeseAnnoCorrente(out int mese, out int anno, true);
            GGACorrente = new GestioneGiustificativiAssenze();
            GGACorrente.AnnoCorrente = anno;
            GGACorrente.MeseCorrente = mese;
            GGACorrente.DallaData = new DateTime(GGACorrente.AnnoCorrente, ggacorrente.MeseCorrente, 1);
            // First day of the next month minus one day gives the month's last day, so a February
            // in a leap year ends on the 29th.
            GGACorrente.AllaData = new DateTime(GGACorrente.AnnoCorrente, ggacorrente.MeseCorrente, 1).AddMonths(1).AddDays(-1);

            ListaAziende = RicercaAziendaProvider.GetAziende();
            // If no company has the global id, FirstOrDefault yields null and the setter leaves
            // activities and employees unloaded.
            AziendaCorrente = ListaAziende.FirstOrDefault(x => x.Id == InfoGlobali.IdAziendaCorrente);
            ListaCodiciPresenza = this.provider.CaricaCodiciPresenza();
            ListaCodiciGestioneCombo = new ObservablePresenzecodiciList();
            foreach (Presenzecodici itemcd in ListaCodiciPresenza) ListaCodiciGestioneCombo.Add((Presenzecodici)itemcd.Clone());

            #endregion


            #region GIUSTIFICATIVIASSENZE

            NuovoCommand = new DelegateCommand(o => Nuovo(), o => true);
            VisualizzaCommand = new DelegateCommand(o => CaricaGiustificativiAssenze(), o => true);
            MultipliCommand = new DelegateCommand(o => Multipli(), o => true);
            StampaCommand = new DelegateCommand(o => Stampa(), o => true);
            // Create stays disabled until a presence code is chosen and at least one day is
            // pending, as CanCreaMultipli checks.
            CreaMultipliCommand = new DelegateCommand(o => CreaMultipli(), o => CanCreaMultipli());
            ChiudiCommand = new DelegateCommand(o => ChiudiPage(), o => true);
            EsciCommand = new DelegateCommand(o => Esci(), o => true);
            // Save and delete are enabled by the record checks in the COMMAND_CANEXECUTE region.
            AggiornaCommand = new DelegateCommand(o => Aggiorna(), o => AbilitaAggiornaCommand());
            CancellaCommand = new DelegateCommand(o => Cancella(), o => AbilitaCancellaCommand());
            StampaStampaCommand = new DelegateCommand(o => StampaStampa(), o => true);
            ModuloSEACommand = new DelegateCommand(o => ModuloSea(), o => true);

            #endregion


            #region MODULO2

            ListaCentriCostoCombo = new ObservableCentriCostoList();
            // This subscription is on the first combo instance; CaricaCentriCosto replaces the
            // combo and subscribes again on the new one.
            ListaCentriCostoCombo.CaricaListaDipendenti += ListaCentriCostoCombo_CaricaListaDipendenti;

            #endregion
        }


        #endregion


        #region FUNZIONI

        #region AZIENDA_RELATA

        private void CaricaAttivita()
        {
            if (AziendaCorrente == null) return;
            // Loads the activities of the company just selected; nothing changes when no company
            // is set.
            ListaAttivita = provider.CaricaAttivita(AziendaCorrente);
        }

        private void CaricaDipendenti()
        {
            // A company with id 0 is skipped, so ListaDipendenti keeps its previous value.
            if (AziendaCorrente == null || AziendaCorrente.Id == 0) return;
            // InfoGlobali.DateMese returns the bounds of the working month, and the provider loads
            // the employees for that company and range.
            InfoGlobali.DateMese(GGACorrente.MeseCorrente, GGACorrente.AnnoCorrente, out DateTime dalla, out DateTime alla);
            ListaDipendenti = provider.CaricaDipendenti(AziendaCorrente.Id, dalla, alla);
        }

        #endregion


        #region GESTIONE_MULTIPLI


        /// <summary>
        /// Rebuilds the grid rows for the employees in the selected cost centres, or for all
        /// employees when none is selected, ordered by name.
        /// </summary>
        private void ListaCentriCostoCombo_CaricaListaDipendenti(object sender, EventArgs e)
        {
            ListaDipendentiMultipli = new ObservableCollection<DipendentiMultipli>();
            ObservableCollection<Dipendenti> listadip = new ObservableCollection<Dipendenti>();
            // Last day of the working month, which sets how many day cells each row gets.
            DateTime dataALLaFine = new DateTime(GGACorrente.AnnoCorrente, ggacorrente.MeseCorrente, 1).AddMonths(1).AddDays(-1);
            DateTime dataCorrente = new DateTime();
            if (ListaCentriCostoCombo.Where(z => z.IsSelected).Count() > 0)
            {
                foreach (CentriCosto recordcc in ListaCentriCostoCombo.Where(z => z.IsSelected))
                {
                    // An employee is kept when their IdCentroCosto equals a selected centre's Id.
                    foreach (Dipendenti recorddip in ListaDipendenti.Where(z => z.IdCentroCosto == recordcc.Id)) listadip.Add(recorddip);
                }
            }
            else
            {
                foreach (Dipendenti recorddip in ListaDipendenti) listadip.Add(recorddip);
            }
            foreach (Dipendenti itemdip in listadip.OrderBy(z => z.Nome)) CaricaDipendenteMultiplo(itemdip, dataCorrente, dataALLaFine);
        }


        #endregion

        #endregion


        #region COMMAND_CANEXECUTE

        /// <summary>
        /// Save needs a record tied to an employment (id not 0) with both dates and a presence
        /// code; any missing value disables the command.
        /// </summary>
        private bool AbilitaAggiornaCommand()
        {
            if (GiustificativiAssenzeCorrente == null) return false;
            bool swok = (GiustificativiAssenzeCorrente.IdRapportiLavoro != 0
                        && GiustificativiAssenzeCorrente.DataInizio != null
                        && GiustificativiAssenzeCorrente.DataFine != null
                        && GiustificativiAssenzeCorrente.CodicePresenza != null);
            if (!swok) return false;
            return true;
        }

        private bool AbilitaCancellaCommand()
        {
            if (ControlloCommand()) return true;
            return false;
        }

        private bool ControlloCommand()
        {
            // Delete is allowed only when a record is current and its swCancellabile flag is set.
            if (GiustificativiAssenzeCorrente == null || !GiustificativiAssenzeCorrente.swCancellabile) return false;
            return true;
        }



        #endregion


        #region COMMMAND_METODI


        #region GESTIONE_GIUSTIFICATIVI

        public void Nuovo()
        {
            GiustificativiAssenzeCorrente = new Giustificativiassenze();
            // A new record is pre-linked to the employee chosen in the filter, if any, so the save
            // check on IdRapportiLavoro can pass without picking one again.
            if (GGACorrente.Dipendente != null) GiustificativiAssenzeCorrente.IdRapportiLavoro = GGACorrente.Dipendente.Id;
            VediPageGestione();
        }


        public void Modifica(Giustificativiassenze item)
        {
            // Opens the edit page on this view model; the page edits whatever
            // GiustificativiAssenzeCorrente holds.
            VediPageGestione();
        }

        public void EsciPageGestione()
        {
            // The list is reloaded before the page closes, so the list page underneath shows the
            // saved or deleted change.
            CaricaGiustificativiAssenze();
            InfoPage.EsciPage(ListaUC);
        }

        public void VediPageGestione()
        {
            InfoPage.VediPage<UCGiustificativiAssenzeGestione>(ListaUC,this);
        }


        /// <summary>
        /// Checks run in order: start after end, start before the first of the working month, then
        /// overlap with existing records; each failure shows a message and keeps the page open.
        /// </summary>
        public void Aggiorna()
        {
            if (GiustificativiAssenzeCorrente.DataInizio > GiustificativiAssenzeCorrente.DataFine)
            {
                MessageBox.Show("Verificare i periodi.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                return;
            }
            if (GiustificativiAssenzeCorrente.DataInizio < new DateTime(GGACorrente.AnnoCorrente, ggacorrente.MeseCorrente, 1))
            {
                MessageBox.Show("Il periodo di inizio è inferiore alla data di inizio mese.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                return;
            }
            if (provider.CtrGiustificativoEsistente(GiustificativiAssenzeCorrente))
            {
                MessageBox.Show("Attenzione esistono già giustificativi che incidono in questo periodo.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                // Only with license value "740" may the user confirm and save despite an overlap;
                // under any other license an overlap blocks the save.
                if (InfoGlobali.LicenzaUso == "740")
                {
                    if (MessageBox.Show("Continuo l'inserimento?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No) return;
                }
                else return;
            }
            // When the provider reports failure the edit page stays open with the data as typed.
            if (!provider.Aggiorna(GiustificativiAssenzeCorrente)) return;
            EsciPageGestione();
        }

        public void Cancella()
        {
            // The default button is No, so accepting the dialog without choosing does not delete.
            if (MessageBox.Show("Confermi la cancellazione?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No) return;
            bool cancellacollegato = false;
            // A linked event exists only when IdCedoliniEventi is set; Cancel stops, Yes deletes
            // the event too, No deletes only this record.
            if (GiustificativiAssenzeCorrente.IdCedoliniEventi != null)
            {
                switch (MessageBox.Show("Cancello l'evento collegato?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNoCancel, MessageBoxImage.Question, MessageBoxResult.Yes))
                {
                    case MessageBoxResult.Cancel: return;
                    case MessageBoxResult.Yes: cancellacollegato = true; break;
                }
            }
            if (!provider.Cancella(GiustificativiAssenzeCorrente, cancellacollegato)) return;
            EsciPageGestione();
        }

        /// <summary>
        /// Reloads the records for the filter in GGACorrente and rebuilds the totals string shown
        /// with the list.
        /// </summary>
        internal void CaricaGiustificativiAssenze()
        {
            ListaGiustificativiAssenze = provider.CaricaGiustificativiAssenze(GGACorrente);
            GGACorrente.Totali = string.Empty;
            if (ListaGiustificativiAssenze.Count() > 0)
            {
                // Totals count distinct employments and sum Giorni; three records for two
                // employees with 2, 5 and 1 days give "G. 8 D.2". An empty list leaves Totali
                // empty.
                int dip = ListaGiustificativiAssenze.GroupBy(z => z.IdRapportiLavoro).Count();
                int giorni = ListaGiustificativiAssenze.Sum(z => z.Giorni);
                GGACorrente.Totali = "G. " + giorni.ToString() + " D." + dip.ToString();
            }

        }

        #endregion


        #region GESTIONE_MULTIPLI

        public void Multipli()
        {
            // Cost centres are loaded first because that call replaces the combo, then the grid is
            // reset before the page is shown.
            CaricaCentriCosto();
            MultipliInizializza();
            InfoPage.VediPage<UCGiustificativiAssenzeMultipli>(ListaUC,this);
        }

        private void MultipliInizializza()
        {
            // Records are reloaded first because CaricaDipendenteMultiplo marks existing absences
            // from ListaGiustificativiAssenze.
            CaricaGiustificativiAssenze();
            GiustificativiAssenzeMultipliCorrente = new GiustificativiAssenzeMultipli();
            // Resetting the pending list clears every unsaved selection on the grid.
            ListaDipendentiMultipliCrea = new ObservableCollection<DipendentiMultipliCrea>();
            ListaDipendentiMultipli = new ObservableCollection<DipendentiMultipli>();
            DateTime dataALLaFine = new DateTime(GGACorrente.AnnoCorrente, ggacorrente.MeseCorrente, 1).AddMonths(1).AddDays(-1);
            DateTime dataCorrente = new DateTime();
            foreach (Dipendenti itemdip in ListaDipendenti) CaricaDipendenteMultiplo(itemdip, dataCorrente, dataALLaFine);
            IsEnabledCCTipo = true;
        }

        /// <summary>
        /// Builds one grid row; the datacorrente argument is only a working variable and is
        /// overwritten for each day.
        /// </summary>
        private void CaricaDipendenteMultiplo(Dipendenti record, DateTime datacorrente, DateTime datafinemese)
        {
            DipendentiMultipli item = new DipendentiMultipli();
            item.IdRapportoLavoro = record.Id;
            item.RagionprineVane = record.Nome;
            // Runs from day 1 to the month's last day; for a 30-day month that is 30 passes,
            // naming properties Background01 to Background30 and so on.
            for (int giornocorrente = 1; giornocorrente < datafinemese.Day + 1; giornocorrente++)
            {
                datacorrente = new DateTime(GGACorrente.AnnoCorrente, ggacorrente.MeseCorrente, giornocorrente);
                // Days before hiring or after a set dismissal date get no values at all, so their
                // cells stay as the row type leaves them.
                if (record.DataAssunzione <= datacorrente && (record.DataLicenziamento == null || record.DataLicenziamento.Value >= datacorrente))
                {
                    item.GetType().GetProperty("Background" + giornocorrente.ToString("00")).SetValue(item, Brushes.Transparent, null);
                    // Sundays are painted red over the transparent background set just before.
                    if (datacorrente.DayOfWeek == DayOfWeek.Sunday) item.GetType().GetProperty("Background" + giornocorrente.ToString("00")).SetValue(item, Brushes.Red, null);
                    // The first record of this employment whose start and end dates include the
                    // day marks it as already absent.
                    Giustificativiassenze itemga = ListaGiustificativiAssenze.FirstOrDefault(z => z.IdRapportiLavoro == record.Id && datacorrente >= z.DataInizio && datacorrente <= z.DataFine);
                    if (itemga != null)
                    {
                        // The cancel image marks a day taken by an existing record;
                        // AggiornaListViewMultipli returns early on this image, so such days
                        // cannot be toggled.
                        item.GetType().GetProperty("swPresenza" + giornocorrente.ToString("00")).SetValue(item, "immagini/button_cancel.png", null);
                        // Tag holds the day number as text; GestioneDipendenteMultiplo converts it
                        // back to int when a single cell is clicked.
                        item.GetType().GetProperty("Tag" + giornocorrente.ToString("00")).SetValue(item, giornocorrente.ToString(), null);
                        string tooltip = item.RagionprineVane + Environment.NewLine + "Data " + datacorrente.ToShortDateString();
                        // The tooltip adds the code and description of the presence code of the
                        // matching record.
                        tooltip += Environment.NewLine + itemga.CodicePresenza.Codice + " " + itemga.CodicePresenza.Descrizione;
                        item.GetType().GetProperty("ToolTip" + giornocorrente.ToString("00")).SetValue(item, tooltip, null);
                    }
                    else
                    {
                        item.GetType().GetProperty("swPresenza" + giornocorrente.ToString("00")).SetValue(item, "immagini/vuoto.png", null);
                        item.GetType().GetProperty("Tag" + giornocorrente.ToString("00")).SetValue(item, giornocorrente.ToString(), null);
                        item.GetType().GetProperty("ToolTip" + giornocorrente.ToString("00")).SetValue(item, item.RagionprineVane + Environment.NewLine + "Data " + datacorrente.ToShortDateString(), null);
                    }
                }
            }
            ListaDipendentiMultipli.Add(item);
        }

        /// <summary>
        /// Applies a click on the grid. With no complete period set, only the clicked day (taken
        /// from the Tag) is toggled. With a full period set, every day in the period is toggled for
        /// the employee identified by ParametroAggiuntivo. The period must start no earlier than
        /// the first day of the month and end no later than bridator last day.
        /// </summary>
        public void GestioneDipendenteMultiplo(ImageZENRELOR item)
        {
            // The range checks run only when both period ends are set; with either missing, a
            // click toggles just the clicked day.
            if (!FunzioniNumeriche.IsNullOrZero(GiustificativiAssenzeMultipliCorrente.PeriodoDal) && !FunzioniNumeriche.IsNullOrZero(GiustificativiAssenzeMultipliCorrente.PeriodoAl))
            {
                if (GiustificativiAssenzeMultipliCorrente.PeriodoDal.Value > GiustificativiAssenzeMultipliCorrente.PeriodoAl.Value)
                {
                    MessageBox.Show("Verificare i periodi.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                    return;
                }
                if (GiustificativiAssenzeMultipliCorrente.PeriodoDal.Value < new DateTime(GGACorrente.AnnoCorrente, ggacorrente.MeseCorrente, 1))
                {
                    MessageBox.Show("Il periodo di inizio è inferiore alla data di inizio mese.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                    return;
                }
                // The end bound is one hour before the first of the next month, so a PeriodoAl at
                // midnight on the month's last day passes and any later day fails.
                DateTime dataalla = new DateTime(GGACorrente.AnnoCorrente, ggacorrente.MeseCorrente, 1).AddMonths(1);
                if (GiustificativiAssenzeMultipliCorrente.PeriodoAl.Value > dataalla.AddHours(-1))
                {
                    MessageBox.Show("Il periodo di fine è maggiore della data di fine mese.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
                    return;
                }
            }
            if (item != null)
            {
                if (item.ParametroAggiuntivo != null)
                {
                    // ParametroAggiuntivo carries the employment id of the clicked row and is cast
                    // straight to int.
                    DipendentiMultipli recorddip = ListaDipendentiMultipli.FirstOrDefault(z => z.IdRapportoLavoro == (int)item.ParametroAggiuntivo);
                    if (recorddip != null)
                    {
                        if (FunzioniNumeriche.IsNullOrZero(GiustificativiAssenzeMultipliCorrente.PeriodoDal) || FunzioniNumeriche.IsNullOrZero(GiustificativiAssenzeMultipliCorrente.PeriodoAl)) AggiornaListViewMultipli(recorddip, Convert.ToInt32(item.Tag));
                        else
                        {
                            // Each day of the period is toggled in turn; a day already on the ok
                            // image flips back to empty, so clicking twice with the same period
                            // undoes it.
                            for (DateTime giornocorrente = GiustificativiAssenzeMultipliCorrente.PeriodoDal.Value; giornocorrente <= GiustificativiAssenzeMultipliCorrente.PeriodoAl.Value; giornocorrente = giornocorrente.AddDays(1))
                            {
                                AggiornaListViewMultipli(recorddip, giornocorrente.Day);
                            }
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Toggles one day cell between the empty and ok images and adds or removes the matching
        /// pending entry, keeping the two in step.
        /// </summary>
        private void AggiornaListViewMultipli(DipendentiMultipli dip, int giorno)
        {
            DateTime data;
            object valore = dip.GetType().GetProperty("swPresenza" + giorno.ToString("00")).GetValue(dip, null);
            if (valore.ToString() == "immagini/button_cancel.png") return;
            // Without a presence code chosen, a message is shown and neither the cell nor the
            // pending list changes.
            if (GiustificativiAssenzeMultipliCorrente.CodicePresenza == null)
            {
                MessageBox.Show("Attenzione bisogna inserire un tipo.", InfoGlobali.TitoloMessaggio, MessageBoxButton.OK);
            }
            else
            {
                if (valore.ToString() == "immagini/button_ok.png")
                {
                    dip.GetType().GetProperty("swPresenza" + giorno.ToString("00")).SetValue(dip, "immagini/vuoto.png", null);
                }
                else dip.GetType().GetProperty("swPresenza" + giorno.ToString("00")).SetValue(dip, "immagini/button_ok.png", null);
                data = new DateTime(GGACorrente.AnnoCorrente, ggacorrente.MeseCorrente, giorno);
                // A pending entry is keyed by employment id and date; finding one means the cell
                // was ok and is now being cleared.
                var itemdc = ListaDipendentiMultipliCrea.FirstOrDefault(z => z.IdRapportoLavoro == dip.IdRapportoLavoro && z.Data == data);
                if (itemdc == null)
                {
                    itemdc = new DipendentiMultipliCrea();
                    itemdc.IdRapportoLavoro = dip.IdRapportoLavoro;
                    itemdc.Data = data;
                    ListaDipendentiMultipliCrea.Add(itemdc);
                }
                else ListaDipendentiMultipliCrea.Remove(itemdc);
                IsEnabledCCTipo = true;
                // While any day is pending the control bound to IsEnabledCCTipo is disabled; it
                // enables again when the last pending day is removed.
                if (ListaDipendentiMultipliCrea.Count() > 0) IsEnabledCCTipo = false;
            }
        }

        private void CreaMultipli()
        {
            // The confirm dialog reads the chosen code's Descrizione, and Yes is the default
            // button.
            if (MessageBox.Show("Confermi la creazione dell'evento multiplo" +
                Environment.NewLine + GiustificativiAssenzeMultipliCorrente.CodicePresenza.Descrizione, InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.Yes) == MessageBoxResult.No) return;
            Giustificativiassenze itemga = null;
            // Sorting by employment then date lets runs of consecutive days for one employee merge
            // into a single record.
            foreach (DipendentiMultipliCrea item in ListaDipendentiMultipliCrea.OrderBy(z => z.IdRapportoLavoro).ThenBy(z => z.Data))
            {
                if (itemga == null) itemga = new Giustificativiassenze();
                // The same employee on the day after the current end only stretches the record;
                // for days 3, 4 and 6 this gives one record from 3 to 4 and another for day 6.
                if (itemga.IdRapportiLavoro == item.IdRapportoLavoro && itemga.DataFine.AddDays(1) == item.Data)
                {
                    itemga.DataFine = item.Data;
                }
                else
                {
                    // A fresh record still has IdRapportiLavoro 0, so nothing is saved before the
                    // first run starts.
                    if (itemga.IdRapportiLavoro != 0)
                    {
                        provider.Aggiorna(itemga);
                        itemga = new Giustificativiassenze();
                    }
                    itemga.IdRapportiLavoro = item.IdRapportoLavoro;
                    itemga.IdPresenzeCodici = GiustificativiAssenzeMultipliCorrente.CodicePresenza.Id;
                    // Every created record gets the code and Ore chosen on the multi-employee
                    // page.
                    itemga.Ore = GiustificativiAssenzeMultipliCorrente.Ore;
                    itemga.DataInizio = item.Data;
                    itemga.DataFine = item.Data;
                }
            }
            // The last open run is saved after the loop, since the loop saves a run only when the
            // next one starts.
            if (itemga != null) provider.Aggiorna(itemga);
            // Resetting reloads records, so the new days show the cancel image and the pending
            // list is empty.
            MultipliInizializza();
            UCGiustificativiAssenzeMultipli itema = ListaUC.Peek() as UCGiustificativiAssenzeMultipli;
            // The top page's cost-centre combo text is set from ListaCentriCostoCombo.ToString()
            // after the reset.
            itema.cmbListaCentriCosto.Text = ListaCentriCostoCombo.ToString();
        }

        private bool CanCreaMultipli()
        {
            if (GiustificativiAssenzeMultipliCorrente.CodicePresenza == null) return false;
            if (ListaDipendentiMultipliCrea.Count() == 0) return false;
            return true;
        }


        #endregion


        #region GESTIONE_STAMPA

        public void Stampa()
        {
            CaricaCentriCosto();
            InfoPage.VediPage<UCGiustificativiAssenzeStampa>(ListaUC,this);
        }

        /// <summary>
        /// Replaces both cost-centre lists; the event handler must be attached to each new combo
        /// instance, or cost-centre selection would stop rebuilding the grid rows.
        /// </summary>
        private void CaricaCentriCosto()
        {
            ListaCentriCosto = new ObservableCollection<CentriCosto>();
            ListaCentriCostoCombo = new ObservableCentriCostoList();
            ListaCentriCostoCombo.CaricaListaDipendenti += ListaCentriCostoCombo_CaricaListaDipendenti;
            ListaCentriCosto = provider.CaricaCentriCosto();
            // The combo holds Clone() of each centre, while ListaCentriCosto keeps the provider's
            // objects for description lookups.
            foreach (CentriCosto itemcdc in ListaCentriCosto) ListaCentriCostoCombo.Add((CentriCosto)itemcdc.Clone());
        }

        public void StampaStampa()
        {
            List<Main.ParametriReport> listarpt = new List<Main.ParametriReport>();
            Main.ParametriReport rpt = new Main.ParametriReport();
            rpt.Nome = "Intestazione";
            // The report title shows the DallaData to AllaData range from GGACorrente.
            rpt.Valore = "Giustificativi assenze dal " + GGACorrente.DallaData.ToShortDateString() + " al " + GGACorrente.AllaData.ToShortDateString();
            listarpt.Add(rpt);

            GGACorrente.ListaIdCodiciPresenza = new List<int>();
            // The ids of the presence codes ticked in the combo go into the filter before the
            // print data is loaded.
            foreach (var item in ListaCodiciGestioneCombo.Where(z => z.IsSelected)) GGACorrente.ListaIdCodiciPresenza.Add(item.Id);
            ObservableCollection<GiustificativiAssenzeStampa> listagiustificativoassenze = provider.CaricaGiustificativiAssenzeStampa(GGACorrente);
            // When all cost centres are not requested, every record is put under cost centre 1, so
            // the report prints one group for the whole company. Otherwise each record's header
            // names bridator own cost centre.
            if (!GGACorrente.swCentriCostoTutti)
            {
                foreach (GiustificativiAssenzeStampa record in listagiustificativoassenze)
                {
                    record.IdCentroCosto = 1;
                    record.Intestazione1 = "Azienda " + GGACorrente.Azienda.RagionprineVane;
                }
            }
            else
            {
                foreach (GiustificativiAssenzeStampa record in listagiustificativoassenze)
                {
                    record.Intestazione1 = "Azienda " + GGACorrente.Azienda.RagionprineVane;
                    // The description lookup uses ListaCentriCosto, which Stampa loads before
                    // opening the print page.
                    record.Intestazione1 += "   Centro costo " + ListaCentriCosto.FirstOrDefault(z => z.Id == record.IdCentroCosto).Descrizione;
                }
            }
            // The report is built from the loaded rows, the rdlc layout and the title parameter,
            // and ShowDialog shows it modally.
            Main.ElsatixRepo reportpaghe = new Main.ElsatixRepo("GiustificativiAssenze", listagiustificativoassenze, "GiustificativiAssenzeStampa.rdlc", listarpt);
            reportpaghe.ShowDialog();
        }


        /// <summary>
        /// Prints the monthly absence form. It asks for a date to print in the footer and stops if
        /// the dialog is cancelled or the date converts to DateTime.MinValue. License "1072" uses
        /// bridator own report layout.
        /// </summary>
        public void ModuloSea()
        {
            InputBox input = new InputBox("Imposta la data", TipoTexbox.date);
            input.ShowDialog();
            // Only an explicit false result stops here; the date is then converted from the input
            // value.
            if (input.DialogResult == false) return;
            DateTime dataallega = Convert.ToDateTime(input.Valore);
            if (dataallega == DateTime.MinValue) return;

            GGACorrente.ListaIdCodiciPresenza = new List<int>();
            // Same code filter as StampaStampa: only ticked presence codes are passed to the
            // query.
            foreach (var item in ListaCodiciGestioneCombo.Where(z => z.IsSelected)) GGACorrente.ListaIdCodiciPresenza.Add(item.Id);
            ObservableCollection<GiustificativiAssenzeStampa> listagiustificativoassenze = provider.CaricaGiustificativiAssenzeStampa(GGACorrente);

            List<Main.ParametriReport> listarpt = new List<Main.ParametriReport>();
            Main.ParametriReport rpt = new Main.ParametriReport();
            rpt.Nome = "Intestazione1";
            // First header: month name from InfoGlobali.DescrizioneMese followed by the working
            // year.
            rpt.Valore = InfoGlobali.DescrizioneMese(GGACorrente.MeseCorrente) + " dell'anno " + GGACorrente.AnnoCorrente.ToString();
            listarpt.Add(rpt);

            rpt = new Main.ParametriReport();
            rpt.Nome = "Intestazione3";
            // Third header: the day, month name and year taken from the date the user entered.
            rpt.Valore = "Sorrento, lì " + dataallega.Day.ToString() + " " + InfoGlobali.DescrizioneMese(dataallega.Month) + " " + dataallega.Year.ToString();
            listarpt.Add(rpt);
            Main.ElsatixRepo reportpaghe = null;
            if (InfoGlobali.LicenzaUso == "1072") reportpaghe = new Main.ElsatixRepo("GiustificativiAssenze", listagiustificativoassenze, "Modulo1072.rdlc", listarpt);
            else reportpaghe = new Main.ElsatixRepo("GiustificativiAssenze", listagiustificativoassenze, "Modulo.rdlc", listarpt);
            reportpaghe.ShowDialog();
        }


        #endregion


        #region ALTRO_COMANDI

        public void Esci()
        {
            // Closes the current page through InfoPage on the shared stack.
            InfoPage.EsciPage(ListaUC);
            System.Windows.Controls.UserControl item = ListaUC.Peek();
        }

        #endregion


        #region FUNZIONI

        private void ChiudiPage()
        {
            // Closes the whole module page by its name, unlike Esci which only leaves the current
            // page.
            InfoGlobali.ChiudiPagina("GiustificativiAssenze");
        }

        #endregion


        #endregion


    }
}
