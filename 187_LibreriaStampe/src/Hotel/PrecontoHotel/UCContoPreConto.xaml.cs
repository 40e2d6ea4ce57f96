/*
 * Portrait pre-bill layout control; when the licence code equals "850", the constructor shrinks
 * the tip label to font size 8 and replaces its text with an English notice.
 */
using System.Windows;
using System.Windows.Controls;
using Libreria;

namespace LibreriaStampe.Hotel.PrecontoHotel
{
    /// <summary>
    /// Logica di interazione per UCContoPreConto.xaml
    /// </summary>
    public partial class UCContoPreConto : UserControl
    {
        public UCContoPreConto()
        {
            InitializeComponent();
            if(InfoGlobali.LicenzaUso == "850")
            {
                lblMancia.FontSize = 8;
                lblMancia.Content = "TIP NOT INCLUDED";
            }
        }
    }
}
