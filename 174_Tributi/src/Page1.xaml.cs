/*
 * Wires a TributiProvider into one TributiVVM, builds the UCTributi list control on that model,
 * pushes it onto model.ListaUC and places it in zenrelorGrid1.
 */
using System.Windows;
using System.Windows.Controls;

namespace Tributi;

/// <summary>
/// Logica di interazione per page.xaml
/// </summary>
public partial class Page1 : Page
{
    Tributi.VVModel.TributiVVM model = null;

    public Page1()
    {
        InitializeComponent();
        DataAccess.TributiProvider dp = new();
        model = new(dp);

        UCTributi ucTributi = new(model);
        model.ListaUC = new(20);
        model.ListaUC.Push(ucTributi);
        zenrelorGrid1.Children.Add(ucTributi);
    }
}
