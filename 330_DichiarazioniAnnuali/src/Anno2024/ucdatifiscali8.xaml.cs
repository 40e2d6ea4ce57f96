using System.Windows.Controls;

// NUOVO UC dinamico per la gestione della dichiarazione dei redditi anno 2023,
// questa parte corrisponde alla casisitica 21
// ( Addizionali pagate a saldo dipendenti pensionati..)

namespace DichiarazioniAnnuali.Anno2024
{ 
    public partial class UCDatiFiscali8 : UserControl
    {

        /// <summary>
        /// InitializeComponent loads the XAML layout for this section. Bridator controls have no
        /// code-behind logic and are filled only through bindings.
        /// </summary>
        public UCDatiFiscali8()
        {
            InitializeComponent();
        }
    }
}
