/*
 * Print and export control on the shared DelegheVVM. On load it fetches the selection lists and
 * copies StudioFiltro into StudioFornitore. A combo selection change reloads CaricaAziendeStudio.
 * Button clicks run EseguiStampa with mode "S" or "F". Mouse handlers run OperazioneNothread with
 * the same letters, and the unlock button passes "B". The web-send button sets swStampaPerWeb
 * before printing with "S".
 */
using Deleghe.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Input;

namespace Deleghe
{
    /// <summary>
    /// Interaction logic for UCDelegheStampa.xaml
    /// </summary>
    public partial class UCDelegheStampa : UserControl
    {

        private DelegheVVM model = null;

        /// <summary>
        /// This constructor leaves model null, so every handler below needs the other constructor.
        /// </summary>
        public UCDelegheStampa()
        {
            InitializeComponent();
        }

        public UCDelegheStampa(DelegheVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = model;
        }

        private void ComboBox_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            model.CaricaAziendeStudio();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.CaricaSelezioniAnagrafiche();

            // This runs after CaricaSelezioniAnagrafiche returns, so StudioFornitore takes
            // whatever StudioFiltro holds after that load.
            model.StudioFornitore = model.StudioFiltro;
        }

        private void Stampa_Click(object sender, RoutedEventArgs e)
        {
            model.EseguiStampa("S");



        }

        private void File_Click(object sender, RoutedEventArgs e)
        {

            model.EseguiStampa("F");

        }

        private void Esci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageStampa();

        }

        private void Stampa_Nothread(object sender, MouseButtonEventArgs e)
        {
            model.OperazioneNothread("S");



        }

        private void File_Nothread(object sender, MouseButtonEventArgs e)
        {
            model.OperazioneNothread("F");

        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.SelezioniAnagrafiche();

        }

        private void btnSblocco_Click(object sender, RoutedEventArgs e)
        {
            model.OperazioneNothread("B");
        }

        private void InvioWeb_Click(object sender, RoutedEventArgs e)
        {
            // The flag is set before EseguiStampa so the call sees it, and this control never sets
            // it back to false.
            model.swStampaPerWeb = true;

            model.EseguiStampa("S");
        }


    }
}
