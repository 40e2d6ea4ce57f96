/*
 * Builds the page's view-model from a fresh data provider and opens the main display control. It
 * records that control as the first entry of the model's control stack, so other screens can be
 * pushed on top of it and popped back to it later.
 */
using GestionePuntiAddebito.DataAccess;
using GestionePuntiAddebito.VVModel;
using System.Collections.Generic;
using System.Windows.Controls;
using Controlli;

namespace GestionePuntiAddebito;
public partial class Page1 : Page
{
    //Model
    GestionePuntiAddebitoVVM model = null;

    public Page1()
    {
        InitializeComponent();
        GestionePuntiAddebitoProvider dP = new GestionePuntiAddebitoProvider();
        model = new GestionePuntiAddebitoVVM(dP);
        UCGestionePuntiAddebitoVisualizza UCGestionePuntiAddebitoVisualizza = new UCGestionePuntiAddebitoVisualizza(model);
        // 20 is only the starting capacity; the stack grows if more controls are pushed. The
        // display control is pushed first, so it stays at the bottom of the stack.
        model.ListaUC = new Stack<UserControl>(20);
        model.ListaUC.Push(UCGestionePuntiAddebitoVisualizza);
        zenrelorGrid1.Children.Add(UCGestionePuntiAddebitoVisualizza);
    }
}
