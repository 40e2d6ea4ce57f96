using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2024
{

    // nuova UC dinamica casistica 23 dichiarazione redditi 2023 ex SP 21
    public partial class UCDatiPrevidenziali4 : UserControl
    {

        /// <summary>
        /// InitializeComponent loads the XAML layout. Data arrives only through bindings from the
        /// DataContext.
        /// </summary>
        public UCDatiPrevidenziali4()
        {
            InitializeComponent();
        }
    }
}
