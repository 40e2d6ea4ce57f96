/*
 * Form for a characteristic record with no logic of its own. The model constructor sets the shared
 * view model as data context so the XAML bindings edit it, and the parameterless constructor
 * leaves the data context unset.
 */
using System.Windows;
using System.Windows.Controls;

namespace TipologieRisorse
{
    /// <summary>
    /// Logica di interazione per uctipologierisorsecaratteristiche.xaml
    /// </summary>
    public partial class UCTipologieRisorseCaratteristiche : UserControl
    {
        VVModel.TipologieRisorseVVM model = null;
        public UCTipologieRisorseCaratteristiche()
        {
            InitializeComponent();
        }
        public UCTipologieRisorseCaratteristiche(VVModel.TipologieRisorseVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
    }
}
