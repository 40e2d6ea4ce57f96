using System.Windows.Controls;

// NUOVO UC dinamico per la gestione della dichiarazione dei redditi anno 2023,
// questa parte corrisponde alla casisitica 4
// ( Ex Bonus bebè 80 euro Acconto+Saldo prelevato dai redditi di lavoro dipendente..)

namespace DichiarazioniAnnuali.Anno2024
{ 
    public partial class UCDatiFiscali4 : UserControl
    {

        /// <summary>
        /// InitializeComponent loads the XAML layout for this section. Bridator controls have no
        /// code-behind logic, so every value shown comes from bindings.
        /// </summary>
        public UCDatiFiscali4()
        {
            InitializeComponent();
        }
    }
}
