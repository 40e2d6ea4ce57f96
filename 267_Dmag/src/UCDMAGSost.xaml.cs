using Dmag.VVModel;
using System.Windows.Controls;

namespace Dmag
{
    /// <summary>
    /// Logica di interazione per UCDMAGSost.xaml
    /// </summary>
    public partial class UCDMAGSost : UserControl
    {
        DmagVVM model = null;

        /// <summary>
        /// Costruttore del controllo
        /// </summary>
        public UCDMAGSost()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Costruttore del controllo
        /// </summary>
        public UCDMAGSost(DmagVVM model)
        {
            InitializeComponent();
            this.model = model;
            // Bindings use the shared view model passed in. The parameterless constructor leaves
            // both the model and the DataContext unset.
            DataContext = model;
        }
    }
}
