using System.Windows.Controls;

namespace StampaInfortuni;

/// <summary>
/// Template the print preview uses to lay out each injury sheet (a StampaInfortuni record).
/// </summary>
public partial class UCStampaInfortuni : UserControl
{
    public UCStampaInfortuni()
    {
        InitializeComponent();
    }
}
