using Libreria;
using LibreriaModelStampe.Model;
using System.Windows;
using System.Windows.Controls;

namespace LibreriaStampe.Hotel.ContoHotel
{
    public partial class UCContoConti : UserControl
    {
        /// <summary>
        /// Hosts two independent UCContoConto instances, left and right columns, each applying bridator
        /// own licence check.
        /// </summary>
        public UCContoConti()
        {
            InitializeComponent();
        }
    }
}
