/*
 * Binds its XAML to the shared AcquisizioneFrontOfficeVVM and hands itself to the view model
 * through UCAFORRMS.
 */
using AcquisizioneFrontOffice.VVModel;
using System.Windows.Controls;

namespace AcquisizioneFrontOffice
{
    /// <summary>
    /// Logica di interazione per UCAcquisizioneFrontOfficeRaccordoMovimentiRisorsa.xaml
    /// </summary>
    public partial class UCAcquisizioneFrontOfficeRaccordoMovimentiRisorsa : UserControl
    {
        AcquisizioneFrontOfficeVVM model = null;
        public UCAcquisizioneFrontOfficeRaccordoMovimentiRisorsa(AcquisizioneFrontOfficeVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // Registers after InitializeComponent, so the view model receives a control whose
            // elements already exist.
            model.UCAFORRMS = this;
        }
    }
}
