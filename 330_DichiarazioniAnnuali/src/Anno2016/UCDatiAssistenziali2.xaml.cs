namespace DichiarazioniAnnuali.Anno2016
{
    using System.Windows.Controls;


    /// <summary>
    /// Logica di interazione per UCDatiAssistenziali2.xaml
    /// </summary>
    public partial class UCDatiAssistenziali2 : UserControl
    {

        /// <summary>
        /// Costruttore di base
        /// </summary>
        public UCDatiAssistenziali2()
        {
            // Builds the panel from bridator XAML; data comes from the inherited DataContext.
            InitializeComponent();
        }

    }
}
