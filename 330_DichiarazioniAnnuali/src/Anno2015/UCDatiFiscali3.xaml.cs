namespace DichiarazioniAnnuali.Anno2015
{
    /// <summary>
    /// Logica di interazione per UCDatiFiscali3.xaml
    /// </summary>
    public partial class UCDatiFiscali3 : System.Windows.Controls.UserControl
    {

        /// <summary>
        /// Costruttore
        /// </summary>
        public UCDatiFiscali3()
        {
            // Builds the section's visual tree from bridator XAML, and nothing else is set up here.
            this.InitializeComponent();
        }
    }
}
