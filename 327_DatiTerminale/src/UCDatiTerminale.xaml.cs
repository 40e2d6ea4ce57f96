/*
 * Hosts the settings screen, uses the shared view model as its binding source and forwards each
 * button and the load event to it.
 */
using DatiTerminale.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace DatiTerminale
{
    /// <summary>
    /// Logica di interazione per UCDatiTerminale.xaml
    /// </summary>
    public partial class UCDatiTerminale : UserControl
    {
        DatiTerminaleVVM model = null;
        public UCDatiTerminale(DatiTerminaleVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }
        /// <summary>
        /// Calls ChiudiPagina for this page without writing anything.
        /// </summary>
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("DatiTerminale");
        }
        private void btnPercorsocopie_Click(object sender, RoutedEventArgs e)
        {
            model.SceltaDirectory();
        }
        /// <summary>
        /// Runs after the hosting page has assigned model.uct, which LetturaDati needs in order to
        /// reach the controls; focus then goes to the copies path field.
        /// </summary>
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.LetturaDati();
            txtPercorsocopie.Focus();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.AggiornaAccessi();
        }

    }
}
