/*
 * Edit form bound to the shared AziendeVVM; on load it reports its height to the view-model and
 * puts focus on txtCodice.
 */
using Controlli;
using Aziende.VVModel;
using System.Windows.Controls;
using System.Windows.Markup;

namespace Aziende;

public partial class UCAziendeAppaltiCommesse : UserControl, IComponentConnector
{
    AziendeVVM? model = null;

    public UCAziendeAppaltiCommesse()
    {
        InitializeComponent();
    }

    /// <summary>
    /// Chains to this() so the XAML is loaded before DataContext is set.
    /// </summary>
    public UCAziendeAppaltiCommesse(AziendeVVM model)
        : this()
    {
        this.model = model;
        DataContext = this.model;
    }
    private void UserControl_Loaded(object sender, System.Windows.RoutedEventArgs e)
    {
        model.AltezzaPannello = this.Height;

        txtCodice.Focus();
    }
}
