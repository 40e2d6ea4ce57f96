using System.Windows.Controls;

namespace LibreriaStampe.Hotel.PrecontoHotel
{
    /// <summary>
    /// Logica di interazione per UCContoPreContoElemento.xaml
    /// </summary>
    public partial class UCContoPreContoElemento : UserControl
    {
        /// <summary>
        /// Layout only; this element is used twice by the landscape bill.
        /// </summary>
        public UCContoPreContoElemento()
        {
            InitializeComponent();
        }
    }
}
