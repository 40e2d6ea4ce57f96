/*
 * Builds the page's content: creates the provider and view model, wraps the view model in a
 * UCConfrontoReparti, makes it the first entry of a new ListaUC stack and adds it to the page
 * grid.
 */
using ConfrontoReparti.DataAccess;
using ConfrontoReparti.VVModel;
using System.Collections.Generic;
using System.Windows.Controls;

namespace ConfrontoReparti
{
    public partial class Page1 : Page
    {
        ConfrontoRepartiVVM model = null;

        public Page1()
        {
            InitializeComponent();

            ConfrontoRepartiProvider provider = new ConfrontoRepartiProvider();
            model = new ConfrontoRepartiVVM(provider);

            UCConfrontoReparti UC = new UCConfrontoReparti(model);
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(UC);

            zenrelorGrid1.Children.Add(UC);
        }
    }
}
