/*
 * Lets the user pick a job order and a start date, add one panel per employee, and edit each
 * employee's attendance for that day or week. AggiungiDipendente loads the attendance list for the
 * period and stores it in the new row grid's Tag. CaricaGiorni then adds one UCPresenzeRigo per
 * day, named "rigo" plus a number that runs on across all employees. Events raised by the code
 * controls enable the next code slot, compact the codes and move focus to the next day, or
 * recompute the ordinary hours. The update and period actions make each grid's list the model's
 * current ListaPresenze in turn.
 */
using Controlli;
using GestioneAnagrafica.Model;
using Libreria;
using LibreriaPaghe;
using Main;
using Microsoft.EntityFrameworkCore;
using Newtonsoft.Json;
using Presenze.ControlliPresenze;
using Presenze.LibreriaPresenze;
using Presenze.Model;
using Presenze.VVModel;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Documents;
using System.Windows.Input;
using static Presenze.LibreriaPresenze.Libreria;
using Grid = Controlli.Grid;
using StackPanel = Controlli.StackPanel;
using TextBox = Controlli.TextBox;

namespace Presenze
{
    /// <summary>
    /// Interaction logic for UCPresenzeGestioneCommesse.xaml
    /// </summary>
    public partial class UCPresenzeGestioneCommesse : UserControl
    {
        /// <summary>
        /// Shared view-model and DataContext; every handler reads and writes the current employee,
        /// period and attendance list through it.
        /// </summary>
        PresenzeVVM model = null;
        BackgroundWorker _backgroundWorker = new BackgroundWorker();


       

        public UCPresenzeGestioneCommesse()
        {
            
        }

        

        public UCPresenzeGestioneCommesse(PresenzeVVM model)
        {
            // The model becomes the DataContext only after the XAML is loaded, so every binding in
            // the markup resolves against this PresenzeVVM.
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // When the model has a panel, it is hidden and the model's AltezzaPannello is set to
            // this control's height.
            if (model.Pannello != null) { model.Pannello.Visibility = Visibility.Hidden; model.AltezzaPannello = this.Height; }
            cmbCommessa.Focus();
        }

        private void cmbCommessa_LostFocus(object sender, RoutedEventArgs e)
        {
            if(model.CommessaCorrente == null) { }
        }

