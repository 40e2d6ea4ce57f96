/*
 * Shows the view model's appointments as a day, week or month agenda. The buttons set
 * TipoVisualizzazione to "G", "S" or "M" and call MostraDati, which goes through AggiornaAgenda to
 * AgendaGiorno, AgendaSettimana or AgendaMese. Each of these clears the two stacks, sets the
 * model's filter range, reloads the Appuntamenti field from the model, and then adds header labels
 * to stackAgendaGiorni and day or month controls to stackAgenda. The calendar starts the refresh:
 * in day and week mode a new selected date sets DataCorrente, and in month mode a new displayed
 * month sets it to day 1. Clicks inside the child controls are passed to model.Gestisci.
 */
using System;
using Libreria;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using Memorandum.Model;
using Memorandum.VVModel;
using Memorandum;
using System.Collections.ObjectModel;
using Memorandum.View;

namespace Memorandum
{
/// <summary>
/// Logica di interazione per UCAgenda.xaml
/// </summary>
public partial class UCAgenda : UserControl
{
    /// <summary>
    /// Shared view model that holds the view state (TipoVisualizzazione, DataCorrente, filter
    /// dates) read and written by every method here.
    /// </summary>
    private MemorandumVVM model=null;
    
    /// <summary>
    /// Appointments loaded for the current filter range; each Agenda* method replaces it before
    /// building columns, and GetAppuntamenti reads from it.
    /// </summary>
    ObservableCollection<Memorandum.Model.Memorandum> Appuntamenti = new ObservableCollection<Memorandum.Model.Memorandum>();
    public UCAgenda(MemorandumVVM model)
    {
        // Removing a handler with -= that was never attached does nothing, so the pairs below
        // leave exactly one SelectedDatesChanged subscription and none on DisplayDateChanged.
        InitializeComponent();
        this.model = model; //salvo il riferimento del model
        DataContext = model; //memorizzo il model nel DataContext
        //controllo se ho già associato la funzione all'evento changed e nel caso,
        //la elimino altrimenti al ritorno sulla pagina avrei due richiamate
        calendario.DisplayDateChanged -= new EventHandler<CalendarDateChangedEventArgs>(this.calendario_DisplayDateChanged);
        calendario.SelectedDatesChanged -= new EventHandler<SelectionChangedEventArgs>(this.Calendar_SelectedDatesChanged);
        calendario.SelectedDatesChanged += new EventHandler<SelectionChangedEventArgs>(this.Calendar_SelectedDatesChanged);
        
        // Builds the day layout directly, whatever TipoVisualizzazione holds, because it calls
        // AgendaGiorno rather than AggiornaAgenda.
        AgendaGiorno();
    }

    /// <summary>
    /// Leaves model null and does not run InitializeComponent.
    /// </summary>
    public UCAgenda()
    {
    }
    private void btnGiorno_Click(object sender, RoutedEventArgs e)
    {
      // Day mode follows the selected date, so the display-date handler is detached and the
      // selection handler is attached exactly once.
      calendario.DisplayDateChanged -= new EventHandler<CalendarDateChangedEventArgs>(calendario_DisplayDateChanged);
      calendario.SelectedDatesChanged -= new EventHandler<SelectionChangedEventArgs>(Calendar_SelectedDatesChanged);
      
      calendario.SelectedDatesChanged += new EventHandler<SelectionChangedEventArgs>(Calendar_SelectedDatesChanged);
            // The mode must be set before RivisualizzaCalendario and MostraDati, which both branch
            // on it.
            model.TipoVisualizzazione = "G";
            RivisualizzaCalendario();
            MostraDati();
   }

    private void btnSettimana_Click(object sender, RoutedEventArgs e)
    {
        // Same handler setup as day mode: the selected date drives the refresh.
        calendario.DisplayDateChanged -= new EventHandler<CalendarDateChangedEventArgs>(calendario_DisplayDateChanged);
        calendario.SelectedDatesChanged -= new EventHandler<SelectionChangedEventArgs>(Calendar_SelectedDatesChanged);
        
        calendario.SelectedDatesChanged += new EventHandler<SelectionChangedEventArgs>(Calendar_SelectedDatesChanged);
        model.TipoVisualizzazione = "S";
        RivisualizzaCalendario();
        MostraDati();
    }

    private void AgendaGiorno()
    {
      SvuotaStackAgenda();
      // The filter must be set before model.Appuntamenti() is called; here start and end are both
      // the current date.
      model.DataInizioFiltro = model.DataCorrente;
      model.DataFineFiltro = model.DataCorrente;
      Appuntamenti = model.Appuntamenti();
      // Type 1 gives a single wide column.
      CaricaGiorni(model.DataCorrente, 1);
      PosizionaScroll();
        
    }

