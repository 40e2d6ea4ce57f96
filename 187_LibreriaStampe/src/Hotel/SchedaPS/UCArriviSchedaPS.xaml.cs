/*
 * Public-security arrival card layout control whose constructor only loads the XAML.
 */
using System.Windows;
using System.Windows.Controls;

namespace LibreriaStampe.Hotel.SchedaPS
{
    public partial class UCArriviSchedaPS : UserControl
    {
        public UCArriviSchedaPS()
        {
            InitializeComponent();
        }
    }
}
