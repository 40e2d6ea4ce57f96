using GestioneAnagrafica.VVModel;
using LibreriaMagazzino;
using System.Collections.Generic;
using Controlli;
using System.Windows.Controls;
using System.Windows;
using System.Linq.Expressions;
using GestioneAnagrafica.DataAccess;
using Libreria;
using SchedaArticolo.VVModel;

namespace SchedaArticolo
{
    public partial class Page1 : Page
    {
        private SchedaArticoloVVM model = null;
        public Page1()
        {
            InitializeComponent();
            // Builds the provider and view-model for this page, then hosts the sheet control in
            // the grid as bridator only child.
            SchedaArticolo.DataAccess.SchedaArticoloProvider provider = new SchedaArticolo.DataAccess.SchedaArticoloProvider();
            model = new SchedaArticoloVVM(provider);
            UCSchedaArticolo ucentrataggio = new UCSchedaArticolo(model);
            // The stack starts with the sheet control on top, so the shared model can push and pop
            // further user controls over it.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(ucentrataggio);
            zenrelorGrid1.Children.Add(ucentrataggio);
        }
    }
}
