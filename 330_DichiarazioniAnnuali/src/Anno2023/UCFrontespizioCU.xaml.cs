/*
 * Loads its XAML layout and, when given a view model, keeps it and makes it the DataContext that
 * the layout's bindings read.
 */
using DichiarazioniAnnuali.VVModel;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2023
{
    /// <summary>
    /// Logica di interazione per UCFrontespizioCU.xaml
    /// </summary>
    public partial class UCFrontespizioCU : UserControl
    {
        private DichiarazioniAnnualiVVM model = null;
        public UCFrontespizioCU(DichiarazioniAnnualiVVM model)
        {
            InitializeComponent();
            this.model=model;
            DataContext = model;
        }

        /// <summary>
        /// No DataContext is set here, so bindings use the one inherited from the parent element.
        /// </summary>
        public UCFrontespizioCU()
        {
            InitializeComponent();
        }
    }
}
