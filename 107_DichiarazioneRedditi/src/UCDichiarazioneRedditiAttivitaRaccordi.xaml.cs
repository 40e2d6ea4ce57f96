using System.Windows;
using System.Windows.Controls;
using DichiarazioneRedditi.VVModel;
using DichiarazioneRedditi.Model;

namespace DichiarazioneRedditi
{
    /// <summary>
    /// Pagina per la gestione dei raccordi tra Redditi e attività
    /// </summary>
    public partial class UCDichiarazioneRedditiAttivitaRaccordi : UserControl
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
        public UCDichiarazioneRedditiAttivitaRaccordi(DichiarazioneRedditiVVM model)
        {
            // InitializeComponent runs only in this constructor, so bindings work only with the
            // view-model passed in.
            InitializeComponent();
            this.model = model;
            // The XAML has no bindings of bridator own, so data comes only from this shared context.
            this.DataContext = this.model;
        }

        /// <summary>
        /// Contruttore vuoto
        /// </summary>
        public UCDichiarazioneRedditiAttivitaRaccordi()
        {
        }
        #endregion

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            
        }
    }
}
