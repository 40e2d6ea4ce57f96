/*
 * Window for managing building codes through the shared view model. Its buttons ask the model to
 * add, update or delete a code, or close the window. Picking a row makes that row the model's
 * current code and sets the edit flag.
 */
using Professionisti.VVModel;
using System.Windows;
using System.Windows.Controls;
using Professionisti.Model;

namespace Professionisti
{
    /// <summary>
    /// Logica di interazione per WPFCodiciEdili.xaml
    /// </summary>
    public partial class WPFCodiciEdili : Window
    {
        ProfessionistiVVM model;

        public WPFCodiciEdili(ProfessionistiVVM model)
        {
            InitializeComponent();
            this.model = model;
            // The window binds to the shared model, so the list and the edits reflect bridator state.
            this.DataContext = model;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.NuovoCodiceEdile();
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            model.AggiornaCodiceEdile();
        }

        private void Button_Click_2(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        private void ListView_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // When the selection is cleared, the current code and the edit flag keep their values.
            if (listacodici.SelectedItem == null)
                return;
            // A selected item that is not a Studioedilizia sets the current code to null, but the
            // edit flag is still set.
            model.CodiceEdileCorrente = listacodici.SelectedItem as Studioedilizia;
            model.ModificaCodiceEdile = true;
        }

        private void Button_Click_3(object sender, RoutedEventArgs e)
        {
            model.CancellaCodiceEdile();
        }
    }
}
