using PastiErogati.VVModel;

namespace PastiErogati
{
    /// <summary>
    /// Interaction logic for UCPastiErogatiStampa.xaml
    /// </summary>
    public partial class UCPastiErogatiStampa : System.Windows.Controls.UserControl
    {
        // variabili
        // riferimento al VVmodel
        private PastiErogatiVVM model = null;
        //-----------------------------------
        public UCPastiErogatiStampa()
        {
        }
        /// <summary>
        /// Bound to the shared view-model, so the month and year set by RichiamoStampa are the ones
        /// shown and printed.
        /// </summary>
        public UCPastiErogatiStampa(PastiErogatiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }
        /// <summary>
        /// al caricamento metto il focus al primo campo
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void UserControl_Loaded(object sender, System.Windows.RoutedEventArgs e)
        {
            // The period control gets focus so the user can change the month or year straight
            // away.
            cmbMese.Focus();
        }
        /// <summary>
        /// richiamo il metodo nel VVModel per uscire
        /// </summary>
        /// 
        private void Esci_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            model.Esci();
        }
        /// <summary>
        /// richiamo il metodo nel VVModel per attivare la stampa
        /// </summary>
        /// 
        private void Stampa_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            // Stampa reads MeseCorrente and AnnoCorrente from the view-model; a month of 0 prints
            // the whole year.
            model.Stampa();
        }
    }
}
