/*
 * Site picker dialog: Button_Click clears CantiereAcquisizione before closing, while a
 * double-click closes only once the model holds a site, so the choice is left in the shared model.
 */
using System.Windows;
using Controlli;
using Edilizia.VVModel;

namespace Edilizia
{
    /// <summary>
    /// Logica di interazione per WPFAssegnazioneCantiere.xaml
    /// </summary>
    public partial class WPFAssegnazioneCantiere : Window
    {
        private EdiliziaVVM model;
        public WPFAssegnazioneCantiere(EdiliziaVVM model)
        {
            this.model = model;
            this.DataContext = model;
            InitializeComponent();
            this.WindowStartupLocation = WindowStartupLocation.CenterScreen;
        }
        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.CantiereAcquisizione = null;
            ltsview.Dispose();
            this.Close();
        }

        /// <summary>
        /// A double-click that leaves CantiereAcquisizione null keeps the dialog open.
        /// </summary>
        private void ListViewRicerca_MouseDoubleClick_1(object sender, ElementoEventArgs e)
        {
            if (model.CantiereAcquisizione != null)
            {
                ltsview.Dispose();
                this.Close();
            }
        }
    }
}
