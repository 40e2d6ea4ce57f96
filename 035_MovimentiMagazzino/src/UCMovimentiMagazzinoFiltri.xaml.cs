/*
 * Reusable filter panel bound to the shared view model. Its constructor registers the panel as
 * model.UCMF, so whichever panel was built last is the one that screens configure and focus.
 */
using MovimentiMagazzino.VVModel;
using System.Windows.Controls;

namespace MovimentiMagazzino
{
    /// <summary>Logica di interazione per UCMovimentiMagazzinoFiltri.xaml</summary>
    public partial class UCMovimentiMagazzinoFiltri : System.Windows.Controls.UserControl
    {
        MovimentiMagazzinoVVM model = null;
        ContextMenu contextmenu = new ContextMenu();
        public UCMovimentiMagazzinoFiltri(MovimentiMagazzinoVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            model.UCMF = this;
        }
    }
}
