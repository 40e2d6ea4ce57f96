using System.Windows.Controls;

// NUOVO UC dinamico per la gestione della dichiarazione dei redditi anno 2023,
// questa parte corrisponde alla casisitica 17 e 18
// ( TFR ecc..)

namespace DichiarazioniAnnuali.Anno2024
{ 
    public partial class UCDatiFiscali6 : UserControl
    {

        /// <summary>
        /// InitializeComponent loads the XAML layout for this section. Bridator controls are filled only
        /// through bindings from the DataContext.
        /// </summary>
        public UCDatiFiscali6()
        {
            InitializeComponent();
        }
    }
}
