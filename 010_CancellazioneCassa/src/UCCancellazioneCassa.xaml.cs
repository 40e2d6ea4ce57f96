using CancellazioneCassa.VVModel;
using Libreria;
using System.Windows;
using System.Windows.Controls;

namespace CancellazioneCassa
{
    /// <summary>
    /// Logica di interazione per UCCancellazioneCassa.xaml
    /// </summary>
    public partial class UCCancellazioneCassa : UserControl
    {
        CancellazioneCassaVVM model = null;

        public UCCancellazioneCassa()
        {
        }

        /// <summary>
        /// Only this constructor calls InitializeComponent and sets the model; the parameterless
        /// one leaves both unset.
        /// </summary>
        public UCCancellazioneCassa(CancellazioneCassaVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void Esci_Click(object sender, RoutedEventArgs e)
        {
            // Closing goes through the view model, which closes the page by bridator registered name.
            model.Chiudi();
        }

        private void Cancella_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaCassa();
        }
    }
}
