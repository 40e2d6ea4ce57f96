/*
 * Builds the page by creating the data provider and the shared view model, then starts the view
 * model's control stack with the list control and shows that control in the page grid.
 */
using System.Collections.Generic;
using System.Windows.Controls;
using Microsoft.EntityFrameworkCore;
using TipiIncasso.DataAccess;
using TipiIncasso.VVModel;

namespace TipiIncasso;

/// <summary>
/// Interaction logic for Page.xaml
/// </summary>
public partial class Page1 : Page
{
    #region Variabili locali

    TipiIncassoVVM model = null;


    #endregion
    public Page1()
    {

        InitializeComponent();

        var provider = new TipiIncassoProvider();
        model = new TipiIncassoVVM(provider);

        var uc = new UCTipiIncasso(model);

        // The stack must exist before any navigation, because showing and leaving the editing
        // screen push and pop controls on it; 20 is only an initial capacity.
        model.ListaUC = new Stack<UserControl>(20);
        model.ListaUC.Push(uc);
        this.zenrelorGrid1.Children.Add(uc);

    }


}
