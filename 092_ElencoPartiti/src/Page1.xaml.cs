/*
 * Builds the page by giving a new ElencoPartitiProvider to a new ElencoPartitiVVM and placing a
 * UCElencoPartiti bound to that model inside zenrelorGrid1.
 */
using System.Windows.Controls;
using ElencoPartiti.DataAccess;
using ElencoPartiti.VVModel;
using Libreria;

namespace ElencoPartiti;

/// <summary>
/// Logica di interazione per Page.xaml
/// </summary>
public partial class Page1 : Page
{
    private ElencoPartitiVVM? model = null;
    public Page1()
    {
        InitializeComponent();
        var provider = new ElencoPartitiProvider();
        model = new VVModel.ElencoPartitiVVM(provider);
        var UCNew = new UCElencoPartiti(model);
        zenrelorGrid1.Children.Add(UCNew);
    }
}
