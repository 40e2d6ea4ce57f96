/*
 * Code-behind for the item's extended description panel, bound to the shared ArticoliVVM. On load
 * it gives the model its height and focuses the notes box. Exit returns through the model's
 * EsciPageGestione.
 */
using System.Windows;
using System.Windows.Controls;

namespace Articoli
{
    /// <summary>
    /// Logica di interazione per UCArticoliDescrizioneAnalitica.xaml
    /// </summary>
    public partial class UCArticoliDescrizioneAnalitica : UserControl
    {
        private VVModel.ArticoliVVM model = null;

        public UCArticoliDescrizioneAnalitica()
        {
        }

        public UCArticoliDescrizioneAnalitica(VVModel.ArticoliVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // The panel's own Height is stored in the model's AltezzaPannello before the notes box
            // gets focus.
            model.AltezzaPannello = Height;
            txtNote.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }
    }
}
