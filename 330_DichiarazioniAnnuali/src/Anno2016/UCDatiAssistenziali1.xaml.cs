namespace DichiarazioniAnnuali.Anno2016
{
    using System.Windows.Controls;


    /// <summary>
    /// Logica di interazione per UCDatiAssistenziali1.xaml
    /// </summary>
    public partial class UCDatiAssistenziali1 : UserControl
    {

        /// <summary>
        /// Costruttore di base
        /// </summary>
        public UCDatiAssistenziali1()
        {
            // Builds the panel from bridator XAML; data comes from the inherited DataContext.
            InitializeComponent();
        }

    }
}
