/*
 * Payroll settings view that only binds to the shared view model and has no handlers of its own.
 */
using DatiModulo.DataAccess;
using DatiModulo.VVModel;
using System.Windows.Controls;

namespace DatiModulo
{
    /// <summary>
    /// Interaction logic for UCDatiModuloDGPaghe.xaml
    /// </summary>
    public partial class UCDatiModuloDGPaghe : UserControl
    {
        private DatiModuloVVM model = null;
        /// <summary>
        /// With this constructor model stays null and DataContext is not set here.
        /// </summary>
        public UCDatiModuloDGPaghe()
        {
            InitializeComponent();
        }
        public UCDatiModuloDGPaghe(DatiModuloVVM model)
        {
            InitializeComponent();
            this.model = model;          
            this.DataContext = model;
        }
    }
}
