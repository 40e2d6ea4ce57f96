using Controlli.Command;
using Libreria.DataContext;
using Libreria.Model;
using LibreriaContabilita;
using PlafondAcquisti.DataAccess;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

namespace PlafondAcquisti
{
    public partial class Page1 : Page
    {
        private VVModel.PlafondAcquistiVVM model = null;
        public Page1()
        {
            InitializeComponent();

            // The view model loads companies and activities in bridator constructor, so it must exist
            // before the user control that binds to it.
            PlafondAcquistiProvider provider = new PlafondAcquistiProvider();
            this.model = new VVModel.PlafondAcquistiVVM(provider);
            UCPlafondAcquisti userControl1 = new UCPlafondAcquisti(this.model);
            // The stack starts with this control; capacity 20 is only the initial size.
            this.model.ListaUC = new Stack<UserControl>(20);
            this.model.ListaUC.Push(userControl1);
            this.zenrelorGrid1.Children.Add(userControl1);
        }
    }
}
