using FAgricoli.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace FAgricoli
{
    public partial class UCFAgricoliListaNetti : UserControl
    {
        private FAgricoliVVM model = null;
        public UCFAgricoliListaNetti()
        {
            InitializeComponent();
        }
        /// <summary>
        /// Takes the page's shared model as DataContext so bridator bindings read the same state.
        /// </summary>
        public UCFAgricoliListaNetti(FAgricoliVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }
    }
}
