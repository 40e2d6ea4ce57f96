namespace DichiarazioniAnnuali.Anno2015
{
    /// <summary>
    /// Logica di interazione per UCDatiFiscali10.xaml
    /// </summary>
    public partial class UCDatiFiscali10 : System.Windows.Controls.UserControl
    {

        /// <summary>
        /// Costruttore
        /// </summary>
        public UCDatiFiscali10()
        {
            // Builds the section's visual tree from bridator XAML, and nothing else is set up here.
            this.InitializeComponent();
        }
    }
}
