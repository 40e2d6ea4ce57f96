using System.Windows.Controls;

namespace Accise;

/// <summary>
/// Logica di interazione per UCAcciseColonna.xaml
/// </summary>
public partial class UCAcciseColonna : UserControl
{
    /// <summary>
    /// Display-only control with no model or handlers.
    /// </summary>
    public UCAcciseColonna()
    {
        InitializeComponent();
    }
}
