/*
 * Hosting page that builds the provider and the single FondiPensioneVVM, gives it the navigation
 * stack, and shows the fund list control as the stack's first entry.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using System.Linq.Expressions;
using Controlli.Command;
using FondiPensione.DataAccess;
using FondiPensione.VVModel;

namespace FondiPensione
{
    /// <summary>
    /// Interaction logic for page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        FondiPensioneVVM model = null;
        public Page1()
        {
            InitializeComponent();
            var provider = new DataAccess.FondiPensioneProvider();
            model = new FondiPensioneVVM(provider);
            UCFondiPensione ucfondipensione1 = new UCFondiPensione(model);
            // 20 is only the initial capacity; the stack grows past it.
            model.ListaUC = new Stack<System.Windows.Controls.UserControl>(20);
            model.ListaUC.Push(ucfondipensione1);
            zenrelorGrid1.Children.Add(ucfondipensione1);
        }
    }
}
