using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2024
{

    // nuova UC dinamica casistica 17 dichiarazione redditi 2023 ex SP 22
    public partial class UCDatiTFR0 : UserControl
    {

        /// <summary>
        /// InitializeComponent loads the XAML layout. Data arrives only through bindings from the
        /// DataContext.
        /// </summary>
        public UCDatiTFR0()
        {
            InitializeComponent();
        }
    }
}
