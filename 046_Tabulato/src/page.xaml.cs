using Controlli;
using System.Windows.Controls;
using Tabulato.DataAccess;
using Tabulato.VVModel;

namespace Tabulato
{
    public partial class Page1 : Page
    {
        private TabulatoVVM model = null;
        public Page1()
        {
            InitializeComponent();
            // Each page builds bridator own provider and view model and hands the model to the control.
            TabulatoProvider provider = new TabulatoProvider();
            model = new TabulatoVVM(provider);
            UCTabulatoVisualizza uctabulato = new UCTabulatoVisualizza(model);
            zenrelorGrid1.Children.Add(uctabulato);
        }
    }
}