        /// <summary>
        /// Adds one row control per day from the current employee's start day to end day, in
        /// AnnoCorrente/MeseCorrente. Only days that have a Presenze entry get a control. Row names
        /// continue from indicerigheprecedenti: with 7 earlier rows and days 3 to 5, the controls
        /// are rigo8, rigo9 and rigo10, in grid rows 0 to 2. If the end day number is lower than
        /// the start day, nothing is added.
        /// </summary>
        public void CaricaGiorni( int indicerigheprecedenti, Grid griglia)
        {
            griglia.Children.Clear();

            // These are the current employee's dates, which AggiungiDipendente has already
            // narrowed to the displayed period.
            int datai = model.DipendenteCorrente.DataInizio.Day;
            int dataf = model.DipendenteCorrente.DataFine.Day;

            bool sw15 = false;

            int cgiorno = 0;
            int rgiorno = 0;

            int indicerighe = indicerigheprecedenti;

            // rgiorno counts the added positions from 1, so the grid row is independent of the
            // calendar day number.
            for (int giorno = datai; giorno <= dataf; giorno++)
            {
                rgiorno++;
                indicerighe++;
                if (sw15)
                {
                    if (rgiorno > 16)
                    {
                        cgiorno = 2;
                        rgiorno = rgiorno - 16;
                    }
                }
                DateTime datacorrente = new DateTime(model.AnnoCorrente, model.MeseCorrente, giorno);
                // Looks up the day's entry by exact date; a day with no entry is skipped, but it
                // still uses up a row number and a name index.
                Presenze.Model.Presenze rigo = model.ListaPresenze.Where( z => z.Data == datacorrente).FirstOrDefault();

                if (rigo != null)
                {
                    UCPresenzeRigo uc = new UCPresenzeRigo(rigo);
                    // The three handlers below let code entry inside the row control drive slot
                    // enabling, compaction and focus, and the hours recomputation.
                    uc.AbilitaUCPresenzeCodice += uc_AbilitaUCPresenzeCodice;
                    uc.DisabilitaUCPresenzeCodice += uc_DisabilitaUCPresenzeCodice;
                    uc.VerificaOreUCPresenzeCodice += uc_VerificaOreUCPresenzeCodice;
                    uc.Name = "rigo" + indicerighe.ToString();
                    griglia.Children.Add(uc);
                    Grid.SetColumn(uc, cgiorno);
                    Grid.SetRow(uc, rgiorno - 1);
                }
            }
            
            // Keeps the grid filled most recently; the next-day focus search in
            // uc_DisabilitaUCPresenzeCodice looks only in this grid.
            this.griglia = griglia;
            
        }
        /// <summary>
        /// Enables the code slot that follows the one being edited, inside the same code group. In
        /// Normale mode the starting point is the keyboard focus. In the other mode it is the
        /// element stored in Libreria.Corrente, which must be a TextBox holding a known code.
        /// </summary>
        private void uc_AbilitaUCPresenzeCodice(object sender, EventArgs e)
        {
            
            if ( LibreriaPresenze.Libreria.TipoAbilitaUCPresenzeCodice== LibreriaPresenze.Libreria.ETipoAbilitaUCPresenzeCodice.Normale)
            {
                UIElement corrente = System.Windows.Input.Keyboard.FocusedElement as UIElement;
                if (corrente == null) return;
                

                UCPresenzeCodice ruc = FindVisualParent<UCPresenzeCodice>(corrente);
                if (ruc == null) return;
                // Slot names are "rigodettaglio" followed by a number, and that prefix is 13
                // characters long. So "rigodettaglio3" yields 3, and the slot to enable is
                // "rigodettaglio4".
                int indice = Convert.ToInt32(ruc.Name.Substring(13));
                indice++;
                string nome = "rigodettaglio" + indice.ToString();

                UCPresenzeGruppoCodice rgc = FindVisualParent<UCPresenzeGruppoCodice>(corrente);
                if (rgc == null) return;
                // If no slot has the next name, as after the last slot, the loop changes nothing.
                foreach (UCPresenzeCodice uc in rgc.splCodici.Children)
                {
                    if (uc.Name == nome) uc.IsEnabled = true;
                }
            }
            else
            {
                // This branch uses Libreria.Corrente, not the keyboard focus, and stops early when
                // that element is not a TextBox inside a code slot.
                UIElement? corrente = LibreriaPresenze.Libreria.Corrente;
                if (corrente == null) return;

                UCPresenzeCodice? ruc = FindVisualParent<UCPresenzeCodice>(corrente);
                if (ruc == null) return;
                System.Windows.Controls.TextBox? txt = corrente as System.Windows.Controls.TextBox;
                if ( txt == null) return;
                PresenzeGestioneCodici? pgc = ruc.DataContext as PresenzeGestioneCodici;
                if(pgc == null || txt.Text == null) return;
                Presenzecodici? pc = pgc.CodiciPresenze.Where(z => z.Codice == txt.Text.ToUpper()).FirstOrDefault();
                // Codes are matched upper-cased, so a lower-case entry typed in the box still
                // finds bridator code.
                if(pc == null) return;
                int indice = Convert.ToInt32(ruc.Name.Substring(13));
                indice++;
                string nome = "rigodettaglio" + indice.ToString();

                UCPresenzeGruppoCodice? rgc = FindVisualParent<UCPresenzeGruppoCodice>(corrente);
                if (rgc == null) return;
                foreach (UCPresenzeCodice uc in rgc.splCodici.Children)
                {
                    if (uc.Name == nome) 
                    { 
                        uc.IsEnabled = true;
                        // Focus moves on to the next slot only for codes that take no hours. For
                        // an hour-based code focus stays put, so the hours can be typed first.
                        if(!pc.swInputOre)  uc.Focus();
                    }
                }


            }
        }
        /// <summary>
        /// Compacts the filled code slots of the focused day to the top, disables the empty slots
        /// after the first one, then moves focus to the next day's ordinary hours box.
        /// </summary>
        private void uc_DisabilitaUCPresenzeCodice(object sender, EventArgs e)
        {
            UIElement corrente = System.Windows.Input.Keyboard.FocusedElement as UIElement;
            if (corrente == null) return;
            
            UCPresenzeGruppoCodice rgc = FindVisualParent<UCPresenzeGruppoCodice>(corrente);
            if (rgc == null) return;

            Presenze.Model.Presenze r = rgc.DataContext as Presenze.Model.Presenze;
            if (rgc == null) return;

            // Copies are kept so the values written back below are the ones each slot had before
            // any slot's combo text was cleared or its entry overwritten.
            List<PresenzeGestioneCodici> elenco = new List<PresenzeGestioneCodici>();

            foreach (UCPresenzeCodice uc in rgc.splCodici.Children)
            {
                if (!string.IsNullOrEmpty(uc.cmbCodice.Text))
                {
                    PresenzeGestioneCodici pg = uc.DataContext as PresenzeGestioneCodici;
                    elenco.Add( (PresenzeGestioneCodici) pg.Clone());
                    uc.cmbCodice.Text = string.Empty;
                }
            }
            if (elenco.Count > 0)
            {
                int indice = 0;
                // Rewrites slots in order: filled slots 2 and 4 with slots 1 and 3 empty become
                // slots 1 and 2, and slots 3 and 4 are set to null.
                foreach (UCPresenzeCodice uc in rgc.splCodici.Children)
                {
                    PresenzeGestioneCodici pg = uc.DataContext as PresenzeGestioneCodici;
                    if (elenco.Count() > indice)
                    {
                        pg.CodicePresenza = elenco[indice].CodicePresenza;
                        pg.Valore = elenco[indice].Valore;
                        indice++;
                    }
                    else
                    {
                        pg.CodicePresenza = null;
                        pg.Valore = null;
                    }
                }
            }

            foreach (UCPresenzeCodice uc in rgc.splCodici.Children)
            {
                // Slot rigodettaglio1 always stays enabled so that a first code can still be typed
                // on the day.
                if (uc.Name != "rigodettaglio1" && string.IsNullOrEmpty(uc.cmbCodice.Text) ) uc.IsEnabled = false;
            }

            //Va al prossimo giorno
            UCPresenzeRigo ruc = FindVisualParent<UCPresenzeRigo>(corrente);
            if (ruc == null) return;
            // Row names are "rigo" plus a number, and that prefix is 4 characters long; "rigo12"
            // leads to "rigo13". After 31 the search wraps to "rigo1".
            int indicerighe = Convert.ToInt32(ruc.Name.Substring(4));
            indicerighe++;
            if (indicerighe > 31) indicerighe = 1;
            int indicerighestampa = 1;

            bool swtrovato = false;
            foreach(UIElement u in griglia.Children)
            {
                if (swtrovato) break;
                UCPresenzeRigo ru = u as UCPresenzeRigo;
                if ( ru != null)
                {
                    if (ru.Name == "rigo" + indicerighe.ToString())
                    {
                        foreach (UIElement u1 in ru.Griglia.Children)
                        {
                            UCPresenzeGiorno ru1 = u1 as UCPresenzeGiorno;
                            if (ru1 != null)
                            {

                                // When the ClickMousecmbCodice flag is set, no focus move happens.
                                if (!LibreriaPresenze.Libreria.ClickMousecmbCodice)
                                {
                                    ru1.txtOrdinarie.Focus();
                                    swtrovato = true;
                                    break;
                                }

                            }
                        }
                    }
                    indicerighestampa++;
                }
            }
            return;
        }
        /// <summary>
        /// Recomputes the ordinary hours (Valore) of the day that holds Libreria.Corrente from that
        /// day's codes, then refreshes the model totals. ValoreAppoggio holds the day's full hours
        /// before any code reduces them.
        /// </summary>
        private void uc_VerificaOreUCPresenzeCodice(object sender, EventArgs e)
        {
            UIElement? corrente = LibreriaPresenze.Libreria.Corrente;
            if (corrente == null) return;

            UCPresenzeRigo? rgc = FindVisualParent<UCPresenzeRigo>(corrente);
            if (rgc == null) return;

            Presenze.Model.Presenze? r = rgc.DataContext as Presenze.Model.Presenze;
            if (r == null) return;
            // Acts on the entry with the same date in model.ListaPresenze; First throws if that
            // date is not in the list.
            r = model.ListaPresenze.Where(z => z.Data == r.Data).First();

            // For type 2 days, this first rebuilds ValoreAppoggio from the current state, and only
            // when the row holds a UCPresenzeGiorno around the current element.
            if ((r.TipoPresenze ?? 0) == 2)
            {
                UCPresenzeGiorno ug = LibreriaPresenze.Libreria.FindVisualParent<UCPresenzeGiorno>(corrente);

                if (ug != null)
                {
                    // When ordinary hours are empty or zero, the hour-based codes are summed. With
                    // a stored 8 and 3 hours of codes, Valore becomes 5; with no code hours,
                    // ValoreAppoggio is set to 0.
                    if (r.Valore.IsNullOrZero())
                    {
                        decimal totore = 0;
                        foreach (PresenzeGestioneCodici record in r.PresenzeGestioneCodici)
                        {
                            if (record.CodicePresenza != null)
                            {
                                if (record.CodicePresenza.Id != 0)
                                {
                                    Presenzecodici pc = record.CodiciPresenze.Where(z => z.Id == record.CodicePresenza.Id).FirstOrDefault();
                                    // Only codes whose Tipo is nonzero and below 20 take part; any
                                    // other code leaves the hours untouched.
                                    if (pc.Tipo != 0 && pc.Tipo < 20 )
                                    {
                                        if (!pc.swInputOre) r.Valore = r.ValoreAppoggio;
                                        else
                                        {
                                            if (!record.Valore.IsNullOrZero()) totore += record.Valore.Value;
                                        }
                                    }
                                }
                            }
                        }
                        if (totore != 0) r.Valore = r.ValoreAppoggio - totore;
                        else r.ValoreAppoggio = 0;
                    }
                    else
                    {
                        // When ordinary hours are present, they become the base and each
                        // hour-based code adds its hours back (5 plus 3 gives 8). A code without
                        // hours moves the ordinary value into ValoreAppoggio and zeroes Valore.
                        r.ValoreAppoggio = r.Valore;
                        decimal totore = 0;
                        foreach (PresenzeGestioneCodici record in r.PresenzeGestioneCodici)
                        {
                            if (record.CodicePresenza != null)
                            {
                                if (record.CodicePresenza.Id != 0)
                                {
                                    Presenzecodici pc = record.CodiciPresenze.Where(z => z.Id == record.CodicePresenza.Id).FirstOrDefault();
                                    if (pc.Tipo != 0 && pc.Tipo < 20)
                                    {
                                        if (!pc.swInputOre)
                                        {
                                            r.ValoreAppoggio = r.Valore;
                                            r.Valore = 0;
                                        }
                                        else
                                        {
                                            if (!record.Valore.IsNullOrZero()) r.ValoreAppoggio += record.Valore.Value;
                                        }
                                    }
                                }
                            }
                        }
                    }
                }
            }
            // For type 0 or 2, ordinary hours are reset from the stored value and then reduced by
            // each code: a code with no hours clears the day, an hour-based code subtracts bridator
            // hours (8 minus 3 gives 5), and a result below zero raises a warning.
            if (r.TipoPresenze.IsNullOrZero() || (r.TipoPresenze ?? 0) == 2)
            {
                r.Valore = r.ValoreAppoggio;
                foreach (PresenzeGestioneCodici record in r.PresenzeGestioneCodici)
                {
                    if (record.CodicePresenza != null)
                    {
                        if (record.CodicePresenza.Id != 0)
                        {
                            Presenzecodici pc = record.CodiciPresenze.Where(z => z.Id == record.CodicePresenza.Id).FirstOrDefault();
                            if (pc.Tipo != 0 && pc.Tipo < 20)
                            {
                                if (!pc.swInputOre)
                                {
                                    if ( r.Valore < r.ValoreAppoggio)
                                    {
                                        r.Valore -= r.ValoreAppoggio;
                                        MessageBox.Show("Attenzione le ore ordinarie non possono essere negative",Libreria.InfoGlobali.TitoloMessaggio);
                                    }
                                    else r.Valore = 0;
                                }
                                else
                                {
                                    if (!record.Valore.IsNullOrZero())
                                    {
                                        r.Valore -= record.Valore.Value;
                                        if (r.Valore < 0) MessageBox.Show("Attenzione le ore ordinarie non possono essere negative", Libreria.InfoGlobali.TitoloMessaggio);
                                    }
                                }
                            }
                        }
                    }
                }

            }
            // Totals are recomputed from the whole current list after every check, including for
            // day types that skip both blocks above.
            model.ListaTotali = model.CalcolaTotali(model.ListaPresenze);
        }

