using System.Windows;
using System.Windows.Controls;
using DichiarazioneRedditi.VVModel;
using DichiarazioneRedditi.Model;

namespace DichiarazioneRedditi
{
    /// <summary>
    /// Pagina per la gestione dei raccordi tra Redditi e codici iva
    /// </summary>
    public partial class UCDichiarazioneRedditiCodiciivaRaccordi : UserControl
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
        public UCDichiarazioneRedditiCodiciivaRaccordi(DichiarazioneRedditiVVM model)
        {
            // InitializeComponent runs only in this constructor, so the parameterless one builds
            // no visual content.
            InitializeComponent();
            this.model = model;
            // The context is the shared view-model, so changes made here are seen by the main
            // control.
            this.DataContext = this.model;
        }

        /// <summary>
        /// Contruttore vuoto
        /// </summary>
        public UCDichiarazioneRedditiCodiciivaRaccordi()
        {
        }
        #endregion

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            
        }
    }
}
