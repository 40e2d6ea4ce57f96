/*
 * Builds a view-model on a new data provider, creates the user control bound to it, seeds the
 * model's control stack (capacity 20) with that control, and shows it in the page grid.
 */
using System.Collections.Generic;
using System.Windows.Controls;

namespace Stampamovimenti
{
    public partial class Page1 : Page
    {
        private VVModel.StampamovimentiVVM model = null;

        public Page1()
        {
            InitializeComponent();
            DataAccess.StampamovimentiProvider provider = new DataAccess.StampamovimentiProvider();
            model = new VVModel.StampamovimentiVVM(provider);
            UCStampamovimenti uc = new UCStampamovimenti(model);
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(uc);
            zenrelorGrid1.Children.Add(uc);
        }
    }
}
