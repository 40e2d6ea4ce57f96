/*
 * UserControl whose Griglia grid GestioneModulo fills with positioned text, images and borders.
 */
using System.Windows.Controls;

namespace LibreriaStampe;

public partial class Modulo : UserControl
{
  public Modulo()
  {
    InitializeComponent();
  }
}
