using Libreria;
using LibreriaModelStampe.Model;
using System.Windows.Controls;

namespace LibreriaStampe.Hotel.ContoHotel
{
    public partial class UCContoContoCopia : UserControl
    {
        /// <summary>
        /// Copy view builds only bridator XAML tree; no licence check applies here.
        /// </summary>
        public UCContoContoCopia()
        {
            InitializeComponent();
        }
    }
}
