/*
 * Drives a WPF attendance page: for a chosen month, company and activity it loads one row per
 * employee, draws a day-header grid with one 25-pixel column per day, and lets the user open a
 * single employee-day record in a detail page. From there, commands move between days, jump to a
 * date, delete, recalculate the day through GPCalcoloDatiVVM, reopen it, or close it by turning
 * the edited justification and increment rows into hour totals. Two providers share the work:
 * provider reads this module's data, while providercalcolodati supplies the schedule and
 * presence-code tables and saves records. GPDatiGiornalieriDipendenteCorrente is the state the
 * detail commands read, and ListaUC must be assigned before selections rebuild the grid or a
 * detail page opens. A database lock is taken on a record when it is opened for detail, and it is
 * released by Esci or when moving to another day.
 */
using Controlli.Command;
using GestioneAnagrafica;
using GPCalcoloDati.Model;
using GPVisualizzaDati.DataAccess;
using GPVisualizzaDati.Model;
using Libreria;
using LibreriaPaghe;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Media;
using System.Windows.Media.Imaging;
using System.Windows.Shapes;
using static Microsoft.EntityFrameworkCore.DbLoggerCategory.Database;
using Gpdatigiornalieri = GPVisualizzaDati.Model.Gpdatigiornalieri;
using Gpdatigiornalieridettaglio = GPCalcoloDati.Model.Gpdatigiornalieridettaglio;

namespace GPVisualizzaDati.VVModel
{
    /// <summary>
    /// View model of the page. OnPropertyChanged, which every setter calls, is not declared here
    /// and comes from the ZENRELORModel base.
    /// </summary>
    public class GPVisualizzaDatiVVM : Libreria.ZENRELORModel
    {
      
        /// <summary>
        /// Page stack that nothing in this class assigns, so it stays null until set from outside.
        /// Stack&lt;T&gt; enumerates from top to bottom, so LastOrDefault returns the control
        /// pushed first, not the top page; that control is the one cast to UCGPVisualizzaDati for
        /// grid rebuilds, while Peek returns the top.
        /// </summary>
        public Stack<UserControl> ListaUC;

        private GPVisualizzaDatiProvider provider;

        private GPCalcoloDati.DataAccess.GPCalcoloDatiProvider providercalcolodati;

        /// <summary>
        /// Month number from 1 to 12, used to build DateTime values in several methods; a value
        /// outside that range makes those constructors throw. Setting it only notifies; the grid is
        /// rebuilt only when CaricaGPDatiDipendenti is called.
        /// </summary>
        private int mesecorrente;
        public int MeseCorrente
        {
            get { return mesecorrente; }
            set
            {
                mesecorrente = value;
                OnPropertyChanged("MeseCorrente");
            }
        }

        /// <summary>
        /// Year paired with MeseCorrente; like the month, changing it does not reload anything by
        /// itself.
        /// </summary>
        private int annocorrente;
        public int AnnoCorrente
        {
            get { return annocorrente; }
            set
            {
                annocorrente = value;
                OnPropertyChanged("AnnoCorrente");
            }
        }

        private GPCalcoloDati.Model.Aziende aziendacorrente;
        public GPCalcoloDati.Model.Aziende AziendaCorrente
        {
            get { return aziendacorrente; }
            set
            {
                // Data is reloaded only when the company actually changes, and not to null.
                // Selecting a company loads bridator activities and, once the page stack exists,
                // rebuilds the employee grid.
                var tmp = aziendacorrente;
                aziendacorrente = value;
                if (tmp != aziendacorrente)
                {
                    if (aziendacorrente != null)
                    {
                        // LAttivita is replaced but AttivitaCorrente is left as it was, so the
                        // grid rebuilt on the next line still filters by the previously selected
                        // activity until a new one is chosen.
                        LAttivita = provider.CaricaAttivita(aziendacorrente.Id);
                        // The first-pushed control in ListaUC must be a UCGPVisualizzaDati, since
                        // the as-cast otherwise passes null and CaricaGPDatiDipendenti
                        // dereferences its argument at once.
                        if (ListaUC != null) CaricaGPDatiDipendenti(ListaUC.LastOrDefault() as UCGPVisualizzaDati);
                    }
                }
                aziendacorrente = value;
                OnPropertyChanged("AziendaCorrente");
            }
        }

        private GPVisualizzaDati.Model.AziendeAttivita attivitacorrente;
        public GPVisualizzaDati.Model.AziendeAttivita AttivitaCorrente
        {
            get { return attivitacorrente; }
            set
            {
                // Same change test as the company setter: the grid is rebuilt only when a
                // different, non-null activity is chosen and the page stack exists. Clearing the
                // activity to null keeps the current grid.
                var tmp = attivitacorrente;
                attivitacorrente = value;
                if (tmp != attivitacorrente)
                {
                    if (attivitacorrente != null)
                        if (ListaUC != null) CaricaGPDatiDipendenti(ListaUC.LastOrDefault() as UCGPVisualizzaDati);
                }
                OnPropertyChanged("AttivitaCorrente");
            }
        }

        /// <summary>
        /// Companies loaded once in the constructor; CaricaAzienda looks companies up here by Id.
        /// </summary>
        private ObservableCollection<GPCalcoloDati.Model.Aziende> laziende;
        public ObservableCollection<GPCalcoloDati.Model.Aziende> LAziende
        {
            get { return laziende; }
            set
            {
                laziende = value;
                OnPropertyChanged("LAziende");
            }
        }

        /// <summary>
        /// Activities of the current company, replaced on every company change and offered as
        /// choices for AttivitaCorrente.
        /// </summary>
        private ObservableCollection<GPVisualizzaDati.Model.AziendeAttivita> lattivita;
        public ObservableCollection<GPVisualizzaDati.Model.AziendeAttivita> LAttivita
        {
            get { return lattivita; }
            set
            {
                lattivita = value;
                OnPropertyChanged("LAttivita");
            }
        }

        /// <summary>
        /// Filter and context object handed to the provider. It carries year, month, company,
        /// activity and the first and last day of the month, which the day-navigation checks
        /// compare against.
        /// </summary>
        private GPVisualizzaDati.Model.GPVisualizzaDati gpvisualizzadaticorrente;

        /// <summary>
        /// contiene gpdatigiornalieri
        /// </summary>
        public GPVisualizzaDati.Model.GPVisualizzaDati GPVisualizzaDatiCorrente
        {
            get { return gpvisualizzadaticorrente; }
            set
            {
                gpvisualizzadaticorrente = value;
                OnPropertyChanged("GPVisualizzaDatiCorrente");
            }
        }

        /// <summary>
        /// Work-schedule codes loaded once. Records point into this list through IdGPCodiciOrario,
        /// and the FirstOrDefault lookups return the same instances, so changes made to
        /// GPCodiciOrarioCorrente are also seen through this list.
        /// </summary>
        private ObservableCollection<Gpcodiciorario> listagpcodiciorario;
        public ObservableCollection<Gpcodiciorario> ListaGPCodiciOrario
        {
            get { return listagpcodiciorario; }
            set
            {
                listagpcodiciorario = value;
                OnPropertyChanged("ListaGPCodiciOrario");
            }
        }

        /// <summary>
        /// Schedule of the open day; it is null for a new record that has no stored data. Ricalcola
        /// saves its Id into the record, and ChiudiGiornata compares its OreLavorate with the day's
        /// hours.
        /// </summary>
        private Gpcodiciorario gpcodiciorariocorrente;
        public Gpcodiciorario GPCodiciOrarioCorrente
        {
            get { return gpcodiciorariocorrente; }
            set
            {
                gpcodiciorariocorrente = value;
                OnPropertyChanged("GPCodiciOrarioCorrente");
            }
        }

        /// <summary>
        /// Presence codes looked up by Id to fill row descriptions in Ricalcola and the short
        /// Codice text in VediDettaglioDatiDipendente.
        /// </summary>
        private ObservableCollection<PresenzeCodici> listapresenzecodici;

        /// <summary>
        /// dati caricati all'avvio della maschera
        /// </summary>
        public ObservableCollection<PresenzeCodici> ListaPresenzeCodici
        {
            get { return listapresenzecodici; }
            set
            {
                listapresenzecodici = value;
                OnPropertyChanged("ListaPresenzeCodici");
            }
        }

        /// <summary>
        /// Employee rows bound to ListView1. The text filter is attached to the default collection
        /// view of the instance stored here, and WPF keeps one default view per collection, so a
        /// freshly loaded list starts unfiltered.
        /// </summary>
        private ObservableCollection<GPDatiDipendenti> listagpdatidipendenti;
        public ObservableCollection<GPDatiDipendenti> ListaGPDatiDipendenti
        {
            get { return listagpdatidipendenti; }
            set
            {
                listagpdatidipendenti = value;
                OnPropertyChanged("ListaGPDatiDipendenti");
            }
        }

        /// <summary>
        /// Daily record opened in the detail page. The enable checks of the navigation and delete
        /// commands read it, and Esci uses its Id to release the lock.
        /// </summary>
        private Gpdatigiornalieri gpdatigiornalieridipendentecorrente;
        public Gpdatigiornalieri GPDatiGiornalieriDipendenteCorrente
        {
            get { return gpdatigiornalieridipendentecorrente; }
            set
            {
                gpdatigiornalieridipendentecorrente = value;
                // Both lists are cleared first, so a null record or one with no detail rows leaves
                // them null rather than empty; ChiudiGiornata checks for null before iterating.
                ListaGPDatiGiornalieriMaggiorazioni = null;
                ListaGPDatiGiornalieriGiustificativi = null;
                if (value != null)
                    if (value.ListaGPDatiGiornalieriDettaglio != null)
                        if (value.ListaGPDatiGiornalieriDettaglio.Count() > 0)
                        {
                            // Rows are split by Tipo: M rows go to the increments list and G rows
                            // to the justifications list, while rows with any other Tipo appear in
                            // neither. For example, Tipo values M, G, M give two increments and
                            // one justification. The new collections hold the same row objects as
                            // the record.
                            ListaGPDatiGiornalieriMaggiorazioni = new ObservableCollection<Gpdatigiornalieridettaglio>(value.ListaGPDatiGiornalieriDettaglio.Where(z => z.Tipo == "M"));
                            ListaGPDatiGiornalieriGiustificativi = new ObservableCollection<Gpdatigiornalieridettaglio>(value.ListaGPDatiGiornalieriDettaglio.Where(z => z.Tipo == "G"));
                        }
                OnPropertyChanged("GPDatiGiornalieriDipendenteCorrente");
            }
        }

