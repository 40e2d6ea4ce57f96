/*
 * Code-behind for the XAML view used to lay out restaurant bills.
 */
using System.Windows.Controls;

namespace LibreriaStampe.Hotel.ContoRistorante;

public partial class UCContoConti : UserControl
{
    public UCContoConti()
    {
        InitializeComponent();
    }
}
