/*
 * Confirmation window for charges bound to the shared AddebitiVVM: OK closes the window and then
 * asks the model to apply the change through CambiaAddebiti, while Annulla only closes it.
 */
using Addebiti.VVModel;
using Addebiti.Model;

using System.Windows;
using System.Windows.Controls;

using Libreria;


namespace Addebiti
    {
    /// <summary>
    /// Interaction logic for WPFAddebitiAddebito.xaml
    /// </summary>
    public partial class WPFAddebitiAddebito : Window
        {
         private AddebitiVVM model = null;
        /// <summary>
        /// Leaves model null, so btnOk_Click needs the constructor that takes the view model.
        /// </summary>
        public WPFAddebitiAddebito()
            {
            InitializeComponent();
            }

        public WPFAddebitiAddebito(AddebitiVVM model)
            {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;

            }

        private void btnOk_Click(object sender, RoutedEventArgs e)
            {
            this.Close();
            model.CambiaAddebiti();
            }

        private void btnAnnulla_Click(object sender, RoutedEventArgs e)
            {
            this.Close();
            }
        }
    }
