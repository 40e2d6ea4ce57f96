using System.Windows.Controls;

// NUOVO UC dinamico per la gestione della dichiarazione dei redditi anno 2023,
// questa parte corrisponde alla casisitica 10 
// (Somma Quadri RP e RE ..)

namespace DichiarazioniAnnuali.Anno2024
{ 
    public partial class UCDatiFiscali10 : UserControl
    {

        /// <summary>
        /// InitializeComponent loads the XAML layout for this section. No code-behind logic exists
        /// here, so bridator controls get their data only through bindings.
        /// </summary>
        public UCDatiFiscali10()
        {
            InitializeComponent();
        }
    }
}
