/*
 * Events settings view that only binds to the shared view model and has no handlers of its own.
 */
using DatiModulo.DataAccess;
using DatiModulo.VVModel;
using System.Windows.Controls;

namespace DatiModulo
{
    /// <summary>
    /// Interaction logic for UCDatiModuloDGEventi.xaml
    /// </summary>
    public partial class UCDatiModuloDGEventi : UserControl
    {
        private DatiModuloVVM model = null;
        /// <summary>
        /// With this constructor model stays null and DataContext is not set here.
        /// </summary>
        public UCDatiModuloDGEventi()
        {
            InitializeComponent();
        }
        public UCDatiModuloDGEventi(DatiModuloVVM model)
        {
            InitializeComponent();
            this.model = model;            
            this.DataContext = model;
        }
    }
}
