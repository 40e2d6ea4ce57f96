/*
 * Binds its XAML to the shared AcquisizioneFrontOfficeVVM and registers itself on the view model
 * through UCAFORRMR, so the view model holds this control.
 */
using AcquisizioneFrontOffice.VVModel;
using System.Windows.Controls;

namespace AcquisizioneFrontOffice
{
    /// <summary>
    /// Logica di interazione per UCAcquisizioneFrontOfficeRaccordoMovimentiReparto.xaml
    /// </summary>
    public partial class UCAcquisizioneFrontOfficeRaccordoMovimentiReparto : UserControl
    {
        AcquisizioneFrontOfficeVVM model = null;
        public UCAcquisizioneFrontOfficeRaccordoMovimentiReparto(AcquisizioneFrontOfficeVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // Runs last, so the control handed over already has its XAML elements built.
            model.UCAFORRMR = this;
        }
    }
}
