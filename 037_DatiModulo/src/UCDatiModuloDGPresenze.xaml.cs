/*
 * Attendance settings view that only binds to the shared view model and has no handlers of its
 * own.
 */
using DatiModulo.DataAccess;
using DatiModulo.VVModel;
using System.Windows.Controls;

namespace DatiModulo
{
    /// <summary>
    /// Interaction logic for UCDatiModuloDGPresenze.xaml
    /// </summary>
    public partial class UCDatiModuloDGPresenze : UserControl
    {
        private DatiModuloVVM model = null;
        public UCDatiModuloDGPresenze()
        {
            // With this constructor model stays null and DataContext is not set here.
            InitializeComponent();
        }
        public UCDatiModuloDGPresenze(DatiModuloVVM model)
        {
            InitializeComponent();
            this.model = model;            
            this.DataContext = model;
        }
    }
}
