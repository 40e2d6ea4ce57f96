/*
 * Shows a front-page form bound to a shared view model when one is passed in.
 */
using DichiarazioniAnnuali.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace DichiarazioniAnnuali.Anno2021
{
    /// <summary>
    /// Logica di interazione per UCFrontespizio.xaml
    /// </summary>
    public partial class UCFrontespizio : UserControl
    {
        DichiarazioniAnnualiVVM model = null;
        public UCFrontespizio(DichiarazioniAnnualiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }
        /// <summary>
        /// Without a model, DataContext stays unset and the model field stays null.
        /// </summary>
        public UCFrontespizio()
        {
            InitializeComponent();
        }
    }
}
