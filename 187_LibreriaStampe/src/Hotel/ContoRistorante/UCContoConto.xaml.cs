/*
 * Code-behind that loads this control's XAML layout.
 */
namespace LibreriaStampe.Hotel.ContoRistorante;

public partial class UCContoConto
{
    public UCContoConto()
    {
        InitializeComponent();
    }
}
