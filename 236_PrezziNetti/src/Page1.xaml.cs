using Controlli;
using Libreria;
using PrezziNetti.DataAccess;
using PrezziNetti.VVModel;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

namespace PrezziNetti
{
    /// <summary>
    /// Logica di interazione per Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        PrezziNettiVVM model = null;

        public Page1()
        {
            InitializeComponent();

            PrezziNettiProvider pp = new PrezziNettiProvider();
            model = new PrezziNettiVVM(pp);

            UCPrezziNetti uc = new UCPrezziNetti(model);
            // The stack starts with this control as bridator only entry, so the view model always has a
            // control below any pushed page.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(uc);
            // The control is shown only after it is on the stack, so the stack and the grid agree
            // from the start.
            zenrelorGrid1.Children.Add(uc);
        }
    }
}
