/*
 * Column view with no code-behind logic beyond loading its XAML.
 */
using System.Windows.Controls;

namespace MovimentiMagazzino
{
    /// <summary>Logica di interazione per UCMovimentiMagazzinoColonna.xaml</summary>
    public partial class UCMovimentiMagazzinoColonna : UserControl
    {
        public UCMovimentiMagazzinoColonna()
        {
            InitializeComponent();
        }
    }
}