    private void AgendaSettimana()
    {
      //passa in orientamento orizzontale
      stackAgenda.Orientation = Orientation.Horizontal;
      SvuotaStackAgenda();
      // Filter spans the week boundaries held by the model, so one load covers all seven columns.
      model.DataInizioFiltro = model.DataInizioSettimana; //inizio della settimana
      model.DataFineFiltro = model.DataFineSettimana;
      Appuntamenti = model.Appuntamenti();

      // i runs from the start day to start day + 6, and AddDays(i - Day) turns it into offsets 0
      // to 6. Example: start day 28 gives i = 28..34 and offsets 0..6, so AddDays rolls correctly
      // into the next month.
      for(int i=model.DataInizioSettimana.Day;i<=model.DataInizioSettimana.Day + 6;i++)
      {
       CaricaGiorni(model.DataInizioSettimana.AddDays(i - model.DataInizioSettimana.Day),2);
      }
      PosizionaScroll();
    }

    /// <summary>
    /// Adds one header label and one UCGiorno of the same width, so each header lines up with its
    /// column. tipo 1 gives width 527 and a long date; any other value gives width 75 and a short
    /// date.
    /// </summary>
    private void CaricaGiorni(DateTime giornoCorrente,int tipo)
    {
      double dimLabel;
      if (tipo == 1) //giorno singolo
          dimLabel=527;
      else
          dimLabel=75;
       Label label = new Label();
       label.Background = Brushes.Transparent;
       label.BorderBrush = Brushes.Gray;
       label.BorderThickness = new Thickness(0.2);
       label.Width = dimLabel;
       if (tipo == 1)
         label.Content=giornoCorrente.ToString("dddd dd MMMM yyyy");
       else
         label.Content=giornoCorrente.ToShortDateString();

       label.HorizontalContentAlignment=HorizontalAlignment.Center;
       //cioè a sinistra
       DockPanel.SetDock(label, Dock.Left);
       stackAgendaGiorni.Children.Add(label);
       // Receives only the appointments for this date, taken from the collection already loaded.
       UCGiorno uc = new UCGiorno(giornoCorrente, GetAppuntamenti(giornoCorrente),dimLabel);
       uc.onclickevent += new UCGiorno.clickevent(this.Uc_onclickevent);
       stackAgenda.Children.Add(uc);
    }

    /// <summary>
    /// Matches by date only (giornoCorrente.Date drops the time) and orders the day's entries by
    /// Ora. Returns an empty collection if none match.
    /// </summary>
    private ObservableCollection<Memorandum.Model.Memorandum> GetAppuntamenti (DateTime giornoCorrente)
    {
      ObservableCollection<Memorandum.Model.Memorandum> listaApp=new ObservableCollection<Memorandum.Model.Memorandum>(
        Appuntamenti.Where(x => x.Giorno == giornoCorrente.Date).OrderBy(x => x.Ora));
      return listaApp;
     }


     private void PosizionaScroll()
          {
            // Scrolls down twenty lines after a reload, so the first view is below the start of
            // the day rather than at bridator top.
            for (int i = 0; i < 20; i++)
                  {
                    scrollAgenda.LineDown();
                  }
          }

          /// <summary>
          /// In day and week mode the first child is a UCGiorno built from the current date only.
          /// In month mode it is a 20-wide empty panel. The header row always starts with a 30-wide
          /// blank label.
          /// </summary>
          private void SvuotaStackAgenda()
          {
            stackAgenda.Children.Clear();
            stackAgendaGiorni.Children.Clear();
            //scroll all'inizio
            scrollAgenda.PageUp();
            //disposizione iniziale degli elementi dello stack
            stackAgenda.Orientation=Orientation.Horizontal;
            //metto uno spazio per separare la colonna coi giorni
            if (model.TipoVisualizzazione != "M")
             {
               UCGiorno uc = new UCGiorno(model.DataCorrente);
               stackAgenda.Children.Add(uc);
             }
            else
              {
                StackPanel spazio=new StackPanel();
                 spazio.Width=20;
                 stackAgenda.Children.Add(spazio);
              } 

            Label spazioIniziale=new Label();
            spazioIniziale.Width=30;
            stackAgendaGiorni.Children.Add(spazioIniziale);
           }
	       /// <summary>
	       /// Shared by UCGiorno and UCMese clicks; the model handles the action.
	       /// </summary>
	       private void Uc_onclickevent (AppuntamentoEventArgs args)
          {
                model.Gestisci(args);
          }

        private void Calendar_SelectedDatesChanged(object sender, SelectionChangedEventArgs e)
              {
                // Both branches take the selected date; the refresh then follows
                // TipoVisualizzazione.
                if(model.TipoVisualizzazione == "M")
                  {
                     model.DataCorrente = calendario.SelectedDate.Value;
                  }   
                else 
                {
                model.DataCorrente = calendario.SelectedDate.Value;
              }
                  MostraDati();
               }

            private void AggiornaAgenda()
          {
            // Any value other than "G", "S" or "M" leaves the agenda as it is.
            switch (model.TipoVisualizzazione)
              {
                case "G": //giorno
                AgendaGiorno();
                break;
                case "S": //settimana
                AgendaSettimana();
                break;
                case "M": //mese
                AgendaMese();
                break;
              }
          }

