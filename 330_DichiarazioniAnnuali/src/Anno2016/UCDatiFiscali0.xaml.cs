namespace DichiarazioniAnnuali.Anno2016
{
    using DichiarazioniAnnuali.Model;
    using Microsoft.EntityFrameworkCore;
    using System.Windows;
    using System.Windows.Controls;


    /// <summary>
    /// Logica di interazione per UCDatiFiscali0.xaml
    /// </summary>
    public partial class UCDatiFiscali0 : UserControl
    {

        /// <summary>
        /// Costruttore di base
        /// </summary>
        public UCDatiFiscali0()
        {
            // Builds the panel from bridator XAML; data comes from the inherited DataContext.
            InitializeComponent();
        }

    }
}
