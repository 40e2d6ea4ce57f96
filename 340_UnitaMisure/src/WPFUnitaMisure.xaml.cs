/*
 * Modal dialog that shows the merge candidates of the shared view model. OK closes it and keeps
 * the ticks; Annulla clears every Selezionato first, so Accorpa finds nothing to merge.
 */
using System.Windows;
using Controlli;
using UnitaMisure.VVModel;

namespace UnitaMisure
{
    public partial class WPFUnitaMisure : Window
    {
        private UnitaMisureVVM model;
        public WPFUnitaMisure(UnitaMisureVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            WindowStartupLocation = WindowStartupLocation.CenterScreen;
        }

        private void OK_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        private void Annulla_Click(object sender, RoutedEventArgs e)
        {
            foreach (Model.UnitaMisureAccorpabili k in model.ListaUnitaMisureAccorpabili)
            {
                k.Selezionato = false;
            }
            this.Close();
        }
    }
}
