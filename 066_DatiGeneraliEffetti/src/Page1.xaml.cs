/*
 * Builds the page: a provider feeds a new view model that loads its data on construction, and one
 * editor control gets that model and is placed in the grid.
 */
using System.Collections.Generic;
using System.Windows.Controls;
using DatiGeneraliEffetti.DataAccess;
using DatiGeneraliEffetti.VVModel;

namespace DatiGeneraliEffetti
{
    /// <summary>
    /// Interaction logic for Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        DatiGeneraliEffettiVVM model = null;

        public Page1()
        {
            InitializeComponent();
            DatiGeneraliEffettiProvider provider = new DatiGeneraliEffettiProvider();

            model = new DatiGeneraliEffettiVVM(provider);

            UCDatiGeneraliEffetti ucDatiGeneraliMagazzino = new UCDatiGeneraliEffetti(model);
            // ListaUC is null until this line, so the stack (capacity 20) must exist before the
            // push.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(ucDatiGeneraliMagazzino);
            this.zenrelorGrid1.Children.Add(ucDatiGeneraliMagazzino);
        }
    }
}
