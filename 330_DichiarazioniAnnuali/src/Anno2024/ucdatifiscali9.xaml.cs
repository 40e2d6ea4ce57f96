using System.Windows.Controls;

// NUOVO UC dinamico per la gestione della dichiarazione dei redditi anno 2023,
// questa parte corrisponde alla casisitica 6 RED-Assegni Alimentari ..)

namespace DichiarazioniAnnuali.Anno2024 
{  
    public partial class UCDatiFiscali9 : UserControl
    {
        /// <summary>
        /// InitializeComponent loads the XAML layout for this section. Bridator controls are filled only
        /// through bindings from the DataContext.
        /// </summary>
        public UCDatiFiscali9()
        {
            InitializeComponent();
        }  
    }
}
