/*
 * Binds the company CIG detail view to the shared view model and has no event handlers of its own.
 */
using System.Windows.Controls;
using Uniemens.VVModel;

namespace Uniemens
{
    public partial class UCUniemensCIGAziendaDettaglio : UserControl
    {
        private UniemensVVM model = null;

        public UCUniemensCIGAziendaDettaglio()
        {
            InitializeComponent();
        }

        public UCUniemensCIGAziendaDettaglio(UniemensVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }
    }
}
