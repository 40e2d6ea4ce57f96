/*
 * A dialog bound to the model that puts focus on the year field when it opens and closes with
 * DialogResult true on OK.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media.Animation;
using ClientiInterno.VVModel;
using Controlli;

namespace ClientiInterno
{
    /// <summary>
    /// Logica di interazione per WPFClientiInternoRivalutazione.xaml
    /// </summary>
    public partial class WPFClientiInternoRivalutazione : Window
    {
        private ClientiInternoVVM model = null;
        /// <summary>
        /// This constructor neither loads the XAML nor sets a model.
        /// </summary>
        public WPFClientiInternoRivalutazione()
        {
        }

        public WPFClientiInternoRivalutazione(ClientiInternoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            // Putting focus on the year box lets the user type the year at once.
            txtAnno.Focus();
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            DialogResult = true;
            Close();
        }
    }
}
