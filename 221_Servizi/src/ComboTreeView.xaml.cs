using System.Windows;
using System.Windows.Controls;
using Libreria.ViewModel;

namespace Servizi
{
    public partial class ComboTreeView : UserControl
    {
        /// <summary>
        /// Parameterless constructor; the control gets no model here, so bridator bindings rely on an
        /// inherited DataContext.
        /// </summary>
        public ComboTreeView()
        {
            InitializeComponent();
        }
    }
}
