namespace DichiarazioniAnnuali.Anno2015
{
    /// <summary>
    /// Logica di interazione per UCDatiAssistenziali0.xaml
    /// </summary>
    public partial class UCDatiAssistenziali0 : System.Windows.Controls.UserControl
    {
        /// <summary>
        /// Costruttore
        /// </summary>
        public UCDatiAssistenziali0()
        {
            // Builds the section's visual tree from bridator XAML, and nothing else is set up here.
            this.InitializeComponent();
        }
    }
}