          private void AgendaMese()
          {
            //passa in orientamento orizzontale
            stackAgenda.Orientation=Orientation.Horizontal;
            SvuotaStackAgenda();
            // Filter runs from day 1 to the last day of the month. Example: a 30-day month gives
            // day 1 to day 30.
            model.DataInizioFiltro = new DateTime(model.DataCorrente.Year, model.DataCorrente.Month,1); //inizio della mese
            model.DataFineFiltro = new DateTime(model.DataCorrente.Year, model.DataCorrente.Month, DateTime.DaysInMonth(model.DataCorrente.Year,model.DataCorrente.Month));
            Appuntamenti = model.Appuntamenti();
            Label label=new Label();
            label.Background = Brushes.Transparent;
            label.BorderBrush = Brushes.Gray;
            label.BorderThickness = new Thickness(0.2);
             label.Width = 527;
            label.Content = model.DataCorrente.ToString("MMMM yyyy");
            label.HorizontalContentAlignment=HorizontalAlignment.Center;
            //cioè a sinistra
            DockPanel.SetDock(label, Dock.Left);
            stackAgendaGiorni.Children.Add(label);
            // The whole month goes to one UCMese control, which gets all loaded appointments
            // rather than a per-day list.
            UCMese uc = new UCMese(model.DataCorrente.Month, model.DataCorrente.Year, Appuntamenti);
            uc.onclickevent += new UCMese.clickevent(this.Uc_onclickevent);
            stackAgenda.Children.Add(uc);
          }

          private void btnVaiA_Click(object sender, RoutedEventArgs e)
          {
            // Whichever calendar handler is attached for the current mode reacts to these changes.
            calendario.SelectedDate=DateTime.Today;
            calendario.DisplayDate=DateTime.Today;
          }

            private void MostraDati()
          {
              AggiornaAgenda();
          }

          private void btnMese_Click(object sender, RoutedEventArgs e)
          {
            // In month mode the selection handler is removed and only DisplayDateChanged stays
            // attached, once, so browsing months refreshes the agenda.
            model.TipoVisualizzazione = "M";
            RivisualizzaCalendario();
            //impedisco momentaneamente la definizione delle date da parte del calendario
            //per cui devo solo passare il giorno corrente e fare ricalcolare le date
            //al calendario stesso
            calendario.SelectedDatesChanged -= new EventHandler<SelectionChangedEventArgs>(this.Calendar_SelectedDatesChanged);
            calendario.DisplayDateChanged -= new EventHandler<CalendarDateChangedEventArgs>(this.calendario_DisplayDateChanged);
            calendario.DisplayDateChanged += new EventHandler<CalendarDateChangedEventArgs>(this.calendario_DisplayDateChanged);
            MostraDati();
            calendario.DisplayDateChanged -= new EventHandler<CalendarDateChangedEventArgs>(this.calendario_DisplayDateChanged);
            calendario.DisplayDateChanged += new EventHandler<CalendarDateChangedEventArgs>(this.calendario_DisplayDateChanged);
          }

          //Imposta la data corrente al primo giorno del mese visualizzato
          //per far sì che si riconfiguri il tutto
          private void calendario_DisplayDateChanged(object sender,CalendarDateChangedEventArgs e)
          {
            // The day is reset to 1, so DataCorrente always points at the start of the displayed
            // month.
            DateTime dataDisplay=calendario.DisplayDate;
            model.DataCorrente = new DateTime(dataDisplay.Year,dataDisplay.Month,1);
            MostraDati();
          }
          private void RivisualizzaCalendario()
          {
            if (model.TipoVisualizzazione == "M")
              calendario.DisplayMode=CalendarMode.Year;
            else
              calendario.DisplayMode=CalendarMode.Month;
          }

    //Qui avviene la definizione delle date iniziale e finale di ricerca
    private void calendario_DisplayModeChanged(object sender, CalendarModeChangedEventArgs e)
        
    {
       // In month mode the calendar is kept in Year view, so the user picks months and not days.
       if (model.TipoVisualizzazione == "M" && e.NewMode!=CalendarMode.Year)
         calendario.DisplayMode=CalendarMode.Year;

      if (calendario.DisplayMode == CalendarMode.Month)
        {
          // When no display range is set, the filter falls back to the displayed month. Example: a
          // 31-day month gives day 1, then +1 month -1 day = day 31. The Agenda* methods overwrite
          // these values on their next run.
          model.DataInizioFiltro = calendario.DisplayDateStart ?? new DateTime(calendario.DisplayDate.Year,calendario.DisplayDate.Month,1);
          model.DataFineFiltro = calendario.DisplayDateEnd ?? new DateTime(calendario.DisplayDate.Year,calendario.DisplayDate.Month,1).AddMonths(1).AddDays(-1);
        }
    }

    private void btnEsci_Click(object sender, RoutedEventArgs e)
    {
      // ListaUC is the stack of controls the page pushed onto the shared model.
      InfoPage.EsciPage(model.ListaUC);
    }
} //fine classe
} //fine namespace
