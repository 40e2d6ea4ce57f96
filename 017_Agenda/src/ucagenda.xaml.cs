/*
 * Hosts the agenda screen: it shows appointments in a day, week or month layout and can switch to
 * an events list or a communications panel. Shared state lives in AgendaVVM: TipoVisualizzazione
 * picks the layout ("G", "S", "M") and VisualizzazioneCorrente picks the content ("A", "E", "C").
 * MostraDati dispatches on the content, and AggiornaAgenda and CaricaEventi then dispatch on the
 * layout. Every loader sets DataInizioFiltro and DataFineFiltro before asking the model for data,
 * so that order must be kept. Clicks and drags raised by the day and month child controls edit
 * model.AgendaCorrente and save it through model.Aggiorna.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Media;
using System.Windows.Media.Imaging;
using Agenda.Model;
using Agenda.View;
using Agenda.VVModel;
using Libreria;
using Main;
namespace Agenda
{
    /// <summary>
    /// Logica di interrogazione per UCAgenda.xaml
    /// </summary>
    public partial class UCAgenda : UserControl
    {
        AgendaVVM model = null;
        #region Variabili
        /// <summary>
        /// Holds the appointments loaded for the whole visible range. GetAppuntamenti filters this
        /// per day, so it must be reloaded before any column is built.
        /// </summary>
        ObservableCollection<Agenda.Model.Agenda> Appuntamenti = new();
        #endregion
        public UCAgenda(AgendaVVM model)
        {
            // The DataContext is the model, so XAML bindings and the label bound to TitoloEventi
            // in the events view read from AgendaVVM. Removing each handler before adding it
            // leaves exactly one subscription. DisplayDateChanged stays detached in day mode, so
            // only a date selection reloads the view. The control starts on the day layout with
            // the state filter hidden.
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            calendario.DisplayDateChanged -= calendario_DisplayDateChanged;
            calendario.SelectedDatesChanged -= Calendar_SelectedDatesChanged;
            calendario.SelectedDatesChanged += Calendar_SelectedDatesChanged;
            AgendaGiorno();
            GestioneStato(false);
        }
        private void btnGiorno_Click(object sender, RoutedEventArgs e)
        {
            // Day and week views react to a picked date, not to month browsing. DisplayDateChanged
            // is detached, and the selection handler is re-attached in case month view removed it.
            calendario.DisplayDateChanged -= calendario_DisplayDateChanged;
            calendario.SelectedDatesChanged -= Calendar_SelectedDatesChanged;
            calendario.SelectedDatesChanged += Calendar_SelectedDatesChanged;
            model.TipoVisualizzazione = "G";
            RivisualizzaCalendario();
            MostraDati();
        }

        private void btnSettimana_Click(object sender, RoutedEventArgs e)
        {
            calendario.DisplayDateChanged -= calendario_DisplayDateChanged;
            calendario.SelectedDatesChanged -= Calendar_SelectedDatesChanged;
            calendario.SelectedDatesChanged += Calendar_SelectedDatesChanged;
            model.TipoVisualizzazione = "S";
            RivisualizzaCalendario();
            MostraDati();
        }

        /// <summary>
        /// Builds a single-day column for DataCorrente. The filter is set to that one day before
        /// loading, and tipo 1 gives the wide column and the long header.
        /// </summary>
        private void AgendaGiorno()
        {
            SvuotaStackAgenda();
            model.DataInizioFiltro = model.DataCorrente;
            model.DataFineFiltro = model.DataCorrente;
            Appuntamenti = model.Appuntamenti();
            CaricaGiorni(model.DataCorrente, 1);
            PosizionaScroll();
        }
        /// <summary>
        /// Builds seven columns starting at DataInizioSettimana. The loop index starts at the
        /// day-of-month, so i - Day runs 0 to 6. For example, a start on day 29 gives i from 29 to
        /// 35 and offsets 0 to 6. AddDays then carries the days across the month boundary.
        /// </summary>
        private void AgendaSettimana()
        {
            stackAgenda.Orientation = Orientation.Horizontal;
            SvuotaStackAgenda();
            model.DataInizioFiltro = model.DataInizioSettimana;
            model.DataFineFiltro = model.DataFineSettimana;
            Appuntamenti = model.Appuntamenti();
            for (int i = model.DataInizioSettimana.Day; i <= model.DataInizioSettimana.Day + 6; i++)
            {
                CaricaGiorni(model.DataInizioSettimana.AddDays(i - model.DataInizioSettimana.Day), 2);
            }
            PosizionaScroll();
        }
        /// <summary>
        /// Adds one header label to stackAgendaGiorni and one UCGiorno column to stackAgenda, in
        /// step, so each header sits above its column. tipo 1 means 527 wide with a long date such
        /// as the weekday and month name. Any other value means 75 wide with the culture's short
        /// date.
        /// </summary>
        private void CaricaGiorni(DateTime giornoCorrente,int tipo)
        {
            double larghezza;
            if (tipo == 1)
            {
                larghezza = 527;    // un giorno 
            }
            else
            {
                larghezza = 75; // sette giorni
            }
            Label lbl = new()
            {
                Background = Brushes.Transparent,
                BorderBrush = Brushes.Gray,
                BorderThickness = new Thickness(.2),
                Width = larghezza
            };
            if (tipo == 1)
                lbl.Content = giornoCorrente.ToString("dddd dd MMMM yyyy");
            else
                lbl.Content = giornoCorrente.ToShortDateString();
            lbl.HorizontalContentAlignment = HorizontalAlignment.Center;
            DockPanel.SetDock(lbl, Dock.Top);
            stackAgendaGiorni.Children.Add(lbl);
            // The column receives only the appointments of its own day, taken from the range
            // already loaded in Appuntamenti. Its click and drag events come back to the handlers
            // below.
            UCGiorno uc = new (giornoCorrente, GetAppuntamenti(giornoCorrente), larghezza);
            uc.Click += uc_Click;
            uc.Drop += uc_Drop;
            uc.DragEnter += uc_DragEnter;
            uc.DragCompleted += uc_DragCompleted;
            stackAgenda.Children.Add(uc);

        }

        /// <summary>
        /// Handles the end of a drag on an existing appointment. For a recurring one the user picks
        /// between the whole series and this occurrence. Answering No turns the record into a
        /// standalone entry: Id becomes 0, IdModificato keeps the source Id, and the recurrence is
        /// cleared.
        /// </summary>
        private void uc_DragCompleted(object sender, AppuntamentoEventArgs e)
        {
            model.AgendaCorrente = model.GetAppuntamento(e.Id);
            if (model.AgendaCorrente.TipoRicorrenza != null)
            {
                MessageBoxResult r = MessageBox.Show("Modifico tutte le ricorrenze", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                if (r == MessageBoxResult.No)
                {
                    model.AgendaCorrente.IdModificato = model.AgendaCorrente.Id;
                    model.AgendaCorrente.Id = 0;
                    model.AgendaCorrente.TipoRicorrenza = null;
                }
            }
            // The start date moves to the target day and the drag offset e.Ora is added to the end
            // time, leaving OraInizio untouched. OraFine must have a value here. After saving, the
            // current layout is rebuilt.
            model.AgendaCorrente.DataInizio = e.Giorno;      // data  
            model.AgendaCorrente.OraFine = model.AgendaCorrente.OraFine.Value.Add(e.Ora);               // ora 
            model.Aggiorna();
            AggiornaAgenda();
        }

        /// <summary>
        /// Returns a fresh collection with the loaded appointments whose start date falls on the
        /// given day, ordered by start time. Each call gives an empty collection when nothing
        /// matches.
        /// </summary>
        private ObservableCollection<Agenda.Model.Agenda> GetAppuntamenti(DateTime giornoCorrente)
        {
            return new ObservableCollection<Agenda.Model.Agenda>(from x in Appuntamenti
                                                                 where x.DataInizio.Date == giornoCorrente.Date
                                                                 orderby x.OraInizio                                                          
                                                                 select x);
        }
        /// <summary>
        /// Refuses the drop when the data has no "contatto" format or when the drag started on the
        /// same element.
        /// </summary>
        private void uc_DragEnter(object sender, DragEventArgs e)
        {
            if (!e.Data.GetDataPresent("contatto") || sender == e.Source)
            {
                e.Effects = DragDropEffects.None;
            }
        }
        /// <summary>
        /// Moves an appointment to the dropped slot while keeping its length. The recurring-series
        /// choice works as in uc_DragCompleted.
        /// </summary>
        private void uc_Drop(object sender, AppuntamentoEventArgs e)
        {
            model.AgendaCorrente = model.GetAppuntamento(e.Id);
            if (model.AgendaCorrente.TipoRicorrenza != null)
            {
                MessageBoxResult r = MessageBox.Show("Modifico tutte le ricorrenze", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                if (r == MessageBoxResult.No)
                {
                    model.AgendaCorrente.IdModificato = model.AgendaCorrente.Id;
                    model.AgendaCorrente.Id = 0;
                    model.AgendaCorrente.TipoRicorrenza = null;
                }
            }
            // The duration is measured before the times are overwritten. For example, 09:00 to
            // 09:45 dropped at 14:00 gives 45 minutes and a new end of 14:45. The cast to int
            // minutes drops any seconds, and start and end dates both become the target day.
            var tempo = model.AgendaCorrente.OraFine.Value - model.AgendaCorrente.OraInizio.Value;
            model.AgendaCorrente.DataInizio = e.Giorno;
            model.AgendaCorrente.DataFine = e.Giorno;
            model.AgendaCorrente.OraInizio = e.Ora;
            model.AgendaCorrente.OraFine = e.Ora.Add(new TimeSpan(0,(int)tempo.TotalMinutes,0));
            model.Aggiorna();
            AggiornaAgenda();
        }
        /// <summary>
        /// Scrolls 20 lines down from the top, where SvuotaStackAgenda left the view, so each
        /// layout opens at the same scroll offset instead of at the very top.
        /// </summary>
        private void PosizionaScroll()
        {
            for (int i = 0; i < 20; i++)
            {
                scrollAgenda.LineDown();
            }
        }
        /// <summary>
        /// Resets both rows and scrolls back to the top before a layout is rebuilt. Day and week
        /// layouts get a leading UCGiorno built from the date alone. Month layout gets a 20-wide
        /// spacer instead.
        /// </summary>
        private void SvuotaStackAgenda()
        {
            stackAgenda.Children.Clear();
            stackAgendaGiorni.Children.Clear();
            scrollAgenda.PageUp();
            stackAgenda.Orientation = Orientation.Horizontal;
            // peso della prima colonna (colonna dell'ora)
            if (model.TipoVisualizzazione != "M")
            {
                UCGiorno uc = new(model.DataCorrente);
                uc.Click += uc_Click;
                stackAgenda.Children.Add(uc);
            }
            else
            {
                StackPanel stack = new()
                {
                    Width = 20
                };
                stackAgenda.Children.Add(stack);
            }
            // This 30-wide empty label offsets the header row so the day headers line up with the
            // columns after the leading column.
            Label lbl = new()
            {
                Width = 30,
            };
            stackAgendaGiorni.Children.Add(lbl);
        }

        /// <summary>
        /// Opens the editor for a clicked slot or appointment. Id 0 means an empty slot, which
        /// becomes a new 30-minute appointment at the clicked time with the filtered technician and
        /// the first agenda type. Any other Id loads the stored record.
        /// </summary>
        private void uc_Click(object sender, AppuntamentoEventArgs e)
        {
            model.AgendaCorrente = new Agenda.Model.Agenda();
            if (e.Id != 0)
            {
                model.AgendaCorrente = model.GetAppuntamento(e.Id);
            }
            else
            {
                model.AgendaCorrente.DataInizio = e.Giorno;
                model.AgendaCorrente.OraInizio = e.Ora;
                model.AgendaCorrente.DataFine = e.Giorno;
                model.AgendaCorrente.OraFine = e.Ora.Add(new TimeSpan(0, 30, 0));
                model.AgendaCorrente.Tecnico = model.TecnicoFiltro;
                model.AgendaCorrente.TipoAgenda = model.ListaTipoAgenda.FirstOrDefault();
            }
            model.AgendaCorrente.IsAppuntamento = true;
            // For a recurring appointment, No edits only this occurrence: a standalone copy is
            // placed on the clicked day and keeps the series Id in IdModificato. Yes swaps in the
            // series record from GetAppuntamentoOriginale, so the editor changes the whole series.
            if (model.AgendaCorrente.TipoRicorrenza != null)
            {
                MessageBoxResult r = MessageBox.Show("Modifico tutte le ricorrenze", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                if (r == MessageBoxResult.No)
                {
                    model.AgendaCorrente.IdModificato = model.AgendaCorrente.Id;
                    model.AgendaCorrente.Id = 0;
                    model.AgendaCorrente.TipoRicorrenza = null;
                    model.AgendaCorrente.DataInizio = e.Giorno;
                    model.AgendaCorrente.DataFine = e.Giorno;
                }
                else
                {
                    model.AgendaCorrente = model.GetAppuntamentoOriginale(e.Id);
                }
            }
            NuovoAppuntamento();
        }
        /// <summary>
        /// Opens the editor modally on model.AgendaCorrente. The title depends on whether
        /// appointments or events are shown, and the height is cut to 303 unless ModuloUtente is
        /// 10. After the dialog closes, MostraDati reloads the current view so saved changes
        /// appear.
        /// </summary>
        private void NuovoAppuntamento()
        {
            WPFAgendaAppuntamento agenda = new WPFAgendaAppuntamento(model);
            model.TitoloFinestraAttivita = "Gestione " + (model.VisualizzazioneCorrente == "A" ? "Appuntamento" : "Evento");
            agenda.WindowStartupLocation = WindowStartupLocation.CenterScreen;
            if (InfoGlobali.ModuloUtente != 10) agenda.Height = 303;
            agenda.ShowDialog();
            MostraDati();
        }
        private void NuovaComunicazione()
        {
            model.AggiungiComunicazioni();
        }
        /// <summary>
        /// Runs on a date pick in day and week views. SelectedDate is cast directly, so a selection
        /// cleared to null would throw. The new date then drives a reload of whatever content is
        /// shown.
        /// </summary>
        private void Calendar_SelectedDatesChanged(object sender, SelectionChangedEventArgs e)
        {
            if (model.TipoVisualizzazione == "M")
            {
                model.DataCorrente = (DateTime)calendario.SelectedDate;
            }
            model.DataCorrente = (DateTime)calendario.SelectedDate;
            MostraDati();
        }
        /// <summary>
        /// Rebuilds the appointment grid for the current layout. Any value other than G, S or M
        /// leaves the grid untouched.
        /// </summary>
        private void AggiornaAgenda()
        {
            switch (model.TipoVisualizzazione)
            {
                case "G":
                    AgendaGiorno();
                break;
                case "S":
                    AgendaSettimana();
                break;
                case "M":
                    AgendaMese();
                break;
            }
        }

        /// <summary>
        /// Loads the whole month of DataCorrente, from day 1 to DaysInMonth. For a 30-day month the
        /// filter runs from day 1 to day 30. A single UCMese then shows it under a month-and-year
        /// header.
        /// </summary>
        private void AgendaMese()
        {
            stackAgenda.Orientation = Orientation.Horizontal;
            SvuotaStackAgenda();
            model.DataInizioFiltro = new DateTime(model.DataCorrente.Year, model.DataCorrente.Month, 1);
            model.DataFineFiltro = new DateTime(model.DataCorrente.Year, model.DataCorrente.Month, DateTime.DaysInMonth(model.DataCorrente.Year, model.DataCorrente.Month));
            Appuntamenti = model.Appuntamenti();
            Label lbl = new ()
            {
                Background = Brushes.Transparent,
                BorderBrush = Brushes.Gray,
                BorderThickness = new Thickness(.2),
                Width = 527,
                Content = model.DataCorrente.ToString("MMMM yyyy"),
                HorizontalContentAlignment = HorizontalAlignment.Center
            };
            DockPanel.SetDock(lbl, Dock.Top);
            stackAgendaGiorni.Children.Add(lbl);
            UCMese uc = new (model.DataCorrente.Month,model.DataCorrente.Year,Appuntamenti);
            uc.Click += uc_Click;
            uc.Drop += mese_Drop;
            uc.DragEnter += mese_DragEnter;
            stackAgenda.Children.Add(uc);

        }
        /// <summary>
        /// Used for drags over the month grid.
        /// </summary>
        private void mese_DragEnter(object sender, DragEventArgs e)
        {
            if(!e.Data.GetDataPresent("contatto") || sender == e.Source)
            {
                e.Effects = DragDropEffects.Move;
            }
        }
        /// <summary>
        /// Same move as uc_Drop, including the duration kept in whole minutes, applied to drops on
        /// the month grid.
        /// </summary>
        private void mese_Drop(object sender, AppuntamentoEventArgs e)
        {
            model.AgendaCorrente = model.GetAppuntamento(e.Id);
            if (model.AgendaCorrente.TipoRicorrenza != null)
            {
                MessageBoxResult r = MessageBox.Show("Modifico tutte le ricorrenze", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo);
                if (r == MessageBoxResult.No)
                {
                    model.AgendaCorrente.IdModificato = model.AgendaCorrente.Id;
                    model.AgendaCorrente.Id = 0;
                    model.AgendaCorrente.TipoRicorrenza = null;
                }
            }
            var tempo = model.AgendaCorrente.OraFine.Value - model.AgendaCorrente.OraInizio.Value;
            model.AgendaCorrente.DataInizio = e.Giorno;
            model.AgendaCorrente.DataFine = e.Giorno;
            model.AgendaCorrente.OraInizio = e.Ora;
            model.AgendaCorrente.OraFine = e.Ora.Add(new TimeSpan(0, (int)tempo.TotalMinutes, 0));
            model.Aggiorna();
        }
        /// <summary>
        /// Jumps to today by setting both dates. The selected date fires the handler used in day
        /// and week views, and the display date fires the one used in month view.
        /// </summary>
        private void btnVaiA_Click(object sender, RoutedEventArgs e)
        {
            calendario.SelectedDate = DateTime.Today;
            calendario.DisplayDate = DateTime.Today;
        }
        /// <summary>
        /// Switches to appointments, hiding the state filter, and rebuilds the day layout directly.
        /// </summary>
        private void btnAgenda_Click(object sender, RoutedEventArgs e)
        {
            GestioneStato(false);
            model.VisualizzazioneCorrente = "A";
            model.ControlloVisibilita();
            stackAgenda.Children.Clear();
            AgendaGiorno();

        }

        /// <summary>
        /// Replaces the header row with an "include already read" checkbox and a title label bound
        /// to TitoloEventi. MostraEventiLetti is reset to false each time, which matches the new
        /// unchecked box.
        /// </summary>
        private void btnEventi_Click(object sender, RoutedEventArgs e)
        {
            GestioneStato(false);
            stackAgendaGiorni.Children.Clear();
            CheckBox mostratuttieventi = new();
            mostratuttieventi.Click += new RoutedEventHandler(mostratuttieventi_Click);
            mostratuttieventi.HorizontalAlignment = HorizontalAlignment.Right;
            mostratuttieventi.VerticalAlignment = VerticalAlignment.Center;
            mostratuttieventi.Content = "Includi già letti";
            Label lbl = new()
            {
                Width = 500,
                HorizontalContentAlignment = HorizontalAlignment.Center
            };
            lbl.SetBinding(ContentProperty, "TitoloEventi");
            stackAgendaGiorni.Children.Add(mostratuttieventi);
            stackAgendaGiorni.Children.Add(lbl);
            model.VisualizzazioneCorrente = "E";
            model.ControlloVisibilita();
            stackAgenda.Children.Clear();
            model.MostraEventiLetti = false;
            CaricaEventi();
        }

        /// <summary>
        /// The checkbox is two-state, so IsChecked is true or false after a click. Each toggle
        /// reloads the events with or without read ones.
        /// </summary>
        private void mostratuttieventi_Click(object sender, RoutedEventArgs e)
        {
            var s = (CheckBox)sender;
            model.MostraEventiLetti = (bool)s.IsChecked;
            CaricaEventi();
        }

        /// <summary>
        /// Switches to communications and shows the state filter. The header row gets a single
        /// Account button with an image loaded from the relative path images\account.png. The
        /// content row holds a fixed-height UCComunicazioniVisualizza inside a grid.
        /// </summary>
        private void btnComunicazioni_Click(object sender, RoutedEventArgs e)
        {
            GestioneStato(true);
            model.VisualizzazioneCorrente = "C";
            model.ControlloVisibilita();
            stackAgendaGiorni.Children.Clear();
            stackAgenda.Children.Clear();
            Button btn = new()
            {
                Height = 25,
                Width = 30
            };
            BitmapImage bitmapimage = new ();
            bitmapimage.BeginInit();
            bitmapimage.UriSource = new Uri(@"images\account.png", UriKind.Relative);
            bitmapimage.EndInit();
            Image i1 = new()
            {
                Source = bitmapimage,
                
            };
            Image i2 = new()
            {
                Source = bitmapimage,
                Height = 16,
                Width = 16
            };
            btn.Content = i1;
            btn.ToolTip = "Account";
            btn.Click += new RoutedEventHandler(btnAccount_Click);
            stackAgendaGiorni.Children.Add(btn);
            Controlli.Grid grid = new()
            {
                Width = stackAgenda.Width
            };
            UCComunicazioniVisualizza comunicazioni = new UCComunicazioniVisualizza(model)
            {
                Height = 535
            };
            stackAgenda.CanVerticallyScroll = false;
            grid.Children.Add(comunicazioni);
            stackAgenda.Children.Add(grid);
        }

        /// <summary>
        /// Opens the account page through InfoPage, passing the model's page list and the model.
        /// </summary>
        private void btnAccount_Click(object sender, RoutedEventArgs e)
        {
            InfoPage.VediPage<UCAccountVisualizza>(model.ListaUC, model);
        }

        /// <summary>
        /// Hidden keeps the label and combo's layout space, so switching views does not shift the
        /// surrounding controls.
        /// </summary>
        private void GestioneStato(bool valore)
        {
            if(valore)
            {
                lblStato.Visibility = Visibility.Visible;
                cmbStato.Visibility = Visibility.Visible;
            }
            else
            {
                lblStato.Visibility = Visibility.Hidden;
                cmbStato.Visibility = Visibility.Hidden;
            }
        }
        private void CaricaComunicazioni()
        {
            model.VisualizzaComunicazioni();
        }
        /// <summary>
        /// Sets the date filter for the current layout and asks the model to load events, honouring
        /// MostraEventiLetti. It then shows them in a single vertical UCEventi. The switch must run
        /// before UCEventi is added, so the model already holds the filtered events.
        /// </summary>
        private void CaricaEventi()
        {
            stackAgenda.Children.Clear();
            switch (model.TipoVisualizzazione)
            {
                case "G":
                    CaricaEventiGiorno();
                break;
                case "S":
                    CaricaEventiSettimana();
                break;
                case "M":
                    CaricaEventiMese();
                break;
            }
            UCEventi eventi = new UCEventi(model);
            stackAgenda.Orientation = Orientation.Vertical;
            eventi.Height = 536;
            stackAgenda.CanVerticallyScroll = false;
            stackAgenda.Children.Add(eventi);
        }

        /// <summary>
        /// Filters from the first to the last day of DataCorrente's month, computed as in
        /// AgendaMese.
        /// </summary>
        private void CaricaEventiMese()
        {
            model.DataInizioFiltro = new DateTime(model.DataCorrente.Year, model.DataCorrente.Month, 1);
            model.DataFineFiltro = new DateTime(model.DataCorrente.Year, model.DataCorrente.Month, DateTime.DaysInMonth(model.DataCorrente.Year, model.DataCorrente.Month));
            model.CaricaEventi(model.MostraEventiLetti);
        }

        private void CaricaEventiGiorno()
        {
            model.DataInizioFiltro = model.DataCorrente;
            model.DataFineFiltro = model.DataCorrente;
            model.CaricaEventi(model.MostraEventiLetti);
        }
        private void CaricaEventiSettimana()
        {
            model.DataInizioFiltro = model.DataInizioSettimana;
            model.DataFineFiltro = model.DataFineSettimana;
            model.CaricaEventi(model.MostraEventiLetti);
        }
        /// <summary>
        /// In communications view this adds a communication. Otherwise it prepares a new record on
        /// DataCorrente. The technician comes from the logged-in user if set, then from the combo
        /// filter, else an empty Tecnico.
        /// </summary>
        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            if(model.VisualizzazioneCorrente == "C")
            {
                model.AggiungiComunicazioni();
            }
            else
            {
                model.AgendaCorrente = new Agenda.Model.Agenda
                {
                    DataInizio = model.DataCorrente,
                    DataFine = model.DataCorrente
                };
                if (InfoGlobali.TecnicoUtente.HasValue)
                    model.AgendaCorrente.Tecnico = model.GetTecnico(InfoGlobali.TecnicoUtente.Value);
                else if (model.TecnicoFiltro != null)
                    model.AgendaCorrente.Tecnico = model.GetTecnico(model.TecnicoFiltro.Id);
                else
                    model.AgendaCorrente.Tecnico = new Tecnico();
                // Appointments get a default 09:00 to 09:30 slot and type "A". Events get no times
                // and type "T". Any other view only leaves the prepared record without opening the
                // editor.
                switch (model.VisualizzazioneCorrente)
                {
                    case "A":
                        model.AgendaCorrente.IsAppuntamento = true;
                        model.AgendaCorrente.OraInizio = new TimeSpan(9, 0, 0);
                        model.AgendaCorrente.OraFine = new TimeSpan(9, 30, 0);
                        model.AgendaCorrente.TipoAgenda = model.GetElementoTabella("A");
                        NuovoAppuntamento();
                    break;
                    case "E":
                        model.AgendaCorrente.IsAppuntamento = false;
                        model.AgendaCorrente.TipoAgenda = model.GetElementoTabella("T");
                        NuovoAppuntamento();
                        break;
                }
            }


        }

        /// <summary>
        /// The single reload entry point used after date, technician, state or dialog changes. It
        /// dispatches on the content kind, and any other value does nothing.
        /// </summary>
        private void MostraDati()
        {
            switch (model.VisualizzazioneCorrente)
            {
                case "A":
                    AggiornaAgenda();
                    break;
                case "E":
                    CaricaEventi();
                    break;
                case "C":
                    CaricaComunicazioni();
                    break;
            }
        }

        /// <summary>
        /// Month view picks months rather than dates. The calendar is switched to Year mode,
        /// SelectedDatesChanged is detached, and DisplayDateChanged is attached once. The final
        /// remove-then-add pair still leaves a single subscription.
        /// </summary>
        private void btnMese_Click(object sender, RoutedEventArgs e)
        {
            model.TipoVisualizzazione = "M";
            RivisualizzaCalendario();
            calendario.SelectedDatesChanged -= Calendar_SelectedDatesChanged;
            calendario.DisplayDateChanged -= calendario_DisplayDateChanged;
            calendario.DisplayDateChanged += calendario_DisplayDateChanged;
            MostraDati();
            calendario.DisplayDateChanged -= calendario_DisplayDateChanged;
            calendario.DisplayDateChanged += calendario_DisplayDateChanged;

        }

        /// <summary>
        /// In month view, choosing a month changes DisplayDate. Any day in that month becomes day 1
        /// of it in DataCorrente before the reload.
        /// </summary>
        private void calendario_DisplayDateChanged(object sender, CalendarDateChangedEventArgs e)
        {
            DateTime i = calendario.DisplayDate;
            model.DataCorrente = new DateTime(i.Year, i.Month, 1);
            MostraDati();
        }

        /// <summary>
        /// Ignores the null selection that occurs while the list is being cleared. Otherwise it
        /// stores a clone of the chosen technician as the filter and reloads.
        /// </summary>
        private void cmbTecnici_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            if (cmbTecnici.SelectedItem == null) return;
            model.TecnicoFiltro = ((Tecnico)cmbTecnici.SelectedItem).Clone() as Tecnico;
            MostraDati();
        }

        private void cmbStato_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            MostraDati();
        }

        /// <summary>
        /// Month view uses Year mode, so the calendar shows months. The other views use Month mode,
        /// so it shows days.
        /// </summary>
        private void RivisualizzaCalendario()
        {
            if (model.TipoVisualizzazione == "M") calendario.DisplayMode = CalendarMode.Year;
            else calendario.DisplayMode = CalendarMode.Month;
        }

        /// <summary>
        /// While in month view, any attempt to drill down is turned back to Year mode. In Month
        /// mode the filter takes the calendar's display range if set, else the displayed month. The
        /// month's last day is found as day 1 plus one month minus one day, so a 31-day month ends
        /// on day 31.
        /// </summary>
        private void calendario_DisplayModeChanged(object sender, CalendarModeChangedEventArgs e)
        {
            if (model.TipoVisualizzazione == "M" && e.NewMode != CalendarMode.Year) calendario.DisplayMode = CalendarMode.Year;
            if (calendario.DisplayMode == CalendarMode.Month)
            {
                model.DataInizioFiltro = calendario.DisplayDateStart ?? new DateTime(calendario.DisplayDate.Year, calendario.DisplayDate.Month, 1);
                model.DataFineFiltro = calendario.DisplayDateEnd ?? new DateTime(calendario.DisplayDate.Year, calendario.DisplayDate.Month, 1).AddMonths(1).AddDays(-1);
            }
            
        }

        /// <summary>
        /// Prepares the payroll deadlines dialog for the month after InfoGlobali.MeseCorrente, with
        /// the three monthly flags off and AltreScadenze on. Month 12 becomes 13 and rolls over to
        /// month 1 of the next year. If the dialog returns false, nothing is created.
        /// </summary>
        private void button1_Click(object sender, RoutedEventArgs e)
        {
            WPFScadenzePaghe wPFScadenze = new WPFScadenzePaghe(model);
            model.AssuntiMese = false;
            model.LicenziatiMese = false;
            model.VariantiMese = false;
            model.MeseCorrente = InfoGlobali.MeseCorrente+1;
            model.AnnoCorrente = InfoGlobali.AnnoCorrente;
            model.AltreScadenze = true;
            if (model.MeseCorrente > 12
                )
            {
                model.MeseCorrente = 1;
                model.AnnoCorrente ++;
            }
            if (wPFScadenze.ShowDialog() == false) return;
            model.CreaScadenzePaghe();
        }

        /// <summary>
        /// Prints the loaded appointments with the Scadenze.rdlc report under a heading built from
        /// the filter dates. With LicenzaUso "21" the user may first order them by Oggetto. That
        /// replaces model.ListaAppuntamenti itself, so the new order persists after printing.
        /// </summary>
        private void button2_Click(object sender, RoutedEventArgs e)
        {
            List<ParametriReport> lista = new();
            lista.Add(new ParametriReport { Nome = "Intestazione", Valore = "Stampa Scadenze dal " + model.DataInizioFiltro.ToString("dd/MM/yyyy") + " al " + model.DataFineFiltro.ToString("dd/MM/yyyy") });
            if (InfoGlobali.LicenzaUso == "21")
            {
                if(MessageBox.Show("Vuoi la stampa per codice azienda?",InfoGlobali.TitoloMessaggio,MessageBoxButton.YesNo,MessageBoxImage.Question, MessageBoxResult.Yes)== MessageBoxResult.Yes)
                {
                    model.ListaAppuntamenti = new ObservableCollection<Model.Agenda>(from o in model.ListaAppuntamenti
                                                                                      orderby o.Oggetto
                                                                                      select o
                                                                                  );
                }
            }
            ElsatixRepo elsatixRepo = new(model.ListaAppuntamenti, "Scadenze.rdlc",lista);
            elsatixRepo.ShowDialog();
        }
    }
}
