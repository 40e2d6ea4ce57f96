/*
 * Lists department services for the current article through ArticoliVVM. Changing the structure
 * combo reloads them, double-clicking opens the service view page, and leaving the type combo sets
 * the model's hotel flag.
 */
using Articoli.Model;
using Articoli.VVModel;
using Controlli;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Articoli
{
    /// <summary>
    /// Logica di interazione per UCArticoliRepartiVisualizza.xaml
    /// </summary>
    public partial class UCArticoliRepartiVisualizza : UserControl
    {
        ArticoliVVM model = null;

        public UCArticoliRepartiVisualizza()
        {
            InitializeComponent();
        }
        public UCArticoliRepartiVisualizza(ArticoliVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {

        }

#pragma warning disable IDE0060 // Rimuovere il parametro inutilizzato
        private void lstServiziReparti_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // No row is passed, so the model must already hold the one to show.
            model.VediPageServizioRepartoVisualizza();

        }

        private void ComboBox_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Reloading is skipped while no structure is selected.
            if (model.StrutturaCorrente != null)
                model.CaricaServiziReparti();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void cmbTipo_LostFocus(object sender, RoutedEventArgs e)
        {
            // Exact, case-sensitive match: only S sets the flag, and s, null or any other value
            // clears it.
            if (model.ItemCorrente.htlTipoServizio == "S")
                model.swTipoHotel = true;
            else
                model.swTipoHotel = false;

        }
#pragma warning restore IDE0060 // Rimuovere il parametro inutilizzato
    }
}