        /// <summary>
        /// Increment rows of the open day as edited in the detail page. ChiudiGiornata copies them
        /// back into the record's detail list and maps their hours to the overtime, festive and
        /// night fields.
        /// </summary>
        private ObservableCollection<Gpdatigiornalieridettaglio> listagpdatigiornalierimaggiorazioni;
        public ObservableCollection<Gpdatigiornalieridettaglio> ListaGPDatiGiornalieriMaggiorazioni
        {
            get { return listagpdatigiornalierimaggiorazioni; }
            set
            {
                listagpdatigiornalierimaggiorazioni = value;
                OnPropertyChanged("ListaGPDatiGiornalieriMaggiorazioni");
            }
        }

        /// <summary>
        /// Justification rows of the open day. ChiudiGiornata copies them back first and adds their
        /// hours to the absence total used in the schedule check.
        /// </summary>
        private ObservableCollection<Gpdatigiornalieridettaglio> listagpdatigiornalierigiustificativi;
        public ObservableCollection<Gpdatigiornalieridettaglio> ListaGPDatiGiornalieriGiustificativi
        {
            get { return listagpdatigiornalierigiustificativi; }
            set
            {
                listagpdatigiornalierigiustificativi = value;
                OnPropertyChanged("ListaGPDatiGiornalieriGiustificativi");
            }
        }

        /// <summary>
        /// Delay of 250 milliseconds passed to Defer each time the filter text changes to a
        /// non-empty value.
        /// </summary>
        private readonly TimeSpan searchDelay = TimeSpan.FromMilliseconds(250);
        /// <summary>
        /// Created on the first non-empty filter text and reused afterwards; the action it wraps
        /// applies ListaGPDatiDipendentiFiltroDati to the employee view.
        /// </summary>
        private GPVisualizzaDatiListViewDeferredAction deferredAction;

        private string descrizionegpvisualizzadatifiltro;
        public string DescrizioneGPVisualizzaDatiFiltro
        {
            get { return descrizionegpvisualizzadatifiltro; }
            set
            {
                descrizionegpvisualizzadatifiltro = value;
                OnPropertyChanged("DescrizioneGPVisualizzaDatiFiltro");
                // An empty or null value schedules nothing, so the view keeps the filter it last
                // received until the text becomes non-empty again.
                if (!string.IsNullOrEmpty(value))
                {
                    if (deferredAction == null)
                        deferredAction = GPVisualizzaDatiListViewDeferredAction.Create(() => ListaGPDatiDipendentiFiltroDati());
                    deferredAction.Defer(searchDelay);
                }
            }
        }

        /// <summary>
        /// Justification row selected in the detail page. It starts as an empty detail object, and
        /// Riapri resets it the same way.
        /// </summary>
        private Gpdatigiornalieridettaglio giustificativocorrente;
        public Gpdatigiornalieridettaglio GiustificativoCorrente
        {
            get { return giustificativocorrente; }
            set
            {
                giustificativocorrente = value;
                OnPropertyChanged("GiustificativoCorrente");
            }
        }

        /// <summary>
        /// Increment row selected in the detail page, initialised and reset like
        /// GiustificativoCorrente.
        /// </summary>
        private Gpdatigiornalieridettaglio maggiorazionecorrente;
        public Gpdatigiornalieridettaglio MaggiorazioneCorrente
        {
            get { return maggiorazionecorrente; }
            set
            {
                maggiorazionecorrente = value;
                OnPropertyChanged("MaggiorazioneCorrente");
            }
        }

        /// <summary>
        /// Day rows of one employee for the month, shown in WPFGPVisualizzaDatiDipendente.
        /// VediDettaglioDatiDipendente fills their justification and increment slot properties
        /// before the window opens.
        /// </summary>
        private ObservableCollection<GpdatigiornalieriPerDipendente> listadatidipendente;
        public ObservableCollection<GpdatigiornalieriPerDipendente> ListaDatiDipendente
        {
            get { return listadatidipendente; }
            set
            {
                listadatidipendente = value;
                OnPropertyChanged("ListaDatiDipendente");
            }
        }

        /// <summary>
        /// Row chosen in that window. When the window closes with true, its IdRapportiLavoro and
        /// DataOdierna are used to reload and open that day.
        /// </summary>
        private GpdatigiornalieriPerDipendente datidipendentecorrente;
        public GpdatigiornalieriPerDipendente DatiDipendenteCorrente
        {
            get { return datidipendentecorrente; }
            set
            {
                datidipendentecorrente = value;
                OnPropertyChanged("DatiDipendenteCorrente");
            }
        }

        /// <summary>
        /// Choice made in WSelezionaCodice. Its Campo holds the name of the record property that
        /// ChiudiGiornata sets by reflection, so it must be set whenever that dialog returns true.
        /// </summary>
        private CodiciMaggiorazioniDuplicati codicimaggiorazioniduplicaticorrente;
        public CodiciMaggiorazioniDuplicati CodiciMaggiorazioniDuplicatiCorrente
        {
            get { return codicimaggiorazioniduplicaticorrente; }
            set
            {
                codicimaggiorazioniduplicaticorrente = value;
                OnPropertyChanged("CodiciMaggiorazioniDuplicatiCorrente");
            }
        }

        /// <summary>
        /// Candidate hour fields for one increment row whose code matches more than one configured
        /// code; the list is rebuilt for each such row.
        /// </summary>
        private ObservableCollection<CodiciMaggiorazioniDuplicati> listacodicimaggiorazioniduplicati;
        public ObservableCollection<CodiciMaggiorazioniDuplicati> ListaCodiciMaggiorazioniDuplicati
        {
            get { return listacodicimaggiorazioniduplicati; }
            set
            {
                listacodicimaggiorazioniduplicati = value;
                OnPropertyChanged("ListaCodiciMaggiorazioniDuplicati");
            }
        }

        // chiude page
        public DelegateCommand ChiudiCommand { get; private set; }

        // esce sempre dall'applicazione
        public DelegateCommand EsciCommand { get; private set; }

        // comandi per data
        public DelegateCommand IndietroCommand { get; private set; }
        /// <summary>
        /// Back is disabled on the first day of the month and forward on the last; both are
        /// disabled while no daily record is open.
        /// </summary>
        public DelegateCommand AvantiCommand { get; private set; }

        // immagine
        public DelegateCommand ImageCommand { get; private set; }

        /// <summary>
        /// Delete is enabled only for a record already stored, that is, one with a non-zero Id.
        /// </summary>
        public DelegateCommand CancellaCommand { get; private set; }

        /// <summary>
        /// Recalculate is enabled while the record is flagged as an anomaly and reopen when it is
        /// not, so exactly one of the two is available for an open record.
        /// </summary>
        public DelegateCommand RicalcolaCommand { get; private set; }

        public DelegateCommand RiapriCommand { get; private set; }

        /// <summary>
        /// Closing the day is always enabled; ChiudiGiornata does its own checks and may stop on a
        /// prompt.
        /// </summary>
        public DelegateCommand ChiudiGiornataCommand { get; private set; }

        /// <summary>
        /// Sets month and year, loads companies, prepares the filter object, loads the schedule and
        /// presence-code tables, and then wires the commands. No company is selected here, so no
        /// employee grid is loaded until AziendaCorrente is set.
        /// </summary>
        public GPVisualizzaDatiVVM(GPVisualizzaDatiProvider provider)
        {
            this.provider = provider;

            #region Carica variabili

            // genera mesi ed anni
            Libreria.InfoGlobali.MeseAnnoCorrente(out var meseCorrente, out var annoCorrente, true);
            // The properties and the filter object start from the same month and year returned by
            // InfoGlobali.
            MeseCorrente = meseCorrente;
            AnnoCorrente = annoCorrente;

            LAziende = this.provider.CaricaAziende();

            #endregion

            #region Carica variabili GPVisualizzaDati

            // Only year and month are set here; Azienda, Attivita and the month bounds are filled
            // in by CaricaGPDatiDipendenti.
            GPVisualizzaDatiCorrente = new GPVisualizzaDati.Model.GPVisualizzaDati();
            GPVisualizzaDatiCorrente.AnnoCorrente = annoCorrente;
            GPVisualizzaDatiCorrente.MeseCorrente = meseCorrente;

            #endregion

            #region Carica tabelle 

            // Built here, unlike provider, which is passed in. Ricalcola later hands this same
            // instance to GPCalcoloDatiVVM.
            providercalcolodati = new GPCalcoloDati.DataAccess.GPCalcoloDatiProvider();
            ListaGPCodiciOrario = providercalcolodati.CaricaGPCodiciOrario();
            ListaPresenzeCodici = this.provider.CaricaPresenzeCodici();

            #endregion

            #region imposta i comandi per la GUI

            ChiudiCommand = new DelegateCommand(o => ChiudiPage(), o => true);
            EsciCommand = new DelegateCommand(o => Esci(), o => true);
            IndietroCommand = new DelegateCommand(o => Indietro(), o => CanIndietro());
            AvantiCommand = new DelegateCommand(o => Avanti(), o => CanAvanti());
            CancellaCommand = new DelegateCommand(o => Cancella(), o => CanCancella());
            RicalcolaCommand = new DelegateCommand(o => Ricalcola(), o => CanRicalcola());
            RiapriCommand = new DelegateCommand(o => Riapri(), o => CanRiapri());
            ChiudiGiornataCommand = new DelegateCommand(o => ChiudiGiornata(), o => true);

            #endregion

            // inizializza dati
            MaggiorazioneCorrente = new GPVisualizzaDati.Model.Gpdatigiornalieridettaglio();
            // Both selections start as empty detail objects of the GPVisualizzaDati model type
            // rather than null.
            GiustificativoCorrente = new GPVisualizzaDati.Model.Gpdatigiornalieridettaglio();
        }

