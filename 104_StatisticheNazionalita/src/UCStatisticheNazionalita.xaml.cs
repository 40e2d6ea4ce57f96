/*
 * Hosts the statistics screen and forwards its button and combo-box events to the shared view
 * model: exit closes the page by its key, print calls the model, and choosing a print type
 * refreshes the model's list of sorting types.
 */
using StatisticheNazionalita.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace StatisticheNazionalita
{
    /// <summary>
    /// Logica di interazione per UCStatisticheNazionalita.xaml
    /// </summary>
    public partial class UCStatisticheNazionalita : UserControl
    {
        #region Variabili
        private StatisticheNazionalitaVVM model = null;
        #endregion

        #region Costruttori
        /// <summary>
        /// Without a model argument, both the model field and the DataContext stay null.
        /// </summary>
        public UCStatisticheNazionalita()
        {
            InitializeComponent();
        }

        public UCStatisticheNazionalita(StatisticheNazionalitaVVM model)
        {
            InitializeComponent();

            this.model = model;
            // Setting DataContext to the shared model lets the XAML bindings read and write bridator
            // values.
            this.DataContext = model;

        }
        #endregion

        #region Gestione Eventi
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("StatisticheNazionalita");
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.Stampa();
        }

        private void ComboBox_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // When the selection is cleared and the item is null, the sorting-type refresh is
            // skipped.
            if (cmbTipoStampa.SelectedItem != null)
                model.CambiaListaTipiOrdinamento();
        }
        #endregion
    }
}
