/*
 * Shows a centred window bound to the shared ContrattiVVM, so everything it displays comes from
 * bindings to the model; its code-behind only closes it.
 */
using System.Windows;
using Contratti.VVModel;
using Libreria;
using Controlli;

namespace Contratti
{
    /// <summary>
    /// Finestra di dialogo per l'impostazione parametri stampa dettagli
    /// </summary>
    public partial class WPFProspettiModificati : Window
    {
        ContrattiVVM model;

        #region Costruttore

        public WPFProspettiModificati(ContrattiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            WindowStartupLocation = WindowStartupLocation.CenterScreen;
        }

        #endregion

        private void Esci_Click(object sender, RoutedEventArgs e)
        {
            // Closing undoes nothing, so whatever the bindings wrote to the model stays there.
            Close();
        }
    }
}
