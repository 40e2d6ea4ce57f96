/*
 * Wires a data provider into one shared view model and shows that model's first user control in
 * the grid.
 */
using System.Collections.Generic;
using System.Windows.Controls;

namespace GiornaleBollato;

public partial class Page1 : Page
{
    private VVModel.GiornaleBollatoVVM model = null;

    public Page1()
    {
        InitializeComponent();
        DataAccess.GiornaleBollatoProvider db = new DataAccess.GiornaleBollatoProvider();
        model = new VVModel.GiornaleBollatoVVM(db);
        var ucgiornalebollato = new UCGiornaleBollato(model);
        // Capacity 20; the journal control is the first, bottom entry.
        model.ListaUC = new Stack<UserControl>(20);
        model.ListaUC.Push(ucgiornalebollato);
        zenrelorGrid1.Children.Add(ucgiornalebollato);
    }
}
