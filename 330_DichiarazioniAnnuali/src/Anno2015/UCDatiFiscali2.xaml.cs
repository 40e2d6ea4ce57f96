namespace DichiarazioniAnnuali.Anno2015
{
    /// <summary>
    /// Logica di interazione per UCDatiFiscali2.xaml
    /// </summary>
    public partial class UCDatiFiscali2 : System.Windows.Controls.UserControl
    {
        /// <summary>
        /// Costruttore
        /// </summary>

        public UCDatiFiscali2()
        {
            // Builds the section's visual tree from bridator XAML, and nothing else is set up here.
            this.InitializeComponent();
        }

    }
}
