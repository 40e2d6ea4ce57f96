/*
 * Links panel of a client's edit page, sharing the module's view model with the other panels. On
 * load it marks itself as the active panel, builds the registry header and makes sure the client
 * has been saved.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Controlli;
using Libreria;
using ClientiInterno.VVModel;
using ClientiInterno.Model;

namespace ClientiInterno
{
    /// <summary>
    /// Logica di interazione per UCClientiInternoCollegamenti.xaml
    /// </summary>
    public partial class UCClientiInternoCollegamenti : UserControl
    {
        ClientiInternoVVM model = null;

        /// <summary>
        /// Necessario per il designer
        /// </summary>
        public UCClientiInternoCollegamenti() 
        {
        }
        /// <summary>
        /// Only this constructor runs InitializeComponent and sets the model; the parameterless one
        /// leaves both undone.
        /// </summary>
        public UCClientiInternoCollegamenti(ClientiInternoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.PannelloAttivo = "Collegamenti";
            model.CreaPannelloAnagrafica(stackPanel1);
            // An Id of 0 means the client is not yet stored, so it is saved before the links are
            // shown.
            if (model.ItemCorrente.Id == 0)
                model.SalvaCliente();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void listView2_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.VisualizzaCollegamento(listView2.SelectedItem);
        }

    }
}
