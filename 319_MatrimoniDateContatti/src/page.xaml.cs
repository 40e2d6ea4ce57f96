/*
 * Wires the date bar: provider, then a view model over it, then a UCMatrimoniTipiEventi control
 * over that model, which goes onto ListaUC and into zenrelorGrid1.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using MatrimoniDateContatti.DataAccess;
using MatrimoniDateContatti.VVModel;

namespace MatrimoniDateContatti;

/// <summary>
/// Logica di interazione per page.xaml
/// </summary>
public partial class Page1 : Page
{
    public MatrimoniDateContattiVVM Model => model;

    private MatrimoniDateContattiVVM model = null;
    public Page1()
    {
        InitializeComponent();

        MatrimoniDateContattiProvider provider = new MatrimoniDateContattiProvider();
        model = new MatrimoniDateContattiVVM(provider);
        UCMatrimoniTipiEventi ucMatrimoniTipiEventi = new UCMatrimoniTipiEventi(model);

        // 20 is only the stack's initial capacity, not a limit.
        model.ListaUC = new Stack<UserControl>(20);
        model.ListaUC.Push(ucMatrimoniTipiEventi);
        zenrelorGrid1.Children.Add(ucMatrimoniTipiEventi);
    }
}
