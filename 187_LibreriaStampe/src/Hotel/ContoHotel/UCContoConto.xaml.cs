/*
 * Loads its XAML layout, hiding lblTassasoggiorno for one licence value.
 */
using Libreria;
using LibreriaModelStampe.Model;
using System.Windows;
using System.Windows.Controls;

namespace LibreriaStampe.Hotel.ContoHotel
{
    public partial class UCContoConto : UserControl
    {
        public UCContoConto()
        {
            InitializeComponent();

            // Needs InitializeComponent first to create the label; Collapsed also frees its layout
            // space.
            if (InfoGlobali.LicenzaUso == "851")
                lblTassasoggiorno.Visibility = Visibility.Collapsed;
        }

    }
}
