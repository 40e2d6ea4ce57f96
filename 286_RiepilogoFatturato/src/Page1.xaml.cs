/*
 * Wires the screen together when the page is constructed. A new data provider is handed to a new
 * view model, and that view model is passed to one UCRiepilogoFatturato control. The control is
 * pushed onto the view model's ListaUC stack and placed in zenrelorGrid1.
 */
using Controlli;
using Libreria;
using RiepilogoFatturato.DataAccess;
using RiepilogoFatturato.VVModel;
using System.Collections.Generic;
using System.Windows.Controls;

namespace RiepilogoFatturato
{
    /// <summary>
    /// Interaction logic for Page1.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        RiepilogoFatturatoVVM model = null;

        public Page1()
        {
            // Everything below needs zenrelorGrid1, which exists only after InitializeComponent.
            InitializeComponent();
            RiepilogoFatturatoProvider db = new RiepilogoFatturatoProvider();
            model = new RiepilogoFatturatoVVM(db);
            UCRiepilogoFatturato uc = new UCRiepilogoFatturato(model);
            // The 20 is only the stack's starting capacity; it grows if more controls are pushed
            // later.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(uc);
            zenrelorGrid1.Children.Add(uc);            
        }
    }
}
