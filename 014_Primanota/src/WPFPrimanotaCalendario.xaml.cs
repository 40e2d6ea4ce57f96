/*
 * Dialog with three calendars around DataPartenza. The middle one navigates freely from 2002 to
 * 2099, and the side ones are pinned to the month before and the month after it. The caller sets
 * DataPartenza before showing the window. Loading and each navigation of the middle calendar
 * rebuild the side ranges, and the last displayed date stays in DataPartenza for the caller to
 * read.
 */
using System;
using System.Windows;
using System.Windows.Controls;

namespace Primanota
{
    /// <summary>
    /// Interaction logic for WPFPrimanotaCalendario.xaml
    /// </summary>
    public partial class WPFPrimanotaCalendario : Window
    {
        /// <summary>
        /// Must be set before the window loads, because the default value, January of year 1, would
        /// put the previous-month range in year 0, which DateTime rejects.
        /// </summary>
        public DateTime DataPartenza { get; set; }
        private Primanota.VVModel.PrimanotaVVM model = null;
        public WPFPrimanotaCalendario()
        {
        }

        public WPFPrimanotaCalendario(Primanota.VVModel.PrimanotaVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
        public void ShowDialog()
        {
            base.ShowDialog();
        }
        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            CambioDateCalendario();
        }
        private void CambioDateCalendario()
        {
            int Anno;
            int Mese;
            Anno = DataPartenza.Year;
            Mese = DataPartenza.Month;
            // January wraps to December of the previous year, since Mese - 1 would be 0.
            if (Mese == 1)
            {
                calendario01.DisplayDateStart = new DateTime(Anno - 1, 12, 1);
                calendario01.DisplayDateEnd = new DateTime(Anno - 1, 12, 31);
            }
            else
            {
                calendario01.DisplayDateStart = new DateTime(Anno, Mese - 1, 1);
                // The last day of the previous month is the current month's 1st minus one day. For
                // 15 March 2024 that gives 29, so the range is 1 to 29 February 2024.
                calendario01.DisplayDateEnd = new DateTime(Anno, Mese - 1, new DateTime(Anno, Mese, 1).AddDays(-1).Day);
            }
            calendario02.DisplayDate = DataPartenza;
            calendario02.DisplayDateStart = new DateTime(2002, 1, 1);
            calendario02.DisplayDateEnd = new DateTime(2099, 12, 31);
            if (Mese == 12)
            {
                calendario03.DisplayDateStart = new DateTime(Anno + 1, 1, 1);
                calendario03.DisplayDateEnd = new DateTime(Anno + 1, 1, 31);
            }
            else
            {
                calendario03.DisplayDateStart = new DateTime(Anno, Mese + 1, 1);
                // November is handled separately because Mese + 2 would be 13, an invalid month.
                // Other months take the 1st of the month after next minus one day, so March gives
                // 30 April.
                if (Mese == 11)
                    calendario03.DisplayDateEnd = new DateTime(Anno, 12, 31);
                else
                    calendario03.DisplayDateEnd = new DateTime(Anno, Mese + 1, new DateTime(Anno, Mese + 2, 1).AddDays(-1).Day == 28 ? 28 : new DateTime(Anno, Mese + 2, 1).AddDays(-1).Day);
            }
        }

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }
        private void calendario02_DisplayDateChanged(object sender, CalendarDateChangedEventArgs e)
        {
            // Copying the display date back keeps DataPartenza in step with the middle calendar
            // before the side ranges are rebuilt.
            DataPartenza = calendario02.DisplayDate;
            CambioDateCalendario();
        }
    }
}
