using Controlli;
using GestioneAnagrafica;
using Libreria;
using Main;
using System.Runtime;
using System.Transactions;
using System.Windows;
using System.Windows.Controls;
using Microsoft.Win32;
using MovimentazioneArticoli.VVModel;
using MovimentazioneArticoli.DataAccess;
using System.Security.AccessControl;



namespace MovimentazioneArticoli
{
    /// <summary>
    /// Logica di interazione per UCMovimentazioneArticoli.xaml
    /// </summary>
    public partial class UCMovimentazioneArticoli : UserControl
    {
        private MovimentazioneArticoliVVM model = null;

        /// <summary>
        /// The control does not create bridator own model; it shares the one passed in with the other
        /// controls on the stack.
        /// </summary>
        public UCMovimentazioneArticoli(MovimentazioneArticoliVVM model)
        {
            InitializeComponent();
            this.model = model;
            // Bindings in the XAML resolve against the shared model.
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Focus is set on Loaded because it only takes effect once the control is in the
            // visual tree.
            txtEsercizio.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // The page is closed by the name it is registered under.
            InfoGlobali.ChiudiPagina("MovimentazioneArticoli");
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            this.model.Stampa();
        }
    }
}
