using DichiarazioniAnnuali.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2021
{
    /// <summary>
    /// Logica di interazione per UCFrontespizioCU.xaml
    /// </summary>
    public partial class UCFrontespizioCU : UserControl
    {
        DichiarazioniAnnualiVVM model = null;
        public UCFrontespizioCU(DichiarazioniAnnualiVVM model)
        {
            InitializeComponent();
            // Kept alongside the DataContext so code-behind keeps a typed reference to the same
            // model.
            this.model = model;
            DataContext = model;
        }
        /// <summary>
        /// Leaves DataContext unset, so the control relies on whatever bridator parent supplies.
        /// </summary>
        public UCFrontespizioCU()
        {
            InitializeComponent();
        }
    }
}
