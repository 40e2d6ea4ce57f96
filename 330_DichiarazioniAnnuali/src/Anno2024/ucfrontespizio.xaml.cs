/*
 * Shows a front page bound to the view model passed in.
 */
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2024
{
    public partial class UCFrontespizio : UserControl
    {
        DichiarazioniAnnuali.VVModel.DichiarazioniAnnualiVVM model = null;
        public UCFrontespizio(DichiarazioniAnnuali.VVModel.DichiarazioniAnnualiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        /// <summary>
        /// With this constructor, model stays null and DataContext is left to the parent.
        /// </summary>
        public UCFrontespizio()
        {
            InitializeComponent();
        }
    }
}
