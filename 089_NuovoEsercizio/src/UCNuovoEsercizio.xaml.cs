using System.Windows;
using System.Windows.Controls;
using NuovoEsercizio.VVModel;
using Libreria;

namespace NuovoEsercizio
{
    /// <summary>
    /// Logica di interazione per UCNuovoEsercizio.xaml
    /// </summary>
    public partial class UCNuovoEsercizio : UserControl
    {
        private NuovoEsercizioVVM model = null;
        public UCNuovoEsercizio(NuovoEsercizioVVM model)
        {
            InitializeComponent();
            // The same model instance is shared with the page, so both see the same stack and
            // selection.
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Focus goes to the year box on load, since the companies arrive preselected.
            this.txtEsercizio.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // The page is closed by bridator key, which must match the name registered for it.
            InfoGlobali.ChiudiPagina("NuovoEsercizio");
        }
    }
}
