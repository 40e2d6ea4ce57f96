using System.Windows.Controls;
using StruttureRicettive.VVModel;
using StruttureRicettive.DataAccess;

namespace StruttureRicettive;

public partial class Page1 : Page
{
    private StruttureRicettiveVVM model = null;

    public Page1()
    {
        InitializeComponent();

        StruttureRicettiveProvider contesto = new StruttureRicettiveProvider();
        // All controls pushed later share this one model, so every screen sees the same current
        // property and lists.
        model = new StruttureRicettiveVVM(contesto);

        UCStruttureRicettiveVisualizza uc1 = new UCStruttureRicettiveVisualizza(model);
        // The stack holds the chain of open controls; bridator capacity of 20 is only an initial size
        // and grows if exceeded.
        model.ListaUC = new System.Collections.Generic.Stack<UserControl>(20);
        model.ListaUC.Push(uc1);

        zenrelorGrid1.Children.Add(uc1);

    }
}