        /// <summary>
        /// Replaces all employee panels with the one chosen in the dialog. The employment dates
        /// must overlap the period, which is DataInizio alone or DataInizio plus six days in weekly
        /// mode. If the dialog is cancelled or there is no overlap, the panels stay as they were.
        /// </summary>
        private void btnDipendente_Click(object sender, RoutedEventArgs e)
        {
            if (model.DataInizio == DateTime.MinValue || model.CommessaCorrente == null) return;

            WPFAggiungiDipendente f = new WPFAggiungiDipendente(model);
            f.ShowDialog();

            if (f.DialogResult != true || model.DipendenteCorrente == null)  return;
            DateTime datafine = model.DataInizio;
            if (model.swSettimanale) datafine = datafine.AddDays(6);
            if (model.DipendenteCorrente.DataInizio > datafine ||
                model.DipendenteCorrente.DataFine < model.DataInizio) return;
            stackVerticale.Children.Clear();

            AggiungiDipendente();
        }

        /// <summary>
        /// Same checks as btnDipendente_Click, but this appends a panel, and does nothing if a
        /// panel's Tag already holds the chosen IdRapporto.
        /// </summary>
        private void btnAggiungiDipendente_Click(object sender, RoutedEventArgs e)
        {
            if (model.DataInizio == DateTime.MinValue || model.CommessaCorrente == null) return;

            WPFAggiungiDipendente f = new WPFAggiungiDipendente(model);
            f.ShowDialog();

            if (f.DialogResult != true || model.DipendenteCorrente == null) return;
            DateTime datafine = model.DataInizio;
            if (model.swSettimanale) datafine = datafine.AddDays(6);
            if (model.DipendenteCorrente.DataInizio > datafine ||
                model.DipendenteCorrente.DataFine < model.DataInizio) return;
            foreach(StackPanel sp in stackVerticale.Children)
            {
                if ((int) sp.Tag == model.DipendenteCorrente.IdRapporto) return;
            }
            AggiungiDipendente();
        }

