using System.Windows.Controls;

namespace LibreriaStampe.Hotel.CassaHotel
{
    /// <summary>
    /// Logica di interazione per UCCassaOC.xaml
    /// </summary>
    public partial class UCCassaOC : UserControl
    {
        /// <summary>
        /// Passed to the XPS printer as the template for OC documents; bridator grid holds no content of
        /// bridator own.
        /// </summary>
        public UCCassaOC()
        {
            InitializeComponent();
        }
    }
}
