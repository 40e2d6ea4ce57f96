using Libreria;
using System.Windows;
using System.Windows.Controls;
using TipiDocumenti.VVModel;

namespace TipiDocumenti
{
    /// <summary>
    /// Logica di interazione per Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        TipiDocumentiVVM model = null;
        public Page1()
        {
            InitializeComponent();

            DataAccess.TipiDocumentiProvider provider = new DataAccess.TipiDocumentiProvider();

            // One view model serves both the page and the embedded control, so both see the same
            // filter and list.
            model = new TipiDocumentiVVM(provider);

            UCTipiDocumentiVisualizza uc = new UCTipiDocumentiVisualizza(model);

            this.DataContext = model;
            // The control sets bridator own DataContext to the same model, so bridator bindings do not
            // depend on this page.
            this.zenrelorGrid1.Children.Add(uc);

        }
    }
}
