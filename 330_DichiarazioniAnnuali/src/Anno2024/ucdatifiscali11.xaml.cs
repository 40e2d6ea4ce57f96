using System.Windows.Controls;

// NUOVO UC dinamico per la gestione della dichiarazione dei redditi anno 2023,
// questa parte corrisponde alla casisitica 24 
// (Somma Quadri RP e RE ..)

namespace DichiarazioniAnnuali.Anno2024
{ 
    public partial class UCDatiFiscali11 : UserControl
    {

        /// <summary>
        /// InitializeComponent loads the XAML layout for this section. Any data shown arrives only
        /// through bindings from the DataContext.
        /// </summary>
        public UCDatiFiscali11()
        {
            InitializeComponent();
        }
    }
}
