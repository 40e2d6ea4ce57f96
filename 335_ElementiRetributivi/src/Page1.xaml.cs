/*
 * Builds the page's object graph: a provider, one view model over it, and the list control bound
 * to that view model. It then seeds the navigation stack with the list control. The stack has to
 * be assigned here, before any Aggiungi or Modifica call, because VediPageGestione and
 * EsciPageGestione pass it to InfoPage.
 */
using System.Collections.Generic;
using System.Windows.Controls;
using System.Windows;

using Libreria;
using ElementiRetributivi;

using ElementiRetributivi.DataAccess;
using ElementiRetributivi.VVModel;

namespace ElementiRetributivi
{
    /// <summary>
    /// Interaction logic for Page1.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        ElementiRetributiviVVM model = null;

        public Page1()
        {
            InitializeComponent();

            ElementiRetributiviProvider provider = new ElementiRetributiviProvider();

            model = new ElementiRetributiviVVM(provider);

            UCElementiRetributivi UC = new UCElementiRetributivi(model);

            // Shared with the view model, which pushes and pops the management control on it. The
            // list control pushed next sits at the bottom.
            model.ListaUC = new Stack<UserControl>(20);

            model.ListaUC.Push(UC);

            zenrelorGrid1.Children.Add(UC);
        }
    }
}
