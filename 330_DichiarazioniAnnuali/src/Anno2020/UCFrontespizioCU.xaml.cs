/*
 * Shows the CU cover page; one constructor binds it to a given model, the parameterless one leaves
 * the DataContext to the host.
 */
using Controlli;
using System.Windows;
using System.Windows.Controls;
using DichiarazioniAnnuali.VVModel;
using static DichiarazioniAnnuali.VVModel.DichiarazioniAnnualiEditor;
namespace DichiarazioniAnnuali.Anno2020
{
    /// <summary>
    /// Interaction logic for UCFrontespizioCU.xaml
    /// </summary>
    public partial class UCFrontespizioCU : UserControl
    {
        VVModel.DichiarazioniAnnualiVVM model = null;

        public UCFrontespizioCU(VVModel.DichiarazioniAnnualiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        /// <summary>
        /// Leaves model null, so bindings rely on the inherited DataContext.
        /// </summary>
        public UCFrontespizioCU()
        {
            InitializeComponent();
        }
    }
}
