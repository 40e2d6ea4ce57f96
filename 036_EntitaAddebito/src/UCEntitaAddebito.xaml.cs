using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using EntitaAddebito.VVModel;
using Libreria;

namespace EntitaAddebito
{
    /// <summary>
    /// Logica di interazione per UCEntitaAddebito.xaml
    /// </summary>
    public partial class UCEntitaAddebito : UserControl
    {
        private EntitaAddebitoVVM model = null;

        public UCEntitaAddebito()
        {
            InitializeComponent();
        }

        public UCEntitaAddebito(EntitaAddebitoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        /// <summary>
        /// Loaded and SelectionChanged both reload, so the list follows the facility picked in the
        /// combo box.
        /// </summary>
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.CaricaEntitaAddebito();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.VediPageEntitaAddebito();
        }

        /// <summary>
        /// This can fire while the combo box binds bridator first item; the load then runs with that
        /// facility.
        /// </summary>
        private void cboSR_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            model.CaricaEntitaAddebito();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.Chiudi();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.NuovoEntitaAddebito();
        }
    }
}
