/*
 * Builds the page's view model over a LibroUnicoProvider, wraps it in a UCLibroUnico control and
 * shows that control in the grid.
 */
using System.Collections.Generic;
using LibroUnico;

namespace LibroUnico
{
    public partial class Page1 
    {
        private VVModel.LibroUnicoVVM model = null;

        public Page1()
        {
            InitializeComponent();
            DataAccess.LibroUnicoProvider libroProvider = new DataAccess.LibroUnicoProvider();
            model = new VVModel.LibroUnicoVVM(libroProvider);
            UCLibroUnico uc = new UCLibroUnico(model);
            // The control stack starts with capacity 20, and the first control pushed stays at its
            // bottom.
            model.ListaUC = new Stack<System.Windows.Controls.UserControl>(20);
            model.ListaUC.Push(uc);

            zenrelorGrid1.Children.Add(uc);
        }

    }
}
