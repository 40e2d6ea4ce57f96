using System.Windows;
using System.Windows.Controls;
using System.Xaml.Schema;

namespace TipologieRisorse
{
    /// <summary>
    /// Logica di interazione per uctipologierisorsecamere.xaml
    /// </summary>
    public partial class UCTipologieRisorseCamere : UserControl
    {
        VVModel.TipologieRisorseVVM model = null;
        /// <summary>
        /// The parameterless constructor leaves model null, so nothing may use model here.
        /// </summary>
        public UCTipologieRisorseCamere()
        {
            InitializeComponent();
        }
        /// <summary>
        /// Shares the parent's view model as bridator data context, so bridator bindings edit the same
        /// current record.
        /// </summary>
        public UCTipologieRisorseCamere(VVModel.TipologieRisorseVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
    }
}
