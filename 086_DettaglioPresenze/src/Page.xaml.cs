/*
 * Fills the lookup lists once from a single provider and only then binds the page to itself. It
 * checks typed values when their fields lose focus and loads charges on request.
 */
using System.Collections.ObjectModel;
using System.Windows;
using System.Windows.Controls;
using DettaglioPresenze.DataAccess;
using DettaglioPresenze.Model;

namespace DettaglioPresenze
{
    /// <summary>
    /// The entry page Main opens: the provider's filters of the occupancy detail (property, day,
    /// room and board plan checked against the tables, room type, agency, contract, channel) and
    /// the charges of the day for the chosen property (none chosen: all).
    /// </summary>
    public partial class Page1 : Page
    {
        private readonly DettaglioPresenzeProvider provider = new DettaglioPresenzeProvider();

        /// <summary>
        /// Starts on today, so charges can be loaded without first picking a day.
        /// </summary>
        public Model.DettaglioPresenze Dati { get; set; } = new Model.DettaglioPresenze { DataInizio = DateTime.Today };
        public ObservableCollection<Strutturericettive> ListaStrutture { get; set; }
        public ObservableCollection<Tipologierisorse> ListaTipologie { get; set; }
        public ObservableCollection<Clifor> ListaClifor { get; set; }
        public ObservableCollection<Ctrhotel> ListaContratti { get; set; }
        public ObservableCollection<Canali> ListaCanali { get; set; }

        public Page1()
        {
            InitializeComponent();
            ListaStrutture = provider.CaricaStrutture();
            ListaTipologie = provider.CaricaTipologie();
            ListaClifor = provider.CaricaClifor();
            ListaContratti = provider.CaricaCtrHotel();
            ListaCanali = provider.CaricaCanali();
            // Set after the lists are loaded: the page raises no change notification for them, so
            // the first binding pass must find them already filled.
            DataContext = this;
        }

        private void Camera_LostFocus(object sender, RoutedEventArgs e)
        {
            // An empty field is not checked. An unknown value is reported and then cleared, so the
            // filter does not keep it.
            if (!string.IsNullOrEmpty(Dati.Camera) && !provider.ControlloCamera(Dati.Camera))
            {
                MessageBox.Show("Camera inesistente");
                Dati.Camera = null;
            }
        }

        private void Arrangiamento_LostFocus(object sender, RoutedEventArgs e)
        {
            if (!string.IsNullOrEmpty(Dati.Arrangiamento) && !provider.ControlloArrangiamento(Dati.Arrangiamento))
            {
                MessageBox.Show("Arrangiamento inesistente");
                Dati.Arrangiamento = null;
            }
        }

        private void Addebiti_Click(object sender, RoutedEventArgs e)
        {
            // Without a day nothing is loaded, and the grid keeps what it was showing.
            if (Dati.DataInizio == null) return;
            // With no property chosen, 0 is sent, which the provider reads as all properties.
            dgAddebiti.ItemsSource = provider.CaricaAddebiti(Dati.StrutturaRicettiva?.Id ?? 0, Dati.DataInizio.Value);
        }
    }
}
