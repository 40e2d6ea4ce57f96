/*
 * Hosting page that creates the data provider and the AcciseVVM passed to the root control. It
 * sets StackBottoni as the model's button panel and builds that panel. It then pushes UCAccise
 * onto a new ListaUC stack and shows it in the grid.
 */
using System.Collections.Generic;
using System.Windows.Controls;
using Accise.VVModel;
namespace Accise;

/// <summary>
/// Logica di interazione per page.xaml
/// </summary>
public partial class Page1 : Page
{
    private AcciseVVM model = null;
    public Page1()
    {

        InitializeComponent();
        DataAccess.AcciseProvider ap = new DataAccess.AcciseProvider();
        model = new VVModel.AcciseVVM(ap);
        model.Pannello = StackBottoni;
        model.CreaPannello();
        model.Pannello.BottoneAttivo = "Azienda";
        UCAccise ucaccise = new UCAccise(model);
        // The 20 is only the starting capacity; the stack grows past it as needed.
        model.ListaUC = new Stack<UserControl>(20);
        model.ListaUC.Push(ucaccise);
        zenrelorGrid1.Children.Add(ucaccise);

    }
}
