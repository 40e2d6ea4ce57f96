using PastiErogati.VVModel;

namespace PastiErogati
{
	/// <summary>
	/// Interaction logic for UCPastiErogatiVisualizza.xaml
	/// </summary>
	public partial class UCPastiErogatiVisualizza : System.Windows.Controls.UserControl
	{
        // variabili
        // riferimento al VVmodel
        private PastiErogatiVVM model = null;
		//-----------------------------------
		public UCPastiErogatiVisualizza()
		{
			// Required to initialize variables
			InitializeComponent();
		}
        public UCPastiErogatiVisualizza(PastiErogatiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // The view-model needs the scroll bar so that changing DataErogazione from code moves
            // the thumb to match.
            this.model.ScrolloData = ScrollData;
        }
        private void UserControl_Loaded(object sender, System.Windows.RoutedEventArgs e)
        {
        }
        /// <summary>
        /// richiamo il metodo nel VVModel per andare al nuovo inserimento
        /// </summary>
        /// 
        private void Nuovo_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            model.NuovoPastoErogato();
        }
        /// <summary>
        /// apro la pagina di visualizzazione della riga selezionata
        /// </summary>
        private void listView1_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            model.VediPageVisualizza();
        }
        /// <summary>
        /// richiamo il metodo nel VVModel per chiudere
        /// </summary>
        /// 
        private void Esci_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            model.Chiudi();
        }
        /// <summary>
        /// richiamo il metodo nel VVModel per andare alla stampa
        /// </summary>
        /// 
        private void Stampa_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            model.RichiamoStampa();
        }

        private void scrollBar1_Scroll(object sender, System.Windows.Controls.Primitives.ScrollEventArgs e)
        {
            // The thumb spans -10 to 10 and each 0.1 step is one day, with the sign reversed: a
            // value of 0.3 gives x = -3, three days before DataLavoro.
            int x = (int)(ScrollData.Value * -10);

            // Days are always counted from DataLavoro, not from the date already shown, so the
            // thumb position alone fixes the date.
            model.DataErogazione = model.DataLavoro.AddDays(x);
        }
    }
}
