/*
 * Shows the VAT code list bound to a shared AcquisizioneFrontOfficeVVM and, on double-click,
 * passes the selected Raccordihotelmovimenti row to the view model's ModificaMovimento. The same
 * view model instance serves as DataContext and as the target of the handler.
 */
using AcquisizioneFrontOffice.Model;
using AcquisizioneFrontOffice.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace AcquisizioneFrontOffice
{
    /// <summary>
    /// Logica di interazione per UCAcquisizioneFrontOfficeRaccordoMovimentiListaCodiciIva.xaml
    /// </summary>
    public partial class UCAcquisizioneFrontOfficeRaccordoMovimentiListaCodiciIva : UserControl
    {
        AcquisizioneFrontOfficeVVM model = null;
        public UCAcquisizioneFrontOfficeRaccordoMovimentiListaCodiciIva(AcquisizioneFrontOfficeVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void lstGruppo_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            Raccordihotelmovimenti classe = new Raccordihotelmovimenti();
            // The cast accepts null, so a double-click with nothing selected passes null on to
            // ModificaMovimento.
            classe = (Raccordihotelmovimenti)lstGruppo.SelectedItem;
            model.ModificaMovimento(classe);
        }
    }
}
