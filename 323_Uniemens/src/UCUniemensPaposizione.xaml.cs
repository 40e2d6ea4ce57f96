/*
 * Code-behind with no logic of its own: the UniemensVVM passed in becomes the DataContext, so
 * everything shown or edited goes through the model's properties.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using Uniemens.VVModel;
using System.Windows.Threading; 

namespace Uniemens
{
    /// <summary>
    /// Logica di interazione per UCUniemensPaposizione.xaml
    /// </summary>
    public partial class UCUniemensPaposizione : UserControl
    {
        private UniemensVVM model = null;

        public UCUniemensPaposizione()
        {
            InitializeComponent();
        }

        /// <summary>
        /// model is stored here, but in this class it is only reached by the bindings through
        /// DataContext.
        /// </summary>
        public UCUniemensPaposizione(UniemensVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
    }
}
