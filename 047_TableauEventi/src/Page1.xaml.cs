/*
 * Builds the events tableau page: a provider feeds a new TableauEventiVVM, and its UCTableauEventi
 * view is both the first entry pushed on the model's ListaUC stack and the content of
 * zenrelorGrid1.
 */
using System.Windows.Controls;
using Controlli;
using TableauEventi.DataAccess;
using Main;
using Libreria;
using TableauEventi.VVModel;
using TableauEventi.ModelDG;
using TableauEventi.Model;

namespace TableauEventi
{
    public partial class Page1 : Page
    {
        TableauEventiVVM model = null;

        public Page1()
        {
            InitializeComponent();

            TableauEventiProvider provider = new TableauEventiProvider();

            model = new TableauEventiVVM(provider);

            UCTableauEventi uc = new UCTableauEventi(model);

            model.ListaUC = new System.Collections.Generic.Stack<UserControl>(20);
            model.ListaUC.Push(uc);

            zenrelorGrid1.Children.Add(uc);
        }

        public void Refresh()
        {
            // Does nothing while model.swlista is set.
            if (!model.swlista)
                model.Refresh();
        }
    }
}
