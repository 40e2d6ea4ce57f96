namespace DichiarazioniAnnuali.Anno2016
{
    using System.Windows.Controls;


    /// <summary>
    /// Logica di interazione per UCDatiAssistenziali3.xaml
    /// </summary>
    public partial class UCDatiAssistenziali3 : UserControl
    {

        /// <summary>
        /// Costruttore di base
        /// </summary>
        public UCDatiAssistenziali3()
        {
            // Builds the panel from bridator XAML; data comes from the inherited DataContext.
            InitializeComponent();
        }

    }
}
