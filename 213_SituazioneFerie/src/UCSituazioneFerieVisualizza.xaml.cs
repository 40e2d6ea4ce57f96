/*
 * Shows the print options bound to the shared view model and starts printing from two buttons.
 * Both buttons call StampaSituazioneFerie and differ only in the swStampaImpiegati value they set
 * first. The checkbox handler shows or hides the activity label and picker to match
 * swStampaAttivita.
 */
using System.Windows;
using System.Windows.Controls;
using Libreria;
using SituazioneFerie.VVModel;

namespace SituazioneFerie
{
    /// <summary>
    /// Interaction logic for UCSituazioneFerieVisualizza.xaml
    /// </summary>
    public partial class UCSituazioneFerieVisualizza : UserControl
    {
        SituazioneFerieVVM model = null;

        /// <summary>
        /// Leaves model null. Every click handler reads model, so only the constructor that takes a
        /// view model yields working buttons.
        /// </summary>
        public UCSituazioneFerieVisualizza()
        {
            InitializeComponent();
        }

        public UCSituazioneFerieVisualizza(SituazioneFerieVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;

            // The employee-print button becomes visible only for this one licence value. Otherwise
            // it keeps the visibility set in its markup.
            if (InfoGlobali.LicenzaUso == "884")
                btnStampaImpiegati.Visibility = Visibility.Visible;

        }

        /// <summary>
        /// Reads the flag after the click, so the label and picker follow whatever value the
        /// checkbox wrote into swStampaAttivita.
        /// </summary>
        private void checkBox1_Click(object sender, RoutedEventArgs e)
        {
            if (model.GestioneSituazioneFerie.swStampaAttivita)
            {
                lblAttivita.Visibility = Visibility.Visible;
                cmbAttivita.Visibility = Visibility.Visible;
            }
            else
            {
                lblAttivita.Visibility = Visibility.Collapsed;
                cmbAttivita.Visibility = Visibility.Collapsed;
            }
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.GestioneSituazioneFerie.swStampaImpiegati = false;
            model.StampaSituazioneFerie();
        }

        private void btnStampaImpiegati_Click(object sender, RoutedEventArgs e)
        {
            model.GestioneSituazioneFerie.swStampaImpiegati = true;
            model.StampaSituazioneFerie();

        }


    }
}
