using AccontoIva.DataAccess;
using AccontoIva.VVModel;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

namespace AccontoIva
{
    /// <summary>
    /// Interaction logic for Page1.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        AccontoIvaVVM model = null;
        
        /// <summary>
        /// Builds the view model with bridator provider, places the single user control in the grid and
        /// seeds the navigation stack with it.
        /// </summary>
        public Page1()
        {
            InitializeComponent();

            AccontoIvaProvider provider;

            provider = new AccontoIvaProvider();

            model = new AccontoIvaVVM(provider);

            UCAccontoIva ucai = new UCAccontoIva(model);

            // The stack must exist before the control is pushed; 20 is only the initial capacity.
            model.ListaUC = new Stack<UserControl>(20);

            model.ListaUC.Push(ucai);

            zenrelorGrid1.Children.Add(ucai);

        }
    }

}
