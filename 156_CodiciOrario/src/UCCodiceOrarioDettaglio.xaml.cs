/*
 * Editor view for one detail line whose bindings read and write the shared model passed to its
 * constructor; the parameterless form leaves both model and DataContext unset.
 */
using System.Windows;
using CodiciOrario.DataAccess;
using Libreria;
using CodiciOrario.VVModel;
using CodiciOrario.Model;
using System.Windows.Controls;
using Controlli;

namespace CodiciOrario
{
    public partial class UCCodiceOrarioDettaglio : UserControl
    {
        private CodiciOrarioVVM model = null;
        public UCCodiceOrarioDettaglio()
        {
            InitializeComponent();
        }
        public UCCodiceOrarioDettaglio(CodiciOrarioVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
    }
}
