/*
 * Shows the document-type view model: the parameterless constructor only loads the XAML, while the
 * other also keeps the given model and makes it this control's DataContext for its bindings.
 */
using System.Windows.Controls;
using TipiDocumenti.VVModel;

namespace TipiDocumenti
{
    /// <summary>
    /// Logica di interazione per UCTipiDocumentiVisualizza.xaml
    /// </summary>
    public partial class UCTipiDocumentiVisualizza : UserControl
    {
        TipiDocumentiVVM model = null;

        public UCTipiDocumentiVisualizza()
        {
            InitializeComponent();
        }
        public UCTipiDocumentiVisualizza(TipiDocumentiVVM model)
        {
            InitializeComponent();

            this.model = model;

            this.DataContext = model;
        }
    }
}
