/*
 * Code-behind for the FE settings panel, bound to the shared AziendeVVM. A combo selection calls
 * SelezioneUtenteFE, and the button asks the user for a folder that is stored on the current
 * company.
 */
using System.Windows;
using System.Windows.Controls;
using Libreria;
using Aziende.VVModel;
using Aziende.Model;
using GestioneAnagrafica;
using Controlli;

namespace Aziende
{
    /// <summary>
    /// Interaction logic for UCAziendeFE.xaml
    /// </summary>
    public partial class UCAziendeFE : UserControl
    {

        private AziendeVVM model = null;

        #region COSTRUTTORE

        public UCAziendeFE()
        {
            InitializeComponent();
        }

        public UCAziendeFE(AziendeVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }


        #endregion
                 
        private void ComboBox_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // This runs on every selection change of the combo, whatever item was picked, and
            // leaves all the work to the view model.
            model.SelezioneUtenteFE();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            // Whatever SceltaDirectory returns is written straight into FECartellaImportFile, with
            // no check on the value here.
            model.AziendaCorrente.FECartellaImportFile = Libreria.Varie.SceltaDirectory("c:\\");
        }
    }
}
