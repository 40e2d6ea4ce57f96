/*
 * Code-behind for the assistance-shift (TurniAssistenza) view. Loading, creating, updating,
 * editing, deleting and splitting shifts all run inside the shared NotaSpeseVVM. The list and the
 * edited values reach the XAML through the DataContext. The handlers pass the view-model no data
 * of their own, apart from the Id of a double-clicked row. Closing passes the view-model's ListaUC
 * stack to Libreria.InfoPage.EsciPage.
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
    /// Logica di interazione per UCNotaSpeseTurni.xaml
    /// </summary>
    public partial class UCNotaSpeseTurni : UserControl
    {
        private NotaSpeseVVM model = null;

        /// <summary>
        /// Leaves model null and skips InitializeComponent, so only the constructor taking a
        /// view-model yields a usable control.
        /// </summary>
        public UCNotaSpeseTurni()
        {
            
        }
        public UCNotaSpeseTurni(NotaSpeseVVM model)
        {
            InitializeComponent();

            this.model = model;
            DataContext = model;
        }

        private void ChiudiNotaSpese(object sender, RoutedEventArgs e)
        {
            Libreria.InfoPage.EsciPage(model.ListaUC);
        }

        private void CaricaTurni(object sender, RoutedEventArgs e)
        {
            model.CaricaTurni();
        }

        private void CreaTurni(object sender, RoutedEventArgs e)
        {
            model.CreaTurni();
        }

        private void AggiornaTurni(object sender, RoutedEventArgs e)
        {
            model.AggiornaTurni();
        }

        private void lstTurni_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // A double-click with no row selected gives a null SelectedItem and is ignored.
            // Otherwise only the shift's Id goes to ModificaTurno.
            TurniAssistenza t = (TurniAssistenza)lstTurni.SelectedItem;

            if (t == null)
                return;

            model.ModificaTurno(t.Id);
        }

        private void AggiornaTurno(object sender, RoutedEventArgs e)
        {
            model.AggiornaTurno();
        }

        private void NuovoTurno(object sender, RoutedEventArgs e)
        {
            model.NuovoTurno();
        }

        private void CancellaTurno(object sender, RoutedEventArgs e)
        {
            model.CancellaTurno();
        }

        private void SdoppiaTurno(object sender, RoutedEventArgs e)
        {
            model.SdoppiaTurno();
        }
    }
}
