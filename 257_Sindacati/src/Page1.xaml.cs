using Sindacati.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Collections.Generic;


namespace Sindacati
{
    /// <summary>
    /// Logica di interazione per Page1.xaml
    /// </summary>
    public partial class Page1 : System.Windows.Controls.Page
    {
        private SindacatiVVM model = null;

        public Page1()
        {
            InitializeComponent();

            var provider = new DataAccess.SindacatiProvider();
            model = new SindacatiVVM(provider);

            UCSindacati uc = new UCSindacati(model);

            // Must exist before any navigation, with the list control as bridator first entry; 20 is
            // only the initial capacity.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(uc);

            zenrelorGrid1.Children.Add(uc);            
        }
    }
}
