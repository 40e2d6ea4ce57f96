/*
 * Main cassa screen. It takes the shared view model as its DataContext, and most buttons forward
 * straight to one of that model's methods. A double click waits for the model's loading flag,
 * stores the selected Cassa as CassaCorrente and then asks the model to edit it. The scroll bar
 * moves the model's date filter back from the working date. On load it clears the model's
 * cancellation and partial-storno entries.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Input;
using CassaHotel.Model;
using CassaHotel.Stampe;
using Libreria;

namespace CassaHotel
{
    /// <summary>
    /// Interaction logic for UCCassaHotel.xaml
    /// </summary>
    public partial class UCCassaHotel : UserControl
    {
        private VVModel.CassaHotelVVM model = null;

        public UCCassaHotel()
        {
            InitializeComponent();
        }

        public UCCassaHotel(VVModel.CassaHotelVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            // Gives the model a reference to this control's scroll bar.
            this.model.ScrolloData = ScrollData;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("CassaHotel");
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.Stampa();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiungi();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listView1.SelectedItem == null)
            {
                return;
            }
            // Spins until the model reports that loading has finished. The loop never yields, so
            // the flag has to be set from another thread.
            while (!model.swCaricamentoTerminato)
            {
            }
            model.CassaCorrente = listView1.SelectedItem as Cassa;
            model.Modifica();
        }

        private void scrollBar1_Scroll(object sender, ScrollEventArgs e)
        {
            // Each unit of scroll value is ten days back. For example, a Value of 1.5 gives -15,
            // so DataFiltro becomes DataLavoro minus 15 days, and the cast truncates toward zero.
            int giorni = (int)(ScrollData.Value * -10);
            model.DataFiltro = model.DatiGeneraliHotel.DataLavoro.AddDays(giorni);
        }

        private void btnBaVel_Click(object sender, RoutedEventArgs e)
        {
            model.FileBavel();
        }

        private void btnRistampa_Click(object sender, RoutedEventArgs e)
        {
            model.RistampaDocumenti();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.CassaAnnullamento = null;
            model.CassaStornoParziale = null;
            InfoGlobali.ChiudiPaginaAbilitaDisabilita(true);
        }
    }
}
