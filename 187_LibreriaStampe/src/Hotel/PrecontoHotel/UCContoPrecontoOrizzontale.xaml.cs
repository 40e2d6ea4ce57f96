/*
 * Landscape pre-bill layout control used by StampaDocumentoOrizzontale; its constructor only loads
 * the XAML and adds no setup of its own.
 */
using System.Windows;
using System.Windows.Controls;
using LibreriaModelStampe.Model;
using LibreriaHotel;

namespace LibreriaStampe.Hotel.PrecontoHotel
{
    /// <summary>
    /// Logica di interazione per UCContoPrecontoOrizzontale.xaml
    /// </summary>
    public partial class UCContoPrecontoOrizzontale : UserControl
    {
        public UCContoPrecontoOrizzontale()
        {
            InitializeComponent();
        }
    }
}