        /// <summary>
        /// Builds one employee panel: a disabled name box and a grid of day rows for the period,
        /// either 1 row or 7 rows of 23 pixels. Afterwards the job order, start date and weekly box
        /// are locked until btnReset_Click.
        /// </summary>
        private void AggiungiDipendente()
        {
            DateTime datafinesettimana = model.DataInizio;
            if (model.swSettimanale) datafinesettimana = datafinesettimana.AddDays(6);

            // The attendance for the period is loaded before the grid is built; the list the model
            // then holds is stored in the grid's Tag and read by CaricaGiorni.
            model.CaricaPresenzeCommesse(model.DataInizio, datafinesettimana);

            DateTime d1 = model.DipendenteCorrente.DataInizio;
            DateTime d2 = model.DipendenteCorrente.DataFine;

            // The employee's dates are narrowed to the period only for CaricaGiorni, and d1/d2 put
            // them back afterwards. An employee from the 1st to the 10th, shown for the week of
            // the 5th to the 11th, gets rows for the 5th to the 10th.
            if (model.DataInizio > model.DipendenteCorrente.DataInizio) model.DipendenteCorrente.DataInizio = model.DataInizio;
            if(datafinesettimana < model.DipendenteCorrente.DataFine) model.DipendenteCorrente.DataFine = datafinesettimana;


            StackPanel sp = new StackPanel();
            sp.Orientation = Orientation.Horizontal;
            sp.Tag = model.DipendenteCorrente.IdRapporto;

            TextBox txt = new TextBox();
            txt.Text = model.DipendenteCorrente.Nome;
            txt.Width = 300;
            txt.IsEnabled = false;
            sp.Children.Add(txt);

            Grid griglia = new Grid();
            // The grid keeps bridator own attendance list in Tag; the update and period actions read it
            // back and make it the current list one employee at a time.
            griglia.Tag = model.ListaPresenze;
            griglia.RowDefinitions.Add(new RowDefinition { Height = new GridLength(23) });
            if (datafinesettimana != model.DataInizio)
            {
                for (DateTime d = model.DataInizio.AddDays(1); d <= datafinesettimana; d = d.AddDays(1))
                {
                    griglia.RowDefinitions.Add(new RowDefinition { Height = new GridLength(23) });
                }
            }

            griglia.ColumnDefinitions.Add(new ColumnDefinition { Width = new GridLength(423) });
            griglia.ColumnDefinitions.Add(new ColumnDefinition { Width = new GridLength(10) });
            griglia.ColumnDefinitions.Add(new ColumnDefinition { Width = new GridLength(10) });


            // Counts the row controls already placed in every earlier panel, so the new panel's
            // rigo names carry on from there instead of starting again at rigo1.
            int indicerighestampa = 0;
            foreach(StackPanel s in stackVerticale.Children)
            {
                Grid grid = s.Children[1] as Grid;
                indicerighestampa += grid.Children.Count;
            }
            CaricaGiorni(indicerighestampa, griglia);

            sp.Children.Add(griglia);

            stackVerticale.Children.Add(sp);

            model.DipendenteCorrente.DataInizio = d1;
            model.DipendenteCorrente.DataFine = d2;

            txtDataInizio.IsEnabled = false;
            cmbCommessa.IsEnabled = false;
            cbSettimanale.IsEnabled = false;


        }