        /// <summary>
        /// Opens the company search dialog and, on a selection, stores its Id and name only in
        /// InfoGlobali. AziendaCorrente is not changed here, so loading data needs a following call
        /// to CaricaAzienda.
        /// </summary>
        public void RicercaAziende()
        {
            var ra = new WPFRicercaAzienda();
            var sb = ra.ShowDialog();
            if (sb != null)
            {
                // The Id is cast to short; in the default unchecked context, a larger value keeps
                // only its low 16 bits.
                Libreria.InfoGlobali.IdAziendaCorrente = (short)sb.Id;
                Libreria.InfoGlobali.AziendaCorrente = sb.RagionprineVane;
            }
        }

        /// <summary>
        /// Selects the company with the given Id from LAziende. An Id not in the list yields null,
        /// which the AziendaCorrente setter stores without loading anything.
        /// </summary>
        public void CaricaAzienda(short idAzienda)
        {
            AziendaCorrente = LAziende.FirstOrDefault(z => z.Id == idAzienda);
        }

        /// <summary>
        /// Rebuilds the day-header grid on the given control and reloads the employee list for the
        /// current month, company and activity. The control must be non-null. Filter values are
        /// copied from the view-model properties before the provider call.
        /// </summary>
        public void CaricaGPDatiDipendenti(UCGPVisualizzaDati UC)
        {
            UC.grdtesta.Children.Clear();
          
            GPVisualizzaDatiCorrente.AnnoCorrente = AnnoCorrente;
            GPVisualizzaDatiCorrente.MeseCorrente = MeseCorrente;
            GPVisualizzaDatiCorrente.Azienda = AziendaCorrente;
            GPVisualizzaDatiCorrente.Attivita = AttivitaCorrente;
            ListaGPDatiDipendenti = provider.CaricaGPDatiDipendenti(GPVisualizzaDatiCorrente);

            // Month bounds: in February of a leap year, the start is day 1, AddMonths(1) gives 1
            // March and AddDays(-1) gives 29 February, so month lengths come out right.
            GPVisualizzaDatiCorrente.DataInizioMese = new DateTime(AnnoCorrente, MeseCorrente, 1);
            GPVisualizzaDatiCorrente.DataFineMese = GPVisualizzaDatiCorrente.DataInizioMese.AddMonths(1).AddDays(-1);

            // The name column of 155 pixels plus at most 31 day columns of 25 pixels take 930
            // pixels, which fits inside the fixed 1100-pixel width.
            UC.grdtesta.Width = 1100;
            UC.grdtesta.HorizontalAlignment = HorizontalAlignment.Left;
            UC.grdtesta.VerticalAlignment = VerticalAlignment.Top;
          
            // creo definizione righe
            var riga = new RowDefinition();
            // Row 0, 35 pixels high, holds the day headers; row 1 is 230 pixels high.
            riga.Height = new GridLength(35);
            UC.grdtesta.RowDefinitions.Add(riga);
            riga = new RowDefinition();
            riga.Height = new GridLength(230);
            UC.grdtesta.RowDefinitions.Add(riga);

            // creo definizione colonna per prima colonna per cao/resp
            var col = new ColumnDefinition();
            // Column 0, 155 pixels wide, gets no header from the loop below, so day N lands in
            // column N.
            col.Width = new GridLength(155);
            UC.grdtesta.ColumnDefinitions.Add(col);

            // The loop runs at most 31 times and adds a column before testing the month end, so a
            // short month gets one extra empty column. For a 30-day month, days 1 to 30 get
            // headers in columns 1 to 30, and the 31st pass adds column 31 and then stops.
            for (var giorni = 0; giorni < 31; giorni++)
            {
                var data = GPVisualizzaDatiCorrente.DataInizioMese.AddDays(giorni);
                CreaColonna(UC.grdtesta);
                if (data > GPVisualizzaDatiCorrente.DataFineMese)
                {
                    break;
                }
                // The day number is used as the header's column index, and DayOfWeek.ToString
                // gives the English enum name that AggiungiColumnHeader maps.
                AggiungiColumnHeader(UC.grdtesta, data.DayOfWeek.ToString(), data.Day);
            }

            // The list is bound directly to the ListView, replacing any earlier source.
            UC.ListView1.ItemsSource = ListaGPDatiDipendenti;

        }

        /// <summary>
        /// Appends one 25-pixel day column; grid columns are indexed in the order they are added.
        /// </summary>
        private void CreaColonna(Grid DynamicGrid)
        {
            var teamsColumn = new ColumnDefinition();
            teamsColumn.Width = new GridLength(25);
            DynamicGrid.ColumnDefinitions.Add(teamsColumn);
        }

        /// <summary>
        /// Appends one 25-pixel row to the grid.
        /// </summary>
        private void CreaRighe(Grid DynamicGrid)
        {
            var teamsColumn = new RowDefinition();
            teamsColumn.Height = new GridLength(25);
            DynamicGrid.RowDefinitions.Add(teamsColumn);
        }
        /// <summary>
        /// Adds a header cell in row 0 at column indice. Enum names from DayOfWeek.ToString do not
        /// depend on culture, so exactly one case matches and testo1 never keeps the English name.
        /// </summary>
        private void AggiungiColumnHeader(Grid DynamicGrid, string testo, int indice)
        {
            var testo1 = testo;
            var swDomenica = false;
            // The English day name from DayOfWeek.ToString is turned into a two-letter Italian
            // label. Sunday is also flagged so bridator header is drawn in red.
            switch (testo)
            {
                case "Sunday":
                    testo1 = "DO";
                    swDomenica = true;
                    break;

                case "Monday":
                    testo1 = "LU";
                    break;

                case "Tuesday":
                    testo1 = "MA";
                    break;

                case "Wednesday":
                    testo1 = "ME";
                    break;

                case "Thursday":
                    testo1 = "GI";
                    break;

                case "Friday":
                    testo1 = "VE";
                    break;

                case "Saturday":
                    testo1 = "SA";
                    break;
            }

            // The text is the label, a line break and the day as two digits, for example LU and
            // then 05 for a Monday the fifth. The empty tooltip means none is set.
            DynamicGrid.Children.Add(CreaInformazione(null, testo1 + Environment.NewLine + indice.ToString("00"), string.Empty, new SolidColorBrush(Colors.Black), swDomenica, 0, indice));
        }

        #region metodo contenuto ripetuto

        /// <summary>
        /// Builds one cell: a Grid holding a one-pixel black-bordered Rectangle and, when timbra is
        /// null, a bold 12-point TextBlock. With a non-null timbra, only the bordered rectangle is
        /// produced. The cell is placed through the attached Row and Column properties, so the
        /// caller only adds it to the grid's children.
        /// </summary>
        private Grid CreaInformazione(GPCalcoloDati.Model.Gpdatigiornalieri timbra, string testo, string tooltip, Brush colore, bool swdomenica, int riga, int colonna)
        {
            var teamsRectangleHeaderTitle = new Grid();

            var blackPen = new Rectangle();
            blackPen.StrokeThickness = 1.0;
            blackPen.Stroke = Brushes.Black;

            teamsRectangleHeaderTitle.Children.Add(blackPen);
            if (timbra == null)
            {
                var teamsNameHeader = new TextBlock();
                teamsNameHeader.Text = testo;
                teamsNameHeader.FontSize = 12;
                teamsNameHeader.FontWeight = FontWeights.Bold;
                teamsNameHeader.Foreground = colore;
                // Sunday text is red whatever colour was passed in.
                if (swdomenica) teamsNameHeader.Foreground = new SolidColorBrush(Colors.Red);

                teamsNameHeader.VerticalAlignment = VerticalAlignment.Top;
                teamsNameHeader.HorizontalAlignment = HorizontalAlignment.Center;
                // Column 0 is left aligned; every other column is centred.
                if (colonna == 0) teamsNameHeader.HorizontalAlignment = HorizontalAlignment.Left;
                if (tooltip != string.Empty) teamsNameHeader.ToolTip = tooltip;

                // An unset TextBlock Width and Height are NaN, the auto value, so the rectangle
                // sizes to the cell rather than to the text.
                blackPen.Width = teamsNameHeader.Width;
                blackPen.Height = teamsNameHeader.Height;

                teamsRectangleHeaderTitle.Children.Add(teamsNameHeader);
            }

            Grid.SetRow(teamsRectangleHeaderTitle, riga);
            Grid.SetColumn(teamsRectangleHeaderTitle, colonna);
            return teamsRectangleHeaderTitle;
        }

        #endregion

        /// <summary>
        /// Value converter that turns a relative image path string into a BitmapImage, for bindings
        /// that only flow from source to target.
        /// </summary>
        public class ImageConverter : IValueConverter
        {
            public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
            {
                try
                {
                    // BitmapImage reads UriSource only between BeginInit and EndInit, so the
                    // source must be set inside that bracket.
                    var src = new BitmapImage();
                    src.BeginInit();

                    var imageUri = value as String;
                    // The value must be a relative path string. A null or malformed value throws,
                    // and the catch returns UnsetValue so the binding falls back to bridator default.
                    // DecodePixelWidth and CacheOption are set after EndInit.
                    src.UriSource = new Uri(imageUri, UriKind.Relative);
                    src.EndInit();
                    src.DecodePixelWidth = 100;
                    src.CacheOption = BitmapCacheOption.OnLoad;

                    return src;
                }
                catch (Exception)
                {
                    return DependencyProperty.UnsetValue;
                }
            }

