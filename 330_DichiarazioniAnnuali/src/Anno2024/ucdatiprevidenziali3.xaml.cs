using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2024
{

    // nuova UC dinamica casistica 22 dichiarazione redditi 2023 ex SP 20
    public partial class UCDatiPrevidenziali3 : UserControl
    {

        /// <summary>
        /// InitializeComponent loads the XAML layout. Data arrives only through bindings from the
        /// DataContext.
        /// </summary>
        public UCDatiPrevidenziali3()
        {
            InitializeComponent();
        }
    }
}
