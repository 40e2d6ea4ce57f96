/*
 * Hosts the update history. It builds the provider and AggiornamentiVVM, then creates the history
 * control on that model. It records the control as the model's uc, pushes it onto ListaUC and
 * places it in grid1.
 */
using Aggiornamenti.DataAccess;
using Aggiornamenti.VVModel;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

namespace Aggiornamenti
{
    public partial class Page1 : Page
    {
        private AggiornamentiVVM model = null;

        public Page1()
        {
            InitializeComponent();

            AggiornamentiProvider provider = new AggiornamentiProvider();
            model = new AggiornamentiVVM(provider);
            UCAggiornamentiStorico uc = new UCAggiornamentiStorico(model);
            model.uc = uc;
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(uc);

            grid1.Children.Add(uc);
        }
    }
}
