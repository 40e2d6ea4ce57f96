using BasiCalcoloInail.VVModel;
using Controlli;
using Libreria;


namespace BasiCalcoloInail
{
    /// <summary>
    /// Interaction logic for UCBasiCalcoloInail.xaml
    /// </summary>
    public partial class UCBasiCalcoloInail : System.Windows.Controls.UserControl
    {
        /// <summary>
        /// Same instance the page created; this control never owns or replaces it.
        /// </summary>
        BasiCalcoloInailVVM model = null;

        public UCBasiCalcoloInail(BasiCalcoloInailVVM model)
        {
            InitializeComponent();
            this.model = model;
            // Bindings in the XAML resolve against the shared view model.
            this.DataContext = model;
        }

        private void Esci_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            // Closes the whole page by bridator name, not just this panel.
            InfoGlobali.ChiudiPagina("BasiCalcoloInail");
        }  
        private void Acquisizione_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            model.Acquisizione();
        }

    }
}
