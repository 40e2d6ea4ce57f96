/*
 * Binds its XAML to the shared AcquisizioneFrontOfficeVVM and registers itself on the view model
 * through UCAFORRMSOT.
 */
using AcquisizioneFrontOffice.VVModel;
using System.Windows.Controls;

namespace AcquisizioneFrontOffice
{
    /// <summary>
    /// Logica di interazione per UCAcquisizioneFrontOfficeRaccordoMovimentiSottoconti.xaml
    /// </summary>
    public partial class UCAcquisizioneFrontOfficeRaccordoMovimentiSottoconti : UserControl
    {
        AcquisizioneFrontOfficeVVM model = null;
        public UCAcquisizioneFrontOfficeRaccordoMovimentiSottoconti(AcquisizioneFrontOfficeVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // Done after InitializeComponent and DataContext, so the registered instance is fully
            // initialised.
            model.UCAFORRMSOT = this;
        }
    }
}
