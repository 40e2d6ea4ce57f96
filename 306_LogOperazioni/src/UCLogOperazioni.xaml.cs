/*
 * Code-behind of the log screen, whose tabs each map to one panel of LogOperazioniVVM. Selecting a
 * tab sets PannelloCorrente, and the view and print buttons use that number to pick which load or
 * report method of the shared view model runs. The model is also the DataContext for the bindings.
 * The type field's tooltip shows a code legend when its filter holds CHIUSURE.
 */
using LogOperazioni.DataAccess;
using LogOperazioni.VVModel;
using Libreria;
using System;
using System.Windows;
using System.Windows.Controls;

namespace LogOperazioni
{
    /// <summary>
    /// Interaction logic for UCLogOperazioni.xaml
    /// </summary>
    public partial class UCLogOperazioni : UserControl
    {
        private LogOperazioniVVM model = null;
        public UCLogOperazioni()
        {
            InitializeComponent();
        }
        /// <summary>
        /// Page1 uses this constructor; it sets model, which every handler below dereferences.
        /// </summary>
        public UCLogOperazioni(LogOperazioniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;

            InfoPage.ImpostaDimensioniSchermo(this);
            // Only when ModuloUtente equals 6 is the fourth tab made visible here; nothing here
            // hides it.
            if (InfoGlobali.ModuloUtente == 6) tiPagina4.Visibility = Visibility.Visible;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("LogOperazioni");
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            // Any panel other than 1 or 2 prints the scheduler report, including panel 4, which
            // has no report of bridator own.
            if (model.PannelloCorrente == 1)
                model.Stampa();
            else if (model.PannelloCorrente == 2)
                model.StampaAccessi();
            else
                model.StampaScheduler();
        }

        /// <summary>
        /// Values outside 1 to 4 load nothing; unlike printing, panel 4 has its own loader.
        /// </summary>
        private void btnVisualizza_Click(object sender, RoutedEventArgs e)
        {
            if (model.PannelloCorrente == 1)
                model.Visualizza();
            else if (model.PannelloCorrente == 2)
                model.VisualizzaAccessi();
            else if (model.PannelloCorrente == 3)
                model.VisualizzaScheduler();
            else if (model.PannelloCorrente == 4)
                model.VisualizzaChiusureRiaperture();
        }

        /// <summary>
        /// The tab index is zero-based while panels count from 1, so the first tab gives
        /// PannelloCorrente 1.
        /// </summary>
        private void CambioPannello(object sender, SelectionChangedEventArgs e)
        {
            model.PannelloCorrente = tabControl1.SelectedIndex + 1;
        }

        /// <summary>
        /// Clears the tooltip for a blank filter and sets the legend when the filter is CHIUSURE in
        /// any letter case; any other value leaves the tooltip as it was.
        /// </summary>
        private void txtTipo_LostFocus(object sender, RoutedEventArgs e)
        {
            if (string.IsNullOrWhiteSpace(model.TipoFiltro))
            {
                txtTipo.ToolTip = null;
            }
            else
            {
                if (model.TipoFiltro.ToUpper() == "CHIUSURE")
                {
                    string lista = $"A = arrivi non cancellati";
                    lista += Environment.NewLine + $"S = prenotazioni scadute";
                    lista += Environment.NewLine + $"P = prenotato in partenza non partito";
                    lista += Environment.NewLine + $"O = ospiti in parcheggio";
                    lista += Environment.NewLine + $"U = presenza altri utenti";
                    lista += Environment.NewLine + $"T = altri programmi attivi";
                    lista += Environment.NewLine + $"C = copia non effettuata";
                    txtTipo.ToolTip = lista;
                }
            }
        }
    }
}
