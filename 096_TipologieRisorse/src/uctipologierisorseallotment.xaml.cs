using System.Windows;
using System.Windows.Controls;

namespace TipologieRisorse
{
    /// <summary>
    /// Logica di interazione per uctipologierisorseallotment.xaml
    /// </summary>
    public partial class UCTipologieRisorseAllotment : UserControl
    {
        VVModel.TipologieRisorseVVM model = null;
        /// <summary>
        /// The parameterless constructor leaves model null and exists only for the designer or
        /// XAML.
        /// </summary>
        public UCTipologieRisorseAllotment()
        {
            InitializeComponent();
        }
        /// <summary>
        /// Shares the parent's view model as bridator data context, so bridator bindings edit the same
        /// current record.
        /// </summary>
        public UCTipologieRisorseAllotment(VVModel.TipologieRisorseVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
    }
}