        /// <summary>
        /// Saves each panel in turn by making its Tag list the model's ListaPresenze before the
        /// save call; afterwards the model holds the last panel's list.
        /// </summary>
        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            foreach(StackPanel sp in stackVerticale.Children)
            {
                Grid griglia = sp.Children[1] as Grid;

                model.ListaPresenze = griglia.Tag as ObservableCollection<Presenze.Model.Presenze>;

                model.AggiornaPresenzeCommesse();
            }

        }
        /// <summary>
        /// Applies one value or one code to a range of days chosen in a dialog, across every
        /// employee panel. The range must lie within the displayed period, which in weekly mode is
        /// cut at month end: starting on the 28th of a 30-day month, the last day allowed is the
        /// 30th.
        /// </summary>
        private void btnPeriodo_Click(object sender, RoutedEventArgs e)
        {
            model.PresenzeDatiPeriodoCorrente = new PresenzeDatiPeriodo();
            model.PresenzeDatiPeriodoCorrente.CodiciPresenze = new ObservableCollection<Presenzecodici>();
            model.PresenzeDatiPeriodoCorrente.CodiciPresenze = model.ListaPresenzecodici;
            model.PresenzeDatiPeriodoCorrente.swNonLavorativi = true;
            model.PresenzeDatiPeriodoCorrente.swScalaOrdinarie = true;
            model.PresenzeDatiPeriodoCorrente.DataInizio = model.DataInizio;
            DateTime dfine = model.DataInizio;
            if (model.swSettimanale)
            {
                dfine = model.DataInizio.AddDays(6);
                if (dfine.Month != model.DataInizio.Month) dfine = new DateTime(model.DataInizio.Year, model.DataInizio.Month, DateTime.DaysInMonth(model.DataInizio.Year, model.DataInizio.Month));
            }
            model.PresenzeDatiPeriodoCorrente.DataFine = dfine;

            WPFPresenzePeriodo w = new WPFPresenzePeriodo();
            w.DataContext = model.PresenzeDatiPeriodoCorrente;
            bool? risposta = w.ShowDialog();
            w.Close();

            if (risposta != true) return;

            // Any failed check only shows a message; no day is changed.
            if (model.PresenzeDatiPeriodoCorrente.DataInizio.IsNullOrZero() || model.PresenzeDatiPeriodoCorrente.DataFine.IsNullOrZero() ||
                model.PresenzeDatiPeriodoCorrente.DataFine < model.PresenzeDatiPeriodoCorrente.DataInizio ||
                model.PresenzeDatiPeriodoCorrente.DataInizio < model.DataInizio ||
                model.PresenzeDatiPeriodoCorrente.DataFine > dfine)
            {
                MessageBox.Show("Verificare il periodo inserito", Libreria.InfoGlobali.TitoloMessaggio);
            }
            else
            {
                bool sw = true;
                for (DateTime datacorrente = model.PresenzeDatiPeriodoCorrente.DataInizio; datacorrente <= model.PresenzeDatiPeriodoCorrente.DataFine; datacorrente = datacorrente.AddDays(1))
                {
                    sw = true;
                    // The skip flags of the dialog exclude every Sunday or Saturday;
                    // swNonLavorativi also excludes days that the schedule marks as non-working.
                    if (datacorrente.DayOfWeek == DayOfWeek.Sunday && model.PresenzeDatiPeriodoCorrente.swDomenica) sw = false;
                    if (datacorrente.DayOfWeek == DayOfWeek.Saturday && model.PresenzeDatiPeriodoCorrente.swSabato) sw = false;
                    // The schedule comes from the model's current employee and is applied to every
                    // panel in the loop below.
                    DipendentiOreGiorno dog = model.CercaDipendentiVarianti(model.DipendenteCorrente, datacorrente);
                    if (model.PresenzeDatiPeriodoCorrente.swNonLavorativi)
                    {
                        // Schedule "5" skips weekends. Schedule "6" skips the day whose DayOfWeek
                        // number equals GiornoRiposo, with 0 (Sunday) when none is set. Schedule
                        // "A" skips days where OreGiornaliere gives zero hours.
                        switch (dog.TipoOrarioSettimanale)
                        {
                            case "5":
                                if (datacorrente.DayOfWeek == DayOfWeek.Sunday || datacorrente.DayOfWeek == DayOfWeek.Saturday) sw = false;
                                break;
                            case "6":
                                int iriposo = 0;
                                if (dog.GiornoRiposo.HasValue) iriposo = dog.GiornoRiposo.Value;
                                if ((int)datacorrente.DayOfWeek == iriposo) sw = false;
                                break;
                            case "A":
                                if (LibreriaPaghe.Varie.OreGiornaliere((dynamic)dog, datacorrente) == 0) sw = false;
                                break;


                        }

                    }
                    foreach (StackPanel sp in stackVerticale.Children)
                    {


                        Grid griglia = sp.Children[1] as Grid;

                        model.ListaPresenze = griglia.Tag as ObservableCollection<Presenze.Model.Presenze>;
                        // The day is looked up in each panel's own list, which was set as current
                        // on the line above.
                        Presenze.Model.Presenze tmppresenze = model.ListaPresenze.Where(z => z.Data == datacorrente).FirstOrDefault();
                        if (sw)
                        {


                            // Without a code, the dialog value replaces the ordinary hours;
                            // Valore.Value throws if no value was entered.
                            if (model.PresenzeDatiPeriodoCorrente.CodicePresenza == null)
                            {
                                tmppresenze.Valore = model.PresenzeDatiPeriodoCorrente.Valore.Value;
                            }
                            else
                            {
                                // Reuses the slot already holding the same code, else the first
                                // empty slot, else appends a new slot, so a code is never added
                                // twice to one day.
                                PresenzeGestioneCodici? pg = tmppresenze.PresenzeGestioneCodici.Where(x => x.CodicePresenza != null && x.CodicePresenza.Id == model.PresenzeDatiPeriodoCorrente.CodicePresenza.Id).FirstOrDefault();
                                if (pg == null) pg = tmppresenze.PresenzeGestioneCodici.Where(x => x.CodicePresenza == null).FirstOrDefault();
                                if (pg == null)
                                {
                                    pg = new PresenzeGestioneCodici();

                                    tmppresenze.PresenzeGestioneCodici.Add(pg);
                                }
                                pg.CodicePresenza = model.PresenzeDatiPeriodoCorrente.CodicePresenza;
                                if (model.PresenzeDatiPeriodoCorrente.CodicePresenza.swInputOre)
                                {
                                    // Hour-based codes take the dialog value when it is nonzero;
                                    // otherwise they take the day's ordinary hours.
                                    pg.Valore = model.PresenzeDatiPeriodoCorrente.Valore.HasValue && model.PresenzeDatiPeriodoCorrente.Valore != 0 ? model.PresenzeDatiPeriodoCorrente.Valore.Value : tmppresenze.Valore;
                                }

                            }
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Removes every employee panel and unlocks the job order, start date and weekly box locked
        /// by AggiungiDipendente, so a new period can be chosen.
        /// </summary>
        private void btnReset_Click(object sender, RoutedEventArgs e)
        {
            stackVerticale.Children.Clear();
            txtDataInizio.IsEnabled = true;
            cmbCommessa.IsEnabled = true;
            cbSettimanale.IsEnabled = true;

        }
    }
}
