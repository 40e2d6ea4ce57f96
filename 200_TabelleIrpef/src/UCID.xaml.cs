/*
 * A user control with no logic of its own: its bindings reach the shared TabelleIrpefVVM only when
 * it is built with the constructor that takes the model.
 */
using System.Windows.Controls;
using TabelleIrpef.VVModel;


namespace TabelleIrpef
{
    /// <summary>
    /// Interaction logic for UCID.xaml
    /// </summary>
    public partial class UCID : UserControl
    {
        TabelleIrpefVVM model = null;
        public UCID()
        {
            InitializeComponent();
        }

        public UCID(TabelleIrpefVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

   
      
     
    }
}
