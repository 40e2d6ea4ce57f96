namespace DichiarazioniAnnuali.Anno2016
{
    using System.Windows.Controls;


    /// <summary>
    /// Logica di interazione per UCDatiFiscali1.xaml
    /// </summary>
    public partial class UCDatiFiscali1 : UserControl
    {

        /// <summary>
        /// Costruttore di base
        /// </summary>
        public UCDatiFiscali1()
        {
            // Builds the panel from bridator XAML; data comes from the inherited DataContext.
            InitializeComponent();
        }

    }
}
