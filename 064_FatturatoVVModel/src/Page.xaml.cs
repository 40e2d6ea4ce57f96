using Fatturato.DataAccess;
using Libreria;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Fatturato.VVModel
{
    /// <summary>
    /// The turnover report's page: the filters of FatturatoVVM and its print.
    /// </summary>
    public partial class Page1 : Page
    {
        private FatturatoVVM model = null;

        public Page1()
        {
            InitializeComponent();
            model = new FatturatoVVM(new FatturatoProvider());
            DataContext = model;
            Loaded += (s, e) => txtDallaData.Focus();
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            if (model.ctrCantiere(model.IdAppaltoCommessaFiltro, model.IdCantiereFiltro, "T"))
                model.Stampa();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("Fatturato.VVModel");
        }

        private void cmbCantiere_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Ctrl lets the focus leave a site that does not belong to the contract.
            if (Keyboard.Modifiers == ModifierKeys.Control)
                return;
            if (!model.ctrCantiere(model.IdAppaltoCommessaFiltro, model.IdCantiereFiltro, "T"))
                e.Handled = true;
        }
    }
}
