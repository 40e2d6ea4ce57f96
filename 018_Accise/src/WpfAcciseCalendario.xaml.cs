/*
 * Dialog that shows the month before, the month of, and the month after DataPartenza, marking each
 * day with recorded production with a "Visto" overlay. Each calendar reads its month through
 * model.LeggiCalendario. Picking a day in any calendar writes it to model.ProduzioneData, runs
 * model.CaricaProduzione and closes the window. Scrolling the middle calendar moves DataPartenza
 * and redraws all three.
 */
using LibreriaMagazzino;
using Libreria;
using GestioneAnagrafica.Wpf;
using Accise.Model;
using Accise.VVModel;
using System;
using System.Collections.ObjectModel;
using System.Windows;
using System.Windows.Controls;

namespace Accise
  {
  /// <summary>
  /// Logica di interazione per WpfAcciseCalendario.xaml
  /// </summary>
  public partial class WPFAcciseCalendario : Window
    {
    /// <summary>
    /// Read on Loaded and on every scroll of the middle calendar; only its year and month choose
    /// the three months, and the full date becomes the middle calendar's DisplayDate.
    /// </summary>
    public DateTime DataPartenza { get; set; }
    private AcciseVVM model = null;
    public WPFAcciseCalendario()
      {

      }

    public WPFAcciseCalendario(AcciseVVM model)
      {
      InitializeComponent();
      this.model = model;
      DataContext = model;
      }

    /// <summary>
    /// Hides Window.ShowDialog and discards bridator result; callers read the outcome from the model.
    /// </summary>
    public new void ShowDialog()
      {
      base.ShowDialog();
      }

    private void Window_Loaded(object sender, RoutedEventArgs e)
      {
      CambioDateCalendario();
      }
    /// <summary>
    /// The offsets -1, 0 and 1 select the previous, current or next month branch in
    /// ImpostaCalendario.
    /// </summary>
    private void CambioDateCalendario()
      {
      int anno = DataPartenza.Year;
      int mese = DataPartenza.Month;

      ImpostaCalendario(anno, mese, -1, calendario01);
      ImpostaCalendario(anno, mese, 0, calendario02);
      ImpostaCalendario(anno, mese, 1, calendario03);
      }


    /// <summary>
    /// Works out the first and last day of the month at offset ordine from anno/mese, limits the
    /// calendar to that range except for the middle one, reads production for it and paints the
    /// background.
    /// </summary>
    private void ImpostaCalendario(int anno, int mese, int ordine, Calendar calendario)
      {
      DateTime DaData = DateTime.Today;
      DateTime AData = DateTime.Today;
      DateTime? ultimaData;

      ultimaData = null;
      ObservableCollection<Utfproduzione> produzioneMese;
      CalenderBackground cb;
      switch (ordine)
        {
        case -1:
          // January steps back across the year: anno 2024, mese 1 gives 1 to 31 December 2023.
          if (mese == 1)
            {
            DaData = new DateTime(anno - 1, 12, 1);
            AData = new DateTime(anno - 1, 12, 31);
            }
          else
            {
            DaData = new DateTime(anno, mese - 1, 1);
            // The previous month ends the day before the 1st of mese: anno 2024, mese 3 gives 29
            // February.
            AData = new DateTime(anno, mese - 1, new DateTime(anno, mese, 1).AddDays(-1).Day);
            }
          break;
        case 0:
          DaData = new DateTime(anno, mese, 1);
          // December has no mese + 1 month to step into, so its end is fixed at the 31st.
          if (mese != 12)
            AData = new DateTime(anno, mese, new DateTime(anno, mese + 1, 1).AddDays(-1).Day);
          else
            AData = new DateTime(anno, 12, 31);
          // The middle calendar is not limited to one month, so it can scroll between 2002 and
          // 2099, and each scroll raises DisplayDateChanged.
          calendario02.DisplayDate = DataPartenza;
          calendario02.DisplayDateStart = new DateTime(2002, 1, 1);
          calendario02.DisplayDateEnd = new DateTime(2099, 12, 31);
          break;
        case 1:
          if (mese == 12)
            {
            DaData = new DateTime(anno + 1, 1, 1);
            AData = new DateTime(anno + 1, 1, 31);
            }
          else
            {
            DaData = new DateTime(anno, mese + 1, 1);
            // For mese 11 the next month is December, whose end cannot be found through mese + 2 =
            // 13.
            if (mese != 11)
              AData = new DateTime(anno, mese + 1, new DateTime(anno, mese + 2, 1).AddDays(-1).Day);
            else
              AData = new DateTime(anno, 12, 31);
            }
          break;
        default:
          break;
        }
      if (ordine != 0)
        {
        calendario.DisplayDateStart = DaData;
        calendario.DisplayDateEnd = AData;
        }
      produzioneMese = model.LeggiCalendario(DaData, AData);
      cb = new CalenderBackground(calendario);
      cb.AddOverlay("Visto", "Visto.png");
      ultimaData = null;

      foreach (Utfproduzione record in produzioneMese )
        {
        // A day is marked only when its quantity is non-zero and its date differs from the last
        // marked one, so adjacent records for the same day add a single overlay.
        if ( (!record.Quantita.IsNullOrZero()) && ( !ultimaData.HasValue || ultimaData.HasValue && ultimaData.GetValueOrDefault() != record.DataProduzione))
          {
          ultimaData = record.DataProduzione;
          cb.AddDate(record.DataProduzione, "Visto");
          }
        }
      cb.grayoutweekends = "gray";

      calendario.Background = cb.GetBackground();
      }

    private void btnOK_Click(object sender, RoutedEventArgs e)
      {
      this.Close();
      }

    private void calendario02_DisplayDateChanged(object sender, CalendarDateChangedEventArgs e)
      {
      // Each scroll of the middle calendar reads production again for all three months.
      DataPartenza = calendario02.DisplayDate;
      CambioDateCalendario();
      }

    private void calendario01_SelectedDatesChanged(object sender, SelectionChangedEventArgs e)
      {
      // SelectedDate.Value throws if the selection is cleared; choosing a day loads bridator production
      // and closes the window.
      model.ProduzioneData = calendario01.SelectedDate.Value;
      model.CaricaProduzione();
      Close();
      }

    private void calendario02_SelectedDatesChanged(object sender, SelectionChangedEventArgs e)
      {
      model.ProduzioneData = calendario02.SelectedDate.Value;
      model.CaricaProduzione();
      Close();

      }

    private void calendario03_SelectedDatesChanged(object sender, SelectionChangedEventArgs e)
      {
      model.ProduzioneData = calendario03.SelectedDate.Value;
      model.CaricaProduzione();
      Close();
      }

    }
  }
