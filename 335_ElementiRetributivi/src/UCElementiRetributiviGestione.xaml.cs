/*
 * The edit form for the view model's ItemCorrente, with its DataContext set to the shared view
 * model. On load it puts focus in the code box. Its exit button hands back to EsciPageGestione,
 * which reloads the list from the provider and leaves the form.
 */
using System.Windows;
using System.Windows.Controls;

using ElementiRetributivi.Model;
using ElementiRetributivi.VVModel;


namespace ElementiRetributivi
{
    /// <summary>
    /// Interaction logic for UCElementiRetributiviGestione.xaml
    /// </summary>
    public partial class UCElementiRetributiviGestione : UserControl
    {
        ElementiRetributiviVVM model = null;

        /// <summary>
        /// Does not call InitializeComponent and leaves model null; only the other constructor
        /// builds a working form.
        /// </summary>
        public UCElementiRetributiviGestione()
        {

        }

        public UCElementiRetributiviGestione(ElementiRetributiviVVM model)
        {
            InitializeComponent();

            this.model = model;

            DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtCodice.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }
    }
}