            /// <summary>
            /// Only source-to-target conversion is supported; any binding that writes back through
            /// this converter gets NotSupportedException.
            /// </summary>
            public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
            {
                throw new NotSupportedException();
            }
        }

        /// <summary>
        /// Opens one employee-day from a clicked grid image: Tag holds the day of the month,
        /// ParametroAggiuntivo the employment relation Id, and ToolTip the employee name. A stored
        /// record is checked for a lock, locked and opened. A day with no record gets an unsaved
        /// placeholder marked as an anomaly. Both cases push the detail page unless the stored
        /// record is already locked.
        /// </summary>
        public void VediDettaglioDati(ImageZENRELOR i)
        {
            if (i != null)
                if (i.ParametroAggiuntivo != null)
                {
                    // Tag must convert to a day that is valid for the current month. For example,
                    // Tag 12 with month 3 gives the twelfth of March, while 31 in a 30-day month
                    // throws.
                    var datacorrente = new DateTime(AnnoCorrente, MeseCorrente, Convert.ToInt32(i.Tag));
                    GPDatiGiornalieriDipendenteCorrente = provider.CaricaGPDatiGiornalieriDipendente((int)i.ParametroAggiuntivo, datacorrente);
                    if (GPDatiGiornalieriDipendenteCorrente != null)
                    {
                        // A locked record shows the lock information and stops before anything is
                        // locked or any page is shown.
                        if (Libreria.Lock.IsLocked("Gpdatigiornalieri", GPDatiGiornalieriDipendenteCorrente.Id) == Libreria.StatoLock.Locked)
                        {
                            MessageBox.Show(Libreria.Lock.InfoLock(), Libreria.InfoGlobali.TitoloMessaggio);
                            return;
                        }

                        Libreria.Lock.LockTable("Gpdatigiornalieri", GPDatiGiornalieriDipendenteCorrente.Id);
                        // The false passed here is undone by Esci, which passes true after
                        // releasing the lock.
                        Libreria.InfoGlobali.ChiudiPaginaAbilitaDisabilita(false);
                        GPCodiciOrarioCorrente = ListaGPCodiciOrario.FirstOrDefault(z => z.Id == GPDatiGiornalieriDipendenteCorrente.IdGPCodiciOrario);
                    }
                    else
                    {
                        // The placeholder has Id 0, so delete stays disabled and Esci skips the
                        // unlock. Its swAnomalia of true enables Ricalcola, and the status shows
                        // the cancel image.
                        GPDatiGiornalieriDipendenteCorrente = new Gpdatigiornalieri();
                        GPDatiGiornalieriDipendenteCorrente.IdRapportiLavoro = (int)i.ParametroAggiuntivo;
                        GPDatiGiornalieriDipendenteCorrente.RagionprineVane = (string)i.ToolTip;
                        GPDatiGiornalieriDipendenteCorrente.Giorno = Libreria.InfoGlobali.GiornoSettimana(datacorrente);
                        GPDatiGiornalieriDipendenteCorrente.DataOdierna = datacorrente;
                        GPDatiGiornalieriDipendenteCorrente.swAnomalia = true;
                        GPDatiGiornalieriDipendenteCorrente.Stato = "immagini/button_cancel.png";
                        GPCodiciOrarioCorrente = null;
                    }
                    // The detail page is shown with this view model, so it works on the record
                    // just prepared.
                    Libreria.InfoPage.VediPage<UCGPVisualizzaDatiDettaglio>(ListaUC, this);
                }
        }

        /// <summary>
        /// Returns false when no record is open and on the first day of the month shown in the
        /// grid.
        /// </summary>
        private bool CanIndietro()
        {
            if (GPDatiGiornalieriDipendenteCorrente == null) return false;
            return !(GPVisualizzaDatiCorrente.DataInizioMese == GPDatiGiornalieriDipendenteCorrente.DataOdierna);
        }

        private void Indietro()
        {
            AvantiIndietro(false);
        }

        /// <summary>
        /// Mirror of CanIndietro for the last day of the month.
        /// </summary>
        private bool CanAvanti()
        {
            if (GPDatiGiornalieriDipendenteCorrente == null) return false;
            return !(GPVisualizzaDatiCorrente.DataFineMese == GPDatiGiornalieriDipendenteCorrente.DataOdierna);
        }

        private void Avanti()
        {
            AvantiIndietro(true);
        }

        /// <summary>
        /// Avanti passes true and Indietro false; VaiAData passes null with a date to jump to it.
        /// The provider resolves which record comes next. The current record's lock is released
        /// first, and a record returned by the provider becomes current, has its schedule looked up
        /// and is locked.
        /// </summary>
        private void AvantiIndietro(bool? verso, DateTime? datagiornaliera = default)
        {
            Libreria.Lock.UnLockTable("Gpdatigiornalieri", GPDatiGiornalieriDipendenteCorrente.Id);
            var dw = provider.CaricaGPDatiGiornalieriDipendenteGiorno(GPDatiGiornalieriDipendenteCorrente, verso, datagiornaliera);
            if (dw != null)
            {
                GPDatiGiornalieriDipendenteCorrente = dw;
                GPCodiciOrarioCorrente = ListaGPCodiciOrario.FirstOrDefault(z => z.Id == GPDatiGiornalieriDipendenteCorrente.IdGPCodiciOrario);
                Libreria.Lock.LockTable("Gpdatigiornalieri", GPDatiGiornalieriDipendenteCorrente.Id);
            }
        }

        /// <summary>
        /// Asks for a date and jumps to it only if it lies within the month shown. A date outside
        /// it, for example the second day of the next month, is ignored without a message.
        /// </summary>
        public void VaiAData()
        {
            var ib = new Controlli.InputBox("Imposta la data", Controlli.TipoTexbox.Data);
            ib.ShowDialog();
            if (ib.DialogResult == false) return;
            var val = Convert.ToDateTime(ib.Valore);
            // A converted value equal to DateTime.MinValue is treated as no date.
            if (val == DateTime.MinValue) return;
            if (val >= GPVisualizzaDatiCorrente.DataInizioMese && val <= GPVisualizzaDatiCorrente.DataFineMese)
            {
                // The default of bool? is null, so the provider receives no direction, only the
                // date.
                AvantiIndietro(default, val);
            }
        }

        /// <summary>
        /// Only stored records, which have a non-zero Id, can be deleted.
        /// </summary>
        private bool CanCancella()
        {
            if (GPDatiGiornalieriDipendenteCorrente == null) return false;
            return GPDatiGiornalieriDipendenteCorrente.Id != 0;

        }

