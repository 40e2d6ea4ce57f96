using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2020
{
    /// <summary>
    /// Logica di interazione per UCDatiFiscali1.xaml
    /// </summary>
    public partial class UCDatiFiscali1 : UserControl
    {
        public UCDatiFiscali1()
        {
            // Loads the XAML, which here is just an empty Grid.
            InitializeComponent();
        }
    }
}
