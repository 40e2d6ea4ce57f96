/*
 * List control for the event types, bound to the shared view model. The add button starts the
 * editor on a new type, a double click starts it on the selected item, and the close button asks
 * InfoGlobali to close the page by its name.
 */
using Libreria.GestioneTabelle;
using MatrimoniTipiEventi.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace MatrimoniTipiEventi
{
    /// <summary>
    /// Logica di interazione per UCMatrimoniTipiEventi.xaml
    /// </summary>
    public partial class UCMatrimoniTipiEventi : UserControl
    {
        private MatrimoniTipiEventiVVM model=null;

        public UCMatrimoniTipiEventi(MatrimoniTipiEventiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;

        }

        /// <summary>
        /// Leaves model null and skips InitializeComponent. Only the other constructor prepares the
        /// control for the handlers below.
        /// </summary>
        public UCMatrimoniTipiEventi()
        {
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.NuovoTipo();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            var ev=listView1.SelectedItem as Tabelle;
            // A double click with no Tabelle selected opens nothing.
            if (ev is null) return;
            model.TipoEventoCorrente = ev;
            model.ModificaEvento();
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("MatrimoniTipiEventi");
        }
    }
}
