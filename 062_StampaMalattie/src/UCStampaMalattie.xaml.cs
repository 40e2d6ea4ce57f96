using System.Windows.Controls;

namespace StampaMalattie;

/// <summary>
/// Interaction logic for UCStampaMalattie.xaml
/// </summary>
public partial class UCStampaMalattie : UserControl
{
    /// <summary>
    /// Template the print preview uses to lay out each sickness sheet.
    /// </summary>
    public UCStampaMalattie()
    {
        InitializeComponent();
    }
}
