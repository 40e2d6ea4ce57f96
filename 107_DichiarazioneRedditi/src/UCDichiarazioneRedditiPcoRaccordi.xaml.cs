using System.Windows;
using System.Windows.Controls;
using DichiarazioneRedditi.VVModel;

namespace DichiarazioneRedditi
{
    /// <summary>
    /// Pagina per la gestione dei raccordi tra Redditi e piano dei conti
    /// </summary>
    public partial class UCDichiarazioneRedditiPcoRaccordi : UserControl
    {
        /// <summary>
        /// Shares the view-model with the main control; stays null when the parameterless
        /// constructor is used.
        /// </summary>
        private DichiarazioneRedditiVVM model = null;
        #region Custruttori

        /// <summary>
        /// Contruttore passando il vvm
        /// </summary>
        /// <param name="model"></param>
        public UCDichiarazioneRedditiPcoRaccordi(DichiarazioneRedditiVVM model)
        {
            // InitializeComponent runs only in this constructor; the parameterless one leaves the
            // control empty.
            InitializeComponent();
            this.model = model;
            // The shared view-model becomes the context, so account links edited here are the same
            // objects the main control uses.
            this.DataContext = this.model;
        }

        /// <summary>
        /// Contruttore vuoto
        /// </summary>
        public UCDichiarazioneRedditiPcoRaccordi()
        {
        }
        #endregion

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            
        }
    }
}
