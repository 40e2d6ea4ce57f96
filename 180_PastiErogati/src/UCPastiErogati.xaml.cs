using PastiErogati.VVModel;

namespace PastiErogati
{
	/// <summary>
	/// Interaction logic for UCPastiErogati.xaml
	/// </summary>
	public partial class UCPastiErogati : System.Windows.Controls.UserControl
	{
        // variabili
        // riferimento al VVmodel
        private PastiErogatiVVM model = null;
		//-----------------------------------
		public UCPastiErogati()
		{
		}
        /// <summary>
        /// The parameterless constructor does not call InitializeComponent, so only this
        /// constructor produces a usable control.
        /// </summary>
        public UCPastiErogati(PastiErogatiVVM model)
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
            cmbTipologia.Focus();
        }
        /// <summary>
        /// richiamo il metodo nel VVModel per uscire
        /// </summary>
        /// 
        private void Esci_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            // Esci pops this control off the stack and reloads the day's list, so a cancelled edit
            // shows the stored values again.
            model.Esci();
        }
    }
}
