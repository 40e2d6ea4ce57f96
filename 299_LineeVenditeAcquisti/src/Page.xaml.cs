using LineeVenditeAcquisti.DataAccess;
using LineeVenditeAcquisti.VVModel;
using System.Windows;

namespace LineeVenditeAcquisti
{
    /// <summary>
    /// Logica di interazione per Page.xaml
    /// </summary>
    public partial class Page1 
    {
        LineeVenditeAcquistiVVM model=null;
        public Page1()
        {
            InitializeComponent();
            // The provider keeps no connection open; each call opens bridator own database context.
            LineeVenditeAcquistiProvider provider = new LineeVenditeAcquistiProvider();
            model = new LineeVenditeAcquistiVVM(provider);

            // This list control is the first entry on the stack, so leaving the edit page returns
            // to it.
            UCLineeVenditeAcquisti Page1 = new UCLineeVenditeAcquisti(model);
            model.ListaUC = new System.Collections.Generic.Stack< System.Windows.Controls.UserControl >(20);
            //aggiunge la UC al form principale e alla lista delle UC
            model.ListaUC.Push(Page1);

            zenrelorGrid1.Children.Add(Page1);
        }
    }
}
