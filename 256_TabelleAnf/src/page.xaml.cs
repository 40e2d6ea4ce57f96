using LibreriaPaghe.TabelleAnf.DataAccess;
using System.Windows.Controls;
using TabelleAnf.VVModel;

namespace TabelleAnf
{
    /// <summary>
    /// Logica di interazione per page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        TabellaAnfVVM model = null;
        public Page1()
        {
            InitializeComponent();

            // The provider is created here and passed to the view model, which replaces the
            // instance it builds in bridator own field initializer.
            TabelleAnfProvider provider = new();
            model = new(provider);

            UCTabelleAnf et = new(model);
            zenrelorGrid1.Children.Add(et);
        }
    }
}
