/*
 * Code-behind of the screen's user control. It takes the shared view model as DataContext,
 * forwards the print button to Stampa and closes the page through InfoGlobali.ChiudiPagina. On
 * each change of report type it shows only the filter fields that type uses and writes default
 * dates and ages into the view model, whose properties Stampa later reads.
 */
using System;
using System.Windows;
using System.Windows.Controls;

namespace ElencoMinori
{
    /// <summary>
    /// Interaction logic for UCElencoMinori.xaml
    /// </summary>
    public partial class UCElencoMinori : UserControl
    {
        /// <summary>
        /// Set only by the second constructor; the print button and selection handlers read it.
        /// </summary>
        VVModel.ElencoMinoriVVM model = null;

        public UCElencoMinori()
        {
            InitializeComponent();
        }

        public UCElencoMinori(VVModel.ElencoMinoriVVM model)
        {
            InitializeComponent();

            this.model = model;

            // The same instance is the DataContext, so bindings and handlers share one state.
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // Closes the page by the key "ElencoMinori", the same name passed to the report
            // window.
            Libreria.InfoGlobali.ChiudiPagina("ElencoMinori");
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            // Stampa runs synchronously and reads the current filter properties of the shared
            // model.
            model.Stampa();
        }

        /// <summary>
        /// Shows the fields that the chosen report type uses and fills in bridator default dates and
        /// ages. It runs only when the user changes the selection, so the first type picked in the
        /// constructor gets no defaults here.
        /// </summary>
        private void ComboBox_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Returns early when no type is selected, since every case reads Codice.
            if (model.TipoStampa == null)
                return;

            switch (model.TipoStampa.Codice)
            {
                // PC always uses the working date in Stampa, so both date fields are hidden; only
                // the age range is offered, with an upper bound of 12.
                case "PC":
                    lblDataInizio.Visibility = Visibility.Hidden;
                    txtDataInizio.Visibility = Visibility.Hidden;
                    lblDataFine.Visibility = Visibility.Hidden;
                    txtDataFine.Visibility = Visibility.Hidden;
                    lblAnniEta.Visibility = Visibility.Visible;
                    lblAnniDa.Visibility = Visibility.Visible;
                    txtAnniDa.Visibility = Visibility.Visible;
                    lblAnniA.Visibility = Visibility.Visible;
                    txtAnniA.Visibility = Visibility.Visible;

                    model.DataInizioFiltro = model.DatiGeneraliHotel.DataLavoro;
                    model.AnniAFiltro = 12;
                    break;
                case "PR":
                    // PR and PI relabel the start field as a single date because CaricaBambini
                    // uses only that day for these types.
                    lblDataInizio.Content = "Data";
                    lblDataInizio.Visibility = Visibility.Visible;
                    txtDataInizio.Visibility = Visibility.Visible;
                    lblDataFine.Visibility = Visibility.Hidden;
                    txtDataFine.Visibility = Visibility.Hidden;
                    lblAnniEta.Visibility = Visibility.Visible;
                    lblAnniDa.Visibility = Visibility.Visible;
                    txtAnniDa.Visibility = Visibility.Visible;
                    lblAnniA.Visibility = Visibility.Visible;
                    txtAnniA.Visibility = Visibility.Visible;

                    model.DataInizioFiltro = model.DatiGeneraliHotel.DataLavoro;
                    model.AnniAFiltro = 12;
                    break; 
                case "PI":
                    lblDataInizio.Content = "Data";
                    lblDataInizio.Visibility = Visibility.Visible;
                    txtDataInizio.Visibility = Visibility.Visible;
                    lblDataFine.Visibility = Visibility.Hidden;
                    txtDataFine.Visibility = Visibility.Hidden;
                    lblAnniEta.Visibility = Visibility.Visible;
                    lblAnniDa.Visibility = Visibility.Visible;
                    txtAnniDa.Visibility = Visibility.Visible;
                    lblAnniA.Visibility = Visibility.Visible;
                    txtAnniA.Visibility = Visibility.Visible;

                    model.DataInizioFiltro = model.DatiGeneraliHotel.DataLavoro;
                    model.AnniAFiltro = 12;
                    break;  
                // PF and PP hide the ages: Stampa passes 0 and 18 for PF, and PP counts every
                // guest under 18.
                case "PF":
                    lblDataInizio.Visibility = Visibility.Visible;
                    txtDataInizio.Visibility = Visibility.Visible;
                    lblDataFine.Visibility = Visibility.Visible;
                    txtDataFine.Visibility = Visibility.Visible;

                    lblAnniEta.Visibility = Visibility.Hidden;
                    lblAnniDa.Visibility = Visibility.Hidden;
                    txtAnniDa.Visibility = Visibility.Hidden;
                    lblAnniA.Visibility = Visibility.Hidden;
                    txtAnniA.Visibility = Visibility.Hidden;

                    // The default period runs from 1 January of the year of the day before the
                    // working date up to that day; a working date of 1 January gives the whole
                    // previous year.
                    model.DataFineFiltro = model.DatiGeneraliHotel.DataLavoro.AddDays(-1);
                    model.DataInizioFiltro = new DateTime(model.DataFineFiltro.Year, 1, 1);

                    break;
                case "PP":
                    lblDataInizio.Visibility = Visibility.Visible;
                    txtDataInizio.Visibility = Visibility.Visible;
                    lblDataFine.Visibility = Visibility.Visible;
                    txtDataFine.Visibility = Visibility.Visible;

                    lblAnniEta.Visibility = Visibility.Hidden;
                    lblAnniDa.Visibility = Visibility.Hidden;
                    txtAnniDa.Visibility = Visibility.Hidden;
                    lblAnniA.Visibility = Visibility.Hidden;
                    txtAnniA.Visibility = Visibility.Hidden;

                    // The default period is the whole next month: a working date of 20 January
                    // gives 1 February to the last day of February, by adding a month to the first
                    // day and then subtracting one day.
                    model.DataInizioFiltro = new DateTime(model.DatiGeneraliHotel.DataLavoro.Year, model.DatiGeneraliHotel.DataLavoro.Month, 1).AddMonths(1);
                    model.DataFineFiltro = model.DataInizioFiltro.AddMonths(1).AddDays(-1);
                    break;
            }
        }

    }
}
