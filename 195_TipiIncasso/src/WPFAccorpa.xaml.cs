/*
 * Modal dialog for choosing which payment types to merge, bound to the shared view model whose
 * ListaAccorpabili entries get ticked. OK closes and keeps the ticks, while Annulla clears them
 * first, so the merge in the view model finds no selection and stops.
 */
using System.Windows;
using Controlli;
using TipiIncasso;
using TipiIncasso.VVModel;

namespace TipiIncasso
{
    /// <summary>
    /// Logica di interazione per WPFAccorpa.xaml
    /// </summary>
    public partial class WPFAccorpa : Window
    {
        #region Variabili locali

        TipiIncassoVVM model;


        #endregion
        public WPFAccorpa(TipiIncassoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;

            this.WindowStartupLocation = WindowStartupLocation.CenterOwner;


        }


        #region Gestione pulsanti

        private void OK_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        private void Annulla_Click(object sender, RoutedEventArgs e)
        {
            foreach (Model.Tipiincassi item in model.ListaAccorpabili)
                item.Selezionato = false;
            this.Close();
        }

        #endregion
    }
}
