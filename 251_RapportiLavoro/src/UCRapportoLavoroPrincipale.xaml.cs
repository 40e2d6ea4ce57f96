/*
 * Main data panel of a relationship: when the hiring date or the planned end date loses focus, it
 * recomputes fixed-term days through the view model and colours the results. model is a public
 * field that the host must fill before either field loses focus.
 */
using Controlli;
using GestioneAnagrafica;
using Libreria;
using Microsoft.EntityFrameworkCore;
using RapportiLavoro.Model;
using RapportiLavoro.VVModel;
using System.Windows;
using System.Windows.Controls;
namespace RapportiLavoro
{
    /// <summary>
    /// Logica di interazione per UCRapportoLavoroPrincipale.xaml
    /// </summary>
    public partial class UCRapportoLavoroPrincipale : UserControl
    {
        public RapportiLavoroVVM model = null;
        public UCRapportoLavoroPrincipale()
        {
            InitializeComponent();
        }

        private void Assunzione_LostFocus(object sender, RoutedEventArgs e)
        {
            CalcoloGiorniTD();
        }
        /// <summary>
        /// With no planned end date (null or zero according to IsNullOrZero) the fixed-term grid is
        /// hidden and nothing is calculated; otherwise the grid is shown and model.CalcoloGiorniTD
        /// refreshes the values checked below.
        /// </summary>
        void CalcoloGiorniTD()
        {
            if (model.RapportoCorrente.DataTerminePrevista.IsNullOrZero()) 
                GrigliaGiorniTD.Visibility = Visibility.Collapsed;
            else
            {
                GrigliaGiorniTD.Visibility = Visibility.Visible;
                model.CalcoloGiorniTD();
                // Residual days show red when negative, green when positive and black at exactly
                // zero; for example -3 shows red.
                if (model.RapportoCorrente.ResiduoGiorniTempoDeterminato < 0)
                    txtResiduoGiorni.Foreground = System.Windows.Media.Brushes.Red;
                else if (model.RapportoCorrente.ResiduoGiorniTempoDeterminato > 0)
                    txtResiduoGiorni.Foreground = System.Windows.Media.Brushes.Green;
                else
                    txtResiduoGiorni.Foreground = System.Windows.Media.Brushes.Black;
                // The extension count turns red above 4, so 5 is red while 4 or fewer stay green.
                if (model.RapportoCorrente.NumeroProroghe > 4)
                    txtNumeroProroghe.Foreground = System.Windows.Media.Brushes.Red;
                else
                    txtNumeroProroghe.Foreground = System.Windows.Media.Brushes.Green;
            }
        }

        private void DataTermine_LostFocus(object sender, RoutedEventArgs e)
        {
            CalcoloGiorniTD(); 
        }

    }
}
