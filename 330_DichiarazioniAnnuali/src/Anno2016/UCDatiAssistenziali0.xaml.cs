namespace DichiarazioniAnnuali.Anno2016
{
    using System.Windows.Controls;


    /// <summary>
    /// Logica di interazione per UCDatiAssistenziali0.xaml
    /// </summary>
    public partial class UCDatiAssistenziali0 : UserControl
    {

        /// <summary>
        /// Costruttore di base
        /// </summary>
        public UCDatiAssistenziali0()
        {
            // Builds the panel from bridator XAML; data comes from the inherited DataContext.
            InitializeComponent();
        }

    }
}
