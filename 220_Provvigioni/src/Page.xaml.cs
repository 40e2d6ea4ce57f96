/*
 * Builds the commission screen: one data provider feeds one view model, and the main control is
 * created on that view model, pushed as the first entry of the view model's control stack, and
 * added to the page grid.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

using Controlli;
using Libreria;
using Microsoft.EntityFrameworkCore.Storage.ValueConversion.Internal;
using Button = Controlli.Button;
using Provvigioni.VVModel;
using Provvigioni.DataAccess;

namespace Provvigioni
{
    /// <summary>
    /// Interaction logic for Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        private ProvvigioniVVM model = null;

        public Page1()
        {
            InitializeComponent();

            ProvvigioniProvider dataProvider = new ProvvigioniProvider();

            model = new ProvvigioniVVM(dataProvider);
            UCProvvigioni uCProvvigioni = new UCProvvigioni(model);
            // Capacity 20 is only an initial size, not a limit.
            model.ListaUC = new System.Collections.Generic.Stack<UserControl>(20);
            model.ListaUC.Push(uCProvvigioni);
            zenrelorGrid1.Children.Add(uCProvvigioni);
        }
    }
}
