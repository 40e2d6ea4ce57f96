/*
 * Stores the view-model and makes it the DataContext so the layout's bindings resolve against it;
 * the parameterless constructor sets neither the model nor the DataContext.
 */
using System.Windows;
using System.Windows.Controls;
using DichiarazioniAnnuali.VVModel;
using Controlli;

namespace DichiarazioniAnnuali.Anno2013
{
    /// <summary>
    /// Interaction logic for UCFrontespizio.xaml
    /// </summary>
    public partial class UCFrontespizio : System.Windows.Controls.UserControl
    {
        DichiarazioniAnnualiVVM model = null;
        public UCFrontespizio(DichiarazioniAnnualiVVM model)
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
