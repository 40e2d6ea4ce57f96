/*
 * WPF user control code-behind whose constructor only loads its XAML-defined layout.
 */
using System.Windows;
using System.Windows.Controls;

namespace LibreriaStampe.Hotel.ContoHotel
{
    public partial class UCCassaCP : UserControl
    {
        public UCCassaCP()
        {
            InitializeComponent();
        }
    }
}
