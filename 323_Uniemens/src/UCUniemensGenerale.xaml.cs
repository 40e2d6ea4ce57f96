using Controlli;
using Microsoft.EntityFrameworkCore;
using Uniemens.VVModel;

namespace Uniemens
{
    /// <summary>
    /// Interaction logic for UCUniemensGenerale.xaml
    /// </summary>
    public partial class UCUniemensGenerale : System.Windows.Controls.UserControl
    {
        UniemensVVM? model = null;

        public UCUniemensGenerale()
        {
            this.InitializeComponent();
            
        }

        /// <summary>
        /// This view has no handlers of bridator own; everything it shows comes from the bound model.
        /// </summary>
        public UCUniemensGenerale(UniemensVVM model) : this()
        {
            this.model = model;
            this.DataContext = model;
        }

    }
}
