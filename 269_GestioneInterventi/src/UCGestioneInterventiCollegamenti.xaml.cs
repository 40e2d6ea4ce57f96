/*
 * Links view for a request, bound to the same shared model. It hands each action to the model:
 * listing suspended items, starting a new contact, or opening a double-clicked link. Leaving turns
 * the model's timer back on before returning through EsciPageGestione.
 */
using Controlli;
using System.Windows;
using System.Windows.Controls;
using GestioneInterventi.VVModel;
using System.Windows.Input;

namespace GestioneInterventi
{
    /// <summary>
    /// Logica di interazione per UCGestioneInterventiCollegamenti.xaml
    /// </summary>
    /// 
    public partial class UCGestioneInterventiCollegamenti : UserControl
    {
        GestioneInterventiVVM model = null;

        /// <summary>
        /// Leaves model null; only the constructor taking a model sets it and the DataContext.
        /// </summary>
        public UCGestioneInterventiCollegamenti()
        {
            InitializeComponent();
        }

        public UCGestioneInterventiCollegamenti(GestioneInterventiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void Esci_Click(object sender, RoutedEventArgs e)
        {
            // Turning the timer back on before leaving balances FermaTimer, which runs when the
            // main list's menu opens.
            model.AttivaTimer();
            model.EsciPageGestione();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
        }

        private void listView2_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // SelectedItem is passed as it is, so it is null if no row is selected.
            model.VisualizzaCollegamento(listView2.SelectedItem);
        }

        private void Sospesi_Click(object sender, RoutedEventArgs e)
        {
            model.VisualizzaSospesi();
        }

        private void NuovoContatto_Click(object sender, RoutedEventArgs e)
        {
            model.NuovoContatto();
        }
    }
}
