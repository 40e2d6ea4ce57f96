/*
 * Code-behind for the holiday (Festivita) list view. The list, the selection and the edited values
 * live in the shared NotaSpeseVVM through binding. Each button and the double-click only forward
 * to the view-model. Closing passes the view-model's ListaUC stack, which Page1 seeds with the
 * main view, to Libreria.InfoPage.EsciPage.
 */
using Controlli;
using NotaSpese.Model;
using NotaSpese.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace NotaSpese
{
    /// <summary>
    /// Logica di interazione per UCNotaSpeseFestivita.xaml
    /// </summary>
    public partial class UCNotaSpeseFestivita : UserControl
    {
        private NotaSpeseVVM model = null;

        /// <summary>
        /// This constructor neither calls InitializeComponent nor sets model, so only the
        /// constructor taking a view-model builds a working view.
        /// </summary>
        public UCNotaSpeseFestivita()
        {

        }
        public UCNotaSpeseFestivita(NotaSpeseVVM model)
        {
            InitializeComponent();

            this.model = model;
            DataContext = model;
        }

        private void ChiudiNotaSpese(object sender, RoutedEventArgs e)
        {
            Libreria.InfoPage.EsciPage(model.ListaUC);
        }

        private void lstFestivita_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // With nothing selected, SelectedItem is null, the cast keeps it null and the check
            // returns. Otherwise only the Id is passed to the view-model.
            Festivita f = (Festivita)lstFeste.SelectedItem;

            if (f == null)
                return;

            model.ModificaFestivita(f.Id);
        }

        private void AggiornaFestivita(object sender, RoutedEventArgs e)
        {
            model.AggiornaFestivita();
        }

        private void NuovoFestivita(object sender, RoutedEventArgs e)
        {
            model.NuovoFestivita();
        }

        private void CancellaFestivita(object sender, RoutedEventArgs e)
        {
            model.CancellaFestivita();
        }
    }
}
