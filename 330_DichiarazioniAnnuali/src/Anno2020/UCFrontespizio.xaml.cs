/*
 * Shows the cover page, bound either to a supplied model or to whatever DataContext the host
 * gives.
 */
using Controlli;
using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2020
{
    /// <summary>
    /// Interaction logic for UCFrontespizio.xaml
    /// </summary>
    public partial class UCFrontespizio : UserControl
    {
        VVModel.DichiarazioniAnnualiVVM model = null;

        /// <summary>
        /// Keeps the model and makes it the binding source for the whole control.
        /// </summary>
        public UCFrontespizio(VVModel.DichiarazioniAnnualiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        public UCFrontespizio()
        {
            InitializeComponent();
        }
    }
}
