/*
 * Dialog over HouseKeepingVVM for choosing annotations to merge: OK keeps the choices and Annulla
 * clears them.
 */
using HouseKeeping.VVModel;
using System.Windows;

namespace HouseKeeping
{
    public partial class WPFAnnotazioniAccorpa : Window
    {
        HouseKeepingVVM model;

        public WPFAnnotazioniAccorpa(HouseKeepingVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            this.WindowStartupLocation = WindowStartupLocation.CenterScreen;
        }

        private void OK_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        private void Annulla_Click(object sender, RoutedEventArgs e)
        {
            // Cancelling clears Selezionato on every mergeable annotation, so the caller finds
            // none chosen; neither button sets DialogResult.
            foreach (var x in model.ListaAnnotazioniAccorpabili)
                x.Selezionato = false;
            this.Close();
        }
    }
}
