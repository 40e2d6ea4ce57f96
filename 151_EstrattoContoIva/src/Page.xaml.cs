/*
 * Builds the page by creating the provider and view model, then hosts the main statement control
 * in zenrelorGrid1 and puts it first on the view model's control stack.
 */
using System.Windows;
using System.Windows.Controls;
using EstrattoContoIva.VVModel;
using EstrattoContoIva.DataAccess;

namespace EstrattoContoIva;

/// <summary>
/// Logica di interazione per Page.xaml
/// </summary>
public partial class Page1 : Page
{
    public Page1()
    {
        InitializeComponent();

        EstrattoContoIvaProvider provider = new EstrattoContoIvaProvider();

        model = new EstrattoContoIvaVVM(provider);

        UCEstrattoContoIva view = new UCEstrattoContoIva(model);

        // The 20 is only the stack's starting capacity.
        model.ListaUC = new System.Collections.Generic.Stack<System.Windows.Controls.UserControl>(20);
        model.ListaUC.Push(view);

        zenrelorGrid1.Children.Add(view);
    }

    private EstrattoContoIvaVVM model = null;
}
