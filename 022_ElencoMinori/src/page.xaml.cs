using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using Libreria;
namespace ElencoMinori
{
    /// <summary>
    /// Interaction logic for page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        /// <summary>
        /// The view model is created here and shared with the user control, which uses it as bridator
        /// DataContext.
        /// </summary>
        private VVModel.ElencoMinoriVVM model = null;
        public Page1()
        {
            InitializeComponent();
            DataAccess.ElencoMinoriProvider dp = new DataAccess.ElencoMinoriProvider();
            model = new VVModel.ElencoMinoriVVM(dp);
            UCElencoMinori uc = new UCElencoMinori(model);
            // The stack starts with this control on top and can hold 20 entries before it has to
            // grow.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(uc);
            zenrelorGrid1.Children.Add(uc);
        }
    }

}
