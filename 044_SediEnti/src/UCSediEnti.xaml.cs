/*
 * Hosts the offices screen. Page1 builds the provider and the view model and places a UCSediEnti
 * in its grid. The control forwards each button and selection event to the view model, which does
 * the filtering, searching and loading.
 */
using System.Windows;
using System.Windows.Controls;
using SediEnti.VVModel;

namespace SediEnti
{
    /// <summary>
    /// Logica di interazione per Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        private SediEntiVVM model = null;

        public Page1() {
            InitializeComponent();
            DataAccess.SediEntiProvider provider = new DataAccess.SediEntiProvider();
            model = new SediEntiVVM(provider);
            var x = new UCSediEnti(model);
            zenrelorGrid1.Children.Add(x);
        }
    }

    /// <summary>
    /// Logica di interazione per UCSediEnti.xaml
    /// </summary>
    public partial class UCSediEnti : UserControl
    {
        SediEntiVVM model = null;
        public UCSediEnti(SediEntiVVM model) {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // Preselects body "01". GetEnte gives null if that body is not in the list, and
            // FiltraSedi then loads offices of every body.
            model.EnteFiltro = model.GetEnte("01");
        }

        private void AggiornaLista(object sender, SelectionChangedEventArgs e) {
            model.FiltraSedi();
        }

        private void EseguiVaiA(object sender, RoutedEventArgs e) {
            // Exact-match lookup on the chosen field; the result becomes the current office, and
            // the list scrolls to it.
            model.SedeEnteCorrente = model.GetSede(txtFiltro.Text.ToString(), cmbcampporicerca.Text);
            lstSediEnti.ScrollIntoView(model.SedeEnteCorrente);
        }

        private void EseguiFiltra(object sender, RoutedEventArgs e) {
            model.FiltraSedi(txtFiltro.Text.ToString(), cmbcampporicerca.Text);
        }

        private void Esci(object sender, RoutedEventArgs e) {
            model.Esci();
        }

        private void Carica_Click(object sender, RoutedEventArgs e) {

            model.CaricaDati();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e) {
            // The load button stays visible only in debug mode.
            if (!Libreria.InfoGlobali.ModalitaDebug)
                btnCarica.Visibility = Visibility.Collapsed;
        }
    }
}
