/*
 * Edit form bound to the shared AziendeVVM that, once loaded, reports its height to the view-model
 * and focuses txtDescrizione.
 */
using Controlli;
using Aziende.Model;
using Aziende.VVModel;
using System.Windows.Controls;
using System.Windows.Markup;

namespace Aziende;

public partial class UCAziendeAppalti : UserControl, IComponentConnector
{
    AziendeVVM? model = null;

    public UCAziendeAppalti()
    {
        InitializeComponent();
    }

    /// <summary>
    /// Chains to this() so InitializeComponent runs before DataContext is set.
    /// </summary>
    public UCAziendeAppalti(AziendeVVM model)
        : this()
    {
        this.model = model;
        DataContext = this.model;
    }
    private void UserControl_Loaded(object sender, System.Windows.RoutedEventArgs e)
    {
        model.AltezzaPannello = this.Height;

        txtDescrizione.Focus();
    }
}
