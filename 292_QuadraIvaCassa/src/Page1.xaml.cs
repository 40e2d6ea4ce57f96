using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

namespace QuadraIvaCassa
{
    /// <summary>
    /// Logica di interazione per Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        /// <summary>
        /// The page builds and owns one view-model, which is then shared by the user control and
        /// every detail window opened from it.
        /// </summary>
        QuadraIvaCassa.VVModel.QuadraIvaCassaVVM model = null;
        public Page1()
        {
            InitializeComponent();

            DataAccess.QuadraIvaCassaProvider risorsa = new DataAccess.QuadraIvaCassaProvider();
            model = new QuadraIvaCassa.VVModel.QuadraIvaCassaVVM(risorsa);

            UCQuadraIvaCassa Ucrt = new UCQuadraIvaCassa(model);

            // The stack starts with the main control at bridator base.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(Ucrt);

            zenrelorGrid1.Children.Add(Ucrt);
        }
    }
}
