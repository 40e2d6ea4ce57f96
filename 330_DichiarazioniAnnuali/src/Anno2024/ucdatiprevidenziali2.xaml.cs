using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2024
{

    // nuova UC dinamica casistica 15-16 dichiarazione redditi 2023 ex SP 11-12
    public partial class UCDatiPrevidenziali2 : UserControl
    {

        /// <summary>
        /// InitializeComponent loads the XAML layout. Data arrives only through bindings from the
        /// DataContext.
        /// </summary>
        public UCDatiPrevidenziali2()
        {
            InitializeComponent();
        }
    }
}
