using Addebiti.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Addebiti
{
    /// <summary>
    /// Logica di interazione per WPFAddebitiPassaggiEntita.xaml
    /// </summary>
    public partial class WPFAddebitiPassaggiEntita : Window
    {
        AddebitiVVM model = null;
        /// <summary>
        /// Leaves model null; only the constructor taking a model supports OK and loading.
        /// </summary>
        public WPFAddebitiPassaggiEntita()
        {
            InitializeComponent();
        }
        public WPFAddebitiPassaggiEntita(AddebitiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
            model.PassaAddebiti();
        }

        private void btnAnnulla_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            // Entities are loaded before focusing the list, so the combo already has bridator items
            // when it takes focus.
            model.CaricaEntitaPassaggi();
            cmbOspite.Focus();
        }
    }
}
