using System.Windows;
using System.Windows.Controls;
using DichiarazioneRedditi.VVModel;
using DichiarazioneRedditi.Model;

namespace DichiarazioneRedditi
{
    /// <summary>
    /// Pagina per la gestione dei raccordi tra Redditi e cee
    /// </summary>
    public partial class UCDichiarazioneRedditiCeeRaccordi : UserControl
    {
        /// <summary>
        /// Shares the view-model with the main control; stays null when the parameterless
        /// constructor is used, and the handler below would then fail.
        /// </summary>
        private DichiarazioneRedditiVVM model = null;
        #region Custruttori

        /// <summary>
        /// Contruttore passando il vvm
        /// </summary>
        /// <param name="model"></param>
        public UCDichiarazioneRedditiCeeRaccordi(DichiarazioneRedditiVVM model)
        {
            // InitializeComponent runs only in this constructor.
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        /// <summary>
        /// Contruttore vuoto
        /// </summary>
        public UCDichiarazioneRedditiCeeRaccordi()
        {
        }
        #endregion

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            
        }

        /// <summary>
        /// Choosing a taxonomy reloads the list that fills cmbCee, so the second combo depends on
        /// the first.
        /// </summary>
        private void cmbTassonomia_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // This needs a view-model; with the parameterless constructor it is still null.
            model.CaricaListaCEE();
        }
    }
}
