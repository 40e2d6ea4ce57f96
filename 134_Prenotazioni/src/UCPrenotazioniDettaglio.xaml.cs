using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media.Animation;
using Prenotazioni.VVModel;
using Prenotazioni.Model;
using Main;
using Controlli;

namespace Prenotazioni
{
    /// <summary>
    /// Interaction logic for UCPrenotazioniDettaglio.xaml
    /// </summary>
    public partial class UCPrenotazioniDettaglio : UserControl
    {
        private PrenotazioniVVM model;    


        public UCPrenotazioniDettaglio(PrenotazioniVVM model)
        {
            InitializeComponent();
            this.model = model;

            this.DataContext = model;
       

        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listView1.SelectedItem != null)
            {
                model.ModificaDettaglio(listView1.SelectedItem as Prenotazionidettaglio);
            }
        }
       
        /// <summary>
        /// While a comparison is active, a new detail line is not added and a message is shown in
        /// bridator place.
        /// </summary>
        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            if (model.swConfronto)
                model.MessaggioConfronto();
            else
                model.AggiungiDettaglio();
        }


       

    }
}
