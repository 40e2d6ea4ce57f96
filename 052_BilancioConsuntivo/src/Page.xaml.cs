/*
 * Creates the data provider and the view model, creates the main consuntivo control with that
 * model, and pushes the control as the first entry of the navigation stack before adding it to the
 * page's grid.
 */
using BilancioConsuntivo.DataAccess;
using BilancioConsuntivo.VVModel;
using System.Collections.Generic;
using System.Windows.Controls;

namespace BilancioConsuntivo;

public partial class Page1 : Page
{
    BilancioConsuntivoVVM model = null;
    public Page1()
    {
        InitializeComponent();
        BilancioConsuntivoProvider provider = new BilancioConsuntivoProvider();
        model = new BilancioConsuntivoVVM(provider);
        var uc = new UCBilancioConsuntivo(model);
        // ListaUC must exist before any navigation. The 20 is only an initial capacity, and the
        // stack grows past it.
        model.ListaUC = new Stack<UserControl>(20);
        model.ListaUC.Push(uc);
        zenrelorGrid1.Children.Add(uc);
    }
}