        /// <summary>
        /// Asks for confirmation with No as the default button, deletes the stored record by Id and
        /// leaves through Esci, which still sees the non-zero Id and releases the lock.
        /// </summary>
        private void Cancella()
        {
            if (MessageBox.Show("Confermi la cancellazione?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) ==
                MessageBoxResult.No) return;
            provider.CancellaGPDatiGiornalieri(GPDatiGiornalieriDipendenteCorrente.Id);
            Esci();
        }

        private bool CanRicalcola()
        {
            return GPDatiGiornalieriDipendenteCorrente.swAnomalia;
        }

        /// <summary>
        /// Recomputes the open day with the calculation view model and saves it. It fills the
        /// calculation parameters from the record's punches and schedule, and loads the month's
        /// absence justifications and the employee with its variant for that day. It then clears
        /// the record's computed times and hour totals, adds the fixed festive increment rows, runs
        /// CalcolaOreGiornata, refreshes both detail lists and stores the record.
        /// GPCodiciOrarioCorrente must be set, because both its Id and the object itself are used.
        /// </summary>
        private void Ricalcola()
        {
            var gpc = new GPCalcoloDati.VVModel.GPCalcoloDatiVVM(providercalcolodati);
            gpc.ParametriCalcoloCorrente = new GPCalcoloDati.Model.ParametriCalcolo();
            gpc.InizializzaGiornataParametriCalcoloCorrente();
            // TimeSpan(0, 23, 59, 59, 59) means zero days, 23 hours, 59 minutes, 59 seconds and 59
            // milliseconds.
            gpc.ParametriCalcoloCorrente.OraMezzanotte = new TimeSpan(0, 23, 59, 59, 59);
            gpc.ParametriCalcoloCorrente.DataOdierna = GPDatiGiornalieriDipendenteCorrente.DataOdierna;
            gpc.ParametriCalcoloCorrente.OraIngressoTimbratura1 = GPDatiGiornalieriDipendenteCorrente.OraIngressoTimbratura1;
            gpc.ParametriCalcoloCorrente.OraUscitaTimbratura1 = GPDatiGiornalieriDipendenteCorrente.OraUscitaTimbratura1;
            gpc.ParametriCalcoloCorrente.OraIngressoTimbratura2 = GPDatiGiornalieriDipendenteCorrente.OraIngressoTimbratura2;
            gpc.ParametriCalcoloCorrente.OraUscitaTimbratura2 = GPDatiGiornalieriDipendenteCorrente.OraUscitaTimbratura2;
            // TotaleTimbratureDGDatigiornalieri counts the non-empty punches, from 0 to 4; for
            // example, only the entry and exit of the first pair give 2.
            if (!GPDatiGiornalieriDipendenteCorrente.OraIngressoTimbratura1.IsNullOrZero()) gpc.ParametriCalcoloCorrente.TotaleTimbratureDGDatigiornalieri += 1;
            if (!GPDatiGiornalieriDipendenteCorrente.OraUscitaTimbratura1.IsNullOrZero()) gpc.ParametriCalcoloCorrente.TotaleTimbratureDGDatigiornalieri += 1;
            if (!GPDatiGiornalieriDipendenteCorrente.OraIngressoTimbratura2.IsNullOrZero()) gpc.ParametriCalcoloCorrente.TotaleTimbratureDGDatigiornalieri += 1;
            if (!GPDatiGiornalieriDipendenteCorrente.OraUscitaTimbratura2.IsNullOrZero()) gpc.ParametriCalcoloCorrente.TotaleTimbratureDGDatigiornalieri += 1;
            gpc.ParametriCalcoloCorrente.CodiceOrario = GPCodiciOrarioCorrente;
            // CodiceOrario is the same object as GPCodiciOrarioCorrente, which this class takes
            // from ListaGPCodiciOrario, so this writes the punch count into that shared schedule
            // entry.
            gpc.ParametriCalcoloCorrente.CodiceOrario.TotaleTimbrature = gpc.ParametriCalcoloCorrente.TotaleTimbratureDGDatigiornalieri;
            gpc.CalcolaTolleranzeArrotondamenti(gpc.ParametriCalcoloCorrente);

            // The absence justifications loaded cover the whole month, from day 1 to the last day,
            // computed as in CaricaGPDatiDipendenti.
            var dallaData = new DateTime(AnnoCorrente, MeseCorrente, 1);
            var allaData = new DateTime(AnnoCorrente, MeseCorrente, 1).AddMonths(1).AddDays(-1);
            gpc.ListaGiustificativiAssenze = providercalcolodati.CaricaGiustificativiAssenze(dallaData, allaData);

            // carico dipendenti e seleziono la variante --------------------------------------------------
            var filtro = new GPCalcoloDati.Model.GPCalcoloDati();
            // Filter for a single employee relation on the single day being recalculated; the
            // first match is taken.
            filtro.Azienda = new GPCalcoloDati.Model.Aziende();
            filtro.Azienda.Id = AziendaCorrente.Id;
            filtro.Dipendente = new GPCalcoloDati.Model.Dipendenti();
            filtro.Dipendente.IdRapportoLavoro = GPDatiGiornalieriDipendenteCorrente.IdRapportiLavoro;
            filtro.DallaData = GPDatiGiornalieriDipendenteCorrente.DataOdierna;
            filtro.AllaData = GPDatiGiornalieriDipendenteCorrente.DataOdierna;
            var dipe = providercalcolodati.CaricaDipendenti(filtro).FirstOrDefault();

            gpc.ParametriCalcoloCorrente.Dipendente = dipe;
            gpc.ParametriCalcoloCorrente.DipendenteVariante = gpc.CercaDipendentiVarianti(dipe, GPDatiGiornalieriDipendenteCorrente.DataOdierna);
            // The festive flag depends on the date and on the patron day from the employee
            // variant, so the variant must be found for that date.
            gpc.ParametriCalcoloCorrente.swFestiva = LibreriaPaghe.Varie.GiornoFestivo(gpc.ParametriCalcoloCorrente.DataOdierna, gpc.ParametriCalcoloCorrente.DipendenteVariante.GiornoPatrono);
            // The detail list is replaced with an empty one, so the rows previously on the record
            // are dropped and only rows added below or by the calculation remain.
            GPDatiGiornalieriDipendenteCorrente.ListaGPDatiGiornalieriDettaglio = new ObservableCollection<Gpdatigiornalieridettaglio>();
            // resetto variabili
            GPDatiGiornalieriDipendenteCorrente.OraIngressoCalcolata1 = TimeSpan.Zero;
            GPDatiGiornalieriDipendenteCorrente.OraIngressoCalcolata2 = TimeSpan.Zero;
            GPDatiGiornalieriDipendenteCorrente.OraUscitaCalcolata1 = TimeSpan.Zero;
            GPDatiGiornalieriDipendenteCorrente.OraUscitaCalcolata2 = TimeSpan.Zero;

            GPDatiGiornalieriDipendenteCorrente.OreLavorate = TimeSpan.Zero;
            GPDatiGiornalieriDipendenteCorrente.OreAssenza = TimeSpan.Zero;
            GPDatiGiornalieriDipendenteCorrente.OreStraordinario = TimeSpan.Zero;
            GPDatiGiornalieriDipendenteCorrente.OreLavorate = TimeSpan.Zero;
            GPDatiGiornalieriDipendenteCorrente.OreFestive = TimeSpan.Zero;
            GPDatiGiornalieriDipendenteCorrente.OreNotturnoFestive = TimeSpan.Zero;
            GPDatiGiornalieriDipendenteCorrente.OreStraordinarioFestive = TimeSpan.Zero;
            GPDatiGiornalieriDipendenteCorrente.OreStraordinarioFestiveNotturno = TimeSpan.Zero;
            GPDatiGiornalieriDipendenteCorrente.OreStraordinarioNotturno = TimeSpan.Zero;
            GPDatiGiornalieriDipendenteCorrente.OreNotturno = TimeSpan.Zero;
            GPDatiGiornalieriDipendenteCorrente.OreStraordinarioSuccessivo = TimeSpan.Zero;
            GPDatiGiornalieriDipendenteCorrente.OreStraordinarioSabato = TimeSpan.Zero;
            GPDatiGiornalieriDipendenteCorrente.OreStraordinarioNotturnoSuccessivo = TimeSpan.Zero;
            GPDatiGiornalieriDipendenteCorrente.OreStraordinarioSabatoSuccessivo = TimeSpan.Zero;
            // The record is pointed at the schedule selected on the detail page, so changing that
            // selection before recalculating changes the stored schedule.
            GPDatiGiornalieriDipendenteCorrente.IdGPCodiciOrario = GPCodiciOrarioCorrente.Id;
            // Each calculated time that the parameter setup left empty falls back to the matching
            // raw punch, when that punch exists.
            if (gpc.ParametriCalcoloCorrente.OraIngressoCalcolata1.IsNullOrZero() && !GPDatiGiornalieriDipendenteCorrente.OraIngressoTimbratura1.IsNullOrZero())
                gpc.ParametriCalcoloCorrente.OraIngressoCalcolata1 = GPDatiGiornalieriDipendenteCorrente.OraIngressoTimbratura1;

            if (gpc.ParametriCalcoloCorrente.OraUscitaCalcolata1.IsNullOrZero() && !GPDatiGiornalieriDipendenteCorrente.OraUscitaTimbratura1.IsNullOrZero())
                gpc.ParametriCalcoloCorrente.OraUscitaCalcolata1 = GPDatiGiornalieriDipendenteCorrente.OraUscitaTimbratura1;

            if (gpc.ParametriCalcoloCorrente.OraIngressoCalcolata2.IsNullOrZero() && !GPDatiGiornalieriDipendenteCorrente.OraIngressoTimbratura2.IsNullOrZero())
                gpc.ParametriCalcoloCorrente.OraIngressoCalcolata2 = GPDatiGiornalieriDipendenteCorrente.OraIngressoTimbratura2;

            if (gpc.ParametriCalcoloCorrente.OraUscitaCalcolata2.IsNullOrZero() && !GPDatiGiornalieriDipendenteCorrente.OraUscitaTimbratura2.IsNullOrZero())
                gpc.ParametriCalcoloCorrente.OraUscitaCalcolata2 = GPDatiGiornalieriDipendenteCorrente.OraUscitaTimbratura2;
            // maggiorazione festività non goduta
            if (gpc.ParametriCalcoloCorrente.swFestiva)
            {
                // On a festive day with a first entry punch, a one-hour increment row with the
                // unused-holiday code is added, provided that code is configured and non-zero.
                if (!GPDatiGiornalieriDipendenteCorrente.OraIngressoTimbratura1.IsNullOrZero())
                {
                    if (!gpc.DGPresenzeCorrente.CodPresFestivitaNonGoduta.IsNullOrZero())
                        GPDatiGiornalieriDipendenteCorrente.ListaGPDatiGiornalieriDettaglio.Add(
                            new GPVisualizzaDati.Model.Gpdatigiornalieridettaglio { Tipo = "M", IdPresenzeCodici = gpc.DGPresenzeCorrente.CodPresFestivitaNonGoduta.Value, Ore = new TimeSpan(1, 0, 0) });
                }
            }

            // altri giorni festivi dentro alla sede
            if (GPDatiGiornalieriDipendenteCorrente.DataOdierna.Month == 11 && GPDatiGiornalieriDipendenteCorrente.DataOdierna.Day == 4)
            {
                // On the fixed month and day tested above, the same one-hour row is added whether
                // or not the day is festive or punched, so a festive, punched occurrence of that
                // day gets two such rows.
                if (!gpc.DGPresenzeCorrente.CodPresFestivitaNonGoduta.IsNullOrZero())
                    GPDatiGiornalieriDipendenteCorrente.ListaGPDatiGiornalieriDettaglio.Add(
                        new GPVisualizzaDati.Model.Gpdatigiornalieridettaglio { Tipo = "M", IdPresenzeCodici = gpc.DGPresenzeCorrente.CodPresFestivitaNonGoduta.Value, Ore = new TimeSpan(1, 0, 0) });
            }

            // CalcolaOreGiornata works on the employee and this record; the detail rows read next
            // are those present on the record afterwards.
            gpc.CalcolaOreGiornata(dipe, GPDatiGiornalieriDipendenteCorrente);
            ListaGPDatiGiornalieriMaggiorazioni = null;
            ListaGPDatiGiornalieriGiustificativi = null;
            if (GPDatiGiornalieriDipendenteCorrente.ListaGPDatiGiornalieriDettaglio.Count > 0)
            {
                // Each row's description is looked up in ListaPresenzeCodici; a code missing there
                // makes FirstOrDefault return null, and the read throws.
                foreach (var record in GPDatiGiornalieriDipendenteCorrente.ListaGPDatiGiornalieriDettaglio)
                    record.PresenzeCodiciDescrizione = ListaPresenzeCodici.FirstOrDefault(z => z.Id == record.IdPresenzeCodici).Descrizione;
                // The lists are rebuilt here because the record object stays the same, so the
                // property setter that normally splits them does not run.
                ListaGPDatiGiornalieriMaggiorazioni = new ObservableCollection<Gpdatigiornalieridettaglio>(GPDatiGiornalieriDipendenteCorrente.ListaGPDatiGiornalieriDettaglio.Where(z => z.Tipo == "M"));
                ListaGPDatiGiornalieriGiustificativi = new ObservableCollection<Gpdatigiornalieridettaglio>(GPDatiGiornalieriDipendenteCorrente.ListaGPDatiGiornalieriDettaglio.Where(z => z.Tipo == "G"));
            }

            // The status image is the ok image unless the calculation left swAnomalia set.
            GPDatiGiornalieriDipendenteCorrente.Stato = "immagini/button_ok.png";
            if (GPDatiGiornalieriDipendenteCorrente.swAnomalia) GPDatiGiornalieriDipendenteCorrente.Stato = "immagini/button_cancel.png";
            var ld = new ObservableCollection<GPCalcoloDati.Model.Gpdatigiornalieri>();
            ld.Add(GPDatiGiornalieriDipendenteCorrente);
            // The save call takes a collection, so the single record is wrapped in a one-item
            // list.
            providercalcolodati.AggiornaGPDatiGiornalieri(ld);
        }

        /// <summary>
        /// Reopen is offered only for a closed day, one whose anomaly flag is clear.
        /// </summary>
        private bool CanRiapri()
        {
            return !GPDatiGiornalieriDipendenteCorrente.swAnomalia;
        }

        /// <summary>
        /// Asks the provider to update the stored state for this relation and date, then reloads
        /// the record. The setter rebuilds both detail lists, and the row selections return to
        /// empty objects.
        /// </summary>
        private void Riapri()
        {
            provider.AggiornaStatoGPDatiGiornalieri(GPDatiGiornalieriDipendenteCorrente.IdRapportiLavoro, GPDatiGiornalieriDipendenteCorrente.DataOdierna);
            GPDatiGiornalieriDipendenteCorrente = provider.CaricaGPDatiGiornalieriDipendente(GPDatiGiornalieriDipendenteCorrente.IdRapportiLavoro, GPDatiGiornalieriDipendenteCorrente.DataOdierna);
            MaggiorazioneCorrente = new GPVisualizzaDati.Model.Gpdatigiornalieridettaglio();
            GiustificativoCorrente = new GPVisualizzaDati.Model.Gpdatigiornalieridettaglio();
        }

        /// <summary>
        /// applica i codici delle assenze e delle maggiorazioni inserite alla giornata
        /// 15 ottobre 2023
        /// </summary>
        private void ChiudiGiornata()
        {
            // Hour totals derived from detail rows are cleared first. OreLavorate is kept, because
            // the final check adds it to the absence hours.
            GPDatiGiornalieriDipendenteCorrente.OreAssenza = TimeSpan.Zero;
            GPDatiGiornalieriDipendenteCorrente.OreFestive = TimeSpan.Zero;
            GPDatiGiornalieriDipendenteCorrente.OreStraordinario = TimeSpan.Zero;

            GPDatiGiornalieriDipendenteCorrente.OreStraordinarioSuccessivo = TimeSpan.Zero;
            GPDatiGiornalieriDipendenteCorrente.OreStraordinarioSabato = TimeSpan.Zero;
            GPDatiGiornalieriDipendenteCorrente.OreStraordinarioSabatoSuccessivo = TimeSpan.Zero;
            GPDatiGiornalieriDipendenteCorrente.OreStraordinarioFestive = TimeSpan.Zero;
            GPDatiGiornalieriDipendenteCorrente.OreStraordinarioFestiveNotturno = TimeSpan.Zero;
            GPDatiGiornalieriDipendenteCorrente.OreStraordinarioNotturno = TimeSpan.Zero;
            GPDatiGiornalieriDipendenteCorrente.OreStraordinarioFestiveNotturno = TimeSpan.Zero;
            GPDatiGiornalieriDipendenteCorrente.OreStraordinarioNotturnoSuccessivo = TimeSpan.Zero;
            GPDatiGiornalieriDipendenteCorrente.OreNotturno = TimeSpan.Zero;
            GPDatiGiornalieriDipendenteCorrente.OreNotturnoFestive = TimeSpan.Zero;

            var oreassenza = TimeSpan.Zero;
            // The record's detail list is rebuilt from the edited lists, justifications before
            // increments; rows with any other Tipo that were on the record are lost.
            GPDatiGiornalieriDipendenteCorrente.ListaGPDatiGiornalieriDettaglio = new ObservableCollection<Gpdatigiornalieridettaglio>();
            // giustificativi
            if (ListaGPDatiGiornalieriGiustificativi != null)
            {
                foreach (var g in ListaGPDatiGiornalieriGiustificativi)
                    GPDatiGiornalieriDipendenteCorrente.ListaGPDatiGiornalieriDettaglio.Add(g);
            }
            // maggiorazioni
            if (ListaGPDatiGiornalieriMaggiorazioni != null)
            {
                foreach (var g in ListaGPDatiGiornalieriMaggiorazioni)
                    GPDatiGiornalieriDipendenteCorrente.ListaGPDatiGiornalieriDettaglio.Add(g);
            }

            // leggo codici presenze
            var dw = providercalcolodati.CaricaDgpresenze();
            // dw1 is the first row with no IdRapportiLavoro, and dw2 the first row for this
            // employee relation. For every code below, the employee row wins when its value is
            // non-null: a default of 10 and an employee value of 12 give 12, while a default of 10
            // and a null employee value give 10. A row without IdRapportiLavoro must exist, since
            // dw1 is read without a null check.
            var dw1 = dw.FirstOrDefault(z => !z.IdRapportiLavoro.HasValue);
            var dw2 = dw.FirstOrDefault(z => z.IdRapportiLavoro == GPDatiGiornalieriDipendenteCorrente.IdRapportiLavoro);
            // carico codici assenza generico
            int? codpresassenza = null;
            if (dw1.CodPresAssenza != null) codpresassenza = dw1.CodPresAssenza;
            if (dw2 != null && dw2.CodPresAssenza != null) codpresassenza = dw2.CodPresAssenza;

            // Every justification with hours adds to oreassenza, but OreAssenza takes only rows
            // with the generic absence code, with the last one winning. For example, 2 hours with
            // that code and 3 hours with another give an OreAssenza of 2 and an oreassenza of 5.
            if (ListaGPDatiGiornalieriGiustificativi != null)
            {
                foreach (var g in ListaGPDatiGiornalieriGiustificativi)
                {
                    if (!g.Ore.IsNullOrZero())
                    {
                        if (g.IdPresenzeCodici == codpresassenza) GPDatiGiornalieriDipendenteCorrente.OreAssenza = g.Ore;
                        oreassenza += g.Ore;
                    }
                }
            }


            // maggiorazioni giornaliere
            int? codpresstraordinario = null;
            // The remaining codes resolve the same way. A code that is null in both rows stays
            // null and matches no row, because comparing an int with a null int? is false.
            if (dw1.CodPresStraordinario != null) codpresstraordinario = dw1.CodPresStraordinario;
            if (dw2 != null && dw2.CodPresStraordinario != null) codpresstraordinario = dw2.CodPresStraordinario;

            int? codpresstraordinariofestivo = null;
            if (dw1.CodPresStraordinarioFestivo != null) codpresstraordinariofestivo = dw1.CodPresStraordinarioFestivo;
            if (dw2 != null && dw2.CodPresStraordinarioFestivo != null) codpresstraordinariofestivo = dw2.CodPresStraordinarioFestivo;

            int? codpresstraordinariofestivonotturno = null;
            if (dw1.CodPresStraordinarioFestivoNotturno != null) codpresstraordinariofestivonotturno = dw1.CodPresStraordinarioFestivoNotturno;
            if (dw2 != null && dw2.CodPresStraordinarioFestivoNotturno != null) codpresstraordinariofestivonotturno = dw2.CodPresStraordinarioFestivoNotturno;

            int? codprescodpresnotturnofestivoficio = null;
            if (dw1.CodPresNotturnoFestivo != null) codprescodpresnotturnofestivoficio = dw1.CodPresNotturnoFestivo;
            if (dw2 != null && dw2.CodPresNotturnoFestivo != null) codprescodpresnotturnofestivoficio = dw2.CodPresNotturnoFestivo;

            int? codpresfestivo = null;
            if (dw1.CodPresFestivo != null) codpresfestivo = dw1.CodPresFestivo;
            if (dw2 != null && dw2.CodPresFestivo != null) codpresfestivo = dw2.CodPresFestivo;

            int? codpresstraordinarionotturno = null;
            if (dw1.CodPresStraordinarioNotturno != null) codpresstraordinarionotturno = dw1.CodPresStraordinarioNotturno;
            if (dw2 != null && dw2.CodPresStraordinarioNotturno != null) codpresstraordinarionotturno = dw2.CodPresStraordinarioNotturno;

            int? codpresnotturno = null;
            if (dw1.CodPresNotturno != null) codpresnotturno = dw1.CodPresNotturno;
            if (dw2 != null && dw2.CodPresNotturno != null) codpresnotturno = dw2.CodPresNotturno;

            int? codpresstraordinariofested1 = null;
            if (dw1.CodPresStraordinarioSuccessivo != null) codpresstraordinariofested1 = dw1.CodPresStraordinarioSuccessivo;
            if (dw2 != null && dw2.CodPresStraordinarioSuccessivo != null) codpresstraordinariofested1 = dw2.CodPresStraordinarioSuccessivo;

            int? codpresstraordinarioFeriale = null;
            if (dw1.CodPresStraordinarioSabato != null) codpresstraordinarioFeriale = dw1.CodPresStraordinarioSabato;
            if (dw2 != null && dw2.CodPresStraordinarioSabato != null) codpresstraordinarioFeriale = dw2.CodPresStraordinarioSabato;

            int? codpresstraordinarioFerialefesta = null;
            if (dw1.CodPresStraordinarioSabatoSuccessivo != null) codpresstraordinarioFerialefesta = dw1.CodPresStraordinarioSabatoSuccessivo;
            if (dw2 != null && dw2.CodPresStraordinarioSabatoSuccessivo != null) codpresstraordinarioFerialefesta = dw2.CodPresStraordinarioSabatoSuccessivo;

            int? codpresstraordinarionotturnosucc = null;
            if (dw1.CodPresStraordinarioNotturnoSuccessivo != null) codpresstraordinarionotturnosucc = dw1.CodPresStraordinarioNotturnoSuccessivo;
            if (dw2 != null && dw2.CodPresStraordinarioNotturnoSuccessivo != null) codpresstraordinarionotturnosucc = dw2.CodPresStraordinarioNotturnoSuccessivo;

            GPDatiGiornalieriDipendenteCorrente.OreStraordinarioFestive = TimeSpan.Zero;
            GPDatiGiornalieriDipendenteCorrente.OreStraordinarioFestiveNotturno = TimeSpan.Zero;
            GPDatiGiornalieriDipendenteCorrente.OreStraordinarioNotturno = TimeSpan.Zero;
            GPDatiGiornalieriDipendenteCorrente.OreStraordinarioFestiveNotturno = TimeSpan.Zero;
            GPDatiGiornalieriDipendenteCorrente.OreStraordinarioNotturnoSuccessivo = TimeSpan.Zero;
            GPDatiGiornalieriDipendenteCorrente.OreNotturno = TimeSpan.Zero;
            GPDatiGiornalieriDipendenteCorrente.OreNotturnoFestive = TimeSpan.Zero;
            var totcodpres = 0;
            //  maggiorazioni
            if (ListaGPDatiGiornalieriMaggiorazioni != null)
            {
                foreach (var g in ListaGPDatiGiornalieriMaggiorazioni)
                {
                    // For each increment row with hours, totcodpres counts how many configured
                    // codes equal its code; two configured fields sharing the same Id give 2.
                    totcodpres = 0;
                    if (!g.Ore.IsNullOrZero())
                    {
                        // conto quanti ce ne sono
                        if (g.IdPresenzeCodici == codpresstraordinario) totcodpres++;
                        if (g.IdPresenzeCodici == codpresstraordinariofestivo) totcodpres++;
                        if (g.IdPresenzeCodici == codpresstraordinariofestivonotturno) totcodpres++;
                        if (g.IdPresenzeCodici == codprescodpresnotturnofestivoficio) totcodpres++;
                        if (g.IdPresenzeCodici == codpresfestivo) totcodpres++;
                        if (g.IdPresenzeCodici == codpresstraordinarionotturno) totcodpres++;
                        if (g.IdPresenzeCodici == codpresnotturno) totcodpres++;
                        if (g.IdPresenzeCodici == codpresstraordinariofested1) totcodpres++;
                        if (g.IdPresenzeCodici == codpresstraordinarioFeriale) totcodpres++;
                        if (g.IdPresenzeCodici == codpresstraordinarioFerialefesta) totcodpres++;
                        if (g.IdPresenzeCodici == codpresstraordinarionotturnosucc) totcodpres++;

                        if (totcodpres > 0)
                        {
                            // With one match, the hours go straight into the matching field.
                            // Assignment replaces rather than adds, so two rows with the
                            // straordinario code of 1 and 2 hours leave OreStraordinario at 2
                            // hours.
                            if (totcodpres == 1)
                            {
                                // un codice solo lo imposto direttamente
                                if (g.IdPresenzeCodici == codpresstraordinario) GPDatiGiornalieriDipendenteCorrente.OreStraordinario = g.Ore;
                                if (g.IdPresenzeCodici == codpresstraordinariofestivo) GPDatiGiornalieriDipendenteCorrente.OreStraordinarioFestive = g.Ore;
                                if (g.IdPresenzeCodici == codpresstraordinariofestivonotturno) GPDatiGiornalieriDipendenteCorrente.OreStraordinarioFestiveNotturno = g.Ore;
                                if (g.IdPresenzeCodici == codprescodpresnotturnofestivoficio) GPDatiGiornalieriDipendenteCorrente.OreNotturnoFestive = g.Ore;
                                if (g.IdPresenzeCodici == codpresfestivo) GPDatiGiornalieriDipendenteCorrente.OreFestive = g.Ore;
                                if (g.IdPresenzeCodici == codpresstraordinarionotturno) GPDatiGiornalieriDipendenteCorrente.OreStraordinarioNotturno = g.Ore;
                                if (g.IdPresenzeCodici == codpresnotturno) GPDatiGiornalieriDipendenteCorrente.OreNotturno = g.Ore;
                                if (g.IdPresenzeCodici == codpresstraordinariofested1) GPDatiGiornalieriDipendenteCorrente.OreStraordinarioSuccessivo = g.Ore;
                                if (g.IdPresenzeCodici == codpresstraordinarioFeriale) GPDatiGiornalieriDipendenteCorrente.OreStraordinarioSabato = g.Ore;
                                if (g.IdPresenzeCodici == codpresstraordinarioFerialefesta) GPDatiGiornalieriDipendenteCorrente.OreStraordinarioSabatoSuccessivo = g.Ore;
                                if (g.IdPresenzeCodici == codpresstraordinarionotturnosucc) GPDatiGiornalieriDipendenteCorrente.OreStraordinarioNotturnoSuccessivo = g.Ore;
                            }
                            else
                            {
                                // With several matches, the candidate fields are listed and the
                                // user picks one in WSelezionaCodice, which gets this view model
                                // as its DataContext.
                                totcodpres = 0;
                                ListaCodiciMaggiorazioniDuplicati = new ObservableCollection<CodiciMaggiorazioniDuplicati>();
                                // carico i codici che hanno duplicati
                                if (g.IdPresenzeCodici == codpresstraordinario) ListaCodiciMaggiorazioniDuplicati.Add(new CodiciMaggiorazioniDuplicati {Campo = "OreStraordinario", Descrizione = "Straordinario"});
                                if (g.IdPresenzeCodici == codpresstraordinariofestivo) ListaCodiciMaggiorazioniDuplicati.Add(new CodiciMaggiorazioniDuplicati {Campo = "OreStraordinarioFestive", Descrizione = "Straordinario festivo"});
                                if (g.IdPresenzeCodici == codpresstraordinariofestivonotturno) ListaCodiciMaggiorazioniDuplicati.Add(new CodiciMaggiorazioniDuplicati { Campo = "OreStraordinarioFestiveNotturno", Descrizione = "Straordinario festivo notturno" });
                                if (g.IdPresenzeCodici == codprescodpresnotturnofestivoficio) ListaCodiciMaggiorazioniDuplicati.Add(new CodiciMaggiorazioniDuplicati { Campo = "OreNotturnoFestive", Descrizione = "Notturno festivo" });
                                if (g.IdPresenzeCodici == codpresfestivo) ListaCodiciMaggiorazioniDuplicati.Add(new CodiciMaggiorazioniDuplicati { Campo = "OreFestive", Descrizione = "Festivo" });
                                if (g.IdPresenzeCodici == codpresstraordinarionotturno) ListaCodiciMaggiorazioniDuplicati.Add(new CodiciMaggiorazioniDuplicati { Campo = "OreStraordinarioNotturno", Descrizione = "Straordinario notturno" });
                                if (g.IdPresenzeCodici == codpresnotturno) ListaCodiciMaggiorazioniDuplicati.Add(new CodiciMaggiorazioniDuplicati { Campo = "OreNotturno", Descrizione = "Ore notturno" });
                                if (g.IdPresenzeCodici == codpresstraordinariofested1) ListaCodiciMaggiorazioniDuplicati.Add(new CodiciMaggiorazioniDuplicati { Campo = "OreStraordinarioSuccessivo", Descrizione = "Ore straordinario successivo" });
                                if (g.IdPresenzeCodici == codpresstraordinarioFeriale) ListaCodiciMaggiorazioniDuplicati.Add(new CodiciMaggiorazioniDuplicati { Campo = "OreStraordinarioSabato", Descrizione = "Ore straordinario sabato" });
                                if (g.IdPresenzeCodici == codpresstraordinarioFerialefesta) ListaCodiciMaggiorazioniDuplicati.Add(new CodiciMaggiorazioniDuplicati { Campo = "OreStraordinarioSabatoSuccessivo", Descrizione = "Ore straordinario sabato successivo" });
                                if (g.IdPresenzeCodici == codpresstraordinarionotturnosucc) ListaCodiciMaggiorazioniDuplicati.Add(new CodiciMaggiorazioniDuplicati { Campo = "OreStraordinarioNotturnoSuccessivo", Descrizione = "Ore straordinario notturno successivo" });

                                // apro maschera e chiedo
                                var ws = new WSelezionaCodice();
                                // The title ends with the hours in TimeSpan's default format, for
                                // example 01:30:00 for an hour and a half.
                                ws.Title = "Seleziona tipo " + g.PresenzeCodiciDescrizione + " " + g.Ore;
                                ws.DataContext = this;
                                var ris = ws.ShowDialog().Value;
                                ws.Close();
                                // Cancelling the choice leaves ChiudiGiornata at once, with
                                // nothing saved.
                                if (!ris) return;

                                // Campo must name a public property of the record's runtime type
                                // that accepts the row's Ore value.
                                GPDatiGiornalieriDipendenteCorrente.GetType().GetProperty(CodiciMaggiorazioniDuplicatiCorrente.Campo).SetValue(GPDatiGiornalieriDipendenteCorrente, g.Ore, null);
                            }
                        }
                    }
                }
            }

            // controllo che ore lavorative esatte sennò non lo faccio chiudere
            if (GPCodiciOrarioCorrente != null)
            {
                // Worked plus justified hours must equal the schedule's hours, or else the user
                // must confirm. With 8 expected hours, 6 worked and 2 absent pass; 6 worked with
                // none absent prompts, and answering No leaves without saving. With no schedule,
                // the check is skipped.
                if (GPDatiGiornalieriDipendenteCorrente.OreLavorate + oreassenza != GPCodiciOrarioCorrente.OreLavorate)
                {
                    if (MessageBox.Show("Attenzione ore diverse da quelle previste. Confermi?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) ==
                        MessageBoxResult.No) return;
                }
            }

            // chiude la giornata senza errori
            GPDatiGiornalieriDipendenteCorrente.swAnomalia = false;
            // The anomaly flag is cleared before saving, so the stored day counts as closed:
            // Riapri becomes available and Ricalcola does not.
            var ld = new ObservableCollection<GPCalcoloDati.Model.Gpdatigiornalieri>();
            ld.Add(GPDatiGiornalieriDipendenteCorrente);
            providercalcolodati.AggiornaGPDatiGiornalieri(ld);
            // With the flag just cleared, the status image becomes the ok image unless the save
            // call set the flag again.
            GPDatiGiornalieriDipendenteCorrente.Stato = "immagini/button_ok.png";
            if (GPDatiGiornalieriDipendenteCorrente.swAnomalia) GPDatiGiornalieriDipendenteCorrente.Stato = "immagini/button_cancel.png";

        }

        /// <summary>
        /// Attaches a predicate to the default view of ListaGPDatiDipendenti; assigning Filter
        /// makes the view re-evaluate its rows. Matching ignores case by upper-casing both sides,
        /// so a filter of ros shows every name containing those letters in any case. Each row must
        /// have a non-null RagionprineVane.
        /// </summary>
        private void ListaGPDatiDipendentiFiltroDati()
        {
            var view = CollectionViewSource.GetDefaultView(ListaGPDatiDipendenti);
            if (view != null)
            {
                view.Filter = obj =>
                {
                    var dati = (GPDatiDipendenti)obj;
                    // The cast is direct, so an item of another type throws instead of being
                    // hidden; a null item is hidden.
                    if (dati == null)
                        return false;
                    else
                    if (DescrizioneGPVisualizzaDatiFiltro != null && !string.IsNullOrEmpty(DescrizioneGPVisualizzaDatiFiltro))
                        return dati.RagionprineVane.ToUpper().Contains(DescrizioneGPVisualizzaDatiFiltro.ToUpper());
                    else
                        return true;
                };
            }
        }

        /// <summary>
        /// Shows one employee's month in WPFGPVisualizzaDatiDipendente and, if a day is confirmed,
        /// opens it in the detail page with the same lock steps as VediDettaglioDati. An employee
        /// with no day rows returns before any window opens.
        /// </summary>
        public void VediDettaglioDatiDipendente(int idrapportilavoro)
        {
            ListaDatiDipendente = provider.CaricaGPDatiGiornalieriDipendente(idrapportilavoro, GPVisualizzaDatiCorrente.DataInizioMese, GPVisualizzaDatiCorrente.DataFineMese);
            if (ListaDatiDipendente.Count == 0) return;
            // A blank record carries the employee name while the window is open; it is replaced by
            // the reloaded day only when the window returns true.
            GPDatiGiornalieriDipendenteCorrente = new Gpdatigiornalieri();
            // The relationship must be in the loaded employee list, or reading RagionprineVane
            // throws.
            GPDatiGiornalieriDipendenteCorrente.RagionprineVane = ListaGPDatiDipendenti.FirstOrDefault(z => z.IdRapportoLavoro == idrapportilavoro).RagionprineVane;
            // preparo la lista caricando tipi entrambti i codici assenza e maggiorazione presenti
            var daicodpres1 = new Dictionary<int, int>();
            // Each dictionary maps a presence code to a slot number given in order of first
            // appearance across the whole month, so a code keeps the same column on every day.
            // daicodpres1 is for justifications and daicodpres2 for increments.
            var daicodpres2 = new Dictionary<int, int>();
            var contacodpres = 0;

            foreach (var record in ListaDatiDipendente)
            {
                // Giorno is reused to show the day's schedule description; a rest day has none.
                record.Giorno = ListaGPCodiciOrario.FirstOrDefault(z => z.Id == record.IdGPCodiciOrario)?.Descrizione;
                // carico prima gli assenza
                if (record.ListaGPDatiGiornalieriDettaglio.Count() > 0)
                {
                    foreach (var recorddett in record.ListaGPDatiGiornalieriDettaglio.Where(z => z.Tipo == "G"))
                    {
                        // A new code gets the next slot, one more than the number of codes already
                        // seen; codes 7, 9 and 11 met in that order get slots 1, 2 and 3.
                        if (!daicodpres1.ContainsKey(recorddett.IdPresenzeCodici))
                            daicodpres1.Add(recorddett.IdPresenzeCodici, daicodpres1.Count() + 1);
                        contacodpres = daicodpres1[recorddett.IdPresenzeCodici];
                        // Only slots 1 and 2 exist for justifications, so a third distinct code in
                        // the month is not shown on any day.
                        if (contacodpres < 3)
                        {
                            // parte da IdGiustificativo1
                            var A1 = record.GetType().GetProperty("IdGiustificativo" + contacodpres.ToString());
                            A1.SetValue(record, recorddett.IdPresenzeCodici);
                            A1 = record.GetType().GetProperty("DescrizioneGiustificativo" + contacodpres.ToString());
                            // The cell text is the code plus bridator hours, for example a code with
                            // 1h30 gives "CODE(01:30)". The code must be in ListaPresenzeCodici,
                            // or FirstOrDefault returns null and this line throws.
                            A1.SetValue(record, ListaPresenzeCodici.FirstOrDefault(z => z.Id == recorddett.IdPresenzeCodici).Codice + "(" + recorddett.Ore.ToString("hh\\:mm") + ")");
                        }
                    }
                    // poi maggiorazioni
                    foreach (var recorddett in record.ListaGPDatiGiornalieriDettaglio.Where(z => z.Tipo == "M"))
                    {
                        if (!daicodpres2.ContainsKey(recorddett.IdPresenzeCodici))
                            daicodpres2.Add(recorddett.IdPresenzeCodici, daicodpres2.Count() + 1);
                        contacodpres = daicodpres2[recorddett.IdPresenzeCodici];
                        // Increments have slots 1 to 5, so a sixth distinct code in the month is
                        // not shown.
                        if (contacodpres < 6)
                        {
                            // parte da IdMaggiorazione1
                            var A1 = record.GetType().GetProperty("IdMaggiorazione" + contacodpres.ToString());
                            A1.SetValue(record, recorddett.IdPresenzeCodici);
                            A1 = record.GetType().GetProperty("DescrizioneMaggiorazione" + contacodpres.ToString());
                            // Same code(hh:mm) text as for justifications, built from the presence
                            // code's Codice; the code must also be present in ListaPresenzeCodici.
                            A1.SetValue(record, ListaPresenzeCodici.FirstOrDefault(z => z.Id == recorddett.IdPresenzeCodici).Codice + "(" + recorddett.Ore.ToString("hh\\:mm") + ")");
                        }
                    }
                }
            }
            // The window is modal and gets this view model as its DataContext; ShowDialog().Value
            // is its result.
            var wdp = new WPFGPVisualizzaDatiDipendente();
            wdp.DataContext = this;
            wdp.WindowStartupLocation = WindowStartupLocation.CenterScreen;
            var ris = wdp.ShowDialog().Value;
            wdp.Close();
            if (!ris) return;
            // The chosen day is reloaded from the provider by relation and date, and the setter
            // rebuilds the detail lists. DatiDipendenteCorrente must be set whenever the window
            // returns true.
            GPDatiGiornalieriDipendenteCorrente = provider.CaricaGPDatiGiornalieriDipendente(DatiDipendenteCorrente.IdRapportiLavoro, DatiDipendenteCorrente.DataOdierna);
            // A locked day stops here with the lock message, as in VediDettaglioDati.
            if (Libreria.Lock.IsLocked("Gpdatigiornalieri", GPDatiGiornalieriDipendenteCorrente.Id) == Libreria.StatoLock.Locked)
            {
                MessageBox.Show(Libreria.Lock.InfoLock(), Libreria.InfoGlobali.TitoloMessaggio);
                return;
            }
            Libreria.Lock.LockTable("Gpdatigiornalieri", GPDatiGiornalieriDipendenteCorrente.Id);
            Libreria.InfoGlobali.ChiudiPaginaAbilitaDisabilita(false);
            GPCodiciOrarioCorrente = ListaGPCodiciOrario.FirstOrDefault(z => z.Id == GPDatiGiornalieriDipendenteCorrente.IdGPCodiciOrario);
            Libreria.InfoPage.VediPage<UCGPVisualizzaDatiDettaglio>(ListaUC, this);
        }

        /// <summary>
        /// Leaves the current page. For a stored record, it first releases the record's lock and
        /// passes true to ChiudiPaginaAbilitaDisabilita, undoing the false set when the record was
        /// opened. An open record must exist, since its Id is read without a null check.
        /// </summary>
        public void Esci()
        {
            // saluta e se chiudono con richiamo WPF su x non lo fa la pagina correttamente quindi chiamo
            if (GPDatiGiornalieriDipendenteCorrente.Id != 0)
            {
                Libreria.Lock.UnLockTable("Gpdatigiornalieri", GPDatiGiornalieriDipendenteCorrente.Id);
                Libreria.InfoGlobali.ChiudiPaginaAbilitaDisabilita(true);
            }
            // EsciPage works on ListaUC, the same stack the detail page was pushed onto.
            Libreria.InfoPage.EsciPage(ListaUC);
            var pag = ListaUC.Peek();
        }

        /// <summary>
        /// Closes the whole page by its name through InfoGlobali; unlike Esci, it releases no
        /// record lock.
        /// </summary>
        private void ChiudiPage()
        {
            Libreria.InfoGlobali.ChiudiPagina("GPVisualizzaDati");
        }
    }
}
