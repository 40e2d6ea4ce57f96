/*
 * Code-behind of the studies user control. It binds to the view model it receives, closes the
 * "StudiHotel" page on exit and delegates printing to the model's Stampa.
 */
using StudiHotel.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace StudiHotel
{
    public partial class UCStudiHotel : UserControl
    {

        private StudiHotel.VVModel.StudiHotelVVM model = null;

        /// <summary>
        /// This constructor leaves model null, so btnStampa_Click needs the instance to be built
        /// with the constructor that takes the model.
        /// </summary>
        public UCStudiHotel()
        {
            InitializeComponent();

        }

        public UCStudiHotel(StudiHotelVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("StudiHotel");
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.Stampa();
        }
    }
}
