using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2024
{

    // nuova UC dinamica casistica 14 dichiarazione redditi 2023 ex SP 10
    public partial class UCDatiPrevidenziali1 : UserControl
    {

        /// <summary>
        /// InitializeComponent loads the XAML layout. Data arrives only through bindings from the
        /// DataContext.
        /// </summary>
        public UCDatiPrevidenziali1()
        {
            InitializeComponent();
        }
    }
}
