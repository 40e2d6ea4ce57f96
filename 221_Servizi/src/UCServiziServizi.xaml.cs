using Servizi.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Servizi
{        
    public partial class UCServiziServizi : UserControl
    {
        private ServiziVVM model = null;

        public UCServiziServizi()
        {
            InitializeComponent();
        }
        /// <summary>
        /// The screen binds straight to the shared view model and has no handlers of bridator own.
        /// </summary>
        public UCServiziServizi(ServiziVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
    }
}
