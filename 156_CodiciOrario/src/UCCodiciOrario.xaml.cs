/*
 * Editor view for a single code whose bindings read and write the shared model passed to its
 * constructor; the parameterless form leaves model and DataContext unset.
 */
using System.Windows;
using System.Windows.Controls;
using CodiciOrario.DataAccess;
using Libreria;
using CodiciOrario.VVModel;
using CodiciOrario.Model;
using Controlli;

namespace CodiciOrario
{
    public partial class UCCodiciOrario : UserControl
    {
        private CodiciOrarioVVM model = null;
        public UCCodiciOrario()
        {
            InitializeComponent();
        }
        public UCCodiciOrario(CodiciOrarioVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
    }
}
