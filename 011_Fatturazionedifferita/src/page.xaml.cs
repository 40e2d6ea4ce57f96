/*
 * Entry page that builds the data provider, the shared view model and the first user control.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Automation;
using System.Windows.Automation.Peers;
using System.Windows.Automation.Provider;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Ink;
using Fatturazionedifferita.DataAccess;
using Fatturazionedifferita.VVModel;
using Libreria;


namespace Fatturazionedifferita
{
    /// <summary>
    /// Interaction logic for page.xaml
    /// </summary>
    public partial class Page1
    {
        FatturazionedifferitaVVM model = null;

        public Page1()
        {
            InitializeComponent();
            FatturazionedifferitaProvider provider = new FatturazionedifferitaProvider();
     
            model = new FatturazionedifferitaVVM(provider);
            UCFatturazionedifferita UC = new UCFatturazionedifferita(model);
            // ListaUC must exist before the Push below; 20 is only an initial capacity, not a
            // limit.
            model.ListaUC = new Stack<System.Windows.Controls.UserControl>(20);
            // The filter control sits at the bottom of the stack.
            model.ListaUC.Push(UC);
            // Puts the control on screen inside the page grid.
            zenrelorGrid1.Children.Add(UC);
        }
    }
}
