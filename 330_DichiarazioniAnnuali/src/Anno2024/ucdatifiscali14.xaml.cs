using System.Windows.Controls;

// NUOVO UC dinamico per la gestione della dichiarazione dei redditi anno 2023,
// questa parte corrisponde alla casisitica 27 
// (Somma Quadri RP e RE ..)

namespace DichiarazioniAnnuali.Anno2024
{ 
    public partial class UCDatiFiscali14 : UserControl
    {

        /// <summary>
        /// InitializeComponent loads the XAML layout for this section. Any data shown arrives only
        /// through bindings from the DataContext.
        /// </summary>
        public UCDatiFiscali14()
        {
            InitializeComponent();
        }
    }
}
