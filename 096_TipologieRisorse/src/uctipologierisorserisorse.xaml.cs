using System.Windows.Controls;

namespace TipologieRisorse
{
    /// <summary>
    /// Logica di interazione per uctipologierisorserisorse.xaml
    /// </summary>
    public partial class UCTipologieRisorseRisorse : UserControl
    {
        VVModel.TipologieRisorseVVM model = null;
        /// <summary>
        /// The parameterless constructor leaves model null and sets no data context.
        /// </summary>
        public UCTipologieRisorseRisorse()
        {
            InitializeComponent();
        }
        /// <summary>
        /// Shares the parent's view model as bridator data context, so this panel binds to the same
        /// current record.
        /// </summary>
        public UCTipologieRisorseRisorse(VVModel.TipologieRisorseVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
    }
}
