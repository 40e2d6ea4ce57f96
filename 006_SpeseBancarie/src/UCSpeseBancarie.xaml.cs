/*
 * Code-behind for the edit control. It binds its XAML to the SpeseBancarieVVM passed in, loads the
 * stored values when shown, and saves or closes the page on button clicks, leaving all data work
 * to the view model.
 */
using Controlli;
using Libreria;
using Libreria.DataContext;
using System.Windows;
using System.Windows.Controls;
using SpeseBancarie.Model;
using SpeseBancarie.VVModel;
using SpeseBancarie.DataAccess;


namespace SpeseBancarie
{
    /// <summary>
    /// Logica di interazione per UCSpeseBancarie.xaml
    /// </summary>
    public partial class UCSpeseBancarie : System.Windows.Controls.UserControl
    {

        private SpeseBancarieVVM model = null;

        public UCSpeseBancarie(SpeseBancarieVVM model)
        {
            InitializeComponent();
            this.model = model;
            // Setting DataContext makes the XAML binding paths resolve against the view model.
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("SpeseBancarie");
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiorna();
        }

        /// <summary>
        /// Loading sets ItemCorrente, which the save button later hands to the provider, so it must
        /// run before any save.
        /// </summary>
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.GetSpeseBancarieCorrente();
            // Focus is set after loading, so the first field already shows the fetched value.
            txtSpeseRBScaglione01.Focus();
        }
    }
}
